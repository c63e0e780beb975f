namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLocationSpotInventoryFetchByLocationIDVIN_Result
    {
    }
}
