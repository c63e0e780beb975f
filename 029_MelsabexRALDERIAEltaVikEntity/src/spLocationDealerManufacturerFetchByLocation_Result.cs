namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLocationDealerManufacturerFetchByLocation_Result
    {
    }
}
