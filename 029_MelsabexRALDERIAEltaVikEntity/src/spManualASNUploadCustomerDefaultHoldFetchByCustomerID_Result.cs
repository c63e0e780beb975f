/*
 * Holds a single hold code string for one result row.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spManualASNUploadCustomerDefaultHoldFetchByCustomerID_Result
    {
        public string fdHoldCode { get; set; }
    }
}
