namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLocationParkZoneSelectAvailableByLocation_Result
    {
    }
}
