/*
 * Reads, inserts and updates vehicle rows and their planned carriers through stored procedures
 * that SqlData runs on the "RALDERIA" connection. Lookups fill a BusinessEntity.Vehicle in place.
 * A VIN lookup first finds a vehicle ID, then the ID lookup passes a reader to
 * setBasicSelectProperties, which copies the columns onto the entity. Most writes fill the
 * inherited m_htbInsertParams or m_htbUpdateParams, then a private method runs the procedure and
 * reads @RETURN_VALUE. A few methods build a local Hashtable instead and leave the shared tables
 * alone.
 */
using System;
using System.Data;
using System.Collections.Generic;
using Melsabex.RALDERIA.EltaVik.BusinessEntity;
using Melsabex.Data;
using System.Collections;
using Melsabex.Library;
namespace Melsabex.RALDERIA.EltaVik.DA
{
    /// <summary>
    /// The parameter tables are not declared here and are shared by all calls on one instance, so a
    /// key added by one method stays until something clears it. Hashtable.Add throws on a key that
    /// is already present.
    /// </summary>
    public class Vehicle : DABase
    {
        public Vehicle() { }

        public void getObjectProperties(int intVehicleID, BusinessEntity.Vehicle objVehicle)
        {
            if (intVehicleID != 0)
            {
                m_htbSelectParams.Add("@VehicleID", objVehicle.VehicleID);
                using (IDataReader result = SelectByVehicleID())
                {
                    // If the procedure returns no row, the entity keeps its previous values.
                    setBasicSelectProperties(result, objVehicle);
                    result.Close();
                    result.Dispose();
                }
            }
        }

        public List<VehiclePlannedCarrier> SelectVehiclePlannedCarriers(int intVehicleID) {
            List<VehiclePlannedCarrier> vehPlannedCarriers = new List<VehiclePlannedCarrier>();
            m_htbSelectParams.Clear();
            m_htbSelectParams.Add("@VehicleID", intVehicleID);
            using (IDataReader dr = SelectPlannedCarriersByVehicleID()) {
                // Each row becomes one item built from its four ID columns. The vehicle ID comes
                // from intVehicleID, not from the row.
                while (dr.Read())
                    vehPlannedCarriers.Add(new VehiclePlannedCarrier(dr.ReplaceNull<int>("fdVehiclePlannedCarrierID"), 
                    dr.ReplaceNull<int>("fdCarrierID"), dr.ReplaceNull<int>("fdOriginLocationID"), dr.ReplaceNull<int>("fdDestinationLocationID"), intVehicleID));
                dr.Close();
                dr.Dispose();
            }
            return vehPlannedCarriers;
        }

        /// <summary>
        /// Loads a vehicle in two round trips: spVehicleSelectByWholeVIN finds the ID, then the ID
        /// lookup fills objVehicle. An empty strVIN skips both steps. The VIN sent is
        /// objVehicle.VIN, so strVIN only decides whether the lookup runs.
        /// </summary>
        public void getObjectProperties(string strVIN, BusinessEntity.Vehicle objVehicle)
        {
            int intVehicleID = 0;
            if (strVIN != "")
            {
                m_htbSelectParams.Add("@WholeVIN", objVehicle.VIN);
                using (IDataReader dr = SelectByVIN())
                {
                    if (dr != null)
                    {
                        // Clearing here drops @WholeVIN, so the second procedure is called with
                        // only @VehicleID.
                        m_htbSelectParams.Clear();
                        // When several rows match, the last row's ID is kept: for rows with IDs 12
                        // and then 15, intVehicleID ends as 15.
                        while (dr.Read())
                        {
                            intVehicleID = dr.ReplaceNull<int>("fdVehicleID");
                        }
                        // A zero ID means no match, so @VehicleID is not added and the check below
                        // skips the second query, leaving objVehicle unchanged.
                        if (intVehicleID != 0)
                        {
                            m_htbSelectParams.Add("@VehicleID", intVehicleID);
                        }
                    }
                    dr.Close();
                    dr.Dispose();
                }
                if (intVehicleID != 0)
                {
                    using (IDataReader result = SelectByVehicleID())
                    {
                        setBasicSelectProperties(result, objVehicle);
                        result.Close();
                        result.Dispose();
                    }
                }
            }
        }

