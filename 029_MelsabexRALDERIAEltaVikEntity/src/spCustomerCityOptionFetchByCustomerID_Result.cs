namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spCustomerCityOptionFetchByCustomerID_Result
    {
    }
}
