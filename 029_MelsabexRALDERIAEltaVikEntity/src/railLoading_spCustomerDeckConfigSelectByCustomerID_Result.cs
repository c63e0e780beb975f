/*
 * Pairs a numeric deck number with its deck letter text.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class railLoading_spCustomerDeckConfigSelectByCustomerID_Result
    {
        public int fdDeckNumber { get; set; }
        public string fdDeckLetter { get; set; }
    }
}
