/*
 * Holds one rule-group row with carrier and location details and three rule counts as settable
 * properties.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spPreBayRuleGroupFetch_Result
    {
        public int fdPreBayRuleGroupID { get; set; }
        public string fdName { get; set; }
        public string fdDescription { get; set; }
        public int fdLocationID { get; set; }
        public Nullable<int> fdCarrierID { get; set; }
        public string fdCarrierName { get; set; }
        public string fdSCAC { get; set; }
        public string fdLocationName { get; set; }
        /// <summary>
        /// Total, active and inactive rule counts are each stored separately; nothing enforces that
        /// active plus inactive equals total.
        /// </summary>
        public int fdRuleTotalCount { get; set; }
        public int fdRuleActiveCount { get; set; }
        public int fdRuleInActiveCount { get; set; }
    }
}
