/*
 * Settable vehicle, load, route and port fields for one row, adding a load ID, a transportation
 * name and an actual departure date beyond the non-load class.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class cdm_spExportShippingDocumentSelectMissing_Result
    {
        public int fdVehicleID { get; set; }
        public string fdOriginPortCode { get; set; }
        public string fdDestinationCountryCode { get; set; }
        public string fdTransportationType { get; set; }
        public Nullable<int> fdPlantID { get; set; }
        public string fdTransportationName1 { get; set; }
        /// <summary>
        /// Non-nullable, so a row cannot leave the load ID empty.
        /// </summary>
        public int fdLoadID { get; set; }
        /// <summary>
        /// Nullable here, unlike the non-load class.
        /// </summary>
        public Nullable<int> fdRouteDefinitionID { get; set; }
        public Nullable<System.DateTime> fdActualDepartureDate { get; set; }
        public string fdOriginPortCodeHaulawayNumber { get; set; }
    }
}
