namespace Melsabex.RALDERIA.EltaVik.BO
{
    using System;
    
    /// <summary>
    /// Carries the user, event source and comment information for logging one event.
    /// </summary>
    public class EventLogItem
    {
        public int m_intUserID;

        public int m_intEventSourceID;

        public int m_intEventSourceRecordID;

        public System.DateTime m_dtmWorkDate;

        public string m_Operator;

        public int m_Shift;

        public bool m_UpdateWorkOrderItemWithCompletionVehicleEventID;

        public string Comments { get; set; }

        /// <summary>
        /// Constructor.
        /// </summary>
        /// <param name="UserID">User ID</param>
        /// <param name="EventSourceID">Event Source ID</param>
        /// <param name="EventSourceRecordID">Event Source Record ID</param>
        public EventLogItem(int UserID, int EventSourceID, int EventSourceRecordID)
        {
            // Each constructor sets only its own fields; the rest keep their defaults, such as a
            // minimum work date, a null operator and shift 0.
            this.m_intEventSourceID = EventSourceID;
            this.m_intUserID = UserID;
            this.m_intEventSourceRecordID = EventSourceRecordID;
        }

        /// <summary>
        /// Constructor.
        /// </summary>
        /// <param name="UserID">User ID</param>
        /// <param name="EventSourceID">Event Source ID</param>
        /// <param name="EventSourceRecordID">Event Source Record ID</param>
        /// <param name="strComments">The comments describing the event</param>
        public EventLogItem(int UserID, int EventSourceID, int EventSourceRecordID, string strComments)
        {
            this.m_intEventSourceID = EventSourceID;
            this.m_intUserID = UserID;
            this.m_intEventSourceRecordID = EventSourceRecordID;
            this.Comments = strComments;
        }

        /// <summary>
        /// Constructor.
        /// </summary>
        /// <param name="UserID">User ID</param>
        /// <param name="EventSourceID">Event Source ID</param>
        /// <param name="EventSourceRecordID">Event Source Record ID</param>
        /// <param name="strComments">The comments describing the event</param>
        public EventLogItem(int UserID, int EventSourceID, int EventSourceRecordID, string strComments, DateTime workDate)
        {
            this.m_intEventSourceID = EventSourceID;
            this.m_intUserID = UserID;
            this.m_intEventSourceRecordID = EventSourceRecordID;
            this.Comments = strComments;
            this.m_dtmWorkDate = workDate;
        }

        /// <summary>
        /// Constructor.
        /// </summary>
        /// <param name="UserID">User ID</param>
        /// <param name="EventSourceID">Event Source ID</param>
        /// <param name="EventSourceRecordID">Event Source Record ID</param>
        /// <param name="strComments">The comments describing the event</param>
        /// <param name="updateWorkOrderItemWithCompletionVehicleEventID">Write the completion event's ID back onto the work order item</param>
        public EventLogItem(int UserID, int EventSourceID, int EventSourceRecordID, string strComments, DateTime workDate, bool updateWorkOrderItemWithCompletionVehicleEventID)
            : this(UserID, EventSourceID, EventSourceRecordID, strComments, workDate)
        {
            this.m_UpdateWorkOrderItemWithCompletionVehicleEventID = updateWorkOrderItemWithCompletionVehicleEventID;
        }

        /// <summary>
        /// Constructor.
        /// </summary>
        /// <param name="UserID">User ID</param>
        /// <param name="EventSourceID">Event Source ID</param>
        /// <param name="EventSourceRecordID">Event Source Record ID</param>
        /// <param name="strComments">The comments describing the event</param>
        public EventLogItem(int UserID, int EventSourceID, int EventSourceRecordID, string strComments, string Operator, int Shift)
        {
            this.m_intEventSourceID = EventSourceID;
            this.m_intUserID = UserID;
            this.m_intEventSourceRecordID = EventSourceRecordID;
            this.Comments = strComments;
            this.m_Operator = Operator;
            this.m_Shift = Shift;
        }
    }
}
