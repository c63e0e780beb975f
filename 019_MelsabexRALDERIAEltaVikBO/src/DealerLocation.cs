/*
 * Builds a dealer location entity for a location and manufacturer pair: it records both IDs and
 * then has the data-access location class fill the remaining dealer fields into the same entity.
 */
using Melsabex.RALDERIA.EltaVik.BusinessEntity;
using Melsabex.RALDERIA.EltaVik.DA;

namespace Melsabex.RALDERIA.EltaVik.BO
{
    public class DealerLocation
    {
        public Melsabex.RALDERIA.EltaVik.BusinessEntity.DealerLocation Properties { get; set; }

        /// <summary>
        /// Constructor
        /// </summary>
        public DealerLocation()
        {
            Properties = new Melsabex.RALDERIA.EltaVik.BusinessEntity.DealerLocation();
        }

        /// <summary>
        /// Constructor with parameters
        /// </summary>
        /// <param name="intLocationID"></param>
        /// <param name="intManufacturerID"></param>
        public DealerLocation(int intLocationID, int intManufacturerID) : this()
        {
            Properties.LocationID = intLocationID;
            Properties.ManufacturerID = intManufacturerID;

            // The IDs are passed here directly, so the fetch does not depend on the assignments
            // above.
            new Melsabex.RALDERIA.EltaVik.DA.Location().FetchDealerLocationProperties(intLocationID, intManufacturerID, Properties);
        }
    }
}
