namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class routeReports_spRPTVehicleActualsByVehicleID_Result
    {
    }
}
