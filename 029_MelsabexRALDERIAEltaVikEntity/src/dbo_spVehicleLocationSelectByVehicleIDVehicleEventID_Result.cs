/*
 * Carries a zone and a row/bay text value, both null until assigned.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class dbo_spVehicleLocationSelectByVehicleIDVehicleEventID_Result
    {
        public string fdZone { get; set; }
        public string fdRowBay { get; set; }
    }
}
