/*
 * Holds five trip figures, each a nullable int, so any of them can be absent on its own. Callers
 * must handle null before averaging or adding them.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spPrebayVanGetTripMetrics_Result
    {
        public Nullable<int> fdDriversReturned { get; set; }
        public Nullable<int> fdTurnAroundTime { get; set; }
        public Nullable<int> fdTimeToFirstPickup { get; set; }
        public Nullable<int> fdMinutesForPickups { get; set; }
        public Nullable<int> fdMinutesFromLastPickupToTripEnd { get; set; }
    }
}
