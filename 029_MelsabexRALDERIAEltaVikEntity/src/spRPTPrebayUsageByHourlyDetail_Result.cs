/*
 * Holds one hourly usage row as settable properties: location, event source, operator, device,
 * date parts and a total.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spRPTPrebayUsageByHourlyDetail_Result
    {
        public int fdLocationID { get; set; }
        public int fdEventSourceID { get; set; }
        public string fdEventSource { get; set; }
        public string fdOperator { get; set; }
        public string fdDeviceName { get; set; }
        /// <summary>
        /// fdDate and the separate fdYear, fdMonth and fdHour are all nullable and not derived from
        /// one another; a date with hour 14 does not set fdHour to 14.
        /// </summary>
        public Nullable<System.DateTime> fdDate { get; set; }
        public Nullable<int> fdYear { get; set; }
        public Nullable<int> fdMonth { get; set; }
        public Nullable<int> fdHour { get; set; }
        public Nullable<int> Total { get; set; }
    }
}
