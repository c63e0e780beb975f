/*
 * Holds one rule group's id, name and bay availability figures as settable properties.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spPrebayMonitor_RulesLowOnBays_Result
    {
        public int fdPreBayRuleGroupID { get; set; }
        public string fdName { get; set; }
        public int AvailableCount { get; set; }
        /// <summary>
        /// Only fdFullBays is nullable, so it can read null while AvailableCount and fdCapacity
        /// fall back to 0 when unset.
        /// </summary>
        public Nullable<int> fdFullBays { get; set; }
        public int fdCapacity { get; set; }
    }
}
