/*
 * Declares a class whose name carries a routeReports_ prefix that the file name lacks, so code
 * must refer to routeReports_spRPTInboundVINs_Result.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class routeReports_spRPTInboundVINs_Result
    {
        public int fdVehicleID { get; set; }
        public string fdWholeVIN { get; set; }
        public string fdModel { get; set; }
        /// <summary>
        /// Origin, ship-to and dealer are nullable ints held beside separate name and code strings;
        /// nothing fills one from the other.
        /// </summary>
        public Nullable<int> fdVINOrigin { get; set; }
        public Nullable<int> fdShipTo { get; set; }
        public Nullable<int> fdDealer { get; set; }
        public string fdDealerCode { get; set; }
        public string fdOriginLocationName { get; set; }
        public string fdShipToLocationName { get; set; }
    }
}
