/*
 * Holds a route region's name, description, region ID and skeleton type ID; both IDs are
 * non-nullable.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class route_spRouteRegionFetchByID_Result
    {
        public string fdRouteRegionName { get; set; }
        public int fdRouteRegionID { get; set; }
        public int fdSkeletonTypeID { get; set; }
        public string fdDescription { get; set; }
    }
}
