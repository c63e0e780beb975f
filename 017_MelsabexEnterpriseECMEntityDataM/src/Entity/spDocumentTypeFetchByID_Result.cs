/*
 * A partial class holding an int key and two string values, all settable; the strings may be null.
 */
namespace Melsabex.Enterprise.ECM.Entity
{
    using System;
    
    public partial class spDocumentTypeFetchByID_Result
    {
        public int fdDocumentTypeID { get; set; }
        public string fdDocumentType { get; set; }
        public string fdDescription { get; set; }
    }
}
