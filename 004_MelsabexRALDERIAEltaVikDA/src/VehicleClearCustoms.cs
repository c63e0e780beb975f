/*
 * Loads, inserts and updates a vehicle's customs-clearance row through stored procedures on
 * "RALDERIA", using the inherited parameter tables. Insert and Update first write the clearance
 * row. If the entity's crossing date is set, they then send that date to the vehicle's leg
 * checkpoint through a separate procedure. Reads fill a BusinessEntity.VehicleClearCustoms in
 * place.
 */
using System;
using System.Data;
using Melsabex.RALDERIA.EltaVik.BusinessEntity;
using Melsabex.Data;
using System.Collections;
using Melsabex.Library;

namespace Melsabex.RALDERIA.EltaVik.DA
{
    public class VehicleClearCustoms : DABase
    {
        public VehicleClearCustoms() { }

        public void getObjectProperties(int intVehicleID, BusinessEntity.VehicleClearCustoms objVehicleClearCustoms)
        {
            if (intVehicleID != 0)
            {
                m_htbSelectParams.Add("@VehicleID", objVehicleClearCustoms.VehicleID);
                using (IDataReader result = SelectByVehicleID())
                {
                    setBasicSelectProperties(result, objVehicleClearCustoms);
                }
            }
        }

        /// <summary>
        /// Each row overwrites six properties, so the last row wins. CrossingDate is not read back
        /// and keeps whatever value the entity held.
        /// </summary>
        private void setBasicSelectProperties(IDataReader drdInfo, BusinessEntity.VehicleClearCustoms objVehicleClearCustoms)
        {
            using (drdInfo)
            {
                while (drdInfo.Read())
                {
                    objVehicleClearCustoms.VehicleClearCustomsID = drdInfo.ReplaceNull<int>("fdVehicleClearCustomsID");
                    objVehicleClearCustoms.ClearCustomsDate = drdInfo.ReplaceNull<DateTime>("fdClearCustomsDate");
                    objVehicleClearCustoms.ClearCustomsNumber = drdInfo.ReplaceNull<string>("fdClearCustomsNumber");
                    objVehicleClearCustoms.InvoiceNumber = drdInfo.ReplaceNull<string>("fdInvoiceNumber");
                    objVehicleClearCustoms.LoadID = drdInfo.ReplaceNull<int>("fdLoadID");
                    objVehicleClearCustoms.Madrena = drdInfo.ReplaceNull<string>("fdMadrena");
                }
            }
        }

        /// <summary>
        /// Insert
        /// </summary>
        public int Insert(BusinessEntity.VehicleClearCustoms objVCC)
        {
            
            // Returns the @RETURN_VALUE of spVehicleClearCustomsInsert. The checkpoint update runs
            // only after the insert returns; if the insert throws, the crossing date is not sent.
            setInsertBasicParameters(objVCC);
            int intVehicleID = Insert();

            UpdateVehicleLegCheckpointActualCrossingDate(objVCC);

            return intVehicleID;

        }//end Insert(VehicleClearCustoms objVCC)

        /// <summary>
        /// Every value except VehicleID passes through ToDBNull. CrossingDate is stored with the
        /// row and is also sent separately to the checkpoint procedure.
        /// </summary>
        private void setInsertBasicParameters(BusinessEntity.VehicleClearCustoms objVehicleClearCustoms)
        {
            m_htbInsertParams.Add("@VehicleID", objVehicleClearCustoms.VehicleID);
            m_htbInsertParams.Add("@ClearCustomsDate", objVehicleClearCustoms.ClearCustomsDate.ToDBNull());
            m_htbInsertParams.Add("@ClearCustomsNumber", objVehicleClearCustoms.ClearCustomsNumber.ToDBNull());
            m_htbInsertParams.Add("@InvoiceNumber", objVehicleClearCustoms.InvoiceNumber.ToDBNull());
            m_htbInsertParams.Add("@LoadID", objVehicleClearCustoms.LoadID.ToDBNull());
            m_htbInsertParams.Add("@Madrena", objVehicleClearCustoms.Madrena.ToDBNull());
            m_htbInsertParams.Add("@CrossingDate", objVehicleClearCustoms.CrossingDate.ToDBNull());
        }//end setInsertBasicParameters()

