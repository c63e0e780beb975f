namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spVesselVoyageCarrierLocations_Result
    {
    }
}
