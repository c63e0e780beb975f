/*
 * Holds one origin location with address parts and an origin route code as settable properties.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    public partial class spRouteLocationFetchOriginCodesByCustomerIDUserID_Result
    {
        public int fdLocationID { get; set; }
        public string fdLocationName { get; set; }
        public string fdAddress { get; set; }
        public string fdCity { get; set; }
        public string fdState { get; set; }
        public string fdOriginRouteCode { get; set; }
    }
}
