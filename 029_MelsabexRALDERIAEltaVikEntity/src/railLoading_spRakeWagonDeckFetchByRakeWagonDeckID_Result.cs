/*
 * Pairs a deck letter with a non-nullable integer deck capacity.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class railLoading_spRakeWagonDeckFetchByRakeWagonDeckID_Result
    {
        public string fdDeckLetter { get; set; }
        public int fdDeckCapacity { get; set; }
    }
}
