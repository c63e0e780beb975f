namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLocationDealerManufacturerSelectSelectedByLocation_Result
    {
    }
}
