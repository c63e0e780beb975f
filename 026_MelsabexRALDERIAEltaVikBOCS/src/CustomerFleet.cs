using System.Linq;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    /// <summary>
    /// Business Object Class relating to Customer Fleet Table in RALDERIA
    /// </summary>
    public class CustomerFleet
    {
        #region Public Properties

        public int FleetID { get; set; }
        public string Description { get; set; }
        public int? PrivilegeID { get; set; }
        public int CustomerFleetID { get; set; }
        public int CustomerID { get; set; }
        public string EDICode { get; set; }
        public string CustomerFleetProcessingType { get; set; }
        #endregion Public Properties

        #region Constructor

        /// <summary>
        /// Initializes an instance of Customer Fleet
        /// </summary>
        /// <param name="customerID">Customer ID of the Fleet</param>
        /// <param name="fleetID">Fleet ID of the Fleet</param>
        public CustomerFleet(int customerID, int fleetID)
        {
            using (RALDERIAEntities entDB = new RALDERIAEntities())
            {
                // Pull record from database based on Customer ID and Fleet ID
                var record = entDB.dbo_spCustomerFleetSelectByCustomerIDFleetID(customerID, fleetID).FirstOrDefault();

                // Fetch CustomerFleetID and create instance only if CustomerFleetID is valid (> 0)
                if (record != null && record.fdCustomerFleetID > 0)
                {
                    // These fields are filled only for a real link row. Otherwise the IDs stay 0
                    // and the strings stay null, so callers can test CustomerFleetID > 0 to tell
                    // whether it was found.
                    this.FleetID = record.fdFleetID;
                    this.Description = record.fdDescription;
                    this.PrivilegeID = record.fdPrivilegeID;
                    this.CustomerFleetID = record.fdCustomerFleetID;
                    this.CustomerID = record.fdCustomerID;
                    // The null codes are normalised to empty strings, so callers can compare them
                    // without null checks, but only after a record was found.
                    this.EDICode = record.fdEDICode ?? string.Empty;
                    this.CustomerFleetProcessingType = record.fdCustomerFleetProcessingType ?? string.Empty;
                }
            }
        }
        #endregion Constructor
    }
}
