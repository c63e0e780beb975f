namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spCustomerManufacturerSelectByCustomerIDByUserID_Result
    {
    }
}
