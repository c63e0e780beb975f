namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spVehicleYardAccessoryCheckByVIN_Result
    {
    }
}
