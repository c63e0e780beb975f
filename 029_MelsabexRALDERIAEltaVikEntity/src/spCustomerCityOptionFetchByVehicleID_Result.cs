namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spCustomerCityOptionFetchByVehicleID_Result
    {
    }
}
