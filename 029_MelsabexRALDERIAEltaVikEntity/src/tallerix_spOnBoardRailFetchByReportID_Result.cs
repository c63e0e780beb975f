namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class tallerix_spOnBoardRailFetchByReportID_Result
    {
    }
}
