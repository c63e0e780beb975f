/*
 * Holds one invoice row with VIN, vessel voyage name and voyage, location, scheduled departure
 * date, year, dealer and distributor details.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class tdm_spInvoiceSelectUnsentVesselReadyForExport_Result
    {
        public int fdInvoiceID { get; set; }
        /// <summary>
        /// Load ID stays nullable in this vessel-side row, just as in the rail-side one.
        /// </summary>
        public Nullable<int> fdLoadID { get; set; }
        public int fdInvoiceNumber { get; set; }
        public System.DateTime fdInvoiceDate { get; set; }
        public Nullable<decimal> fdPricing { get; set; }
        public string fdWholeVIN { get; set; }
        public Nullable<int> fdVesselVoyageID { get; set; }
        public string fdName { get; set; }
        public string fdVoyage { get; set; }
        /// <summary>
        /// Location ID is a plain int here, while the vessel voyage ID and scheduled departure date
        /// are nullable.
        /// </summary>
        public int fdLocationID { get; set; }
        public Nullable<System.DateTime> fdScheduledDepartureDate { get; set; }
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
