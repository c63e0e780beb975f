/*
 * Same two string fields as the next-shipper-number class, number and prefix kept apart.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class cdm_spExportShippingDocumentSelectShipperNumberByLoadID_Result
    {
        public string fdShipperNumber { get; set; }
        public string fdShipperNumberPrefix { get; set; }
    }
}
