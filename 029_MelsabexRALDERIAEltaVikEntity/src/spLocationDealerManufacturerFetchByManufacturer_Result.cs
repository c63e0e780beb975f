namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLocationDealerManufacturerFetchByManufacturer_Result
    {
    }
}
