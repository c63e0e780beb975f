namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spCarrierLookupSelectAll_Result
    {
    }
}
