/*
 * Maps load records between the RALDERIA database and the Load business entities through stored
 * procedures. Each public method fills one of the parameter tables inherited from DABase (select,
 * insert, update or remove) and then calls a private method that passes that table to SqlData.
 * That method reads back a data set, a reader or the procedure's @RETURN_VALUE. Lookups by load
 * name, departure date or ship data first fetch a load ID, then clear the select parameters and
 * reuse the ID-based read, which copies row columns onto the entity through setPropertiesBasic.
 * BelviriaLoad gets an extra invoice-exception parameter on insert and update.
 */
using System;
using System.Data;
using Melsabex.RALDERIA.EltaVik.BusinessEntity;
using Melsabex.Data;
using Melsabex.Library;


namespace Melsabex.RALDERIA.EltaVik.DA
{
    /// <summary>
    /// Only getLoadVehicleList and the lookup overloads clear a parameter table, so every other
    /// method expects the table it fills to start empty on this instance.
    /// </summary>
    public class Load:DABase
    {
        #region getObjectInfo

        /// <summary>
        /// Fills a BelviriaLoad from spLoadSelect; the same data set is read twice, once for the
        /// shared fields and once for the invoice exception.
        /// </summary>
        public void getObjectInfo(Int32 intLoadID, BelviriaLoad objLoad)
        {
            // The select table must hold only @LoadID here, because Select passes every entry in
            // it to spLoadSelect.
            m_htbSelectParams.Add("@LoadID", intLoadID);
            using (DataSet dstInfo = Select())
            {
                setPropertiesBasic(dstInfo, objLoad);
                foreach (DataRow dtrInfo in dstInfo.Tables[0].Rows)
                {
                    objLoad.InvoiceException = dtrInfo.ReplaceNull<String>("fdInvoiceException");
                }
            }
        }

        public void getObjectInfo(String strLoadName, Int32 intCustomerID, SelrozoDeMexicoLoad objLoad)
        {
            m_htbSelectParams.Add("@LoadName", strLoadName);
            m_htbSelectParams.Add("@CustomerID", intCustomerID);

            // The procedure's return value is the load ID, and 0 means no match; on 0, objLoad is
            // left as it was and the name and customer parameters stay in the select table.
            Int32 intLoadID = SelectSelrozoDeMexicoByLoadNameAndCustomerID();
            if (intLoadID != 0)
            {
                // Clearing is required because the ID-based overload adds @LoadID to this same
                // table; without it spLoadSelect would also receive @LoadName and @CustomerID.
                m_htbSelectParams.Clear();
                // The ID is set before the read, and setPropertiesBasic sets it again from
                // fdLoadID when a row comes back.
                objLoad.setLoadID(intLoadID);
                getObjectInfo(intLoadID, objLoad);
            }
        }

        public void getObjectInfo(String strLoadName, DateTime dtmDepartureDate, Int32 intCustomerID, SelrozoDeMexicoLoad objLoad)
        {
            m_htbSelectParams.Add("@LoadName", strLoadName);
            m_htbSelectParams.Add("@CustomerID", intCustomerID);
            // DateTime.MinValue is passed to ToDBNull as the comparison value for this date, the
            // same pattern the insert code uses with String.Empty for text.
            m_htbSelectParams.Add("@DepartureDate", dtmDepartureDate.ToDBNull(DateTime.MinValue));

            // Same flow as the name-and-customer lookup: a nonzero returned ID triggers the clear
            // and the full read below.
            Int32 intLoadID = SelectSelrozoDeMexicoByLoadNameAndCustomerIDDepartureDate();
            if (intLoadID != 0)
            {
                m_htbSelectParams.Clear();
                objLoad.setLoadID(intLoadID);
                getObjectInfo(intLoadID, objLoad);
            }
        }

