/*
 * Holds one invoice row together with VIN, rail transport name, departure date, unit position,
 * year, dealer and distributor details.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class tdm_spInvoiceSelectUnsentRailReadyForExport_Result
    {
        public int fdInvoiceID { get; set; }
        /// <summary>
        /// Load ID may be null, while invoice ID, number and date are value types and so are always
        /// present.
        /// </summary>
        public Nullable<int> fdLoadID { get; set; }
        public int fdInvoiceNumber { get; set; }
        public System.DateTime fdInvoiceDate { get; set; }
        /// <summary>
        /// Pricing is a nullable decimal, so handle null separately from a zero price when
        /// totalling or exporting.
        /// </summary>
        public Nullable<decimal> fdPricing { get; set; }
        public string fdWholeVIN { get; set; }
        public string fdTransportationName1 { get; set; }
        public Nullable<int> fdDestinationID { get; set; }
        public Nullable<System.DateTime> fdActualDepartureDate { get; set; }
        public string fdUnitPosition { get; set; }
        public string fdYear { get; set; }
        public string fdDealerCode { get; set; }
        public string fdDealerName { get; set; }
        public string fdDealerAddress { get; set; }
        public string fdDealerCity { get; set; }
        public string fdDealerState { get; set; }
        public string fdDistributorCode { get; set; }
        public string fdKatashiki { get; set; }
    }
}
