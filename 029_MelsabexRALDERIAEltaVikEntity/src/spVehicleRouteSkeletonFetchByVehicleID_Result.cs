/*
 * Holds one leg of a vehicle's route plan as public auto-properties with no behavior. The class
 * name adds a routeReports_ prefix that the file name lacks, so code must use the prefixed name.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    /// <summary>
    /// FILE: Melsabex.RALDERIA.EltaVik.Entity.spVehicleRouteSkeletonFetchByVehicleID_Result.cs
    /// </summary>
    public class routeReports_spVehicleRouteSkeletonFetchByVehicleID_Result
    {
        #region Properties

        public int fdSkeletonLegID
        {
            get;
            set;
        }
        public int fdLegNumber
        {
            get;
            set;
        }
        public string fdOrigin
        {
            get;
            set;
        }
        /// <summary>
        /// Dwell, transit and estimated days are separate nullable decimals; fdEstDays is not
        /// computed from the other two here.
        /// </summary>
        public System.Nullable<decimal> fdOriginDwellDays
        {
            get;
            set;
        }
        public System.Nullable<decimal> fdTransitDays
        {
            get;
            set;
        }
        public string fdTransportationMode
        {
            get;
            set;
        }
        public string fdDestination
        {
            get;
            set;
        }
        public System.Nullable<decimal> fdEstDays
        {
            get;
            set;
        }
        #endregion
    }
}
