using System;
using System.Collections;
using System.Data;
using Melsabex.Data;
using Melsabex.Library;
using BE = Melsabex.RALDERIA.EltaVik.BusinessEntity;

namespace Melsabex.RALDERIA.EltaVik.DA
{
    /// <summary>
    /// Provides methods to manage VehicleEvent objects in the database (CRUD operations).
    /// </summary>
    public class VehicleEvent : DABase
    {
        /// <summary>
        /// Constructor of the class.
        /// </summary>
        public VehicleEvent() { }

        /// <summary>
        /// Gets all properties of the vehicle event given as parameter.
        /// </summary>
        /// <param name="intVehicleEventID">ID of the vehicle event to get the data from.</param>
        /// <param name="objBE">The vehicle event to set the data in.</param>
        public void getObjectInfo(int intVehicleEventID, BE.VehicleEvent objBE)
        {
            // The parameter goes into the instance's shared select table and Hashtable.Add throws
            // on a duplicate key, so a second call on the same instance fails. Use a new instance
            // per lookup.
            m_htbSelectParams.Add("@VehicleEventID", intVehicleEventID);
            // The DataSet is disposed when the block ends, so every value must be copied into the
            // entity before then.
            using (DataSet dstInfo = Select())
            {
                setPropertiesBasic(dstInfo, objBE);
            }
        }

        /// <summary>
        /// Sets the given properties of the vehicle event.
        /// </summary>
        /// <param name="dstInfo">The ado.net dataset with the required information.</param>
        /// <param name="objBE">The vehicle event to set the properties to.</param>
        private void setPropertiesBasic(DataSet dstInfo, BE.VehicleEvent objBE)
        {
            // Every row is copied in turn, so the last row wins. With no rows the entity is left
            // as it was, so callers can't tell "not found" from a blank record here.
            foreach (DataRow dtrInfo in dstInfo.Tables[0].Rows)
            {
                // Vehicle event properties.
                objBE.Comment = dtrInfo.ReplaceNull<string>("fdComment");
                // ReplaceNull turns DB nulls into the type's fallback value, so a null ID or date
                // comes back as a value, never as an exception.
                objBE.VehicleID = dtrInfo.ReplaceNull<int>("fdVehicleID");
                objBE.VehicleEventID = dtrInfo.ReplaceNull<int>("fdVehicleEventID");
                objBE.EventDate = dtrInfo.ReplaceNull<DateTime>("fdEventDate");
                // These name and description columns have no "fd" prefix, unlike the rest. They
                // must match the aliases the by-ID procedure returns.
                objBE.EventDescription = dtrInfo.ReplaceNull<string>("EventDescription");
                objBE.EventID = dtrInfo.ReplaceNull<int>("fdEventID");
                objBE.EventName = dtrInfo.ReplaceNull<string>("EventName");
                objBE.EventSourceDescription = dtrInfo.ReplaceNull<string>("EventSourceDescription");
                objBE.EventSourceID = dtrInfo.ReplaceNull<int>("fdEventSourceID");
                objBE.EventSourceName = dtrInfo.ReplaceNull<string>("EventSourceName");
                objBE.EventSourceRecordID = dtrInfo.ReplaceNull<int>("fdEventSourceRecordID");
                objBE.EventTypeDescription = dtrInfo.ReplaceNull<string>("EventTypeDescription");
                objBE.EventTypeName = dtrInfo.ReplaceNull<string>("EventTypeName");
                objBE.LocationID = dtrInfo.ReplaceNull<int>("fdLocationID");
                objBE.VehicleEventCreateDate = dtrInfo.ReplaceNull<DateTime>("fdCreateDate");
                objBE.WorkDate = dtrInfo.ReplaceNull<DateTime>("fdWorkDate");
                objBE.UserID = dtrInfo.ReplaceNull<int>("fdUserID");
                objBE.EDIDateSent = dtrInfo.ReplaceNull<DateTime>("fdEDIDateSent");
                objBE.Shift = dtrInfo.ReplaceNull<int>("fdShift");
                objBE.Operator = dtrInfo.ReplaceNull<string>("fdOperator");
                objBE.Driver = dtrInfo.ReplaceNull<string>("fdDriver");
            }
        }

