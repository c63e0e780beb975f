namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spDealerSearchByNameByManufacturer_Result
    {
    }
}
