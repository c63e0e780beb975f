namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLocationFinderResultsByUserIDCustomerIDs_Result
    {
    }
}