        /// <summary>
        /// Inserts a new vehicle event.
        /// </summary>
        /// <param name="objBE">The BE which contains the information needed to insert the record.</param>
        /// <returns>The ID of the inserted object.</returns>
        public int Insert(BE.VehicleEvent objBE)
        {
            // Parameters are added to the instance's insert table, so one instance can insert only
            // one event. A second Insert hits a duplicate key in Hashtable.Add.
            setInsertBasicParameters(objBE);
            return Insert();
        }

        /// <summary>
        /// Sets insert parameters.
        /// </summary>
        /// <param name="objBE">The BE to get the information from.</param>
        private void setInsertBasicParameters(BE.VehicleEvent objBE)
        {
            // Each value goes through ToDBNull so that empty values reach the procedure as DBNull.
            m_htbInsertParams.Add("@VehicleID", objBE.VehicleID.ToDBNull());
            m_htbInsertParams.Add("@EventID", objBE.EventID.ToDBNull());
            m_htbInsertParams.Add("@UserID", objBE.UserID.ToDBNull());
            m_htbInsertParams.Add("@Shift", objBE.Shift.ToDBNull());
            m_htbInsertParams.Add("@WorkDate", objBE.WorkDate.ToDBNull());
            m_htbInsertParams.Add("@Operator", objBE.Operator.ToDBNull());
            m_htbInsertParams.Add("@Driver", objBE.Driver.ToDBNull());
            m_htbInsertParams.Add("@EventSourceRecordID", objBE.EventSourceRecordID.ToDBNull());
            m_htbInsertParams.Add("@EventDate", objBE.EventDate.ToDBNull());
            m_htbInsertParams.Add("@EventSourceID", objBE.EventSourceID.ToDBNull());
            m_htbInsertParams.Add("@Comment", objBE.Comment.ToDBNull());
            m_htbInsertParams.Add("@LocationID", objBE.LocationID.ToDBNull());
            m_htbInsertParams.Add("@EDIDateSent", objBE.EDIDateSent.ToDBNull());
        }

        /// <summary>
        /// Inserts a new vehicle event.
        /// </summary>
        /// <returns>The ID of the inserted object.</returns>
        private int Insert()
        {
            // The new ID is read from the procedure's return value, so spVehicleEventInsert must
            // end with RETURN of the new key. A missing return value makes the cast fail.
            return (int)
                    SqlData.RunSql(
                    "RALDERIA",
                    "[dbo].[spVehicleEventInsert]",
                    m_htbInsertParams,
                    CommandType.StoredProcedure)["@RETURN_VALUE"];
        }

        /// <summary>
        /// Gets a data set with the vehicle event of the specified ID.
        /// </summary>
        /// <returns>Data set with the vehicle event that meets the specified filters.</returns>
        private DataSet Select()
        {
            // This check stops a call to the procedure without its key. Callers must fill the
            // select table through getObjectInfo first.
            if (m_htbSelectParams.ContainsKey("@VehicleEventID"))
            {
                // Mode 1 is paired here with a DataSet cast. The result is fully loaded and holds
                // no open connection.
                return
                    (DataSet)SqlData.GetData(
                        "RALDERIA",
                        "[dbo].[spVehicleEventSelectByID]",
                        m_htbSelectParams,
                        (int)Melsabex.RALDERIA.DA.ResultSetType.DataSet,
                        CommandType.StoredProcedure, "");
            }
            else
            {
                throw new Exception(
                    "Select() procedure requires VehicleEventID which was not provided");
            }
        }

	    /// <summary>
	    /// Looks up an existing event by vehicle, location and event type. The ID comes back as the
	    /// procedure's return value, not as a result set.
	    /// </summary>
	    public int SelectVehicleEventIDByVehicleIDLocationIDEventID(int vehicleID, int locationID, int eventID)
	    {
		    // A local table keeps this lookup apart from the instance tables, so repeated calls
		    // don't collide.
		    Hashtable parameters = new Hashtable();
            parameters.Add("@VehicleID", vehicleID);
            parameters.Add("@LocationID", locationID);
            parameters.Add("@EventID", eventID);
		    
            return (int)SqlData.RunSql
            (
	            "RALDERIA",
                "[dbo].[spVehicleEventIDSelectByVehicleIDLocationIDEventID]",
                parameters,
                CommandType.StoredProcedure
            )["@RETURN_VALUE"];
	    }
    }
}
