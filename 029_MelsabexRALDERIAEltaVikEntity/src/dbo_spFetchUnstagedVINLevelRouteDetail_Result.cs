namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class dbo_spFetchUnstagedVINLevelRouteDetail_Result
    {
    }
}
