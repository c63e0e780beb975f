namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLocationLookupComboSelectAll_Result
    {
    }
}
