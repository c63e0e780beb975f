/*
 * Dealer string plus a required integer price record identifier, both settable.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class cdm_spVehiclePriceSelectLatestByVehicleID_Result
    {
        public string fdDealer { get; set; }
        public int fdVehiclePriceID { get; set; }
    }
}
