/*
 * Wraps four stored procedures for claim subrogation records in static methods, and each method
 * opens its own RALDERIAEntities context inside a using block. Results are enumerated with ToList
 * or FirstOrDefault before the block ends, so callers get materialized data rather than a query
 * tied to a disposed context. Insert and update return the single integer produced by their
 * procedure.
 */
using System.Collections.Generic;
using System.Linq;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class ClaimSubrogate
    {
        #region Public - Web End Use Methods
        public static List<spClaimSubrogationFetchByCustomerID_Result> FetchByCustomerID(int customerID)
        {
            using (RALDERIAEntities dc = new RALDERIAEntities())
            {
                // ToList runs the procedure and copies every row while the context is still open;
                // an empty list comes back when the customer has none.
                return dc.spClaimSubrogationFetchByCustomerID(customerID).ToList();
            }
        }

        public static spClaimSubrogationFetchByID_Result FetchByID(int claimSubrogationID)
        {
            using (RALDERIAEntities dc = new RALDERIAEntities())
            {
                // FirstOrDefault returns null when no row matches the ID, so callers must check
                // for null.
                return dc.spClaimSubrogationFetchByID(claimSubrogationID).FirstOrDefault();
            }
        }

        public static int AddNewClaimSubrogation(int customerID, string name, string address1,
                                                                    string address2, string city, string state, string zip)
        {
            using (RALDERIAEntities dc = new RALDERIAEntities())
            {
                // The procedure yields a nullable integer; if it returns no row or a null value,
                // .Value throws InvalidOperationException instead of returning 0.
                return dc.spClaimSubrogationInsert(customerID, name, address1, address2, city, state, zip).FirstOrDefault().Value;
            }
        }

        public static int UpdateClaimSubrogation(int claimSubrogationID, int customerID, string name, string address1,
                                                                             string address2, string city, string state, string zip)
        {
            using (RALDERIAEntities dc = new RALDERIAEntities())
            {
                // The final procedure argument is always passed as null here, and the result is
                // read the same way as in the insert.
                return dc.spClaimSubrogationUpdate(claimSubrogationID, customerID, name, address1, address2, city, state, zip, null).FirstOrDefault().Value;
            }
        }
        #endregion
    }
}
