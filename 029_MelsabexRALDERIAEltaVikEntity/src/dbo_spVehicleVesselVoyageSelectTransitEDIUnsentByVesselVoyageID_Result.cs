/*
 * Links a vehicle, a vehicle event and a vessel voyage through one cross-reference ID; all four
 * are non-nullable integers.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class dbo_spVehicleVesselVoyageSelectTransitEDIUnsentByVesselVoyageID_Result
    {
        public int fdVehicleVesselVoyageXrefID { get; set; }
        public int fdVehicleID { get; set; }
        public int fdVehicleEventID { get; set; }
        public int fdVesselVoyageID { get; set; }
    }
}
