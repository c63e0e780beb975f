namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spCustomerCarrierFetchCoalesceAllByCustomerID_Result
    {
    }
}
