/*
 * Holds one work-order item row with billing figures as settable properties. There is no logic, so
 * billing values are not derived from hours or rate.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spRPTAccessorizationLogNoMarket_Result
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
        /// fdCompleteDate being null means no completion date; fdCancelled is a separate bool that
        /// defaults to false.
        /// </summary>
        public Nullable<System.DateTime> fdCompleteDate { get; set; }
        public Nullable<decimal> fdStandardHours { get; set; }
        public string fdComments { get; set; }
        public Nullable<int> fdMarketID { get; set; }
        /// <summary>
        /// fdBillAmount is stored, not computed. With fdStandardHours 1.5 and fdBillRate 40, it
        /// stays null until set rather than becoming 60.
        /// </summary>
        public Nullable<decimal> fdBillAmount { get; set; }
        public Nullable<decimal> fdReading { get; set; }
        /// <summary>
        /// fdBillRate is non-nullable, so an unset rate reads 0 while the nullable amount and
        /// reading read null.
        /// </summary>
        public decimal fdBillRate { get; set; }
    }
}
