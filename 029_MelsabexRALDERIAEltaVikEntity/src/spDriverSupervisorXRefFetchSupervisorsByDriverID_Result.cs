namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spDriverSupervisorXRefFetchSupervisorsByDriverID_Result
    {
    }
}
