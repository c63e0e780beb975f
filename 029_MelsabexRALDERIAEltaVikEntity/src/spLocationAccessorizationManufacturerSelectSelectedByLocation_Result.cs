namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLocationAccessorizationManufacturerSelectSelectedByLocation_Result
    {
    }
}
