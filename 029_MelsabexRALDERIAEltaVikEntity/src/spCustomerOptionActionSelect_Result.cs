namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spCustomerOptionActionSelect_Result
    {
    }
}
