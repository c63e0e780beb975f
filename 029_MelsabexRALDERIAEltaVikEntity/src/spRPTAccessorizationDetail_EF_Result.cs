/*
 * Holds one work-order item row as settable properties: VIN, order, model, option and part, hours,
 * action, priority, zone, bay, status, dates, cancellation, comments and location ids. Nothing is
 * computed, so every value is exactly as assigned.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spRPTAccessorizationDetail_EF_Result
    {
        public string fdWholeVIN { get; set; }
        /// <summary>
        /// fdLocationID is nullable while fdCurrentLocationID is a plain int, so the first can be
        /// null and the second reads 0 when unset; neither is copied into the other.
        /// </summary>
        public Nullable<int> fdLocationID { get; set; }
        public string fdOrderNumber { get; set; }
        public string fdVINModelName { get; set; }
        public int fdVehicleWorkOrderItemID { get; set; }
        public string fdOptionDescription { get; set; }
        public string fdOptionCode { get; set; }
        public string fdPartNumber { get; set; }
        /// <summary>
        /// fdStandardHours is a nullable decimal, so missing hours are null, not 0.
        /// </summary>
        public Nullable<decimal> fdStandardHours { get; set; }
        public string fdAddRemoveAction { get; set; }
        /// <summary>
        /// fdPriority is a string here, not a number, so ordering by it is textual: "10" sorts
        /// before "9".
        /// </summary>
        public string fdPriority { get; set; }
        public string fdParkZone { get; set; }
        public string fdBayLocation { get; set; }
        public string fdStatus { get; set; }
        public int fdVehicleID { get; set; }
        /// <summary>
        /// fdWorkOrderDate always holds a value, while fdCompleteDate is nullable, so null there is
        /// the only way to express that no completion date was recorded.
        /// </summary>
        public System.DateTime fdWorkOrderDate { get; set; }
        public bool fdCancelled { get; set; }
        public Nullable<System.DateTime> fdCompleteDate { get; set; }
        public string fdComments { get; set; }
        public Nullable<int> fdMarketID { get; set; }
        public string fdVINLocationName { get; set; }
        public string fdVehicleNotesInline { get; set; }
        public int fdCurrentLocationID { get; set; }
    }
}
