/*
 * Holds one rule-group row with the same members as spPreBayRuleGroupFetchByLocationID_Result. It
 * is a distinct type, so results of one cannot be assigned to the other without copying each
 * property.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spPrebayRuleGroupFetchAllByLocationID_Result
    {
        public int fdPreBayRuleGroupID { get; set; }
        public string fdName { get; set; }
        public string fdDescription { get; set; }
        public Nullable<int> fdCarrierID { get; set; }
        public string fdCarrierName { get; set; }
        public string fdSCAC { get; set; }
        public int fdLocationID { get; set; }
        public string fdLocationName { get; set; }
        public int fdRuleTotalCount { get; set; }
        public int fdRuleActiveCount { get; set; }
        public int fdParkZoneRowBayTotalCount { get; set; }
        public int fdParkZoneRowBayCapacity { get; set; }
        public int fdParkZoneRowBayFullCount { get; set; }
        /// <summary>
        /// fdParkZoneRowBayAvailable is stored independently. For example, capacity 12 and full 12
        /// does not force it to 0, so callers relying on it trust whatever value was set.
        /// </summary>
        public int fdParkZoneRowBayAvailable { get; set; }
    }
}
