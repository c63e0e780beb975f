/*
 * Holds one candidate route as public auto-properties with no behavior. Each nullable location or
 * mode id is paired with a text name: route origin and final location, first-leg destination and
 * mode, and distributor destination and mode. It also holds primary and active flags and a
 * CurrentRoute value.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    /// <summary>
    /// FILE: Melsabex.RALDERIA.EltaVik.Entity.spVehicleRouteFetchRouteForBulkUpdate_Result.cs
    /// </summary>
    public class spVehicleRouteFetchRouteForBulkUpdate_Result
    {
        #region Properties

        public int fdRouteID
        {
            get;
            set;
        }
        public System.Nullable<int> fdOriginLocationID
        {
            get;
            set;
        }
        public string RouteOriginLocationName
        {
            get;
            set;
        }
        public System.Nullable<int> fdRouteFinalLocationID
        {
            get;
            set;
        }
        public string RouteFinalLocationName
        {
            get;
            set;
        }
        public System.Nullable<int> fdFirstLegDestinationLocationID
        {
            get;
            set;
        }
        public string FirstLegDestinationLocationName
        {
            get;
            set;
        }
        public System.Nullable<int> fdFirstLegTransportModeID
        {
            get;
            set;
        }
        public string FirstLegTransportMode
        {
            get;
            set;
        }
        public System.Nullable<int> fdDistributorDestinationLocationID
        {
            get;
            set;
        }
        /// <summary>
        /// Spelled DistributorDestinationLocatioName, and the mode name below is spelled
        /// DistributonTransMode; code must use these names as they stand.
        /// </summary>
        public string DistributorDestinationLocatioName
        {
            get;
            set;
        }
        public System.Nullable<int> fdDistributorTransportModeID
        {
            get;
            set;
        }
        public string DistributonTransMode
        {
            get;
            set;
        }
        /// <summary>
        /// A nullable bool, with a separate string RoutePrimary below; nothing here keeps the two
        /// in step.
        /// </summary>
        public System.Nullable<bool> fdPrimary
        {
            get;
            set;
        }
        public string RoutePrimary
        {
            get;
            set;
        }
        /// <summary>
        /// A nullable bool: true, false or null.
        /// </summary>
        public System.Nullable<bool> fdActive
        {
            get;
            set;
        }
        /// <summary>
        /// A plain int, not nullable, so an unset instance reads 0.
        /// </summary>
        public int CurrentRoute
        {
            get;
            set;
        }
        #endregion
    }
}
