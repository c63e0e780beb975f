namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spCustomerLocationsFetchByLocationID_Result
    {
    }
}
