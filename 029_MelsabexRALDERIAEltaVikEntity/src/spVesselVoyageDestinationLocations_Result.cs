namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spVesselVoyageDestinationLocations_Result
    {
    }
}
