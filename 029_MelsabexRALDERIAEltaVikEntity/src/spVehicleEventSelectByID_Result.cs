/*
 * Holds one vehicle event row as public auto-properties with no behavior. It carries the event's
 * ids, dates, shift, operator, driver and bay, plus name and description text for its source,
 * event and event type.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    /// <summary>
    /// FILE: Melsabex.RALDERIA.EltaVik.Entity.spVehicleEventSelectByID_Result.cs
    /// </summary>
    public class spVehicleEventSelectByID_Result
    {
        #region Properties

        public int fdVehicleID
        {
            get;
            set;
        }
        public string fdComment
        {
            get;
            set;
        }
        /// <summary>
        /// fdCreateDate, fdEventDate and fdWorkDate are non-nullable, so each reads
        /// DateTime.MinValue when unset; fdEDIDateSent is the only nullable date here.
        /// </summary>
        public DateTime fdCreateDate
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
        /// A plain int; it and fdVehicleEventID below are separate ids, and both default to 0.
        /// </summary>
        public int fdEventID
        {
            get;
            set;
        }
        public System.Nullable<int> fdEventSourceID
        {
            get;
            set;
        }
        public System.Nullable<int> fdEventSourceRecordID
        {
            get;
            set;
        }
        public System.Nullable<int> fdLocationID
        {
            get;
            set;
        }
        public System.Nullable<int> fdUserID
        {
            get;
            set;
        }
        public int fdVehicleEventID
        {
            get;
            set;
        }
        public DateTime fdWorkDate
        {
            get;
            set;
        }
        /// <summary>
        /// These six text fields have no fd prefix, unlike the rest of the row; code that reads
        /// them must use the names as they stand.
        /// </summary>
        public string EventSourceName
        {
            get;
            set;
        }
        public string EventSourceDescription
        {
            get;
            set;
        }
        public string EventName
        {
            get;
            set;
        }
        public string EventDescription
        {
            get;
            set;
        }
        public string EventTypeName
        {
            get;
            set;
        }
        public string EventTypeDescription
        {
            get;
            set;
        }
        /// <summary>
        /// A nullable byte, so its values range from 0 to 255 or are null.
        /// </summary>
        public System.Nullable<byte> fdShift
        {
            get;
            set;
        }
        public System.Nullable<DateTime> fdEDIDateSent
        {
            get;
            set;
        }
        public string fdOperator
        {
            get;
            set;
        }
        public string fdDriver
        {
            get;
            set;
        }
        public string fdBayLocation
        {
            get;
            set;
        }
        #endregion
    }
}
