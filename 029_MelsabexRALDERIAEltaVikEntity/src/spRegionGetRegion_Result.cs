/*
 * Holds one region id and name pair as settable properties.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    public partial class spRegionGetRegion_Result
    {
        public int fdRegionID { get; set; }
        public string fdRegion { get; set; }
    }
}