        /// <summary>
        /// Each Read overwrites the entity's properties, so with several rows the last one wins and
        /// with none nothing changes. The using block disposes the reader the caller passed in.
        /// ManufacturerRouteCode is filled from the fdRouteCode column.
        /// </summary>
        private void setBasicSelectProperties(IDataReader drdInfo, BusinessEntity.Vehicle objVehicle)
        {
            using (drdInfo)
            {
                while (drdInfo.Read())
                {
                    objVehicle.SetVehicleID(drdInfo.ReplaceNull<int>("fdVehicleID"));
                    objVehicle.DealerCode = drdInfo.ReplaceNull<string>("fdDealerCode");
                    objVehicle.DealerID = drdInfo.ReplaceNull<int>("fdDealerID");
                    objVehicle.ManufacturerID = drdInfo.ReplaceNull<int>("fdManufacturerID");
                    objVehicle.ShipToLocationID = drdInfo.ReplaceNull<int>("fdShipToLocationID");
                    objVehicle.SetVehicleID(drdInfo.ReplaceNull<int>("fdVehicleID"));
                    objVehicle.SetVIN(drdInfo.ReplaceNull<string>("fdWholeVIN"));
                    objVehicle.Active = drdInfo.ReplaceNull<bool>("fdActive");
                    objVehicle.AxleNumber = drdInfo.ReplaceNull<string>("fdAxleNumber");
                    objVehicle.Comment = drdInfo.ReplaceNull<string>("fdComment");
                    objVehicle.CurrentLocationID = drdInfo.ReplaceNull<int>("fdCurrentLocationID"); 
                    objVehicle.EngineNumber = drdInfo.ReplaceNull<string>("fdEngineNumber");
                    objVehicle.FleetID = drdInfo.ReplaceNull<int>("fdFleetID");
                    objVehicle.HologramNumber = drdInfo.ReplaceNull<string>("fdHologramNumber");
                    objVehicle.IDMVINHeaderID = drdInfo.ReplaceNull<int>("fdIDMVINHeaderID");
                    objVehicle.KeyNumber = drdInfo.ReplaceNull<string>("fdKeyNumber");
                    objVehicle.ManufacturerRouteCode = drdInfo.ReplaceNull<string>("fdRouteCode");
                    objVehicle.ManufacturerRouteCode2 = drdInfo.ReplaceNull<string>("fdManufacturerRouteCode2");
                    objVehicle.MarketID = drdInfo.ReplaceNull<int>("fdMarketID");
                    objVehicle.OrderNumber = drdInfo.ReplaceNull<string>("fdOrderNumber");
                    objVehicle.PlannedProductionDate = drdInfo.ReplaceNull<DateTime>("fdProductionDate");
                    objVehicle.SequenceNumber = drdInfo.ReplaceNull<string>("fdSequenceNumber");
                    objVehicle.ShipToLocationID = drdInfo.ReplaceNull<int>("fdShipToLocationID");
                    objVehicle.Sold = drdInfo.ReplaceNull<bool>("fdSold");
                    objVehicle.Token = drdInfo.ReplaceNull<string>("fdToken");
                    objVehicle.VehicleNotesInLine = drdInfo.ReplaceNull<string>("fdVehicleNotesInline");
                    objVehicle.VehicleHoldsInline = drdInfo.ReplaceNull<string>("fdVehicleHoldsInline");
                    objVehicle.VINModelCode = drdInfo.ReplaceNull<string>("fdModelCode");
                    objVehicle.CommodityCode = drdInfo.ReplaceNull<string>("fdCommodityCode");
                    objVehicle.NextDestinationLocationID = drdInfo.ReplaceNull<int>("fdNextDestinationLocationID");

                }
                drdInfo.Close();
                drdInfo.Dispose();
            }
        }

        /// <summary>
        /// Insert
        /// </summary>
        public int Insert(BusinessEntity.Vehicle objV)
        {
            // Runs spVehicleInsert and treats its @RETURN_VALUE as the new vehicle ID, which is
            // written back onto objV and returned. m_htbInsertParams is not cleared first, so it
            // must hold none of these keys beforehand.
            setInsertBasicParameters(objV);
            int intVehicleID = Insert();
            objV.SetVehicleID(intVehicleID);
            return intVehicleID;
        }

