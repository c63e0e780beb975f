/*
 * Holds one route-code junction header: id, customer, origin and destination codes, origin carrier
 * and an active flag that defaults to false.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    public partial class spRouteCodeJunctionHeaderFetchByID_Result
    {
        public int fdRouteCodeJunctionHeaderID { get; set; }
        public int fdCustomerID { get; set; }
        public string fdOriginRouteCode { get; set; }
        public string fdDestinationRouteCode { get; set; }
        public int fdOriginCarrierID { get; set; }
        public bool fdActive { get; set; }
    }
}
