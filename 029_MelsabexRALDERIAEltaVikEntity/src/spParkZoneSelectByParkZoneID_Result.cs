namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spParkZoneSelectByParkZoneID_Result
    {
    }
}
