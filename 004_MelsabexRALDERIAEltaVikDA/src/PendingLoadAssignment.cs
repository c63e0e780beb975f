/*
 * Reads, updates, inserts and deletes pending load assignments through RALDERIA stored procedures.
 * Each public method adds its keys to one inherited parameter table, then calls a private method
 * that checks the required key and runs the procedure. None of the tables is cleared here, so keys
 * from an earlier call on the same instance stay in place. A fresh instance per operation keeps a
 * key from being added twice. Reads load a DataSet and copy row values onto a
 * BusinessEntity.PendingLoadAssignment.
 */
using System;
using System.Data;
using Melsabex.Data;
using Melsabex.Library;

namespace Melsabex.RALDERIA.EltaVik.DA
{
    public class PendingLoadAssignment
        : DABase
    {
        #region Constructors
        public PendingLoadAssignment()
        { }
        #endregion Constructors

        #region Public Methods
        /// <summary>
        /// Loads the assignment for a vehicle and carrier pair. With no matching row, the entity
        /// keeps its current values.
        /// </summary>
        public void getObjectInfo(int intVehicleID, int intCarrierID, BusinessEntity.PendingLoadAssignment objBE)
        {
            m_htbSelectParams.Add("@VehicleID", intVehicleID);
            m_htbSelectParams.Add("@CarrierID", intCarrierID);

            using (DataSet dstInfo = Select())
            { setPropertiesBasic(dstInfo, objBE); }
        }

        /// <summary>
        /// Same load keyed by vehicle event ID, through a separate procedure with its own guard.
        /// </summary>
        public void getObjectInfo(int intVehicleEventID, BusinessEntity.PendingLoadAssignment objBE)
        {
            m_htbSelectParams.Add("@VehicleEventID", intVehicleEventID);

            using (DataSet dstInfo = SelectByVehicleEventID())
            { setPropertiesBasic(dstInfo, objBE); }
        }

        /// <summary>
        /// Copies columns from the first table. The null and zero-row check leaves the entity
        /// unchanged. With several rows, each overwrites the last, so the final row wins.
        /// </summary>
        private void setPropertiesBasic(DataSet dstInfo, BusinessEntity.PendingLoadAssignment objBE)
        {
            if (dstInfo != null && dstInfo.Tables[0].Rows.Count > 0)
            {
                foreach (DataRow row in dstInfo.Tables[0].Rows)
                {
                    objBE.CarrierID = row.ReplaceNull<int>("fdCarrierID");
                    objBE.OriginLocationID = row.ReplaceNull<int>("fdOriginLocationID");
                    objBE.DestinationLocationID = row.ReplaceNull<int>("fdDestinationLocationID");
                    objBE.PendingLoadAssignmentID = row.ReplaceNull<int>("fdPendingLoadAssignmentID");
                    objBE.VehicleEventID = row.ReplaceNull<int>("fdVehicleEventID");
                    objBE.VehicleID = row.ReplaceNull<int>("fdVehicleID");
                    objBE.VehicleCarrierID = row.ReplaceNull<int>("fdVehicleCarrierID");
                }
            }
        }
        
        /// <summary>
        /// Sends the editable fields keyed by PendingLoadAssignmentID and returns that same ID, not
        /// anything from the procedure. Only the vehicle carrier and the two locations are sent.
        /// VehicleEventID and VehicleID are not.
        /// </summary>
        public virtual int Update(BusinessEntity.PendingLoadAssignment objBE)
        {
            setUpdateBasicParameters(objBE);
            Update();

            return objBE.PendingLoadAssignmentID;
        }
        private void setUpdateBasicParameters(BusinessEntity.PendingLoadAssignment objBE)
        {
            m_htbUpdateParams.Add("@PendingLoadAssignmentID", objBE.PendingLoadAssignmentID);
            m_htbUpdateParams.Add("@VehicleCarrierID", objBE.VehicleCarrierID);
            m_htbUpdateParams.Add("@OriginLocationID", objBE.OriginLocationID);
            m_htbUpdateParams.Add("@DestinationLocationID", objBE.DestinationLocationID);
        }

        /// <summary>
        /// Returns the procedure's return value as the new ID. Unlike the inserts in the other
        /// classes, it does not store that ID on the entity.
        /// </summary>
        public int Insert(BusinessEntity.PendingLoadAssignment objBE)
        {
            setInsertBasicParameters(objBE);
            return Insert();
        }
        private void setInsertBasicParameters(BusinessEntity.PendingLoadAssignment objBE)
        {
            // A zero VehicleCarrierID is rejected before any key is added, so the insert table is
            // untouched when this throws.
            if (objBE.VehicleCarrierID == 0)
            { throw new Exception("VehicleCarrierID is required on pending load assignment insert"); }

            m_htbInsertParams.Add("@VehicleCarrierID", objBE.VehicleCarrierID.ToDBNull());
            m_htbInsertParams.Add("@OriginLocationID", objBE.OriginLocationID.ToDBNull());
            m_htbInsertParams.Add("@DestinationLocationID", objBE.DestinationLocationID.ToDBNull());

            m_htbInsertParams.Add("@VehicleEventID", objBE.VehicleEventID.ToDBNull());
            m_htbInsertParams.Add("@VehicleID", objBE.VehicleID.ToDBNull());
        }

        public void DeletePendingRecord(BusinessEntity.PendingLoadAssignment Properties)
        {
            // Delete checks only that the key is present, not its value.
            m_htbRemoveParams.Add("@PendingLoadAssignmentID", Properties.PendingLoadAssignmentID.ToDBNull());
            Delete();
        }
        #endregion Public Methods

        #region Private Methods

        private int Insert()
        {
            return (int)SqlData.RunSql(
                    Melsabex.Data.Configuration.Databases.RALDERIA,
                    "[dbo].[spPendingLoadAssignmentInsert]", m_htbInsertParams,
                    System.Data.CommandType.StoredProcedure)[SqlData.RETURN_VALUE];
        }
        
        private void Update()
        {
            // The guard checks presence only, so an ID of 0 still reaches the procedure.
            if (m_htbUpdateParams.ContainsKey("@PendingLoadAssignmentID"))//required parameter, if missing throw exception
            {
                SqlData.RunSql(
                        Melsabex.Data.Configuration.Databases.RALDERIA, 
                        "[dbo].[spPendingLoadAssignmentUpdate]", m_htbUpdateParams,
                        System.Data.CommandType.StoredProcedure);
            }
            else //throw error
            { throw new Exception("Update() procedure requires @PendingLoadAssignmentID which was not provided"); }
        }

        private DataSet Select()
        {
            // Both keys must be present. A table filled only by the VehicleEventID overload fails
            // here with the exception below.
            if (m_htbSelectParams.ContainsKey("@VehicleID") && m_htbSelectParams.ContainsKey("@CarrierID"))//required parameter, if missing throw exception
            { return SqlData.GetDataSet(Melsabex.Data.Configuration.Databases.RALDERIA, "[dbo].[spPendingLoadAssignmentSelectByVehicleIDCarrierID]", m_htbSelectParams, System.Data.CommandType.StoredProcedure, ""); }
            else //throw error
            { throw new Exception("Select() procedure requires VehicleID and CarrierID which was not provided"); }
        }

        private DataSet SelectByVehicleEventID()
        {
            if (m_htbSelectParams.ContainsKey("@VehicleEventID"))//required parameter, if missing throw exception
            { return SqlData.GetDataSet(Melsabex.Data.Configuration.Databases.RALDERIA, "[dbo].[spPendingLoadAssignmentSelectByVehicleEventID]", m_htbSelectParams, System.Data.CommandType.StoredProcedure, ""); }
            else //throw error
            { throw new Exception("SelectByVehicleEventID() procedure requires VehicleEventID which was not provided"); }
        }

        private void Delete()
        {
            if (m_htbRemoveParams.ContainsKey("@PendingLoadAssignmentID"))
            {
                SqlData.RunSql(
                        Melsabex.Data.Configuration.Databases.RALDERIA,
                        "[dbo].[spPendingLoadAssignmentDeleteByID]", m_htbRemoveParams,
                        System.Data.CommandType.StoredProcedure);
            }
            else //throw error
            { throw new Exception("Delete() procedure requires @PendingLoadAssignmentID which was not provided"); }
        }

        #endregion Private Methods
    }
}
