/*
 * Holds the transit time for one origin-to-destination pair as fields behind get/set properties,
 * with no logic. Origin, destination and mode are stored both as IDs and as display names or
 * descriptions, and nothing here keeps the two in step.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    public class TransportationLegTransitTime
    {
        #region Private Variables

        /// <summary>
        /// Unlike the other fields, this one is protected, so a derived class can set the ID
        /// directly without going through the property.
        /// </summary>
        protected int m_intID;
        private int m_intOriginID;
        private int m_intDestinationID;
        /// <summary>
        /// Nullable, so an unknown estimate stays null instead of 0 hours; lifted arithmetic on a
        /// null value yields null.
        /// </summary>
        private int? m_intEstimatedHours;
        /// <summary>
        /// Nullable, so a leg can have no mode ID, while OriginID and DestinationID always hold an
        /// int that is 0 when unset.
        /// </summary>
        private int? m_intTransportationModeID;
        private DateTime? m_dtmCreateDate;
        private string m_strOriginLocationName;
        private string m_strDestinationLocationName;
        private string m_strTransportationModeDescription;

        #endregion

        #region Public Properties

        public int ID
        {
            get { return m_intID; }
            set { m_intID = value; }
        }
        public int OriginID
        {
            get { return m_intOriginID; }
            set { m_intOriginID = value; }
        }
        public int DestinationID
        {
            get { return m_intDestinationID; }
            set { m_intDestinationID = value; }
        }
        public int? EstimatedHours
        {
            get { return m_intEstimatedHours; }
            set { m_intEstimatedHours = value; }
        }
        public int? TransportationModeID
        {
            get { return m_intTransportationModeID; }
            set { m_intTransportationModeID = value; }
        }
        public DateTime? CreateDate
        {
            get { return m_dtmCreateDate; }
            set { m_dtmCreateDate = value; }
        }
        public string OriginLocationName
        {
            get { return m_strOriginLocationName; }
            set { m_strOriginLocationName = value; }
        }
        public string DestinationLocationName
        {
            get { return m_strDestinationLocationName; }
            set { m_strDestinationLocationName = value; }
        }
        public string TransportationModeDescription
        {
            get { return m_strTransportationModeDescription; }
            set { m_strTransportationModeDescription = value; }
        }
        #endregion
    }
}
