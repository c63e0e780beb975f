/*
 * Holds one manufacturer row with nullable rail, truck, drive-away and total counts.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spRPTRealTimeInTransitByCustomerID_Result
    {
        public string fdManufacturerName { get; set; }
        public Nullable<int> fdRailCount { get; set; }
        public Nullable<int> fdTruckCount { get; set; }
        public Nullable<int> fdDriveAwayCount { get; set; }
        /// <summary>
        /// fdTotal is stored, not summed. Counts of 2, 3 and 1 do not make it 6 unless assigned.
        /// </summary>
        public Nullable<int> fdTotal { get; set; }
    }
}
