/*
 * Loads, creates and reads a yard plan record through stored procedures, opening a new entity
 * context for each call. ID is the shared state. The int constructor fills the header fields from
 * the fetch-by-ID procedure, and Insert sets ID from the new key. The bulk vehicle insert and the
 * detail fetch both refuse to run while ID is still 0. So Insert or the ID constructor must come
 * first, then BulkInsertVehicleList or FetchPlanDetails.
 */
using System;
using System.Collections.Generic;
using System.Linq;

using Melsabex.Library;
using Melsabex.Common;

using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class ASNYardPlan
    {
        #region constructor

        public ASNYardPlan()
        {
        }

        public ASNYardPlan(int id)
        {
            ID = id;
            //lookup up values and set if data found.
            using (var dm = new RALDERIAEntities())
            {
                //fetch main header.
                var results = dm.dorvilor_spWagonYardPlanFetchByID(new Nullable<int>(ID)).FirstOrDefault();
                // When the procedure returns no row, the object keeps the given ID but every
                // header field stays at its default, e.g. LocationID 0 and CustomerName null.
                if (results != null)
                {
                    LocationID = results.fdLocationID;
                    LocationName = results.fdLocationName;
                    Locked = results.fdLocked;
                    LockedByUserID = results.fdLockedByUserID;
                    LockedDate = results.fdLockedDate;
                    CustomerName = results.fdCustomerName;
                    CustomerID = results.fdCustomerID;
                }
            }
        }

        #endregion

        #region properties
        public int ID { get; set; }

        public int CustomerID { get; set; }

        public string CustomerName { get; set; }

        public int LocationID { get; set; }

        public string LocationName { get; set; }

        public bool? Locked { get; set; }

        public DateTime? LockedDate { get; set; }

        public int? LockedByUserID { get; set; }

        /// <summary>
        /// Neither the ID constructor nor Insert sets this, so it holds only what a caller assigns.
        /// </summary>
        public DateTime CreateDate { get; set; }

        public int CreatedByUserID { get; set; }

        #endregion

        #region methods
        public int BulkInsertVehicleList(List<int> vehicleIDs)
        {
            // Vehicle IDs go to the procedure as one comma-joined string, e.g. a list of 5, 9 and
            // 12 becomes "5,9,12".
            string vehicleIDString = string.Join(",", vehicleIDs);
            int returnValue = 0;
            // An ID of 0 means no plan has been loaded or inserted yet, so the call is rejected
            // before any database work.
            if (ID == 0)
            {
                throw new ValidationException("ID must be set on Yard plan object before calling bulk insert.");
            }

            using (var dm = new RALDERIAEntities())
            {
                returnValue = dm.dorvilor_spWagonYardBayPlanVehicleBulkInsert(ID, vehicleIDString).FirstOrDefault().To<int>();
            }
            return returnValue;
        }

        public int? Insert(int customerID, int locationID, int userID)
        {
            int? returnID = 0;
            // All three IDs must be non-zero; any zero stops the insert before a context is
            // opened.
            if (customerID == 0 || locationID == 0 || userID == 0)
            {
                throw new ValidationException("Customer, Location and User are all required for creating a new Yard Plan.");
            }
            using (var dm = new RALDERIAEntities())
            {
                returnID = dm.dorvilor_spWagonYardBayPlanInsert(customerID, locationID, userID).FirstOrDefault().To<int?>();
            }
            // ID is overwritten only when a key comes back. A null result leaves the previous ID
            // unchanged and is returned to the caller as null.
            if (returnID.HasValue)
            {
                ID = returnID.To<int>();
            }
            return returnID;
        }

        public List<dorvilor_spWagonYardPlanFetchDetailsForSheetByPlanID_Result> FetchPlanDetails()
        {
            if (ID == 0)
            {
                throw new ValidationException("ID must be set on the ASN yard plan before fetching details.");
            }
            using (var dm = new RALDERIAEntities())
            {
                // ToList runs the query inside the using block, so the rows are materialised
                // before the context is disposed.
                return dm.dorvilor_spWagonYardPlanFetchDetailsForSheetByPlanID(ID).ToList();
            }
        }
        #endregion
    }
}
