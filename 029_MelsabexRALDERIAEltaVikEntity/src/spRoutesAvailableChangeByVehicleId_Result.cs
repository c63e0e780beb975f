/*
 * Holds one candidate route for a vehicle as settable properties: origin, final, first-leg and
 * distributor locations with names and transport modes, and primary, active and current flags.
 * Every id and flag is nullable, so an unset instance reads entirely as nulls and strings.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spRoutesAvailableChangeByVehicleId_Result
    {
        public Nullable<int> fdRouteID { get; set; }
        public Nullable<int> fdOriginLocationID { get; set; }
        public string RouteOriginLocationName { get; set; }
        public Nullable<int> fdRouteFinalLocationID { get; set; }
        public string RouteFinalLocationName { get; set; }
        public Nullable<int> fdFirstLegDestinationLocationID { get; set; }
        public string FirstLegDestinationLocationName { get; set; }
        public Nullable<int> fdFirstLegTransportModeID { get; set; }
        public string FirstLegTransportMode { get; set; }
        public Nullable<int> fdDistributorDestinationLocationID { get; set; }
        /// <summary>
        /// DistributorDestinationLocatioName and DistributonTransMode are spelled exactly as shown,
        /// and any binding by name must use these spellings.
        /// </summary>
        public string DistributorDestinationLocatioName { get; set; }
        public Nullable<int> fdDistributorTransportModeID { get; set; }
        public string DistributonTransMode { get; set; }
        /// <summary>
        /// fdPrimary is a nullable bool held beside a separate RoutePrimary string, and neither is
        /// set from the other.
        /// </summary>
        public Nullable<bool> fdPrimary { get; set; }
        public string RoutePrimary { get; set; }
        public Nullable<bool> fdActive { get; set; }
        public Nullable<int> VehicleID { get; set; }
        /// <summary>
        /// CurrentVehicleRoute is a nullable bool, so null, true and false are all possible and
        /// must each be handled.
        /// </summary>
        public Nullable<bool> CurrentVehicleRoute { get; set; }
    }
}
