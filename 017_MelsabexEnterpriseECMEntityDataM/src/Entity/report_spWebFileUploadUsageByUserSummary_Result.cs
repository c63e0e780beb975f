namespace Melsabex.Enterprise.ECM.Entity
{
    using System;
    
    public partial class report_spWebFileUploadUsageByUserSummary_Result
    {
    }
}
