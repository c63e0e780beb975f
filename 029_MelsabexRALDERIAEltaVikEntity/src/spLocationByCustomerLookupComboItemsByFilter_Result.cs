namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLocationByCustomerLookupComboItemsByFilter_Result
    {
    }
}
