/*
 * Holds a dealer code with a user ID and a hit count, both nullable integers.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class routeReports_spDealerPortalReportUsageFetch_Result
    {
        public Nullable<int> fdUserID { get; set; }
        public Nullable<int> fdHitCount { get; set; }
        public string fdDealerCode { get; set; }
    }
}
