#region Using Directives


using Melsabex.Library;
using Melsabex.RALDERIA.EltaVik.DA;

#endregion

namespace Melsabex.RALDERIA.EltaVik.BO
{
    /// <summary>
    /// VehicleNextDestinationLocation business object
    /// </summary>
    public class VehicleNextDestinationLocation
    {

        #region Business Methods

        /// <summary>
        /// Inserts VehicleNextDestinationLocation record into database
        /// </summary>
        /// <param name="vehicleEventID">int</param>
        /// <param name="vehicleID">int</param>
        /// <param name="destinationLocationID">int</param>
        public static int Insert(int vehicleEventID, int vehicleID, int destinationLocationID)
        {
            // Returns the value from the data layer unchanged.
            return DA.VehicleNextDestinationLocation.Insert(vehicleEventID, vehicleID, destinationLocationID);
        }

        /// <summary>
        /// Inserts VehicleNextDestinationLocation record into database
        /// </summary>
        /// <param name="vehicleEventID">int</param>
        /// <param name="vehicleID">int</param>
        /// <param name="destinationLocationID">int?</param>
        /// <param name="carrierID">int?</param>
        public static int Insert(int vehicleEventID, int vehicleID, int? destinationLocationID, int? carrierID)
        {
            // The destination or carrier may be null, so either can be recorded without the other.
            return DA.VehicleNextDestinationLocation.Insert(vehicleEventID, vehicleID, destinationLocationID, carrierID);
        }

        #endregion

    }
}
