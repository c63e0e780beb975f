namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spPrebayLogFetchForDashboardByPrebayCycle_Result
    {
    }
}
