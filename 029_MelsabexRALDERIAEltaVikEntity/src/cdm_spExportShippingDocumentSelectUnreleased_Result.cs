/*
 * Shipper prefix and number strings plus a nullable load ID, so a row may lack a load.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class cdm_spExportShippingDocumentSelectUnreleased_Result
    {
        public string fdShipperNumberPrefix { get; set; }
        public string fdShipperNumber { get; set; }
        public Nullable<int> fdLoadID { get; set; }
    }
}
