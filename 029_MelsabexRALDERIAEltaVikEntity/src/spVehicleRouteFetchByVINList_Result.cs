/*
 * Holds one route entry for a vehicle as public auto-properties with no behavior: ids, VIN,
 * location, route, an active flag and a URN.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    /// <summary>
    /// FILE: Melsabex.RALDERIA.EltaVik.Entity.spVehicleRouteFetchByVINList_Result.cs
    /// </summary>
    public class spVehicleRouteFetchByVINList_Result
    {
        #region Properties

        public int fdVehicleID
        {
            get;
            set;
        }
        /// <summary>
        /// Spelled fdWholeVin, unlike fdWholeVIN elsewhere; member names are case sensitive.
        /// </summary>
        public string fdWholeVin
        {
            get;
            set;
        }
        public System.Nullable<int> fdLocationID
        {
            get;
            set;
        }
        public string fdLocationName
        {
            get;
            set;
        }
        public System.Nullable<int> fdRouteID
        {
            get;
            set;
        }
        /// <summary>
        /// A nullable bool, so it has three states, true, false and null, and a plain if test needs
        /// an explicit comparison or GetValueOrDefault.
        /// </summary>
        public System.Nullable<bool> fdActive
        {
            get;
            set;
        }
        public string fdURN
        {
            get;
            set;
        }
        #endregion
    }
}
