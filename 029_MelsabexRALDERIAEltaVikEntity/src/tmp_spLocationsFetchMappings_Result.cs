namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class tmp_spLocationsFetchMappings_Result
    {
    }
}
