namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spParkZoneRowFetchByParkZoneRowIDsParkZone_Result
    {
    }
}
