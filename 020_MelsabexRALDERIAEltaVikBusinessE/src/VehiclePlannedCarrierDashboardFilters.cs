/*
 * Bundles the options used to filter the planned carrier dashboard list: a user, a location,
 * several show flags and two ID list strings. It has no logic; every flag starts false, the IDs
 * start at 0, and the list strings start null until set.
 */
namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    /// <summary>
    /// This class is used for filtering the VehiclePlannedCarrierDashboard list
    /// </summary>
    public class VehiclePlannedCarrierDashboardFilters
    {
        #region Private Variables

        private int m_intUserID;
        private int m_intLocationID;
        
        private bool blnShowInbound;
        private bool m_blnShowInventory;

        #endregion

        #region Public Properties

        public int UserID
        {
            get { return m_intUserID; }
            set { m_intUserID = value; }
        }
        public int LocationID
        {
            get { return m_intLocationID; }
            set { m_intLocationID = value; }
        }
        public bool ShowInbound
        {
            get { return blnShowInbound; }
            set { blnShowInbound = value; }
        }
        public bool ShowInventory
        {
            get { return m_blnShowInventory; }
            set { m_blnShowInventory = value; }
        }
        public bool ShowReleased { get; set; }
        public bool ShowPendingRelease { get; set; }
        /// <summary>
        /// Both list properties are plain strings. This class neither parses nor checks their
        /// contents, so their format is set by whatever reads them.
        /// </summary>
        public string MelsabexStatusIDList { get; set; }
        public string ProductionStatusIDList { get; set; }
        public bool ShowAllocated { get; set; }
        public bool ShowNoAllocation { get; set; }
        #endregion
    }
}
