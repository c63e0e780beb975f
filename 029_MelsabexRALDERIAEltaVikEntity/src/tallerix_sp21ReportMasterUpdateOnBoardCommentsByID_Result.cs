/*
 * Holds a single non-nullable int log ID for each row.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class tallerix_sp21ReportMasterUpdateOnBoardCommentsByID_Result
    {
        public int fdLogID { get; set; }
    }
}
