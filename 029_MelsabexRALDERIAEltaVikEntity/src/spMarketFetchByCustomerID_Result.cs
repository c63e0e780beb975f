namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spMarketFetchByCustomerID_Result
    {
    }
}
