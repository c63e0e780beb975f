/*
 * Loads, saves and deletes border-crossing transit-time rows through stored procedures in the
 * RALDERIA database, copying columns to and from a BorderCrossingTransitTime business entity. Each
 * public call fills one of the parameter tables inherited from DABase, and a private method then
 * passes that table to SqlData along with a fixed procedure name. getObjectInfo reads a DataSet
 * and maps its first table onto the entity, while Update and Insert map the entity onto
 * parameters. None of the parameter tables is cleared here, so the same key is added again if an
 * instance is reused for a second call of the same kind.
 */
using System;
using System.Collections;
using System.Data;
using System.Data.SqlClient;
using Melsabex.Data;
using Melsabex.Library;
using Melsabex.RALDERIA.EltaVik.BusinessEntity;
namespace Melsabex.RALDERIA.EltaVik.DA
{
    public class BorderCrossingTransitTime:DABase
    {
         #region Constructors
        public BorderCrossingTransitTime() : base () { }
        #endregion
        
        #region Fetch
        /// <summary>
        /// Adds the ID as the only select parameter, runs the select procedure and copies the
        /// result onto objBE. The DataSet is disposed once mapping ends, and if no row comes back
        /// objBE keeps the values it already had.
        /// </summary>
        public void getObjectInfo(int intBorderCrossingTransitTimeID, Melsabex.RALDERIA.EltaVik.BusinessEntity.BorderCrossingTransitTime objBE)
        {
            m_htbSelectParams.Add("@BorderCrossingTransitTimeID", intBorderCrossingTransitTimeID);
            // Default database
            using (DataSet dstInfo = Select())
            {
                setPropertiesBasic(dstInfo, objBE);
            }
        }

 

        /// <summary>
        /// Walks every row of the first table and assigns all eight properties each time, so with
        /// several rows the last row's values are the ones left on objBE. Each column is read
        /// through ReplaceNull with the property's own type, for example float for the two day
        /// counts.
        /// </summary>
        private void setPropertiesBasic(DataSet dstInfo, Melsabex.RALDERIA.EltaVik.BusinessEntity.BorderCrossingTransitTime objBE)
        {
            foreach(DataRow row in dstInfo.Tables[0].Rows)
            {
                objBE.BorderCrossingLocation = row.ReplaceNull<string>("fdBorderCrossingLocation");
                objBE.BorderCrossingTransitTimeID = row.ReplaceNull<int>("fdBorderCrossingTransitTImeID");
                objBE.BorderToDestinationDays = row.ReplaceNull<float>("fdDaysFromBorderToDestination");
                objBE.CustomerID = row.ReplaceNull<int>("fdCustomerID");
                objBE.DestinationLocationID = row.ReplaceNull<int>("fdDestinationID");
                objBE.OriginLocationID = row.ReplaceNull<int>("fdOriginID");
                objBE.OriginToBorderDays = row.ReplaceNull<float>("fdDaysFromOriginToBorder");
                objBE.TransporationModeID = row.ReplaceNull<int>("fdTransportationModeID");

            }
        }
        #endregion
        
        #region Update, Insert
        /// <summary>
        /// Sends the key and every editable column to the update procedure. The returned ID is the
        /// one already on objBE, not a value read back from the database.
        /// </summary>
        public virtual int Update(Melsabex.RALDERIA.EltaVik.BusinessEntity.BorderCrossingTransitTime objBE)
        {
            setUpdateBasicParameters(objBE);
            Update();
            return objBE.BorderCrossingTransitTimeID;
        }

