/*
 * Holds one row of field settings: a default upload index, a code, a maximum length, an optional
 * required flag and a display name.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spManualASNFieldConfigurationFetchByCustomerID_Result
    {
        public int fdFieldDefaultUploadIndex { get; set; }
        public string fdFieldCode { get; set; }
        public int fdFieldMaxLength { get; set; }
        /// <summary>
        /// This is nullable, so null is a separate state from false.
        /// </summary>
        public Nullable<bool> fdRequired { get; set; }
        public string fdFieldName { get; set; }
    }
}
