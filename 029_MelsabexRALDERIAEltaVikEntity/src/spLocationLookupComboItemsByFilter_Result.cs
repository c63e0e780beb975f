namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLocationLookupComboItemsByFilter_Result
    {
    }
}
