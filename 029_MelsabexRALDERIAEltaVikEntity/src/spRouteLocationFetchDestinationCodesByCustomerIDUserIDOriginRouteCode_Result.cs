/*
 * Holds one destination location with address parts and a destination route code as settable
 * properties.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    public partial class spRouteLocationFetchDestinationCodesByCustomerIDUserIDOriginRouteCode_Result
    {
        public int fdLocationID { get; set; }
        public string fdLocationName { get; set; }
        public string fdAddress { get; set; }
        public string fdCity { get; set; }
        public string fdState { get; set; }
        public string fdDestinationRouteCode { get; set; }
    }
}
