/*
 * Carries one vehicle event as private fields behind get/set properties with no logic. It holds
 * the event's own ID and dates; the IDs tying it to an event, a source, a location, a user and a
 * vehicle; and name and description text for the event, its source and its type. The text fields
 * sit beside the IDs and are not derived from them here, so whoever fills the object must keep the
 * two in agreement.
 */
using System;
namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
	/// <summary>
	/// This abstraction class contains all properties for VehicleEvent entity.
	/// </summary>
	public class VehicleEvent
	{
		#region Private Variables

        private int m_intVehicleEventID;
		/// <summary>
		/// The four DateTime fields are non-nullable, so any date not assigned reads as
		/// DateTime.MinValue. That is the value to compare against when testing whether
		/// EDIDateSent, EventDate, WorkDate or VehicleEventCreateDate was set.
		/// </summary>
		private DateTime m_dtmEDIDateSent;
		private string m_strDriver;
		private string m_strOperator;
		/// <summary>
		/// Shift is a bare int, and this class enforces no range on it.
		/// </summary>
		private int m_intShift;
		private string m_strComment;
		private DateTime m_dtmVehicleEventCreateDate;
		private DateTime m_dtmEventDate;
		/// <summary>
		/// EventID, EventSourceID, EventSourceRecordID, LocationID, UserID and VehicleID are plain
		/// ints that read 0 when unset, so 0 cannot be told apart from a missing link.
		/// </summary>
		private int m_intEventID;
		private int m_intEventSourceID;
		private int m_intEventSourceRecordID;
		private int m_intLocationID;
		private int m_intUserID;
		private int m_intVehicleID;
		private DateTime m_dtmWorkDate;
		/// <summary>
		/// The string fields default to null, not empty, so callers that format them for display
		/// must allow for null.
		/// </summary>
		private string m_strEventSourceName;
		private string m_strEventSourceDescription;
		private string m_strEventName;
		private string m_strEventDescription;
		private string m_strEventTypeName;
		private string m_strEventTypeDescription;
		
		#endregion

		#region Public Properties

        public int VehicleEventID
        {
            get { return m_intVehicleEventID; }
            set { m_intVehicleEventID = value; }
        }
        public DateTime EDIDateSent
        {
            get { return m_dtmEDIDateSent; }
            set { m_dtmEDIDateSent = value; }
        }
        public string Driver
        {
            get { return m_strDriver; }
            set { m_strDriver = value; }
        }
        public string Operator
        {
            get { return m_strOperator; }
            set { m_strOperator = value; }
        }
        public int Shift
        {
            get { return m_intShift; }
            set { m_intShift = value; }
        }
        public string Comment
        {
            get { return m_strComment; }
            set { m_strComment = value; }
        }
        public DateTime VehicleEventCreateDate
        {
            get { return m_dtmVehicleEventCreateDate; }
            set { m_dtmVehicleEventCreateDate = value; }
        }
        public DateTime EventDate
        {
            get { return m_dtmEventDate; }
            set { m_dtmEventDate = value; }
        }
        public int EventID
        {
            get { return m_intEventID; }
            set { m_intEventID = value; }
        }
        public int EventSourceID
        {
            get { return m_intEventSourceID; }
            set { m_intEventSourceID = value; }
        }
        public int EventSourceRecordID
        {
            get { return m_intEventSourceRecordID; }
            set { m_intEventSourceRecordID = value; }
        }
        public int LocationID
        {
            get { return m_intLocationID; }
            set { m_intLocationID = value; }
        }
        public int UserID
        {
            get { return m_intUserID; }
            set { m_intUserID = value; }
        }
        public int VehicleID
        {
            get { return m_intVehicleID; }
            set { m_intVehicleID = value; }
        }
        public DateTime WorkDate
        {
            get { return m_dtmWorkDate; }
            set { m_dtmWorkDate = value; }
        }
        public string EventSourceName
        {
            get { return m_strEventSourceName; }
            set { m_strEventSourceName = value; }
        }
        public string EventSourceDescription
        {
            get { return m_strEventSourceDescription; }
            set { m_strEventSourceDescription = value; }
        }
        public string EventName
        {
            get { return m_strEventName; }
            set { m_strEventName = value; }
        }
        public string EventDescription
        {
            get { return m_strEventDescription; }
            set { m_strEventDescription = value; }
        }
        /// <summary>
        /// EventTypeName and the EventTypeDescription property that follows on the same line are
        /// independent text values; the class has no type ID field to derive them from.
        /// </summary>
        public string EventTypeName
        {
            get { return m_strEventTypeName; }
            set { m_strEventTypeName = value; }
        }		public string EventTypeDescription
        {
            get { return m_strEventTypeDescription; }
            set { m_strEventTypeDescription = value; }
        }
        #endregion
    }
}
