/*
 * Holds one nullable customer ID, so the value may be null.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class dbo_spCustomerSelectMaxID_Result
    {
        public Nullable<int> fdCustomerID { get; set; }
    }
}
