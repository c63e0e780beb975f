/*
 * Settable vehicle, route, port and country fields for one row; unlike the load-based
 * missing-document class, it has no load ID or departure date.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class cdm_spExportShippingDocumentSelectMissingNonLoad_Result
    {
        public int fdVehicleID { get; set; }
        public string fdOriginPortCode { get; set; }
        public string fdDestinationCountryCode { get; set; }
        public string fdTransportationType { get; set; }
        public Nullable<int> fdPlantID { get; set; }
        public string fdOriginPortCodeHaulawayNumber { get; set; }
        /// <summary>
        /// Non-nullable here, though nullable in the load-based class.
        /// </summary>
        public int fdRouteDefinitionID { get; set; }
        public Nullable<System.DateTime> fdProductionStatusDate { get; set; }
    }
}
