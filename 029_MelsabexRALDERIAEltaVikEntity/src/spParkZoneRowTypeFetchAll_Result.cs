namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spParkZoneRowTypeFetchAll_Result
    {
    }
}
