namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLocationByManufacturerLookupComboItemsByFilter_Result
    {
    }
}
