/*
 * Pairs a required invoice ID with a vessel voyage ID that may be null.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class tdm_spInvoiceSelectUnsentVessel_Result
    {
        public int fdInvoiceID { get; set; }
        public Nullable<int> fdVesselVoyageID { get; set; }
    }
}