        public void getObjectInfo(String strShipName, String strShipNumber, Int32 intCustomerID, SelrozoDeMexicoLoad objLoad)
        {
            m_htbSelectParams.Add("@ShipName", strShipName);
            m_htbSelectParams.Add("@ShipNumber", strShipNumber);
            m_htbSelectParams.Add("@CustomerID", intCustomerID);

            // Ship name and ship number replace the load name as the key; otherwise this follows
            // the other lookups.
            Int32 intLoadID = SelectSelrozoDeMexicoByShipNameShipNumberAndCustomerID();
            if (intLoadID != 0)
            {
                m_htbSelectParams.Clear();
                objLoad.setLoadID(intLoadID);
                getObjectInfo(intLoadID, objLoad);
            }
        }

        public void getObjectInfo(Int32 intLoadID, BusinessEntity.Load objLoad)
        {
            m_htbSelectParams.Add("@LoadID", intLoadID);
            using (DataSet dstInfo = Select())
            {
                // objLoad is filled in place; if spLoadSelect returns no rows it keeps its prior
                // values.
                setPropertiesBasic(dstInfo, objLoad);
            }
        }

        /// <summary>
        /// Returns the ID from the procedure's return value without reading any columns into
        /// objLoad.
        /// </summary>
        public int getObjectInfo(String loadNumber, int transportationModeID, int customerID, BusinessEntity.Load objLoad)
        {
            m_htbSelectParams.Add("@LoadNumber", loadNumber);
            m_htbSelectParams.Add("@TransportationModeID", transportationModeID);
            m_htbSelectParams.Add("@CustomerID", customerID);
            return SelectByLoadNumberTransportationModeIDCustomerID();
        }
        #endregion

        /// <summary>
        /// Copies the columns of every row in the first table onto objLoad, so with several rows
        /// the last row's values remain, and with none objLoad is unchanged. Column and property
        /// names do not always match: fdTransportationName1 feeds LoadName and fdSCAC feeds
        /// CarrierSCAC.
        /// </summary>
        private void setPropertiesBasic(DataSet dstInfo, BusinessEntity.Load objLoad)
        {
            foreach (DataRow dtrInfo in dstInfo.Tables[0].Rows)
            {
                objLoad.BillOfLading = dtrInfo.ReplaceNull<String>("fdBillofLading");
                objLoad.setLoadID(dtrInfo.ReplaceNull<Int32>("fdLoadID"));
                objLoad.CarrierID = dtrInfo.ReplaceNull<Int32>("fdCarrierID");
                objLoad.CarrierName = dtrInfo.ReplaceNull<String>("fdCarrierName");
                objLoad.Comments = dtrInfo.ReplaceNull<String>("fdComments");
                objLoad.CustomerID = dtrInfo.ReplaceNull<Int32>("fdCustomerID");
                objLoad.Driver = dtrInfo.ReplaceNull<String>("fdLoadDriver");
                objLoad.LoadName = dtrInfo.ReplaceNull<String>("fdTransportationName1");
                objLoad.ModeIdentifier = dtrInfo.ReplaceNull<String>("fdModeIdentifier");
                objLoad.WayBill = dtrInfo.ReplaceNull<String>("fdWayBill");
                objLoad.Cost = dtrInfo.ReplaceNull<Single>("fdCost");
                objLoad.Custom1 = dtrInfo.ReplaceNull<String>("fdCustom1");
                objLoad.Custom2 = dtrInfo.ReplaceNull<String>("fdCustom2");
                objLoad.Custom3 = dtrInfo.ReplaceNull<String>("fdCustom3");
                objLoad.Custom4 = dtrInfo.ReplaceNull<String>("fdCustom4");
                objLoad.EquipmentID = dtrInfo.ReplaceNull<Int32>("fdEquipmentID");
                objLoad.TransporationName2 = dtrInfo.ReplaceNull<String>("fdTransportationName2");
                objLoad.TransportationModeID = dtrInfo.ReplaceNull<Int32>("fdTransportationModeID");
                objLoad.CarrierSCAC = dtrInfo.ReplaceNull<String>("fdSCAC");
                objLoad.IDMPossessorID = dtrInfo.ReplaceNull<Int32>("fdIDMPossessorID");
                objLoad.isDummy = dtrInfo.ReplaceNull<Boolean>("fdDummy");
                objLoad.InvoiceException = dtrInfo.ReplaceNull<String>("fdInvoiceException");
                objLoad.SealNumber = dtrInfo.ReplaceNull<String>("fdSealNumber");
            }
        }

