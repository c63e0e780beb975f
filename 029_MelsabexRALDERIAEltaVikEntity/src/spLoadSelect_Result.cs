/*
 * Plain data holder of three values; fdCustomerID is nullable, and both strings may be null.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLoadSelect_Result
    {
        public Nullable<int> fdCustomerID { get; set; }
        public string fdTransportationName1 { get; set; }
        public string fdModeIdentifier { get; set; }
    }
}
