namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLocationAccessorizationManufacturerSelectAvailableByLocation_Result
    {
    }
}
