/*
 * Holds one route location: name, ids, type and description as settable properties.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spRouteLocationFetchAllEF_Result
    {
        public string fdRouteLocationName { get; set; }
        public int fdRouteLocationID { get; set; }
        public int fdRouteLocationTypeID { get; set; }
        /// <summary>
        /// fdLocationID is nullable, so a route location can exist without a linked location id.
        /// </summary>
        public Nullable<int> fdLocationID { get; set; }
        public string fdDescription { get; set; }
    }
}
