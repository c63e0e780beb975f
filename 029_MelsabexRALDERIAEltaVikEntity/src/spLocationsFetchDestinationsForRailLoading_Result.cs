namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLocationsFetchDestinationsForRailLoading_Result
    {
    }
}
