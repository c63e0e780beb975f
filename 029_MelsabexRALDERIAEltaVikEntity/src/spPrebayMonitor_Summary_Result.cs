/*
 * Holds four summary values, all nullable, so an instance with nothing set reads as all nulls
 * rather than zeros; check HasValue before doing arithmetic or date comparisons.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spPrebayMonitor_Summary_Result
    {
        public Nullable<int> fdBaysLackingInclusionInRule { get; set; }
        public Nullable<int> fdSuccessfulPrebays { get; set; }
        public Nullable<int> fdFailedPrebays { get; set; }
        public Nullable<System.DateTime> fdLastSuccessfulPrebay { get; set; }
    }
}
