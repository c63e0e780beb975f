namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLocationDealerManufacturerFetchByLocationAndManufacturer_Result
    {
    }
}
