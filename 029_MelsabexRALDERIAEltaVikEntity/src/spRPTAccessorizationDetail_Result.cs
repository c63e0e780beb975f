/*
 * Holds one work-order item row as settable properties. It carries extra members suffixed with 1
 * beside the ones they resemble, and nothing links any pair.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spRPTAccessorizationDetail_Result
    {
        public string fdWholeVIN { get; set; }
        public Nullable<int> fdLocationID { get; set; }
        public string fdOrderNumber { get; set; }
        public string fdVINModelName { get; set; }
        public int fdVehicleWorkOrderItemID { get; set; }
        public string fdOptionDescription { get; set; }
        public string fdOptionCode { get; set; }
        public string fdPartNumber { get; set; }
        public Nullable<decimal> fdStandardHours { get; set; }
        public string fdAddRemoveAction { get; set; }
        public string fdPriority { get; set; }
        public string fdParkZone { get; set; }
        public string fdBayLocation { get; set; }
        public string fdStatus { get; set; }
        /// <summary>
        /// fdLocationID1 is a non-nullable int separate from the nullable fdLocationID; setting one
        /// never changes the other.
        /// </summary>
        public int fdLocationID1 { get; set; }
        public int fdVehicleID { get; set; }
        public System.DateTime fdWorkOrderDate { get; set; }
        /// <summary>
        /// fdWholeVIN1 and fdOrderNumber1 are independent strings from fdWholeVIN and
        /// fdOrderNumber; they may hold different values or null.
        /// </summary>
        public string fdWholeVIN1 { get; set; }
        public string fdOrderNumber1 { get; set; }
        public bool fdCancelled { get; set; }
        /// <summary>
        /// fdCompleteDate is nullable while fdWorkOrderDate is not, so only the completion date can
        /// be absent.
        /// </summary>
        public Nullable<System.DateTime> fdCompleteDate { get; set; }
        public string fdComments { get; set; }
        public Nullable<int> fdMarketID { get; set; }
        public string fdVINLocationName { get; set; }
        public string fdVehicleNotesInline { get; set; }
    }
}
