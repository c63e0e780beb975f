namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class routeReports_spRPTVINsAtUpfitter_Result
    {
    }
}
