/*
 * Holds one route location id and name pair.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    public partial class spRouteLocationSelectAll_Result
    {
        public int fdRouteLocationID { get; set; }
        public string fdRouteLocationName { get; set; }
    }
}
