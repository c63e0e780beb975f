namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spClaimSubrogationFetchByCustomerID_Result
    {
    }
}
