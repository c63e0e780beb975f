/*
 * Holds only fdLocationID, a plain int that reads 0 until set.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLocationSelectByIDMLocationID_Result
    {
        public int fdLocationID { get; set; }
    }
}
