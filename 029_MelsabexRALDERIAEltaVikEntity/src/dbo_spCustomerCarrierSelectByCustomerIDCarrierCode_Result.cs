/*
 * Carrier mapping row whose customer carrier ID is nullable while the carrier ID is non-nullable.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class dbo_spCustomerCarrierSelectByCustomerIDCarrierCode_Result
    {
        public Nullable<int> fdCustomerCarrierID { get; set; }
        public string fdCustomerCarrierCode { get; set; }
        public int fdCarrierID { get; set; }
        public string fdCustomerSCAC { get; set; }
    }
}
