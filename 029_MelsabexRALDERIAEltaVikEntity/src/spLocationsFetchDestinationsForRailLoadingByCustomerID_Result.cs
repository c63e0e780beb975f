namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLocationsFetchDestinationsForRailLoadingByCustomerID_Result
    {
    }
}
