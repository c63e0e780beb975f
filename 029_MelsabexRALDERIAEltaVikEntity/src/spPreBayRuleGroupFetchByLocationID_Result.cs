/*
 * Holds one rule-group row with carrier, location, rule counts and bay figures as plain
 * auto-properties. Nothing here computes or validates any value.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spPreBayRuleGroupFetchByLocationID_Result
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
        /// <summary>
        /// fdParkZoneRowBayAvailable is stored, not derived. With capacity 20 and full 15 it is not
        /// set to 5 automatically, so it can disagree with the other counts if filled
        /// inconsistently.
        /// </summary>
        public int fdParkZoneRowBayTotalCount { get; set; }
        public int fdParkZoneRowBayCapacity { get; set; }
        public int fdParkZoneRowBayFullCount { get; set; }
        public int fdParkZoneRowBayAvailable { get; set; }
    }
}
