/*
 * Carries one pre-upload row: an optional completion date and ID, plus seven user column values
 * held as strings.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spManualASNPreUploadFetchByUserFileID_Result
    {
        /// <summary>
        /// Null is a valid value here. Check HasValue before reading Value, because Value throws
        /// when it is null.
        /// </summary>
        public Nullable<System.DateTime> fdUploadProcessCompleteDate { get; set; }
        public Nullable<int> fdManualASNPreUploadID { get; set; }
        public string fdUserCol1Value { get; set; }
        public string fdUserCol2Value { get; set; }
        public string fdUserCol3Value { get; set; }
        public string fdUserCol4Value { get; set; }
        public string fdUserCol5Value { get; set; }
        public string fdUserCol6Value { get; set; }
        public string fdUserCol7Value { get; set; }
    }
}
