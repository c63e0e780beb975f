/*
 * Plain settable holder: four booleans named for rail, marine, truck and plant shipping documents,
 * plus a location ID and a shipper plant code.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class cdm_spCustomerLocationSelectShippingDocumentLocations_Result
    {
        public bool fdGenerateRailShippingDocuments { get; set; }
        /// <summary>
        /// Nullable, so a row may have no location ID.
        /// </summary>
        public Nullable<int> fdLocationID { get; set; }
        public bool fdGenerateMarineShippingDocuments { get; set; }
        public bool fdGenerateTruckShippingDocuments { get; set; }
        public bool fdGeneratePlantShippingDocuments { get; set; }
        public string fdShipperPlantCode { get; set; }
    }
}
