namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spCustomerSelectAll_Result
    {
    }
}
