/*
 * Pairs a required invoice ID with a load ID that may be null.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class tdm_spInvoiceSelectUnsentRail_Result
    {
        public int fdInvoiceID { get; set; }
        public Nullable<int> fdLoadID { get; set; }
    }
}
