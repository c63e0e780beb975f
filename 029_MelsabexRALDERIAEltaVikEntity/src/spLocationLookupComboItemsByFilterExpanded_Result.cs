namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLocationLookupComboItemsByFilterExpanded_Result
    {
    }
}
