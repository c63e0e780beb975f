namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLocationLookupComboItemByValue_Result
    {
    }
}
