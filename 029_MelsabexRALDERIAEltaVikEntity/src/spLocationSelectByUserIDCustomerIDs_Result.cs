/*
 * Holds only fdLocationTypeID, a plain int that is 0 until set.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLocationSelectByUserIDCustomerIDs_Result
    {
        public int fdLocationTypeID { get; set; }
    }
}
