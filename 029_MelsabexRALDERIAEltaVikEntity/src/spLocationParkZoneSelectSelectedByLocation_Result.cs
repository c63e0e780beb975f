namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLocationParkZoneSelectSelectedByLocation_Result
    {
    }
}
