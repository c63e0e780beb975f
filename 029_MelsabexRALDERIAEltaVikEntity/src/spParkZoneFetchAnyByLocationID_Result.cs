namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spParkZoneFetchAnyByLocationID_Result
    {
    }
}
