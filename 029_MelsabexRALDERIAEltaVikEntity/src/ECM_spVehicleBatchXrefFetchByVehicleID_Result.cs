namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class ECM_spVehicleBatchXrefFetchByVehicleID_Result
    {
    }
}
