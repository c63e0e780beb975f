/*
 * Holds one rule-group row as settable properties: id, name, carrier and location details, and
 * rule tallies, with no logic of its own.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spPreBayRuleGroupFetchAll_Result
    {
        public int fdPreBayRuleGroupID { get; set; }
        public string fdName { get; set; }
        public string fdDescription { get; set; }
        public Nullable<int> fdCarrierID { get; set; }
        public string fdCarrierName { get; set; }
        public string fdSCAC { get; set; }
        public int fdLocationID { get; set; }
        public string fdLocationName { get; set; }
        /// <summary>
        /// The active and inactive counts are separate ints with no stored total. A caller needing
        /// one adds them, so 3 active plus 2 inactive gives 5.
        /// </summary>
        public int fdRuleActiveCount { get; set; }
        public int fdRuleInActiveCount { get; set; }
    }
}