        private void setUpdateBasicParameters(Melsabex.RALDERIA.EltaVik.BusinessEntity.BorderCrossingTransitTime  objBE)
        {
            // The private Update() checks for this key before it calls the procedure.
            m_htbUpdateParams.Add("@BorderCrossingTransitTimeID", objBE.BorderCrossingTransitTimeID);
            m_htbUpdateParams.Add("@CustomerID", objBE.CustomerID);
            m_htbUpdateParams.Add("@TransportationModeID", objBE.TransporationModeID);
            m_htbUpdateParams.Add("@OriginID", objBE.OriginLocationID);
            m_htbUpdateParams.Add("@DestinationID", objBE.DestinationLocationID);
            m_htbUpdateParams.Add("@BorderCrossingLocation", objBE.BorderCrossingLocation);
            m_htbUpdateParams.Add("@DaysFromOriginToBorder", objBE.OriginToBorderDays);
            m_htbUpdateParams.Add("@DaysFromBorderToDestination", objBE.BorderToDestinationDays);
        }

        /// <summary>
        /// The entity's ID is not among the insert parameters, and the result is whatever the
        /// insert procedure reports as its return value.
        /// </summary>
        public int Insert(Melsabex.RALDERIA.EltaVik.BusinessEntity.BorderCrossingTransitTime objBE)
        {
            setInsertBasicParameters(objBE);
            return Insert();
        }

        private void setInsertBasicParameters(Melsabex.RALDERIA.EltaVik.BusinessEntity.BorderCrossingTransitTime objBE)
        {
            m_htbInsertParams.Add("@CustomerID", objBE.CustomerID);
            m_htbInsertParams.Add("@TransportationModeID", objBE.TransporationModeID);
            m_htbInsertParams.Add("@OriginID", objBE.OriginLocationID);
            m_htbInsertParams.Add("@DestinationID", objBE.DestinationLocationID);
            m_htbInsertParams.Add("@BorderCrossingLocation", objBE.BorderCrossingLocation);
            m_htbInsertParams.Add("@DaysFromOriginToBorder", objBE.OriginToBorderDays);
            m_htbInsertParams.Add("@DaysFromBorderToDestination", objBE.BorderToDestinationDays);

        }
        #endregion
        
        #region SQL Access
        private int Insert()
        {

            // Default database
            return (int)SqlData.RunSql("RALDERIA", "[dbo].[spBorderCrossingTransitTimeInsert]", m_htbInsertParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
        }

        private void Update()
        {
            if (m_htbUpdateParams.ContainsKey("@BorderCrossingTransitTimeID"))
                SqlData.RunSql("RALDERIA", "[dbo].[spBorderCrossingTransitTimeUpdate]", m_htbUpdateParams, CommandType.StoredProcedure);
            else
                throw new Exception("Update() procedure requires @BorderCrossingTransitTimeID which was not provided");

        }

        private DataSet Select()
        {
            if (m_htbSelectParams.ContainsKey("@BorderCrossingTransitTimeID"))
                return (DataSet)SqlData.GetData("RALDERIA", "[dbo].[spBorderCrossingTransitTimeSelect]", m_htbSelectParams, (int)Melsabex.RALDERIA.DA.ResultSetType.DataSet, CommandType.StoredProcedure, "");
            else
                throw new Exception("Select() procedure requires BorderCrossingTransitTimeID which was not provided");
        }

        /// <summary>
        /// Static, so it shares no parameter state with any instance; an empty Hashtable is passed
        /// because the select-all procedure is given no arguments.
        /// </summary>
        public static DataSet GetBorderCrossingTransitTimes()
        {
            Hashtable htbParms = new Hashtable();
            return (DataSet)SqlData.GetData("RALDERIA", "[dbo].[spBorderCrossingTransitTimeSelectAll]", htbParms, (int)Melsabex.RALDERIA.DA.ResultSetType.DataSet, CommandType.StoredProcedure, "");
        }

        /// <summary>
        /// Unlike Select and Update, no key check comes before the call.
        /// </summary>
        public void Delete(int intBorderCrossingTransitTimeID)
        {
            m_htbRemoveParams.Add("@BorderCrossingTransitTimeID", intBorderCrossingTransitTimeID);
            SqlData.RunSql("RALDERIA", "[dbo].[spBorderCrossingTransitTimeDelete]", m_htbRemoveParams, CommandType.StoredProcedure);
        }

        #endregion
    }
}
