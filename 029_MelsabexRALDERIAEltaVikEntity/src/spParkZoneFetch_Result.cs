namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spParkZoneFetch_Result
    {
    }
}
