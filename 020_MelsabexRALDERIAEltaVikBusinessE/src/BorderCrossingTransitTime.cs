/*
 * Holds one transit-time row between an origin and a destination location. The trip is split into
 * float day counts before and after the named border crossing, so fractional days can be stored.
 */
namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    public class BorderCrossingTransitTime
    {
        #region properties
        public int BorderCrossingTransitTimeID { get; set; }
        public int OriginLocationID { get; set; }
        public int DestinationLocationID { get; set; }
        public float OriginToBorderDays { get; set; }
        public float BorderToDestinationDays { get; set; }
        public int TransporationModeID { get; set; }
        public int CustomerID { get; set; }
        public string BorderCrossingLocation { get; set; }

        #endregion
    }
}
