/*
 * Plain data holder of three settable values; the nullable ID reads null, not 0, until it is set.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spCustomerCarrierFetchByCustomerIDCarrierID_Result
    {
        public Nullable<int> fdCustomerCarrierID { get; set; }
        public string fdCustomerCarrierCode { get; set; }
        public string fdCustomerSCAC { get; set; }
    }
}
