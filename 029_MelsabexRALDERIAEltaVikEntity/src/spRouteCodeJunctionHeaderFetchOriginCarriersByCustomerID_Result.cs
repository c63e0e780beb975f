/*
 * Holds one carrier id, name and SCAC as settable properties.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    public partial class spRouteCodeJunctionHeaderFetchOriginCarriersByCustomerID_Result
    {
        public int fdCarrierID { get; set; }
        public string fdCarrierName { get; set; }
        public string fdSCAC { get; set; }
    }
}
