namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spClaimSubrogationFetchByID_Result
    {
    }
}
