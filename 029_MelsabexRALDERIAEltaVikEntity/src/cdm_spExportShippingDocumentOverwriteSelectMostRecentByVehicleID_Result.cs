/*
 * Wraps a single non-nullable integer identifier as a settable property.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class cdm_spExportShippingDocumentOverwriteSelectMostRecentByVehicleID_Result
    {
        public int fdExportShippingDocumentOverwriteID { get; set; }
    }
}
