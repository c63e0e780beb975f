/*
 * Static entry points for planned carrier rules. One runs a filtered query and maps each row into
 * a new entity in a collection. The other returns a business object loaded by rule ID.
 */
using System;
using System.Data;
using Melsabex.RALDERIA.EltaVik.BusinessEntity;
using Melsabex.RALDERIA.EltaVik.BO;
using Melsabex.Library;


namespace Melsabex.RALDERIA.EltaVik.BO
{
    public class PlannedCarrierRuleMaintenance
    {
        #region Methods
        public static PlannedCarrierRuleCollection GetRules( PlannedCarrierRuleFilter objRF)
        {
            PlannedCarrierRuleCollection oRC = new PlannedCarrierRuleCollection();
            Melsabex.RALDERIA.EltaVik.DA.PlannedCarrierRuleMaintenance objDA = new Melsabex.RALDERIA.EltaVik.DA.PlannedCarrierRuleMaintenance();

            // The filter object goes to the data layer as is. The using block disposes the reader
            // even when a column read throws, and no collection is returned in that case.
            using (IDataReader dr = objDA.GetRules(objRF))
            {
                while (dr.Read())
                {
                    Melsabex.RALDERIA.EltaVik.BusinessEntity.PlannedCarrierRule obr = new Melsabex.RALDERIA.EltaVik.BusinessEntity.PlannedCarrierRule();
                    obr.Active = dr.ReplaceNull<Boolean>("fdActive");
                    obr.BeginDate = dr.ReplaceNull<DateTime>("fdBeginDate");
                    obr.CarrierID = dr.ReplaceNull<Int32>("fdCarrierID");
                    obr.CarrierName = dr.ReplaceNull<String>("fdCarrierName");
                    // The origin and destination IDs come from columns fdOriginID and
                    // fdDestinationID, whose names differ from the properties, so a rename on
                    // either side must keep them paired.
                    obr.DestinationLocationID = dr.ReplaceNull<Int32>("fdDestinationID");
                    obr.DestinationLocationName = dr.ReplaceNull<String>("fdDestinationLocationName");
                    obr.EndDate = dr.ReplaceNull<DateTime>("fdEndDate");
                    obr.OriginLocationID = dr.ReplaceNull<Int32>("fdOriginID");
                    obr.OriginLocationName = dr.ReplaceNull<String>("fdOriginLocationName");
                    obr.TransportationModeID = dr.ReplaceNull<Int32>("fdTransportationModeID");
                    obr.TransportationModeDescription = dr.ReplaceNull<String>("fdTransportationMode");
                    obr.PlannedCarrierRuleID = dr.ReplaceNull<Int32>("fdPlannedCarrierRuleID");
                    obr.Priority = dr.ReplaceNull<Int32>("fdPriority");
                    oRC.Add(obr);
                }
            }
            // With no matching rows, the result is an empty collection, not null.
            return oRC;
        }

        /// <summary>
        /// Inside this namespace the name resolves to the business-object PlannedCarrierRule, so
        /// the returned object already holds the rule its constructor loaded.
        /// </summary>
        public static PlannedCarrierRule odsGetRuleByID(int intPlannedCarrierRuleID)
        {
            return new PlannedCarrierRule(intPlannedCarrierRuleID);
        }
        #endregion
    }
}