        #region Insert

        /// <summary>
        /// Returns spLoadInsert's return value as an int.
        /// </summary>
        public int Insert(BusinessEntity.Load objLoad)
        {
            setInsertBasicParameters(objLoad);
            return Insert();
        }

        public int Insert(BelviriaLoad objLoad)
        {
            setInsertBasicParameters(objLoad);
            // Added after the shared parameters; the base Load overload sends no @InvoiceException
            // on insert.
            m_htbInsertParams.Add("@InvoiceException", objLoad.InvoiceException);
            return Insert();
        }

        private void setInsertBasicParameters(BusinessEntity.Load objLoad)
        {
            // BillOfLading, TransportationName2, Comments, Driver and the custom fields pass
            // String.Empty to ToDBNull, while LoadName, WayBill, ModeIdentifier and SealNumber use
            // the no-argument form. Keep that split when adding a field, since update uses the
            // no-argument form for all strings.
            m_htbInsertParams.Add("@TransportationName1", objLoad.LoadName.ToDBNull());
            m_htbInsertParams.Add("@TransportationModeID", objLoad.TransportationModeID.ToDBNull());
            m_htbInsertParams.Add("@CarrierID", objLoad.CarrierID.ToDBNull());
            m_htbInsertParams.Add("@CustomerID", objLoad.CustomerID.ToDBNull());
            m_htbInsertParams.Add("@BillOfLading", objLoad.BillOfLading.ToDBNull(String.Empty));
            m_htbInsertParams.Add("@TransportationName2", objLoad.TransporationName2.ToDBNull(String.Empty));
            m_htbInsertParams.Add("@Comments", objLoad.Comments.ToDBNull(String.Empty));
            m_htbInsertParams.Add("@LoadDriver", objLoad.Driver.ToDBNull(String.Empty));
            m_htbInsertParams.Add("@Cost", objLoad.Cost.ToDBNull());
            m_htbInsertParams.Add("@EquipmentID", objLoad.EquipmentID.ToDBNull());
            m_htbInsertParams.Add("@Custom1", objLoad.Custom1.ToDBNull(String.Empty));
            m_htbInsertParams.Add("@Custom2", objLoad.Custom2.ToDBNull(String.Empty));
            m_htbInsertParams.Add("@Custom3", objLoad.Custom3.ToDBNull(String.Empty));
            m_htbInsertParams.Add("@Custom4", objLoad.Custom4.ToDBNull(String.Empty));
            m_htbInsertParams.Add("@WayBill", objLoad.WayBill.ToDBNull());
            m_htbInsertParams.Add("@ModeIdentifier", objLoad.ModeIdentifier.ToDBNull());
            m_htbInsertParams.Add("@IDMPossessorID", objLoad.IDMPossessorID.ToDBNull());
            // The flag goes in as an int, 1 for true and 0 for false, not through ToDBNull.
            m_htbInsertParams.Add("@Dummy", objLoad.isDummy ? 1:0);
            m_htbInsertParams.Add("@SealNumber", objLoad.SealNumber.ToDBNull());
        }

        #endregion

        #region Update

        public void Update(BelviriaLoad objLoad)
        {
            setBasicUpdateProperties(objLoad);
            // The indexer replaces the @InvoiceException value that setBasicUpdateProperties
            // already added, so this key holds one value.
            m_htbUpdateParams["@InvoiceException"] = objLoad.InvoiceException.ToDBNull();
            // Update returns the procedure's return value, which this public method discards.
            Update();
        }

