namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spParkZoneFetchAllByLocationID_Result
    {
    }
}
