namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spDriverSupervisorXRefFetchDriversBySupervisorUserID_Result
    {
    }
}
