/*
 * Holds one route definition: id, origin port, destination country, transport type, manufacturer
 * and active flag.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spRouteDefinitionsFetchByVehicleIDByTransportType_Result
    {
        public int fdRouteDefinitionID { get; set; }
        public string fdOriginPortCode { get; set; }
        public string fdDestinationCountryCode { get; set; }
        public string fdTransportationType { get; set; }
        public Nullable<int> fdManufacturerID { get; set; }
        /// <summary>
        /// fdActive is a nullable bool, so it has three states, and null must not be treated as
        /// false without deciding so.
        /// </summary>
        public Nullable<bool> fdActive { get; set; }
    }
}
