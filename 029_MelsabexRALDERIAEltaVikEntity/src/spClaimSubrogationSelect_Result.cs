namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spClaimSubrogationSelect_Result
    {
    }
}
