namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLocationSpotInventoryFetchByLocationID_Result
    {
    }
}
