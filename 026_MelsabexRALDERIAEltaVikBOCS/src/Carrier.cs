/*
 * Looks up carriers through stored procedures: all carriers, a customer's carriers, the carriers
 * tied to a user, and one carrier's code. Each method opens its own entity context. It then either
 * builds a list with ToList before the context is disposed or takes a single value with
 * FirstOrDefault.
 */
#region using

using System.Collections.Generic;
using System.Linq;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;

#endregion using

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class Carrier
    {
        #region Constructors

        #endregion Constructors

        #region Public Methods

        public static List<spCarrierLookupSelectAll_Result> LookupValuesSelectAll()
        {
            using (var dm = new RALDERIAEntities())
            {
                return dm.spCarrierLookupSelectAll().ToList();
            }
        }

        public static List<spCustomerCarrierFetchCoalesceAllByCustomerID_Result> LookupValuesSelectCoalesceByCustomerID(
            int customerID)
        {
            using (var dm = new RALDERIAEntities())
            {
                return dm.spCustomerCarrierFetchCoalesceAllByCustomerID(customerID).ToList();
            }
        }

        /// <summary>
        /// Returns the first code from the procedure, or null when no carrier matches carrierID.
        /// </summary>
        public static string SelectCarrierCodeByCarrierID(int carrierID)
        {
            using (var dm = new RALDERIAEntities())
            {
                return dm.dbo_spCarrierSelectCarrierCodeByCarrierID(carrierID).FirstOrDefault();
            }
        }

        public static List<spCarrierSelectByUserID_Result> LookupCarriersByUserID(int userID)
        {
            using (var dm = new RALDERIAEntities())
            {
                return dm.spCarrierSelectByUserID(userID).ToList();
            }
        }

        /// <summary>
        /// filter, startIndex and endIndex are passed straight to the procedure, which decides the
        /// matching and the window of rows that one combo box page receives.
        /// </summary>
        public static List<spCarrierSelectByUserIDComboItemByFilter_Result> LookupCarriersByUserIDComboBoxFilter(int userID, string filter, int startIndex, int endIndex)
        {
            using (var dm = new RALDERIAEntities())
            {
                return dm.spCarrierSelectByUserIDComboItemByFilter(userID, filter, startIndex, endIndex).ToList();
            }
        }

        /// <summary>
        /// Returns a list even though one carrier is requested; the list is empty when the
        /// procedure finds no row for that carrier and user.
        /// </summary>
        public static List<spCarrierSelectByCarrierIDByUserID_Result> LookupCarrierByCarrierIDByUserID(int carrierID, int userID)
        {
            using (var dm = new RALDERIAEntities())
            {
                return dm.spCarrierSelectByCarrierIDByUserID(carrierID, userID).ToList();
            }
        }

        #endregion Public Methods

        #region Protected Methods

        #endregion Protected Methods

        #region Private Methods

        #endregion Private Methods
    }
}