        /// <summary>
        /// Updates the row, then the checkpoint date, and returns the entity's VehicleID, because
        /// the private Update returns nothing.
        /// </summary>
        public virtual int Update(BusinessEntity.VehicleClearCustoms objVehicleClearCustoms)
        {
            setUpdateBasicParameters(objVehicleClearCustoms);
            Update();

            UpdateVehicleLegCheckpointActualCrossingDate(objVehicleClearCustoms);

            return objVehicleClearCustoms.VehicleID;
        }

        private void setUpdateBasicParameters(BusinessEntity.VehicleClearCustoms objVehicleClearCustoms)
        {
            m_htbUpdateParams.Add("@VehicleID", objVehicleClearCustoms.VehicleID);
            m_htbUpdateParams.Add("@ClearCustomsDate", objVehicleClearCustoms.ClearCustomsDate.ToDBNull());
            m_htbUpdateParams.Add("@ClearCustomsNumber", objVehicleClearCustoms.ClearCustomsNumber.ToDBNull());
            m_htbUpdateParams.Add("@InvoiceNumber", objVehicleClearCustoms.InvoiceNumber.ToDBNull());
            m_htbUpdateParams.Add("@LoadID", objVehicleClearCustoms.LoadID.ToDBNull());
            m_htbUpdateParams.Add("@Madrena", objVehicleClearCustoms.Madrena.ToDBNull());
            m_htbUpdateParams.Add("@CrossingDate", objVehicleClearCustoms.CrossingDate.ToDBNull());
        }//end setUpdateBasicParameters()

        private IDataReader SelectByVehicleID()
        {
            if (m_htbSelectParams.ContainsKey("@VehicleID"))
            {
                return (IDataReader)SqlData.GetData("RALDERIA", "[dbo].[spVehicleClearCustomsSelect]", m_htbSelectParams, (int)SqlData.ACTION_OPTIONS.RETURN_DR,
                                                    CommandType.StoredProcedure, "tbVehicleClearCustoms");
            }
            throw new Exception("@VehicleID must be set when calling the fetch by vehicleid procedure");
        }//end SelectByVehicleID()

        /// <summary>
        /// Insert()
        /// </summary>
        private int Insert()
        {
            // Reads the procedure's @RETURN_VALUE from the shared insert table's run and unboxes
            // it to int.
            return (int)SqlData.RunSql("RALDERIA", "[dbo].[spVehicleClearCustomsInsert]",
                                        m_htbInsertParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
        }//end Insert()

        /// <summary>
        /// Unlike the insert, this ignores the procedure's result.
        /// </summary>
        private void Update()
        {
            if (m_htbUpdateParams.ContainsKey("@VehicleID"))
            {
                SqlData.RunSql("RALDERIA", "[dbo].[spVehicleClearCustomsUpdateByVehicleID]",
                                            m_htbUpdateParams, CommandType.StoredProcedure);
            }
            else
            {
                throw new Exception("VehicleClearCustomsDA Update() requires @VehicleID which was not set");
            }
        }//end Update()

        /// <summary>
        /// new DateTime() equals DateTime.MinValue, so only a crossing date later than that default
        /// is sent. An entity whose CrossingDate was never set skips the call entirely. The local
        /// table keeps this call apart from the shared insert and update tables.
        /// </summary>
        private void UpdateVehicleLegCheckpointActualCrossingDate(BusinessEntity.VehicleClearCustoms objVehicleClearCustoms)
        {
            DateTime blankDate = new DateTime();

            if (objVehicleClearCustoms.CrossingDate > blankDate)
            {
                Hashtable htbParams = new Hashtable();

                htbParams.Add("@VehicleID", objVehicleClearCustoms.VehicleID);
                htbParams.Add("@ActualCrossingDate", objVehicleClearCustoms.CrossingDate);

                SqlData.RunSql("RALDERIA", "route.spVehicleLegCheckpointUpdateActualCrossingDate",
                                           htbParams, CommandType.StoredProcedure);

            }
        }



    }
}
