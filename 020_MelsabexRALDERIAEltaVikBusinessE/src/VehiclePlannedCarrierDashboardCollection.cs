/*
 * Extends List<VehiclePlannedCarrierDashboard> with one lookup by vehicle ID.
 */
using System.Collections.Generic;

namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    /// <summary>
    /// Summary description for clsVehiclePlannedCarrierDashboardCollection.
    /// </summary>
    public class VehiclePlannedCarrierDashboardCollection : List<VehiclePlannedCarrierDashboard>
    {
        #region Public Methods

        /// <summary>
        /// Scans the list in order and returns the first item whose VehicleID matches, so later
        /// duplicates are never reached. An empty list or no match returns null, and each call is a
        /// linear pass.
        /// </summary>
        public VehiclePlannedCarrierDashboard FindByVehicleID(int intVehicleID)
        {
            foreach (VehiclePlannedCarrierDashboard v in this)
            {
                if (v.VehicleID == intVehicleID)
                    return v;
            }

            return null;
        }

        #endregion
    }
}
