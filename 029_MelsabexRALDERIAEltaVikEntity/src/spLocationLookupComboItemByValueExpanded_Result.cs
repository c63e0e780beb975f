namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLocationLookupComboItemByValueExpanded_Result
    {
    }
}
