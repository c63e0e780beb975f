namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class MB_spVehicleBailmentPoolAgingFetch_Result
    {
    }
}
