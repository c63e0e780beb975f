using System;
using System.Data;
using Melsabex.Data;
using Melsabex.Library;
using BE = Melsabex.RALDERIA.EltaVik.BusinessEntity;

namespace Melsabex.RALDERIA.EltaVik.DA
{
    /// <summary>
    /// Maintains the rules that choose a planned carrier. Each instance's parameter tables fill
    /// once, so use a new instance per operation.
    /// </summary>
    public class PlannedCarrierRuleMaintenance : DABase
    {
        public PlannedCarrierRuleMaintenance() {}

        public void getRuleByID(int intPlannedCarrierRuleID, BE.PlannedCarrierRule objBE)
        {
            // Hashtable.Add throws on a repeated key, so call this once per instance.
            m_htbSelectParams.Add("@PlannedCarrierRuleID", intPlannedCarrierRuleID);
            using (DataSet dstInfo = SelectByID())
            {
                setPropertiesBasic(dstInfo, objBE);
            }
        }

        /// <summary>
        /// Returns an open reader that the caller must dispose. Unset filters go as DBNull, so the
        /// procedure treats them as "any".
        /// </summary>
        public IDataReader GetRules(BE.PlannedCarrierRuleFilter objRF)
        {
            m_htbSelectParams.Add("@OriginLocationID", objRF.OriginLocationID.ToDBNull());
            m_htbSelectParams.Add("@DestinationLocationID", objRF.DestinationLocationID.ToDBNull());
            // When Active is null the parameter is left out, so the procedure's own default
            // applies. True goes as 1 and false as 0.
            if(objRF.Active != null) m_htbSelectParams.Add("@Active", (objRF.Active == true ? 1 : 0));
            m_htbSelectParams.Add("@CarrierID", objRF.CarrierID.ToDBNull());
            m_htbSelectParams.Add("@BeginDate", objRF.RuleBeginDate.ToDBNull());
            m_htbSelectParams.Add("@EndDate", objRF.RuleEndDate.ToDBNull());
            m_htbSelectParams.Add("@Priority", objRF.Priority.ToDBNull());
            m_htbSelectParams.Add("@TransportationModeID", objRF.TransportationModeID.ToDBNull());

            return SelectRules();
        }

        /// <summary>
        /// Sets the given properties of the planned carrier rule.
        /// </summary>
        /// <param name="dstInfo">The ado.net dataset with the required information.</param>
        /// <param name="objBE">The planned carrier rule to set the properties to.</param>
        private void setPropertiesBasic(DataSet dstInfo, BE.PlannedCarrierRule objBE)
        {
            // The last row wins. With no rows the entity is left unchanged.
            foreach (DataRow dtrInfo in dstInfo.Tables[0].Rows)
            {
                objBE.PlannedCarrierRuleID = dtrInfo.ReplaceNull<int>("fdPlannedCarrierRuleID");
                objBE.Active = dtrInfo.ReplaceNull<bool>("fdActive");
                objBE.BeginDate = dtrInfo.ReplaceNull<DateTime>("fdBeginDate");
                objBE.CarrierID = dtrInfo.ReplaceNull<int>("fdCarrierID");
                objBE.CarrierName = dtrInfo.ReplaceNull<string>("fdCarrierName");
                // The column names differ from the property names here (fdDestinationID,
                // fdOriginID, fdTransportationMode). They must match the procedure's output.
                objBE.DestinationLocationID = dtrInfo.ReplaceNull<int>("fdDestinationID");
                objBE.DestinationLocationName = dtrInfo.ReplaceNull<string>("fdDestinationLocationName");
                objBE.EndDate = dtrInfo.ReplaceNull<DateTime>("fdEndDate");
                objBE.OriginLocationID = dtrInfo.ReplaceNull<int>("fdOriginID");
                objBE.OriginLocationName = dtrInfo.ReplaceNull<string>("fdOriginLocationName");
                objBE.TransportationModeID = dtrInfo.ReplaceNull<int>("fdTransportationModeID");
                objBE.TransportationModeDescription = dtrInfo.ReplaceNull<string>("fdTransportationMode");
                objBE.Priority = dtrInfo.ReplaceNull<int>("fdPriority");
            }
        }

        /// <summary>
        /// Saves a planned carrier rule.
        /// </summary>
        /// <param name="objBE">The BE which contains the information needed to save the record.</param>
        /// <returns>The ID of the planned carrier rule.</returns>
        public int Save(BE.PlannedCarrierRule objBE)
        {
            // The returned ID is the caller's own value, because the update procedure returns
            // nothing.
            setUpdateBasicParameters(objBE);
            Update();
            return objBE.PlannedCarrierRuleID;
        }

        /// <summary>
        /// Sets update parameters.
        /// </summary>
        /// <param name="objBE">The BE to get the information from.</param>
        private void setUpdateBasicParameters(BE.PlannedCarrierRule objBE)
        {
            m_htbUpdateParams.Add("@PlannedCarrierRuleID", objBE.PlannedCarrierRuleID);
            m_htbUpdateParams.Add("@OriginLocationID", objBE.OriginLocationID.ToDBNull());
            m_htbUpdateParams.Add("@DestinationLocationID", objBE.DestinationLocationID.ToDBNull());
            // CarrierID is sent without ToDBNull, so a value is always expected.
            m_htbUpdateParams.Add("@CarrierID", objBE.CarrierID);
            m_htbUpdateParams.Add("@BeginDate", objBE.BeginDate.ToDBNull());
            m_htbUpdateParams.Add("@EndDate", objBE.EndDate.ToDBNull());
            m_htbUpdateParams.Add("@Priority", objBE.Priority.ToDBNull());
            // Active is sent as a 1/0 flag, the same as on insert and in the filter.
            m_htbUpdateParams.Add("@Active", (objBE.Active) ? 1: 0);
            m_htbUpdateParams.Add("@TransportationModeID", objBE.TransportationModeID.ToDBNull());
        }