        public void Update(BusinessEntity.Load objLoad)
        {
            setBasicUpdateProperties(objLoad);
            Update();
        }

        private void setBasicUpdateProperties(BusinessEntity.Load objLoad)
        {
            // @LoadID is sent without ToDBNull and selects the row spLoadUpdateByLoadID changes,
            // so objLoad must already carry the stored ID.
            m_htbUpdateParams.Add("@LoadID", objLoad.LoadID);
            m_htbUpdateParams.Add("@CarrierID", objLoad.CarrierID.ToDBNull());
            m_htbUpdateParams.Add("@TransportationName1", objLoad.LoadName.ToDBNull());
            m_htbUpdateParams.Add("@TransportationModeID", objLoad.TransportationModeID.ToDBNull());
            m_htbUpdateParams.Add("@CustomerID", objLoad.CustomerID.ToDBNull());
            m_htbUpdateParams.Add("@BillOfLading", objLoad.BillOfLading.ToDBNull());
            m_htbUpdateParams.Add("@TransportationName2", objLoad.TransporationName2.ToDBNull());
            m_htbUpdateParams.Add("@Comments", objLoad.Comments.ToDBNull());
            m_htbUpdateParams.Add("@LoadDriver", objLoad.Driver.ToDBNull());
            m_htbUpdateParams.Add("@Custom1", objLoad.Custom1.ToDBNull());
            m_htbUpdateParams.Add("@Custom2", objLoad.Custom2.ToDBNull());
            m_htbUpdateParams.Add("@Custom3", objLoad.Custom3.ToDBNull());
            m_htbUpdateParams.Add("@Custom4", objLoad.Custom4.ToDBNull());
            // Cost alone passes 0.0f to ToDBNull here, while insert uses the no-argument form for
            // it.
            m_htbUpdateParams.Add("@Cost", objLoad.Cost.ToDBNull(0.0f));
            m_htbUpdateParams.Add("@EquipmentID", objLoad.EquipmentID.ToDBNull());
            m_htbUpdateParams.Add("@WayBill", objLoad.WayBill.ToDBNull());
            m_htbUpdateParams.Add("@ModeIdentifier", objLoad.ModeIdentifier.ToDBNull());
            m_htbUpdateParams.Add("@IDMPossessorID", objLoad.IDMPossessorID.ToDBNull());
            // Named @IsDummy here but @Dummy on insert; each name must match its own procedure.
            m_htbUpdateParams.Add("@IsDummy",objLoad.isDummy ? 1:0);
            // Unlike insert, the base Load update also sends @InvoiceException.
            m_htbUpdateParams.Add("@InvoiceException", objLoad.InvoiceException.ToDBNull());
            m_htbUpdateParams.Add("@SealNumber", objLoad.SealNumber.ToDBNull());
        }
        #endregion

        #region Accessors

        public IDataReader getLoadVehicleList(Int32 intLoadID)
        {
            // Cleared first so leftover lookup parameters do not reach
            // spLoadVehicleSelectAllByLoadID.
            m_htbSelectParams.Clear();
            m_htbSelectParams.Add("@LoadID", intLoadID);
            // The caller owns the returned reader and should dispose it when done.
            return SelectLoadVehicles();
        }

        public void DeleteLoadVehicleFromLoad(BusinessEntity.Load objLoad, BusinessEntity.LoadVehicle objLV)
        {
            // The load ID and the vehicle's VehicleID together identify the link that
            // spLoadVehicleDeleteVINFromLoad removes.
            m_htbRemoveParams.Add("@LoadID", objLoad.LoadID);
            m_htbRemoveParams.Add("@VehicleID", objLV.VehicleID);
            DeleteLVFromLoad();
        }
        #endregion

