/*
 * Carries one integer, fdVehicleID, which reads zero when never set.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class dbo_spGetVehicleRecordByVIN_Result
    {
        public int fdVehicleID { get; set; }
    }
}
