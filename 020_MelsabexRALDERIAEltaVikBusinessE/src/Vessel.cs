/*
 * Holds one vessel's identity, carrier and source details as fields behind get/set properties,
 * with no validation or logic. Every field is protected rather than private, so a derived class
 * can read and change the state directly, bypassing the properties.
 */
namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    public class Vessel
    {
        #region Private Variables
        protected int m_intVesselID;
        protected string m_strName;
        protected string m_strCode;
        /// <summary>
        /// EventSourceID and EventSourceRecordID are ints that read 0 when unset.
        /// </summary>
        protected int m_intEventSourceID;
        protected int m_intEventSourceRecordID;
        protected string m_strComment;
        /// <summary>
        /// CarrierID and CarrierName are stored separately, and nothing here keeps the name
        /// matching the ID.
        /// </summary>
        protected int m_intCarrierID;
        protected string m_strCarrierName;
        /// <summary>
        /// Active is a non-nullable bool, so a new instance reads false until it is set.
        /// </summary>
        protected bool m_blnActive;

        #endregion

        #region Public Properties

        public int VesselID
        {
            get { return m_intVesselID; }
            set { m_intVesselID = value; }
        }
        public string Name
        {
            get { return m_strName; }
            set { m_strName = value; }
        }
        public string Code
        {
            get { return m_strCode; }
            set { m_strCode = value; }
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
        public string Comment
        {
            get { return m_strComment; }
            set { m_strComment = value; }
        }
        public int CarrierID
        {
            get { return m_intCarrierID; }
            set { m_intCarrierID = value; }
        }
        public string CarrierName
        {
            get { return m_strCarrierName; }
            set { m_strCarrierName = value; }
        }
        public bool Active
        {
            get { return m_blnActive; }
            set { m_blnActive = value; }
        }

        #endregion
    }
}
