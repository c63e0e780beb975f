/*
 * Pairs a deck letter with a deck ID that may be null.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class railLoading_spRakeWagonDeckFetchByRakeWagonID_Result
    {
        public string fdDeckLetter { get; set; }
        public Nullable<int> fdRakeWagonDeckID { get; set; }
    }
}
