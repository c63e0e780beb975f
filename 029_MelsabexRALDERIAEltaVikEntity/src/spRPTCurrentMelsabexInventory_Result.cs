/*
 * Holds one location row of capacity, volume, inbound and outbound counts, percent full, type,
 * flags and dates as settable properties.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spRPTCurrentMelsabexInventory_Result
    {
        public string fdLocationName { get; set; }
        public string fdRegion { get; set; }
        /// <summary>
        /// fdlocationID keeps its lower-case l, and any member name used for binding must match it
        /// exactly.
        /// </summary>
        public int fdlocationID { get; set; }
        public Nullable<int> fdCapacity { get; set; }
        public Nullable<int> currentvolume { get; set; }
        public Nullable<int> InBoundCount { get; set; }
        public Nullable<int> OutBoundCount { get; set; }
        /// <summary>
        /// percentfull is stored, not computed. Volume 50 against capacity 200 does not set it, and
        /// the scale it uses is whatever was assigned.
        /// </summary>
        public Nullable<decimal> percentfull { get; set; }
        public string fdlocationType { get; set; }
        /// <summary>
        /// Both bool flags default to false when unset.
        /// </summary>
        public bool fdActive { get; set; }
        public bool fdMelsabexSite { get; set; }
        public System.DateTime fdCreateDate { get; set; }
        public Nullable<System.DateTime> LastInventoryDate { get; set; }
    }
}
