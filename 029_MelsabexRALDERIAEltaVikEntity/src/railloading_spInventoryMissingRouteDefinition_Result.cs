namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class railloading_spInventoryMissingRouteDefinition_Result
    {
    }
}
