/*
 * Matches the URN-keyed inventory result property for property, but it is a distinct type, so
 * values must be copied between them.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class tdm_spVehicleInventorySelectByVehicleID_Result
    {
        public int fdVehicleInventoryID { get; set; }
        public int fdVehicleID { get; set; }
        public string fdUnitID { get; set; }
        public string fdURN { get; set; }
        public string fdSON { get; set; }
        public Nullable<decimal> fdPricing { get; set; }
    }
}
