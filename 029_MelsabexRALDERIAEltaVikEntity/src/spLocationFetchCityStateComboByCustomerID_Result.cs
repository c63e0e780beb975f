namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLocationFetchCityStateComboByCustomerID_Result
    {
    }
}
