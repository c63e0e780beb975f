namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spPrebayLogFetchForDashboard_Result
    {
    }
}
