/*
 * Holds one work-order item row with billing figures as settable properties. It is a third
 * distinct type with the same members as the two other log rows.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spRPTAccessorizationLog_Result
    {
        public int fdVehicleWorkOrderItemID { get; set; }
        public int fdVehicleID { get; set; }
        public System.DateTime fdWorkOrderDate { get; set; }
        public string fdWholeVIN { get; set; }
        public string fdVINModelName { get; set; }
        public string fdOrderNumber { get; set; }
        public string fdOptionDescription { get; set; }
        public string fdPartNumber { get; set; }
        public string fdOptionCode { get; set; }
        public string fdAddRemoveAction { get; set; }
        public bool fdCancelled { get; set; }
        /// <summary>
        /// fdCompleteDate is nullable, so an incomplete item has null here while fdCancelled can
        /// still be false.
        /// </summary>
        public Nullable<System.DateTime> fdCompleteDate { get; set; }
        public Nullable<decimal> fdStandardHours { get; set; }
        public string fdComments { get; set; }
        public Nullable<int> fdMarketID { get; set; }
        /// <summary>
        /// fdBillAmount, fdReading and fdStandardHours are nullable and not derived from each
        /// other. For example, hours 1 and rate 50 leave the amount null until it is assigned.
        /// </summary>
        public Nullable<decimal> fdBillAmount { get; set; }
        public Nullable<decimal> fdReading { get; set; }
        /// <summary>
        /// fdBillRate is non-nullable and defaults to 0.
        /// </summary>
        public decimal fdBillRate { get; set; }
    }
}
