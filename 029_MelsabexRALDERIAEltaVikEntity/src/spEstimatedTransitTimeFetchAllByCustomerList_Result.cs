/*
 * Plain data holder with the same nineteen members as spEstimatedTransitTimeFetchByID_Result in a
 * different order; it carries name strings beside the customer, origin and destination IDs, and
 * nothing keeps a name in step with its ID.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spEstimatedTransitTimeFetchAllByCustomerList_Result
    {
        public Nullable<int> fdUserID { get; set; }
        public Nullable<int> fdModifiedLastByUserID { get; set; }
        public Nullable<int> fdEndEffectiveDateUserID { get; set; }
        public Nullable<int> fdBorderCrossingTransitTimeID { get; set; }
        public string fdBorderCrossingLocation { get; set; }
        public string fdComment { get; set; }
        public Nullable<System.DateTime> fdCreateDate { get; set; }
        public Nullable<int> fdCustomerID { get; set; }
        public Nullable<System.DateTime> fdEndEffectiveDate { get; set; }
        public Nullable<System.DateTime> fdModifyDate { get; set; }
        /// <summary>
        /// With C# lifted operators, adding this to fdDaysFromOriginToBorder gives null when either
        /// is null, so 1.5m + null yields null.
        /// </summary>
        public Nullable<decimal> fdDaysFromBorderToDestination { get; set; }
        public Nullable<decimal> fdDaysFromOriginToBorder { get; set; }
        public Nullable<int> fdDestinationID { get; set; }
        public Nullable<int> fdOriginID { get; set; }
        /// <summary>
        /// Stored on its own; nothing checks it against the two leg values above.
        /// </summary>
        public Nullable<decimal> fdDaysEstimatedTransit { get; set; }
        public Nullable<int> fdTransportationModeID { get; set; }
        public string fdCustomerName { get; set; }
        public string fdOriginLocationName { get; set; }
        public string fdDestinationLocationName { get; set; }
    }
}
