/*
 * Pairs a customer ID with a user ID, and neither one can be null.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spManualASNUserFileFetchByFileID_Result
    {
        public int fdCustomerID { get; set; }
        public int fdUserID { get; set; }
    }
}
