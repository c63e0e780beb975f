/*
 * Holds one route-code junction header with customer and carrier names added. The ids are
 * non-nullable ints that read 0 when unset.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    public partial class spRouteCodeJunctionHeaderFetch_Result
    {
        public int fdRouteCodeJunctionHeaderID { get; set; }
        public string fdOriginRouteCode { get; set; }
        public string fdDestinationRouteCode { get; set; }
        public int fdCustomerID { get; set; }
        public string fdCustomerName { get; set; }
        public int fdOriginCarrierID { get; set; }
        public string fdCarrierName { get; set; }
        public bool fdActive { get; set; }
    }
}
