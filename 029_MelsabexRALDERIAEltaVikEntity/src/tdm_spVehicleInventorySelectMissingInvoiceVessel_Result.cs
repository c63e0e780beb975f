/*
 * Mirrors the rail variant, but carries a non-nullable vessel voyage ID in place of the load ID.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class tdm_spVehicleInventorySelectMissingInvoiceVessel_Result
    {
        public Nullable<int> fdVehicleInventoryID { get; set; }
        public int fdVehicleID { get; set; }
        public int fdVesselVoyageID { get; set; }
        public string fdWholeVIN { get; set; }
    }
}
