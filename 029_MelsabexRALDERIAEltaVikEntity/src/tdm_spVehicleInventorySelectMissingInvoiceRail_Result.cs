/*
 * Holds vehicle, load and VIN data. The inventory ID here is nullable, unlike in the other
 * inventory results.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class tdm_spVehicleInventorySelectMissingInvoiceRail_Result
    {
        public Nullable<int> fdVehicleInventoryID { get; set; }
        public int fdVehicleID { get; set; }
        public int fdLoadID { get; set; }
        public string fdWholeVIN { get; set; }
    }
}
