namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class dbo_spSelrozoDeMexicoTripstartReportSelectLocations_Result
    {
    }
}
