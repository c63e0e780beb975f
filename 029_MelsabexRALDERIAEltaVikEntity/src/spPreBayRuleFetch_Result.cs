/*
 * Holds one rule row as plain get/set auto-properties, with the same rule, carrier, location and
 * bay-count fields as the group-scoped rule row plus user fields. It is a separate type, so one
 * cannot be assigned to the other without copying each property.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spPreBayRuleFetch_Result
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
        /// The begin and end dates are nullable, so a missing bound is null; code that checks a
        /// date range must handle HasValue being false on either side.
        /// </summary>
        public Nullable<System.DateTime> fdBeginDate { get; set; }
        public Nullable<System.DateTime> fdEndDate { get; set; }
        public string fdName { get; set; }
        public string fdDescription { get; set; }
        public int fdLocationID { get; set; }
        public Nullable<int> fdCarrierID { get; set; }
        public string fdSCAC { get; set; }
        public string fdCarrierName { get; set; }
        public string fdLocationName { get; set; }
        public System.DateTime fdCreateDate { get; set; }
        public Nullable<System.DateTime> fdModifyDate { get; set; }
        /// <summary>
        /// fdUserID is a nullable int, and the three name strings beside it lack the fd prefix.
        /// Each of the four can be null independently of the others.
        /// </summary>
        public Nullable<int> fdUserID { get; set; }
        public string UserName { get; set; }
        public string FirstName { get; set; }
        public string LastName { get; set; }
        /// <summary>
        /// Each bay count is stored on its own and defaults to 0; none is computed from capacity or
        /// the other counts.
        /// </summary>
        public int fdParkZoneRowBayTotalCount { get; set; }
        public int fdParkZoneRowBayActiveCount { get; set; }
        public int fdParkZoneRowBayBlockedCount { get; set; }
        public int fdParkZoneRowBayEmptyCount { get; set; }
        public int fdParkZoneRowBayFullCount { get; set; }
        public int fdParkZoneRowBayCapacity { get; set; }
    }
}
