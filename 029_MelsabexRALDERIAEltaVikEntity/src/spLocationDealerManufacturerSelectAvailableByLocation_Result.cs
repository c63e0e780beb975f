namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLocationDealerManufacturerSelectAvailableByLocation_Result
    {
    }
}
