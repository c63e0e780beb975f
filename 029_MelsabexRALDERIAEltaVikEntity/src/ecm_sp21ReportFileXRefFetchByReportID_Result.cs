namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class ecm_sp21ReportFileXRefFetchByReportID_Result
    {
    }
}
