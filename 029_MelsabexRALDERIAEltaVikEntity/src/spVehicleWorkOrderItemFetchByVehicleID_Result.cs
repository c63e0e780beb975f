namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spVehicleWorkOrderItemFetchByVehicleID_Result
    {
    }
}
