namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spClaimFetch_Result
    {
    }
}
