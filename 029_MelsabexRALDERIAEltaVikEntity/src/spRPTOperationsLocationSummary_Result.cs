/*
 * Holds one location summary row as settable properties: location and region, capacity, volume,
 * load and vehicle counts, dwell figures and assignment counts. Almost every numeric member is
 * nullable, so an unset instance reads mostly null.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spRPTOperationsLocationSummary_Result
    {
        public string fdLocationName { get; set; }
        public string fdRegion { get; set; }
        /// <summary>
        /// fdLocationID is nullable here, so a row can lack a location id entirely.
        /// </summary>
        public Nullable<int> fdLocationID { get; set; }
        public Nullable<int> fdCapacity { get; set; }
        public string fdLocationType { get; set; }
        public Nullable<int> currentvolume { get; set; }
        public Nullable<int> inboundloadcount { get; set; }
        public Nullable<int> inboundvehiclecount { get; set; }
        public Nullable<int> outboundloadcount { get; set; }
        public Nullable<int> outboundvehiclecount { get; set; }
        public Nullable<System.DateTime> lastinventorydate { get; set; }
        /// <summary>
        /// avgdwell and averagedwelltime are two separate nullable ints; nothing ties them, so they
        /// can differ.
        /// </summary>
        public Nullable<int> avgdwell { get; set; }
        public Nullable<int> maxdwell { get; set; }
        public Nullable<int> plannedloadcount { get; set; }
        /// <summary>
        /// The pending and no-pending assignment counts are stored separately and not required to
        /// add up to plannedloadcount.
        /// </summary>
        public Nullable<int> nopendingloadassignment { get; set; }
        public Nullable<int> pendingloadassignment { get; set; }
        public Nullable<int> nocarrierassignment { get; set; }
        public Nullable<int> vehiclesonhold { get; set; }
        public Nullable<int> averagedwelltime { get; set; }
    }
}
