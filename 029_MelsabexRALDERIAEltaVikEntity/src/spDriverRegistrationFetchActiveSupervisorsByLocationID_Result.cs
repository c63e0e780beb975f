namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spDriverRegistrationFetchActiveSupervisorsByLocationID_Result
    {
    }
}
