namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class tdm_spVehiclePrimaryRouteFetchByVehicleID_Result
    {
    }
}
