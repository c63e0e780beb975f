/*
 * Holds one check-call row for a vehicle as public auto-properties with no behavior. It combines
 * the check call itself, its event, the user, and an optional revised ETA and active load.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    /// <summary>
    /// FILE: Melsabex.RALDERIA.EltaVik.Entity.spVehicleCheckCallFetchByVehicleID_Result.cs
    /// </summary>
    public class spVehicleCheckCallFetchByVehicleID_Result
    {
        #region Properties

        public int fdVehicleID
        {
            get;
            set;
        }
        public string fdWholeVIN
        {
            get;
            set;
        }
        /// <summary>
        /// Non-nullable, as are fdEventDate and fdCheckCallCreateDate, so each reads
        /// DateTime.MinValue when unset; only fdRevisedETA and fdEDIDateSent can be null.
        /// </summary>
        public DateTime fdCheckCallDate
        {
            get;
            set;
        }
        public string fdRemarks
        {
            get;
            set;
        }
        public string fdExactLocationText
        {
            get;
            set;
        }
        public string fdCurrentCityName
        {
            get;
            set;
        }
        public System.Nullable<DateTime> fdRevisedETA
        {
            get;
            set;
        }
        public int fdVehicleEventID
        {
            get;
            set;
        }
        public System.Nullable<int> fdUserID
        {
            get;
            set;
        }
        public DateTime fdEventDate
        {
            get;
            set;
        }
        /// <summary>
        /// Latitude and longitude are strings here, not numbers, so any distance or map calculation
        /// must parse them first; the transit position row holds them as nullable decimals instead.
        /// </summary>
        public string fdLatitude
        {
            get;
            set;
        }
        public string fdLongitude
        {
            get;
            set;
        }
        public DateTime fdCheckCallCreateDate
        {
            get;
            set;
        }
        public System.Nullable<DateTime> fdEDIDateSent
        {
            get;
            set;
        }
        public System.Nullable<int> fdActiveLoadID
        {
            get;
            set;
        }
        public string fdUserFullName
        {
            get;
            set;
        }
        #endregion
    }
}
