/*
 * Holds one rule row as plain get/set auto-properties, covering rule fields, carrier and location
 * fields, audit dates and bay counts. No member reads, derives or checks another. Any agreement
 * between values, such as counts that should add up, depends entirely on whoever fills the object.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spPreBayRuleFetchByPreBayRuleGroupID_Result
    {
        public int fdPreBayRuleID { get; set; }
        public int fdPreBayRuleGroupID { get; set; }
        public bool fdActive { get; set; }
        public int fdPriority { get; set; }
        public string fdVINMask { get; set; }
        public string fdProductionStatus { get; set; }
        public string fdRouteCode { get; set; }
        public string fdDealerCode { get; set; }
        public string fdWildcard { get; set; }
        /// <summary>
        /// Both date bounds are nullable, so an open bound reads as null rather than a default
        /// date; any comparison against them has to test HasValue first.
        /// </summary>
        public Nullable<System.DateTime> fdBeginDate { get; set; }
        public Nullable<System.DateTime> fdEndDate { get; set; }
        public string fdName { get; set; }
        public string fdDescription { get; set; }
        /// <summary>
        /// fdCarrierID can be null while fdSCAC and fdCarrierName are strings that may also be
        /// null, and nothing ties the three together.
        /// </summary>
        public Nullable<int> fdCarrierID { get; set; }
        public string fdSCAC { get; set; }
        public string fdCarrierName { get; set; }
        public int fdLocationID { get; set; }
        public string fdLocationName { get; set; }
        /// <summary>
        /// fdCreateDate is a non-nullable DateTime, so an instance that was never set holds
        /// DateTime.MinValue, not null.
        /// </summary>
        public System.DateTime fdCreateDate { get; set; }
        public Nullable<System.DateTime> fdModifyDate { get; set; }
        /// <summary>
        /// The six bay counts are independent ints that default to 0. For example, setting total to
        /// 10 and full to 4 leaves the empty count at 0 until it is set too.
        /// </summary>
        public int fdParkZoneRowBayTotalCount { get; set; }
        public int fdParkZoneRowBayActiveCount { get; set; }
        public int fdParkZoneRowBayBlockedCount { get; set; }
        public int fdParkZoneRowBayEmptyCount { get; set; }
        public int fdParkZoneRowBayFullCount { get; set; }
        public int fdParkZoneRowBayCapacity { get; set; }
    }
}