        /// <summary>
        /// Inserts a new planned carrier rule.
        /// </summary>
        /// <param name="objBE">The BE which contains the information needed to insert the record.</param>
        /// <returns>The ID of the inserted object.</returns>
        public int Insert(BE.PlannedCarrierRule objBE)
        {
            setInsertBasicParameters(objBE);
            return Insert();
        }

        /// <summary>
        /// Sets insert parameters.
        /// </summary>
        /// <param name="objBE">The BE to get the information from.</param>
        private void setInsertBasicParameters(BE.PlannedCarrierRule objBE)
        {
            m_htbInsertParams.Add("@OriginLocationID", objBE.OriginLocationID.ToDBNull());
            m_htbInsertParams.Add("@DestinationLocationID", objBE.DestinationLocationID.ToDBNull());
            m_htbInsertParams.Add("@CarrierID", objBE.CarrierID);
            m_htbInsertParams.Add("@BeginDate", objBE.BeginDate.ToDBNull());
            m_htbInsertParams.Add("@EndDate", objBE.EndDate.ToDBNull());
            m_htbInsertParams.Add("@Priority", objBE.Priority.ToDBNull());
            m_htbInsertParams.Add("@Active", (objBE.Active) ? 1 : 0);
            m_htbInsertParams.Add("@TransportationModeID", objBE.TransportationModeID.ToDBNull());
        }

        /// <summary>
        /// Deletes a Planned Carrier Rule from the database.
        /// </summary>
        /// <param name="intPlannedCarrierRuleID">Planned Carrier Rule ID.</param>
        public void Delete(int intPlannedCarrierRuleID)
        {
            // Deletion uses the separate remove table, so it doesn't collide with update or insert
            // parameters on the same instance.
            m_htbRemoveParams.Add("@PlannedCarrierRuleID", intPlannedCarrierRuleID);

            Delete();
        }

        /// <summary>
        /// Deletes records in the database given the specified parameters.
        /// </summary>
        private void Delete()
        {
            // There is no key check here, because the public Delete always adds the ID first.
            SqlData.RunSql(
                "RALDERIA",
                "[dbo].[spPlannedCarrierRuleDelete]",
                m_htbRemoveParams,
                CommandType.StoredProcedure);
        }

        /// <summary>
        /// Inserts a new planned carrier rule.
        /// </summary>
        /// <returns>The ID of the inserted object.</returns>
        private int Insert()
        {
            // spPlannedCarrierRuleInsert must RETURN the new rule ID for this cast to succeed.
            return
                (int)
                    SqlData.RunSql(
                    "RALDERIA",
                    "[dbo].[spPlannedCarrierRuleInsert]",
                    m_htbInsertParams,
                    CommandType.StoredProcedure)["@RETURN_VALUE"];
        }

        /// <summary>
        /// Update data in the database given the specified parameters.
        /// </summary>
        private void Update()
        {
            if (m_htbUpdateParams.ContainsKey("@PlannedCarrierRuleID"))
            {
                SqlData.RunSql(
                    "RALDERIA",
                    "[dbo].[spPlannedCarrierRuleUpdate]",
                    m_htbUpdateParams,
                    CommandType.StoredProcedure);
            }
            else
            {
                throw new Exception(
                    "Update() procedure requires @PlannedCarrierRuleID which was not provided");
            }
        }

        /// <summary>
        /// Gets data from database given the specified parameters.
        /// </summary>
        /// <returns>A DataSet with the data of the query.</returns>
        private DataSet SelectByID()
        {
            if (m_htbSelectParams.ContainsKey("@PlannedCarrierRuleID"))
            {
                // Mode 1 is paired with a DataSet cast, so the row is fully loaded before mapping.
                return 
                    (DataSet)SqlData.GetData(
                    "RALDERIA",
                    "[dbo].[spPlannedCarrierRuleSelectByID]",
                    m_htbSelectParams,
                    (int)Melsabex.RALDERIA.DA.ResultSetType.DataSet,
                    CommandType.StoredProcedure, "");
            }
            else
            {
                throw new Exception(
                    "Select() procedure requires PlannedCarrierRuleID which was not provided");
            }
        }

        /// <summary>
        /// Gets all rules that meet the filter given as parameter.
        /// </summary>
        /// <returns>An IDataReader with the data of the query.</returns>
        private IDataReader SelectRules()
        {
            // Mode 2 is paired with an IDataReader cast. Filters may all be DBNull, in which case
            // the procedure decides what comes back.
            return 
                (IDataReader)SqlData.GetData(
                "RALDERIA",
                "[dbo].[spPlannedCarrierRuleSelect]",
                m_htbSelectParams,
                (int)SqlData.ACTION_OPTIONS.RETURN_DR,
                CommandType.StoredProcedure, "");
        }
    }
}
