/*
 * Lists, inserts, updates and deletes transit times for transport legs, each through one RALDERIA
 * procedure. Every method clears its inherited parameter table before filling it, so one instance
 * can serve any sequence of calls. Insert stores the procedure's return value on the entity as its
 * ID, and Update and Delete key on that ID.
 */
using System.Data;
using Melsabex.Data;
using Melsabex.Library;

namespace Melsabex.RALDERIA.EltaVik.DA
{
    public class TransportationLegTransitTime
         : DABase
    {
        /// <summary>
        /// Lists transit times for the given user. The caller owns and must dispose the returned
        /// reader.
        /// </summary>
        public IDataReader SelectAll(int intUserID)
        {
            m_htbSelectParams.Clear();
            m_htbSelectParams.Add("@UserID", intUserID);
            return SqlData.GetDataReader(
                    Melsabex.Data.Configuration.Databases.RALDERIA,
                    "[dbo].[spTransportationLegTransitTimeSelectAll]", m_htbSelectParams,
                    System.Data.CommandType.StoredProcedure);
        }

        /// <summary>
        /// EstimatedHours uses ToDBNull with no argument and TransportationModeID uses -1. Update
        /// applies the same calls, so both procedures receive these fields the same way.
        /// </summary>
        public int Insert(Melsabex.RALDERIA.EltaVik.BusinessEntity.TransportationLegTransitTime objTransportationLegTransitTime)
        {
            m_htbInsertParams.Clear();
            m_htbInsertParams.Add("@OriginID", objTransportationLegTransitTime.OriginID);
            m_htbInsertParams.Add("@DestinationID", objTransportationLegTransitTime.DestinationID);
            m_htbInsertParams.Add("@EstimatedHours", objTransportationLegTransitTime.EstimatedHours.ToDBNull());
            m_htbInsertParams.Add("@TransportationModeID", objTransportationLegTransitTime.TransportationModeID.ToDBNull(-1));
            
            // Unboxed straight to int, so a null or non-int return value throws instead of giving
            // 0.
            int intnew = (int)SqlData.RunSql(
                    Melsabex.Data.Configuration.Databases.RALDERIA,
                    "[dbo].[spTransportationLegTransitTimeInsert]", m_htbInsertParams,
                    System.Data.CommandType.StoredProcedure)[SqlData.RETURN_VALUE];

            objTransportationLegTransitTime.ID = intnew;
            return intnew;
        }
        
        /// <summary>
        /// Sends every field keyed by the entity's ID, which must come from an earlier Insert or
        /// read.
        /// </summary>
        public void Update(Melsabex.RALDERIA.EltaVik.BusinessEntity.TransportationLegTransitTime objTransportationLegTransitTime)
        {
            m_htbUpdateParams.Clear();
            m_htbUpdateParams.Add("@TransportationLegTransitTimeID", objTransportationLegTransitTime.ID);
            m_htbUpdateParams.Add("@OriginID", objTransportationLegTransitTime.OriginID);
            m_htbUpdateParams.Add("@DestinationID", objTransportationLegTransitTime.DestinationID);
            m_htbUpdateParams.Add("@EstimatedHours", objTransportationLegTransitTime.EstimatedHours.ToDBNull());
            m_htbUpdateParams.Add("@TransportationModeID", objTransportationLegTransitTime.TransportationModeID.ToDBNull(-1));

            SqlData.RunSql(
                    Melsabex.Data.Configuration.Databases.RALDERIA,
                    "[dbo].[spTransportationLegTransitTimeUpdate]", m_htbUpdateParams,
                    System.Data.CommandType.StoredProcedure);
        }

        public void Delete(Melsabex.RALDERIA.EltaVik.BusinessEntity.TransportationLegTransitTime objTransportationLegTransitTime)
        {
            m_htbRemoveParams.Clear();
            m_htbRemoveParams.Add("@TransportationLegTransitTimeID", objTransportationLegTransitTime.ID);
            SqlData.RunSql(
                    Melsabex.Data.Configuration.Databases.RALDERIA,
                    "[dbo].[spTransportationLegTransitTimeDelete]", m_htbRemoveParams,
                    System.Data.CommandType.StoredProcedure);
        }
    }
}