        /// <summary>
        /// Inserts one planned-carrier row for intVehicleID and ignores the procedure's return
        /// value. Only the destination passes through ToDBNull. The same rule on existing keys in
        /// m_htbInsertParams applies.
        /// </summary>
        public void AddVehiclePlannedCarrier(int intVehicleID, VehiclePlannedCarrier objPlannedCarrier) {
            m_htbInsertParams.Add("@VehicleID", intVehicleID);
            m_htbInsertParams.Add("@CarrierID", objPlannedCarrier.CarrierID);
            m_htbInsertParams.Add("@OriginLocationID", objPlannedCarrier.OriginLocationID);
            m_htbInsertParams.Add("@DestinationLocationID", objPlannedCarrier.DestinationLocationID.ToDBNull());
            InsertPlannedCarrier();
        }

        /// <summary>
        /// VIN, Active and Sold are added directly and every other value passes through ToDBNull.
        /// Token and the colour IDs, which the update sends, are not part of the insert.
        /// </summary>
        private void setInsertBasicParameters(BusinessEntity.Vehicle objVehicle)
        {
            m_htbInsertParams.Add("@WholeVIN", objVehicle.VIN);
            m_htbInsertParams.Add("@DealerID", objVehicle.DealerID.ToDBNull());
            m_htbInsertParams.Add("@Active", objVehicle.Active);
            m_htbInsertParams.Add("@Sold", objVehicle.Sold);
            m_htbInsertParams.Add("@Comment", objVehicle.Comment.ToDBNull());
            m_htbInsertParams.Add("@DealerCode", objVehicle.DealerCode.ToDBNull());
            m_htbInsertParams.Add("@HologramNumber", objVehicle.HologramNumber.ToDBNull());
            m_htbInsertParams.Add("@EngineNumber", objVehicle.EngineNumber.ToDBNull());
            m_htbInsertParams.Add("@KeyNumber", objVehicle.KeyNumber.ToDBNull());
            m_htbInsertParams.Add("@AxleNumber", objVehicle.AxleNumber.ToDBNull());
            m_htbInsertParams.Add("@ManufacturerRoutecode", objVehicle.ManufacturerRouteCode.ToDBNull());
            m_htbInsertParams.Add("@ManufacturerRouteCode2", objVehicle.ManufacturerRouteCode2.ToDBNull());
            m_htbInsertParams.Add("@OrderNumber", objVehicle.OrderNumber.ToDBNull());
            m_htbInsertParams.Add("@SequenceNumber", objVehicle.SequenceNumber.ToDBNull());
            m_htbInsertParams.Add("@PlannedProductionDate", objVehicle.PlannedProductionDate.ToDBNull());
            m_htbInsertParams.Add("@MarketID", objVehicle.MarketID.ToDBNull());
            m_htbInsertParams.Add("@FleetID", objVehicle.FleetID.ToDBNull());
            m_htbInsertParams.Add("@DealerNotes", objVehicle.DealerNotes.ToDBNull());
            m_htbInsertParams.Add("@ShipToLocationID", objVehicle.ShipToLocationID.ToDBNull());
        }//end setInsertBasicParameters()

        public virtual int Update(BusinessEntity.Vehicle objVehicle)
        {
            setUpdateBasicParameters(objVehicle);
            Update();
            return objVehicle.VehicleID;
        }

        public int UpdateVINModelByCode(BusinessEntity.Vehicle objVehicle)
        {
            m_htbUpdateParams.Clear();
            m_htbUpdateParams.Add("@VehicleID", objVehicle.VehicleID);
            m_htbUpdateParams.Add("@VINModel", objVehicle.VINModelCode);
            return UpdateVINModel();
        }//end UpdateVINModelByCode()

