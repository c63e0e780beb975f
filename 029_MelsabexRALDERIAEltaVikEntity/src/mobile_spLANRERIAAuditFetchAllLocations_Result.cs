namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class mobile_spLANRERIAAuditFetchAllLocations_Result
    {
    }
}
