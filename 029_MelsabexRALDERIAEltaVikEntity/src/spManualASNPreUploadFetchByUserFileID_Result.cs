namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spManualASNPreUploadFetchByUserFileID_Result
    {
        public Nullable<System.DateTime> fdUploadProcessCompleteDate { get; set; }
        public Nullable<int> fdManualASNPreUploadID { get; set; }
    }
}
