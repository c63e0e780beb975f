/*
 * A partial class of settable properties that carries one record's values in a single flat object;
 * being partial, other declarations may add members to it. Value-type members that are not
 * nullable, such as the ints and DateTimes, read as 0 or DateTime.MinValue when never set.
 */
namespace Melsabex.Enterprise.ECM.Entity
{
    using System;
    
    public partial class spFileFetchByID_Result
    {
        public int fdFileID { get; set; }
        public int fdBatchID { get; set; }
        public string fdFileName { get; set; }
        public string fdFileDescription { get; set; }
        public Nullable<int> fdDocumentTypeID { get; set; }
        public string fdDocumentType { get; set; }
        /// <summary>
        /// These two are nullable, so null is a valid value for each; a plain DateTime such as
        /// fdCreateDate cannot hold null.
        /// </summary>
        public Nullable<int> fdDeletedByUserID { get; set; }
        public Nullable<System.DateTime> fdDeletedDate { get; set; }
        public System.DateTime fdCreateDate { get; set; }
        public string fdFileTypeCode { get; set; }
        public int fdFileSourceDetailsID { get; set; }
        public int fdFileSourceID { get; set; }
        public string fdFileSourceCode { get; set; }
        public string fdFileSourceName { get; set; }
        public string fdSourceDescription { get; set; }
        public int fdApplicationID { get; set; }
        public Nullable<int> fdSubApplicationID { get; set; }
        public string fdSubApplicationCode { get; set; }
        public Nullable<int> fdApplicationObjectID { get; set; }
        public Nullable<int> fdUserID { get; set; }
        public string fdUserDisplayName { get; set; }
        public string fdComment { get; set; }
        /// <summary>
        /// Latitude and longitude are held as strings, so any numeric use has to parse them and
        /// cope with null or text that does not parse.
        /// </summary>
        public string fdLatitude { get; set; }
        public string fdLongitude { get; set; }
        public Nullable<System.DateTime> fdEXIFDateTaken { get; set; }
        public string fdVIN { get; set; }
        public System.DateTime fdFileSourceDetailsCreateDate { get; set; }
    }
}
