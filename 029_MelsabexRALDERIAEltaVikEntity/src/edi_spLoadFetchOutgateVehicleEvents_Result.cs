/*
 * Carries a whole VIN with a vehicle ID and an outgate event value, both nullable integers.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class edi_spLoadFetchOutgateVehicleEvents_Result
    {
        public Nullable<int> fdVehicleID { get; set; }
        public Nullable<int> fdOutgateEvent { get; set; }
        public string fdWholeVIN { get; set; }
    }
}
