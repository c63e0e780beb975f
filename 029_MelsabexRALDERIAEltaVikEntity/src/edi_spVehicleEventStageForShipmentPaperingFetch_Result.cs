namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class edi_spVehicleEventStageForShipmentPaperingFetch_Result
    {
    }
}
