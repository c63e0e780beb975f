namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class cdm_spRouteDefinitionSelectAll_Result
    {
    }
}
