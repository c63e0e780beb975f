/*
 * Holds one transit position for a vehicle as public auto-properties with no behavior:
 * coordinates, address, departure, arrival and ETA dates, position type, location name and mode.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    /// <summary>
    /// FILE: Melsabex.RALDERIA.EltaVik.Entity.spVehicleTransitPositionAllFetchByVehicleID_Result.cs
    /// </summary>
    public class spVehicleTransitPositionAllFetchByVehicleID_Result
    {
        #region Properties

        /// <summary>
        /// A nullable decimal, so a position may have no coordinates; decimal holds the stored
        /// value exactly, and both coordinates must be checked for null before use.
        /// </summary>
        public System.Nullable<decimal> fdLatitude
        {
            get;
            set;
        }
        public System.Nullable<decimal> fdLongitude
        {
            get;
            set;
        }
        public string fdAddress
        {
            get;
            set;
        }
        public System.Nullable<DateTime> fdDepartureDate
        {
            get;
            set;
        }
        /// <summary>
        /// Named fdDateArrived, unlike the fdArrivalDate style of other rows; all three dates here
        /// are nullable.
        /// </summary>
        public System.Nullable<DateTime> fdDateArrived
        {
            get;
            set;
        }
        public string fdPositionType
        {
            get;
            set;
        }
        public string fdLocationName
        {
            get;
            set;
        }
        public System.Nullable<DateTime> fdETA
        {
            get;
            set;
        }
        public string fdMode
        {
            get;
            set;
        }
        #endregion
    }
}
