namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spParkZoneInsertByLocationID_Result
    {
    }
}
