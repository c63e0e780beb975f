/*
 * Holds one event row for a vehicle at a location as public auto-properties with no behavior. It
 * adds the ids of linked arrival and departure events.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    /// <summary>
    /// FILE: Melsabex.RALDERIA.EltaVik.Entity.spVehicleEventSelectByVehicleIDLocationIDAndEventID_Result.cs
    /// </summary>
    public class spVehicleEventSelectByVehicleIDLocationIDAndEventID_Result
    {
        #region Properties

        public int fdEventID
        {
            get;
            set;
        }
        public string fdEvent
        {
            get;
            set;
        }
        public DateTime fdEventDate
        {
            get;
            set;
        }
        public int fdVehicleID
        {
            get;
            set;
        }
        public int fdVehicleEventID
        {
            get;
            set;
        }
        /// <summary>
        /// Nullable, so a row may have no location id, and fdLocationName may be absent too.
        /// </summary>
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
        public System.Nullable<int> fdEventSourceID
        {
            get;
            set;
        }
        public System.Nullable<int> fdUserID
        {
            get;
            set;
        }
        /// <summary>
        /// fdArrivalVehicleEventID and fdDepartureVehicleEventID are both nullable, so an event may
        /// link to an arrival, a departure, both or neither; nothing here checks that a linked id
        /// exists.
        /// </summary>
        public System.Nullable<int> fdArrivalVehicleEventID
        {
            get;
            set;
        }
        public System.Nullable<int> fdDepartureVehicleEventID
        {
            get;
            set;
        }
        /// <summary>
        /// Non-nullable, so it reads DateTime.MinValue when unset.
        /// </summary>
        public DateTime fdCreateDate
        {
            get;
            set;
        }
        #endregion
    }
}
