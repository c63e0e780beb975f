namespace Melsabex.Enterprise.ECM.Entity
{
    using System;
    
    public partial class report_spFileUploadSummary_Result
    {
    }
}
