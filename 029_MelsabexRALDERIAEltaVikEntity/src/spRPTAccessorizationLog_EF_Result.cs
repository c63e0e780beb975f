/*
 * Holds one work-order item row with billing figures, with the same members as the no-market log
 * row but as a separate type, so values must be copied member by member.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spRPTAccessorizationLog_EF_Result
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
        /// Only the completion date can be null; fdWorkOrderDate reads DateTime.MinValue when
        /// unset.
        /// </summary>
        public Nullable<System.DateTime> fdCompleteDate { get; set; }
        public Nullable<decimal> fdStandardHours { get; set; }
        public string fdComments { get; set; }
        public Nullable<int> fdMarketID { get; set; }
        /// <summary>
        /// fdBillAmount is stored independently of hours and rate. Hours 2 at rate 30 does not fill
        /// it with 60.
        /// </summary>
        public Nullable<decimal> fdBillAmount { get; set; }
        public Nullable<decimal> fdReading { get; set; }
        /// <summary>
        /// fdBillRate is a plain decimal, so it reads 0 when unset, unlike the nullable amount and
        /// reading above.
        /// </summary>
        public decimal fdBillRate { get; set; }
    }
}
