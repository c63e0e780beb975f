/*
 * Holds one vehicle-route link as public auto-properties with no behavior: its route id, plus
 * optional vehicle and event ids.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    /// <summary>
    /// FILE: Melsabex.RALDERIA.EltaVik.Entity.spVehicleRouteFindOrphans_Result.cs
    /// </summary>
    public class spVehicleRouteFindOrphans_Result
    {
        #region Properties

        public int fdVehicleRouteID
        {
            get;
            set;
        }
        /// <summary>
        /// Nullable, so a link may carry no vehicle id at all.
        /// </summary>
        public System.Nullable<int> fdVehicleID
        {
            get;
            set;
        }
        public int fdRouteID
        {
            get;
            set;
        }
        public System.Nullable<int> fdVehicleEventID
        {
            get;
            set;
        }
        #endregion
    }
}
