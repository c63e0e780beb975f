namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class railLoading_spMobileDashboardSummary_Result
    {
    }
}