        private int UpdateVINModel()
        {
            return (int)SqlData.RunSql("RALDERIA", "[dbo].[spVehicleVINModelUpdate]",
                        m_htbUpdateParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
        }

        /// <summary>
        /// Keyed by the planned carrier's own ID, not by vehicle. m_htbUpdateParams is not cleared
        /// first, so it must not already hold these keys.
        /// </summary>
        public int UpdatePlannedCarrier(VehiclePlannedCarrier objPlannedCarrier) {
            m_htbUpdateParams.Add("@VehiclePlannedCarrierID", objPlannedCarrier.VehiclePlannedCarrierID);
            m_htbUpdateParams.Add("@OriginLocationID", objPlannedCarrier.OriginLocationID);
            m_htbUpdateParams.Add("@DestinationLocationID", objPlannedCarrier.DestinationLocationID.ToDBNull());
            m_htbUpdateParams.Add("@CarrierID", objPlannedCarrier.CarrierID);
            // Calls the parameterless private overload, which runs spVehiclePlannedCarrierUpdate
            // with the table filled above.
            return UpdatePlannedCarrier();
        }

        /// <summary>
        /// Keyed by VehicleID without the VIN. Unlike the insert, it adds InteriorColorID,
        /// ExteriorColorID and Token.
        /// </summary>
        private void setUpdateBasicParameters(BusinessEntity.Vehicle objVehicle)
        {
            m_htbUpdateParams.Add("@VehicleID", objVehicle.VehicleID);
            m_htbUpdateParams.Add("@DealerID", objVehicle.DealerID.ToDBNull());
            m_htbUpdateParams.Add("@Active", objVehicle.Active);
            m_htbUpdateParams.Add("@Sold", objVehicle.Sold);
            m_htbUpdateParams.Add("@Comment", objVehicle.Comment.ToDBNull());
            m_htbUpdateParams.Add("@DealerCode", objVehicle.DealerCode.ToDBNull());
            m_htbUpdateParams.Add("@HologramNumber", objVehicle.HologramNumber.ToDBNull());
            m_htbUpdateParams.Add("@EngineNumber", objVehicle.EngineNumber.ToDBNull());
            m_htbUpdateParams.Add("@KeyNumber", objVehicle.KeyNumber.ToDBNull());
            m_htbUpdateParams.Add("@AxleNumber", objVehicle.AxleNumber.ToDBNull());
            m_htbUpdateParams.Add("@ManufacturerRoutecode", objVehicle.ManufacturerRouteCode.ToDBNull());
            m_htbUpdateParams.Add("@ManufacturerRouteCode2", objVehicle.ManufacturerRouteCode2.ToDBNull());
            m_htbUpdateParams.Add("@OrderNumber", objVehicle.OrderNumber.ToDBNull());
            m_htbUpdateParams.Add("@SequenceNumber", objVehicle.SequenceNumber.ToDBNull());
            m_htbUpdateParams.Add("@PlannedProductionDate", objVehicle.PlannedProductionDate.ToDBNull());
            m_htbUpdateParams.Add("@MarketID", objVehicle.MarketID.ToDBNull());
            m_htbUpdateParams.Add("@FleetID", objVehicle.FleetID.ToDBNull());
            m_htbUpdateParams.Add("@InteriorColorID", objVehicle.InteriorColorID.ToDBNull());
            m_htbUpdateParams.Add("@ExteriorColorID", objVehicle.ExteriorColorID.ToDBNull());
            m_htbUpdateParams.Add("@Token", objVehicle.Token.ToDBNull());
            m_htbUpdateParams.Add("@ShipToLocationID", objVehicle.ShipToLocationID.ToDBNull());
            m_htbUpdateParams.Add("@DealerNotes", objVehicle.DealerNotes.ToDBNull());
        }//end setUpdateBasicParameters()

        /// <summary>
        /// Returns a live reader that the caller must dispose. The check stops the procedure from
        /// running without its key.
        /// </summary>
        private IDataReader SelectByVehicleID()
        {
            if (m_htbSelectParams.ContainsKey("@VehicleID"))
            {
                return (IDataReader)SqlData.GetData("RALDERIA", "[dbo].[spVehicleSelect]", m_htbSelectParams, (int)SqlData.ACTION_OPTIONS.RETURN_DR,
                                                    CommandType.StoredProcedure, "tbVehicle");
            }
            throw new Exception("@VehicleID must be set when calling the fetch by vehicleid procedure");
        }//end SelectByVehicleID()

        private IDataReader SelectByVIN()
        {
            if (m_htbSelectParams.ContainsKey("@WholeVIN"))
            {
                return (IDataReader)SqlData.GetData("RALDERIA", "[dbo].[spVehicleSelectByWholeVIN]", m_htbSelectParams, (int)SqlData.ACTION_OPTIONS.RETURN_DR,
                                                    CommandType.StoredProcedure, "tbVehicle");
            }
            throw new Exception("@WholeVIN must be set when calling the fetch by vin procedure");
        }//end SelectByVIN()

        /// <summary>
        /// Insert()
        /// </summary>
        private int Insert()
        {
            // Unboxes the procedure's @RETURN_VALUE to int; the public Insert takes it as the new
            // vehicle ID.
            return (int)SqlData.RunSql("RALDERIA", "[dbo].[spVehicleInsert]",
                                        m_htbInsertParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
        }

        /// <summary>
        /// Uses the same shared insert table as vehicle inserts.
        /// </summary>
        private int InsertPlannedCarrier() {
            return (int)SqlData.RunSql("RALDERIA", "[dbo].[spVehiclePlannedCarrierInsert]",
                                        m_htbInsertParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
        }

        private int UpdatePlannedCarrier() {
            return (int)SqlData.RunSql("RALDERIA", "[dbo].[spVehiclePlannedCarrierUpdate]",
                                        m_htbUpdateParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
        }

        private int Update()
        {
            if (m_htbUpdateParams.ContainsKey("@VehicleID"))
            {
                return (int)SqlData.RunSql("RALDERIA", "[dbo].[spVehicleUpdateByVehicleID]",
                                            m_htbUpdateParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
            }
            throw new Exception("VehicleDA Update() requires @VehicleID which was not set");
        }//end Update()

        private IDataReader SelectPlannedCarriersByVehicleID() {
            if (m_htbSelectParams.ContainsKey("@VehicleID"))
            {
                return (IDataReader)SqlData.GetData("RALDERIA", "[dbo].[spVehiclePlannedCarrierSelectByVehicleID]", m_htbSelectParams, (int)SqlData.ACTION_OPTIONS.RETURN_DR,
                                                    CommandType.StoredProcedure, "tbVehicle");
            }
            throw new Exception("@VehicleID must be set when calling SelectPlannedCarriersByVehicleID");
        }

        public int FetchInTransitLoadVehicleID(int intVehicleID)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@VehicleID", intVehicleID);

            return (int)SqlData.RunSql("RALDERIA", "[dbo].[spLoadVehicleFetchInTransitByVehicleID]",
                                htbParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
        }//end FetchInTransitLoadVehicleID()

        /// <summary>
        /// Syncs the inspection bay location of a vehicle.
        /// </summary>
        public void SyncVehicleInspectionBayLocation(int intVehicleID, int intLocationID,
                                                     DateTime dtmEventDate, string strBayLocation)
        {
            // Uses a local table, and the procedure's result is not read. The vehicle ID is added
            // directly, while location, date and bay location pass through ToDBNull.
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@VehicleID", intVehicleID);
            htbParams.Add("@LocationID", intLocationID.ToDBNull());
            htbParams.Add("@EventDate", dtmEventDate.ToDBNull());
            htbParams.Add("@BayLocation", strBayLocation.ToDBNull());

            SqlData.RunSql("RALDERIA", "[dbo].[spVehicleSyncInspectionBayLocation]",
                                htbParams, CommandType.StoredProcedure);
        }//end SyncVehicleInspectionBayLocation()

        /// <summary>
        /// Updates the ManufacturerRouteCode in Vehicle table using VehicleID as the key
        /// </summary>
        /// <param name="vehicleID"></param>
        /// <param name="manufacturerRouteCode"></param>
        public void UpdateManufacturerRouteCode(int vehicleID, string manufacturerRouteCode)
        {
            // Uses a local table. The route code passes through ToDBNull, and the result is
            // ignored.
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@VehicleID", vehicleID);
            htbParams.Add("@ManufacturerRouteCode", manufacturerRouteCode.ToDBNull());

            SqlData.RunSql("RALDERIA", "[dbo].[spVehicleManufacturerRouteCodeUpdate]",
                                htbParams, CommandType.StoredProcedure);
        }//end UpdateManufacturerRouteCode()

    }
}
