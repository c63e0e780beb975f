namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class mobile_spUserActivitySummaryUserLocations_Result
    {
    }
}