        #region Database Calls
        private IDataReader SelectLoadVehicles()
        {
            // RETURN_DR asks SqlData for a reader, cast here to IDataReader; tbLoadVehicle is
            // passed as the table name.
            return (IDataReader)SqlData.GetData("RALDERIA", "[dbo].[spLoadVehicleSelectAllByLoadID]", m_htbSelectParams, (int)SqlData.ACTION_OPTIONS.RETURN_DR, CommandType.StoredProcedure, "tbLoadVehicle");
        }

        private void DeleteLVFromLoad()
        {
            SqlData.RunSql("RALDERIA", "[dbo].[spLoadVehicleDeleteVINFromLoad]", m_htbRemoveParams, CommandType.StoredProcedure);
        }

        private DataSet Select()
        {
            // Returns a DataSet whose first table the getObjectInfo overloads read; tbLoad is
            // passed as the table name.
            return (DataSet)SqlData.GetData("RALDERIA", "[dbo].[spLoadSelect]", m_htbSelectParams, (int)Melsabex.RALDERIA.DA.ResultSetType.DataSet, CommandType.StoredProcedure, "tbLoad");
        }

        private int SelectSelrozoDeMexico()
        {
            var htbResults = SqlData.RunSql("RALDERIA", "[dbo].[spSelrozoDeMexicoLoadSelect]", m_htbSelectParams, CommandType.StoredProcedure);
            // RunSql yields results keyed by parameter name; the cast assumes @RETURN_VALUE holds
            // an int.
            return (int)htbResults["@RETURN_VALUE"];
        }

        private int SelectSelrozoDeMexicoByLoadNameAndCustomerID()
        {
            var htbResults = SqlData.RunSql("RALDERIA", "[dbo].[spSelrozoDeMexicoLoadSelectByLoadNameAndCustomerID]", m_htbSelectParams, CommandType.StoredProcedure);
            // The load ID, or 0 when no load matches the name and customer, as checked by the
            // caller.
            return (int)htbResults["@RETURN_VALUE"];
        }

        private int SelectSelrozoDeMexicoByLoadNameAndCustomerIDDepartureDate()
        {
            var htbResults = SqlData.RunSql("RALDERIA", "[dbo].[spSelrozoDeMexicoLoadSelectByLoadNameCustomerIDDepartureDate]", m_htbSelectParams, CommandType.StoredProcedure);
            // Returns the load ID for name, customer and departure date, with 0 checked by the
            // caller as no match.
            return (int)htbResults["@RETURN_VALUE"];
        }

        private int SelectByLoadNumberTransportationModeIDCustomerID()
        {
            var htbResults = SqlData.RunSql("RALDERIA", "[dbo].[spLoadSelectByLoadNumberTransportationModeIDCustomerID]", 
                                                                            m_htbSelectParams, CommandType.StoredProcedure);
            // This value is returned straight to the public caller, with no zero check.
            return (int)htbResults["@RETURN_VALUE"];
        }

        private int Insert()
        {
            var htbResults = SqlData.RunSql("RALDERIA", "[dbo].[spLoadInsert]", m_htbInsertParams, CommandType.StoredProcedure);
            // The insert procedure's return value is passed back unchanged by both Insert
            // overloads.
            return (int)htbResults["@RETURN_VALUE"];
        }

        private int Update()
        {
            var htbResults = SqlData.RunSql("RALDERIA", "[dbo].[spLoadUpdateByLoadID]", m_htbUpdateParams, CommandType.StoredProcedure);
            // The update procedure's return value; the public Update methods ignore it.
            return (int)htbResults["@RETURN_VALUE"];
        }

        private int SelectSelrozoDeMexicoByShipNameShipNumberAndCustomerID()
        {
            var htbResults = SqlData.RunSql("RALDERIA", "[dbo].[spSelrozoDeMexicoLoadSelectByShipNameShipNumberAndCustomerID]", m_htbSelectParams, CommandType.StoredProcedure);
            // Returns the load ID for ship name, ship number and customer, with 0 meaning no match
            // to the caller.
            return (int)htbResults["@RETURN_VALUE"];
        }
        #endregion
    }
}
