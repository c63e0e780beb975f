namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spCustomerLocationFetchByID_Result
    {
    }
}
