/*
 * Reads and writes vehicle check calls through RALDERIAEntities stored procedures. Insert writes a
 * Check_Call vehicle event first and then a check-call row linked to that event's returned ID,
 * both inside one TxScope that is completed only when both procedures report success. The fetch
 * methods are read-only, and each opens and disposes its own context.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Transactions;
using Melsabex.Common;
using Melsabex.Library;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.Transactions;
using Melsabex.RALDERIA.BO;
using Melsabex.RALDERIA.EltaVik.BO;
using Melsabex.RALDERIA.DA;
using Melsabex.RALDERIA.EltaVik.DA;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class VehicleCheckCall
    {
        #region BO Functions.
        /// <summary>
        /// Uses the T4 generated worker SPROC, spVehicleCheckCallFetchByVehicleID().
        /// </summary>
        public static List<spVehicleCheckCallFetchByVehicleID_Result> FetchByVehicleID(int vehicleID)
        {
            using (var context = new RALDERIAEntities())
            {
                return context.spVehicleCheckCallFetchByVehicleID(vehicleID).ToList();
            }
        }

        /// <summary>
        /// Inserts a record into tblVehicleEvents (by way of SPROC) and tblVehicleCheckCalls (by way of SPROC, framework v3.14)
        /// </summary>
        /// <returns>No return</returns>
        public static void Insert(int vehicleID, int userID, DateTime? checkCallDate, string latitude, string longitude,
            string exactLocationDesc, string currentCity, string remarks, DateTime? revisedETA)
        {
            // The event-insert procedure returns -2 when the event ID is unknown; this check runs
            // before the general non-positive check so that case gets its own message.
            int intLocal_spError_Exists = -2;

            using (var _transaction = new TxScope(TransactionScopeOption.Required))
            {
                int eventID = EnumEvent.Check_Call.To<int>();

                using (var context = new RALDERIAEntities())
                {
                    // The checkCallDate, remarks and coordinates go on the event; its returned ID
                    // becomes the foreign key of the check-call row below.
                    decimal? vehEventRetVal = context.spVehicleEventInsert_EF(vehicleID, eventID, userID, null, checkCallDate,
                        "", "", 0, DateTime.Now, 1, remarks, null, null, latitude, longitude).FirstOrDefault();

                    // Error Logic for spVehicleEventInsert
                    if (vehEventRetVal == intLocal_spError_Exists)
                    {
                        throw new Exception("Event ID: " + eventID + " does not exist in the system.");
                    }

                    // A null result passes both checks, because lifted comparisons with null are
                    // false.
                    if (vehEventRetVal <= 0)
                    {
                        throw new Exception("Error encountered entering the Vehicle Event for the Check Call in SPROC.");
                    }

                    decimal? retVal = context.spVehicleCheckCallInsert(vehicleID, checkCallDate, remarks,
                        exactLocationDesc, currentCity, vehEventRetVal.To<int>(), revisedETA).FirstOrDefault();

                    // A missing or zero result throws, which leaves Complete unreached.
                    if (!retVal.HasValue || retVal.To<int>() == 0)
                    {
                        throw new Exception("Unable to insert checkcall");
                    }
                }

                _transaction.Complete();
            }
        }

        #endregion

        #region VehicleCheckCall.spec
        /// <summary>
        /// This function supports VehicleCheckCall.spec
        /// </summary>
        public static List< spRPTVehicleListForCheckCallMassInsert_Result> FetchVehicleListForCheckCalls(DateTime startDate, DateTime endDate, int customerID
            , int? carrierID, int? destinationID, int? rakeID, string vinList, bool inTransitOnly, int? manufacturerID, int? loadID)
        {
            using (var context = new RALDERIAEntities())
            {
                // Arguments are positional: loadID goes to the procedure before inTransitOnly and
                // manufacturerID, unlike the method's own parameter order.
                return context.spRPTVehicleListForCheckCallMassInsert(startDate, endDate, customerID,
                    carrierID, destinationID, rakeID, vinList, loadID, inTransitOnly, manufacturerID).ToList();
            }
        }

        #endregion

    }

}
