using System;

namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    /// <summary>
    /// One defined route leg for a customer, from an origin point to a destination point, valid
    /// between its begin and end effective dates.
    /// </summary>
    public class CustomerLocationLeg
    {
        /// <summary>
        /// Unlike the other fields, this one has no m_ prefix, but it backs the leg's primary key
        /// in the same way.
        /// </summary>
        private int intCustomerLocationRouteLegID;
        private string m_strCode;
        private int m_intCustomerID;
        private int m_intOriginID;
        private int m_intDestinationID;
        private string m_strComment;
        /// <summary>
        /// Both effective dates are plain DateTime, so an unset value is DateTime.MinValue rather
        /// than null.
        /// </summary>
        private DateTime dtmBeginEffectiveDate;
        private DateTime dtmEndEffectiveDate;
        /// <summary>
        /// An event whose date falls outside BeginEffectiveDate to EndEffectiveDate does not match
        /// this leg.
        /// </summary>
        private DateTime m_dtmEventDate;
        private int m_intOriginLocationID;
        private int m_intDestinationLocationID;

        #region Properties

        /// <summary>
        /// Unique key for the CustomerLocationRouteLeg table record. Identifies a record 
        /// of the table associated with a specfic LOCATION (or POINT). In Eltavik, leg 
        /// "A" is associated with the origin, leg "B" is associated 
        /// with the destination. A destination LOCATION becomes the origin LOCATION 
        /// of leg "B" when it becomes a current vehicle event. Legs repeat, so once
        /// we are at leg "L", leg "A" records will no longer exist except as archived
        /// event records.
        /// </summary>
        public int CustomerLocationRouteLegID
        {
            get
            {
                return intCustomerLocationRouteLegID;
            }

            set
            {
                intCustomerLocationRouteLegID = value;
            }
        }

        /// <summary>
        /// The code or short name assignment for the customer locationn/point, assigned by 
        /// the customer such as a short ramp code or gate name.
        /// </summary>
        public string Code
        {
            get
            {
                return m_strCode;
            }

            set
            {
                m_strCode = value;
            }
        }

        /// <summary>
        /// Our internal customer key in our ELTAVIK system.
        /// </summary>
        public int CustomerID
        {
            get
            {
                return m_intCustomerID;
            }

            set
            {
                m_intCustomerID = value;
            }
        }

        /// <summary>
        /// Foregin key to the Origin Location (or POINT) to which this leg record refers
        /// </summary>
        public int OriginID
        {
            // OriginID and OriginLocationID are two separate keys, each with its own field; this
            // class does not keep them in sync.
            get
            {
                return m_intOriginID;
            }

            set
            {
                m_intOriginID = value;
            }
        }

        /// <summary>
        /// Foregin key to the Destination Location (or POINT) to which this leg record refers
        /// </summary>
        public int DestinationID
        {
            get
            {
                return m_intDestinationID;
            }

            set
            {
                m_intDestinationID = value;
            }
        }

        /// <summary>
        /// Any comments associated with this leg record
        /// </summary>
        public string Commennt
        {
            // The property name is spelled Commennt, so any caller binding by name has to use that
            // spelling.
            get
            {
                return m_strComment;
            }

            set
            {
                m_strComment = value;
            }
        }

        /// <summary>
        /// Each leg has an effective date start and also a point at which it expires. All legs are entered
        /// with their start and end dates.  When we have an event, we need to find out if there are any holds 
        /// on Customer and on Vehicle - then when we locate the defined leg for this move, we need to test
        /// the event against the beginning and end dates of the defined leg, as it may expire after this 
        /// moves' event date.
        /// </summary>
        public DateTime BeginEffectiveDate
        {
            get
            {
                return dtmBeginEffectiveDate;
            }

            set
            {
                dtmBeginEffectiveDate = value;
            }
        }

        /// <summary>
        /// Each leg has an effective date start and also a point at which it expires. All legs are entered
        /// with their start and end dates.  When we have an event, we need to find out if there are any holds 
        /// on Customer and on Vehicle - then when we locate the defined leg for this move, we need to test
        /// the event against the beginning and end dates of the defined leg, as it may expire after this 
        /// moves' event date.
        /// </summary>
        public DateTime EndEffectiveDate
        {
            get
            {
                return dtmEndEffectiveDate;
            }

            set
            {
                dtmEndEffectiveDate = value;
            }
        }

        /// <summary>
        /// Each leg has an effective date start and also a point at which it expires. All legs are entered
        /// with their start and end dates.  When we have an event, we need to find out if there are any holds 
        /// on Customer and on Vehicle - then when we locate the defined leg for this move, we need to test
        /// the event against the beginning and end dates of the defined leg, as it may expire after this 
        /// moves' event date.
        /// </summary>
        public DateTime EventDate
        {
            get
            {
                return m_dtmEventDate;
            }

            set
            {
                m_dtmEventDate = value;
            }
        }

        /// <summary>
        /// Foreign key to Origin Location for this leg. The location ID and row ID
        /// for the specific customer location(point) that defines the beginning
        /// of the leg.
        /// </summary>
        public int OriginLocationID
        {
            get
            {
                return m_intOriginLocationID;
            }

            set
            {
                m_intOriginLocationID = value;
            }
        }

        /// <summary>
        /// Foreign key to Destination Location for this leg. The location ID and row ID
        /// for the specific customer location(point) that defines the end
        /// of the leg.
        /// </summary>
        public int DestinationLocationID
        {
            get
            {
                return m_intDestinationLocationID;
            }

            set
            {
                m_intDestinationLocationID = value;
            }
        }

        #endregion

    }
}
