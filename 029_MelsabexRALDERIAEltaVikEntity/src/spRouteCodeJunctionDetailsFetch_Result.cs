/*
 * Holds one junction detail row: ids, junction number, route location, carrier, code and
 * description. Every int is non-nullable and reads 0 when unset.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    public partial class spRouteCodeJunctionDetailsFetch_Result
    {
        public int fdRouteCodeJunctionID { get; set; }
        public int fdJunctionNumber { get; set; }
        public int fdRouteLocationID { get; set; }
        public string fdRouteLocationName { get; set; }
        public int fdCarrierID { get; set; }
        public string fdCarrierName { get; set; }
        public string fdCode { get; set; }
        public string fdDescription { get; set; }
    }
}
