/*
 * Holds a vehicle's location as public auto-properties with no behavior: the location id and name,
 * the event and vehicle-location ids, and an optional location type.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    /// <summary>
    /// FILE: Melsabex.RALDERIA.EltaVik.Entity.spVehicleLocationFetchCurrentByVehicleID_Result.cs
    /// </summary>
    public class spVehicleLocationFetchCurrentByVehicleID_Result
    {
        #region Properties

        public int fdLocationID
        {
            get;
            set;
        }
        public string fdLocationName
        {
            get;
            set;
        }
        public int fdVehicleEventID
        {
            get;
            set;
        }
        public int fdVehicleLocationID
        {
            get;
            set;
        }
        /// <summary>
        /// The only nullable field; the three ids above default to 0 when unset.
        /// </summary>
        public System.Nullable<int> fdLocationTypeID
        {
            get;
            set;
        }
        #endregion
    }
}
