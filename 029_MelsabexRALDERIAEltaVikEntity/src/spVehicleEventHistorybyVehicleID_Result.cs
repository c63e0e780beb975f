/*
 * Holds one row of a vehicle's event history as a flat record of public auto-properties with no
 * behavior. Besides the event's own ids and dates, it carries text for the event, its source,
 * location, park zone, status, carrier, production status, dealer, ship-to and hold code. Nothing
 * here checks that an id and its matching text agree.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    /// <summary>
    /// FILE: Melsabex.RALDERIA.EltaVik.Entity.spVehicleEventHistorybyVehicleID_Result.cs
    /// </summary>
    public class spVehicleEventHistorybyVehicleID_Result
    {
        #region Properties

        /// <summary>
        /// Names must match the result columns exactly, including mixed casing such as
        /// fdMelsabexSPLCDealer.
        /// </summary>
        public int fdVehicleEventID
        {
            get;
            set;
        }
        public int fdVehicleID
        {
            get;
            set;
        }
        public int fdEventID
        {
            get;
            set;
        }
        /// <summary>
        /// fdEventDate, fdWorkDate and fdCreateDate are non-nullable and read DateTime.MinValue
        /// when unset; nothing here checks their order against each other.
        /// </summary>
        public DateTime fdEventDate
        {
            get;
            set;
        }
        public DateTime fdWorkDate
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
        public System.Nullable<int> fdUserID
        {
            get;
            set;
        }
        /// <summary>
        /// A nullable byte, so a shift must fit in 0 to 255 or be absent.
        /// </summary>
        public System.Nullable<byte> fdShift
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
        public string fdComment
        {
            get;
            set;
        }
        public System.Nullable<DateTime> fdEDIDateSent
        {
            get;
            set;
        }
        public DateTime fdCreateDate
        {
            get;
            set;
        }
        public string fdEvent
        {
            get;
            set;
        }
        public int fdEventTypeID
        {
            get;
            set;
        }
        public string fdEventSource
        {
            get;
            set;
        }
        public string fdEventSourceDescription
        {
            get;
            set;
        }
        public string fdLocationName
        {
            get;
            set;
        }
        public string fdBayLocation
        {
            get;
            set;
        }
        /// <summary>
        /// A nullable id that sits next to the strings fdBayLocation and fdLocationName; either
        /// string may be present while this id is null.
        /// </summary>
        public System.Nullable<int> fdVehicleLocationID
        {
            get;
            set;
        }
        public string fdParkZone
        {
            get;
            set;
        }
        public string fdParkZoneDescription
        {
            get;
            set;
        }
        public string fdStatusCode
        {
            get;
            set;
        }
        public string fdStatus
        {
            get;
            set;
        }
        /// <summary>
        /// Nullable, so an event with no load carries null here rather than 0.
        /// </summary>
        public System.Nullable<int> fdLoadID
        {
            get;
            set;
        }
        /// <summary>
        /// fdSCAC and fdCarrierName are separate from fdSCACAllocated and fdCarrierNameAllocated
        /// below; the two pairs are independent values and may differ.
        /// </summary>
        public string fdSCAC
        {
            get;
            set;
        }
        public string fdCarrierName
        {
            get;
            set;
        }
        public string fdProductionStatusCode
        {
            get;
            set;
        }
        public string fdProductionStatusCodeDescription
        {
            get;
            set;
        }
        public System.Nullable<DateTime> fdProductionStatusDate
        {
            get;
            set;
        }
        public string fdSCACAllocated
        {
            get;
            set;
        }
        public string fdCarrierNameAllocated
        {
            get;
            set;
        }
        /// <summary>
        /// A nullable dealer id, followed by code, name and location strings, each of which may be
        /// null independently of it.
        /// </summary>
        public System.Nullable<int> fdDealerID
        {
            get;
            set;
        }
        public string fdDealerCode
        {
            get;
            set;
        }
        public string fdDealer
        {
            get;
            set;
        }
        public string fdMelsabexSPLCDealer
        {
            get;
            set;
        }
        public string fdMelsabexLocationCodeDealer
        {
            get;
            set;
        }
        /// <summary>
        /// The ship-to group mirrors the dealer group: a nullable id followed by name and code
        /// strings, each of which can be set on its own.
        /// </summary>
        public System.Nullable<int> fdShipToLocationID
        {
            get;
            set;
        }
        public string fdShipTo
        {
            get;
            set;
        }
        public string fdMelsabexSPLCShipTo
        {
            get;
            set;
        }
        public string fdMelsabexLocationCodeShipTo
        {
            get;
            set;
        }
        /// <summary>
        /// A single string, so a row shows at most one hold code.
        /// </summary>
        public string fdHoldCode
        {
            get;
            set;
        }
        #endregion
    }
}
