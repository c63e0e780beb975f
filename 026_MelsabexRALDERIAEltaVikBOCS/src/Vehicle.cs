/*
 * Gives static, vehicle-level access to RALDERIAEntities stored procedures and to the older
 * Melsabex.RALDERIA DA and BO helpers for reads and writes on vehicle records. Most methods open
 * their own context, run one procedure and materialize the result with ToList or FirstOrDefault
 * before the context is disposed, so no query runs after return. Multi-step writes (route-code
 * updates with event logging, route changes and yard transfers) run inside a TxScope with
 * Required, so they join an ambient transaction or start one, and commit only once Complete is
 * reached. InsertUpdateLANRERIAVehicle decides between insert and update by looking up the VIN
 * first, then logs route-code events and writes SPLC data. The class holds no state, and its
 * methods need no call order.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Transactions;
using Melsabex.Common;
using Melsabex.RALDERIA.BO;
using Melsabex.RALDERIA.DA;
using Melsabex.RALDERIA.EltaVik.Common;
using Melsabex.RALDERIA.EltaVik.DA;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.Library;
using Melsabex.Transactions;
using Melsabex.Enterprise.ECM.BO;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class Vehicle
    {
        #region BO Functions

        /// <summary>
        /// manufacturerID may be null and is passed through to the procedure unchanged; ToList runs
        /// the query while the context is still open.
        /// </summary>
        public static List<spVehicleSearchBasicByVINManufacturerID_Result> SearchBasic(string vin, int? manufacturerID)
        {
            using (var context = new RALDERIAEntities())
            {
                return context.spVehicleSearchBasicByVINManufacturerID(vin, manufacturerID).ToList();
            }
        }

        /// <summary>
        /// The whole VIN list goes to the procedure as one string, and the procedure does any
        /// splitting.
        /// </summary>
        public static List<spVehicleFetchRouteCodes_Result> FetchRouteCodes(string vinList)
        {
            using (var context = new RALDERIAEntities())
            {
                return context.spVehicleFetchRouteCodes(vinList).ToList();
            }
        }

        /// <summary>
        /// This function supports the Vehicle.spec gray box and Vehicle.FetchSearchBasic VS release 3.13.
        /// </summary>
        public static void UpdateVehicleRouteCodes(string vinList, string origin, string destination, bool ovride, EventLogItem evt)
        {
            // Required joins a caller's ambient transaction if one exists, so the route update and
            // the event insert commit or roll back with it.
            using (var scope = new TxScope(TransactionScopeOption.Required))
            {
                using (var context = new RALDERIAEntities())
                {
                    // The procedure returns a row count, and events are mass-inserted only when
                    // that count equals the number of comma-separated VINs; for "V1,V2,V3" it must
                    // return 3, and a return of 2 logs no events while the route update itself
                    // still goes ahead.
                    int? ret = context.spVehicleUpdateManufacturerRouteCodeAndManufacturerRouteCode2(vinList, origin, destination, ovride).FirstOrDefault();
                    if (ret.HasValue && ret == vinList.Split(',').Count() && ret.HasValue)
                    {
                        // Each VIN gets an Other_RouteUpdated event carrying the user, source,
                        // source record, work date and comments taken from evt.
                        decimal? retVal = context.spVehicleEventMassInsert(
                            vinList, //@VINList nvarchar(max),
                            EnumEvent.Other_RouteUpdated.To<int>(), //@EventID int,
                            evt.m_intUserID,  //@UserID int,
                            evt.m_intEventSourceID, //@EventSourceID int,
                            evt.m_intEventSourceRecordID, //@EventSourceRecordID INT=null,
                            evt.m_dtmWorkDate, //@WorkDate datetime = null,
                            evt.Comments
                        ).FirstOrDefault();
                    }
                }

                // Reached whether or not the counts matched; an exception from either procedure
                // skips it, so the scope is disposed without being completed.
                scope.Complete();
            }
        }

        /// <summary>
        /// This function supports the Vehicle.spec gray box release 3.13.
        /// </summary>
        public static spVinDetailSelectByVINNumber_Result FetchVINDetails(string vin)
        {
            using (var context = new RALDERIAEntities())
            {
                // Returns null when no detail row exists for the VIN.
                return context.spVinDetailSelectByVINNumber(vin).FirstOrDefault();
            }
        }

        public static List<spVinDetailSelectByVINNumber_Events_Result> FetchVINDetails_Events(string vin)
        {
            using (var context = new RALDERIAEntities())
            {
                return context.spVinDetailSelectByVINNumber_Events(vin).ToList();
            }
        }

        public static int FetchVehicleIDbyURN(string URN)
        {
            using (var context = new RALDERIAEntities())
            {
                // Returns 0 when no inventory row matches the URN, so callers must read 0 as "not
                // found".
                spVehicleInventoryFetchByURN_Result vehicle = context.spVehicleInventoryFetchByURN(URN).FirstOrDefault();
                if (vehicle != null)
                    return vehicle.fdVehicleID;
                else
                    return 0;
            }
        }

        public static int FetchVehicleIDbyVIN(string VIN)
        {
            using (var context = new RALDERIAEntities())
            {
                // Same rule as the URN lookup: 0 means no inventory row for the VIN.
                spVehicleInventoryFetchByVIN_Result vehicle = context.spVehicleInventoryFetchByVIN(VIN).FirstOrDefault();
                if (vehicle != null)
                    return vehicle.fdVehicleID;
                else
                    return 0;
            }
        }
        public static spVinDetailSelectByVINNumber_ProductionStatus_Result FetchVINDetails_ProductionStatus(string vin)
        {
            using (var context = new RALDERIAEntities())
            {
                return context.spVinDetailSelectByVINNumber_ProductionStatus(vin).FirstOrDefault();
            }
        }

        /// <summary>
        /// Gets a list of batch IDs associated with this vehicle.
        /// </summary>
        public static List<int> ECM_FetchBatchIDListByVIN(string VIN)
        {
            // Merges batch IDs from the Batch helper with those from the vehicle-batch
            // cross-reference procedure; cross-reference IDs 7 and 9 plus helper IDs 5 and 7 give
            // 7, 9 and 5 after Distinct.
            var _batchIDs = Batch.FetchBatchIDListByVIN(VIN);
            using (var context = new RALDERIAEntities())
            {
                List<ECM_spVehicleBatchXrefFetchByVIN_Result> _results = context.ECM_spVehicleBatchXrefFetchByVIN(VIN).ToList();
                var batchIDList = (from x in _results select x.fdBatchID).ToList();
                batchIDList.AddRange(_batchIDs);
                return (from k in batchIDList select k).Distinct().ToList();
            }
        }

        /// <summary>
        /// Validate that the batch XRef record exists before inserting it.
        /// The BatchID and InspectionID should not be zero.
        /// </summary>
        /// <returns>No return</returns>
        private static void ValidateBatchXRef(int batchID, int vehicleID)
        {
            // batchID is checked first, so when both IDs are zero the batch message is the one
            // raised.
            if (batchID == 0)
            {
                throw new ValidationException("BatchID cannot be 0 when associating to an inspection.");
            }

            if (vehicleID == 0)
            {
                throw new ValidationException("Object has not been instantiated with valid inspectionID to associate an ECM batch");
            }
        }

        /// <summary>
        /// This function adds a relationship between 2 already existing records, the Inspection & the batch.
        /// </summary>
        /// <returns>No return</returns>
        public static void ECM_AddBatchXRef(int vehicleID, int batchID)
        {
            // Validation runs before any context is opened, so zero IDs never reach the database.
            ValidateBatchXRef(batchID, vehicleID);

            using (var context = new RALDERIAEntities())
            {
                // A returned 0 is treated as failure and raised as an exception.
                int intRetVal = (int)context.ECM_spVehicleBatchXrefInsert(vehicleID, batchID).FirstOrDefault();
                if (intRetVal == 0)
                {
                    throw new System.Exception("Unable to associate batchID to vehicle.");
                }
            }
        }

        public static string SelectVINYear(int manufacturerID, string vinYearDigit)
        {
            using (var context = new RALDERIAEntities())
            {
                // Returns null when the manufacturer has no year entry for that VIN year digit.
                return context.dbo_spVINYearSelectByManufacturerIDVINYearDigit(manufacturerID, vinYearDigit).FirstOrDefault();
            }
        }

        public static void VehicleChangeRoute(int vehicleID, int newRouteID, int userID)
        {
            using (var _transaction = new TxScope(TransactionScopeOption.Required))
            {
                using (var context = new RALDERIAEntities())
                {
                    // The route-change event is inserted first through the older DA layer, and its
                    // returned ID is handed to the route-change procedure; both calls sit inside
                    // the same TxScope. The message time is DateTime.Now formatted with the
                    // current culture.
                    int intRetVal = (int)Melsabex.RALDERIA.DA.VehicleEvent.Insert(vehicleID, EnumEvent.Other_RouteChanged.To<int>(), 
                        null, 0, userID, "", "", 0, DateTime.Now.ToString(), 1, "", 0, "");

                    int? retVal = context.spVehicleRouteChangeRoute(vehicleID, newRouteID, intRetVal).FirstOrDefault();
                }

                _transaction.Complete();
            }
        }

        public static spVehicleNotesFetch_Result VehicleNotesFetch(string VIN)
        {
            using (var context = new RALDERIAEntities())
            {
                // Returns null when the VIN has no notes row.
                return context.spVehicleNotesFetch(VIN).FirstOrDefault();
            }
        }

        public static void VehicleNotesInsertUpdate(int vehicleID, string noteField1, string noteField2, string noteField3)
        {
            using (var context = new RALDERIAEntities())
            {
                // The three note fields are written in one procedure call, outside any transaction
                // scope.
                var retVal = context.spVehicleNotesInsertUpdate(vehicleID, noteField1, noteField2, noteField3).FirstOrDefault();
            }
        }

        public static int InsertUpdateLANRERIAVehicle(string vin, bool sold,
            string originSPLC, string destinationSPLC, string dealerCode, string salesColorCode, string originRouteCode, string destinationRouteCode, DateTime plannedProductionDate,
            string vehicleOrderNumber, int eventSourceID, int eventSourceRecordID, string description)
        {
            // Zero or a negative value means no existing vehicle matched the VIN or token, and
            // that sends the call down the insert path.
            int vehicleID = Melsabex.RALDERIA.BO.Vehicle.GetVehicleIDFromVINorToken(vin);
            if (vehicleID <= 0)
            {
                // The insert takes the route codes, dealer code, order number and production date;
                // the SPLC codes and sales colour are written separately further down.
                vehicleID = Melsabex.RALDERIA.DA.Vehicle.Insert(vin, true,
                    sold, string.Empty, 0, dealerCode, string.Empty, string.Empty, string.Empty,
                    string.Empty, destinationRouteCode, originRouteCode, vehicleOrderNumber, string.Empty, plannedProductionDate,
                    0, 0);

                if (vehicleID <= 0)
                {
                    // -2 is the insert's signal that no VIN model exists; any other non-positive
                    // result gets the generic message.
                    if (vehicleID == -2)
                        throw new ValidationException(string.Format("No VIN Model for VIN {0}", vin));
                    else
                        throw new ValidationException(string.Format("Unable to insert VIN {0}", vin));
                }

                // Log Event 80
                if (!string.IsNullOrEmpty(originRouteCode) && !string.IsNullOrEmpty(destinationRouteCode))
                {
                    // The route-code event is logged only when both codes are non-empty, and the
                    // codes are joined with no separator: origin "AB", destination "CD" and
                    // description "Feed" give "Route code set to ABCD, via Feed.".
                    int retVal = (int)Melsabex.RALDERIA.BO.Vehicle.LogEvent(EnumEvent.Pre_VehicleRouteCodes, vehicleID,
                        0, 0, plannedProductionDate.ToString(), string.Empty, string.Empty, string.Format(@"Route code set to {0}{1}, via {2}.", originRouteCode, destinationRouteCode, description),
                        0, eventSourceID, eventSourceRecordID, plannedProductionDate.ToString());
                }


            }
            else
            {
                // The prior codes are read before the update so that a change can be detected;
                // ManufacturerRouteCode2 is compared with the origin and ManufacturerRouteCode
                // with the destination, and null becomes empty for the comparison.
                Melsabex.RALDERIA.EltaVik.BO.Vehicle _updatedVIN = new Melsabex.RALDERIA.EltaVik.BO.Vehicle(vehicleID);
                string priorOriginCode = _updatedVIN.Properties.ManufacturerRouteCode2 == null ? string.Empty : _updatedVIN.Properties.ManufacturerRouteCode2;
                string priorDestinationCode = _updatedVIN.Properties.ManufacturerRouteCode == null ? string.Empty : _updatedVIN.Properties.ManufacturerRouteCode;

                vehicleID = Melsabex.RALDERIA.DA.Vehicle.Update(vin, sold,
                    true, string.Empty, string.Empty, string.Empty, string.Empty,
                    string.Empty, destinationRouteCode, 0, originRouteCode, vehicleOrderNumber, string.Empty, plannedProductionDate,
                    0, 0);

                // The update returns the vehicle ID; a non-positive result is raised as a
                // validation error.
                if (vehicleID <= 0)
                {
                    throw new ValidationException(string.Format("Unable to update vehicle [VIN = \"{0}\"]", vin));
                }

                // Logs only when both new codes are non-empty and at least one differs from
                // before: prior "AB"/"CD" and new "AB"/"EF" log "updated from ABCD to ABEF".
                if ((!string.IsNullOrEmpty(originRouteCode) && !string.IsNullOrEmpty(destinationRouteCode)) && (priorOriginCode != originRouteCode || priorDestinationCode != destinationRouteCode))
                {
                    // Log Event 80
                    int retVal = (int)Melsabex.RALDERIA.BO.Vehicle.LogEvent(EnumEvent.Pre_VehicleRouteCodes, vehicleID,
                        0, 0, plannedProductionDate.ToString(), string.Empty, string.Empty, string.Format(@"Route code updated from {0}{1} to {2}{3}, via {4}", priorOriginCode, priorDestinationCode, originRouteCode, destinationRouteCode, description),
                        0, eventSourceID, eventSourceRecordID, plannedProductionDate.ToString());
                }
            }

            // Both paths throw on a non-positive ID, so the ID is positive by this point.
            if (vehicleID > 0)
            {
                // If they supplied the originSPLC then call IXMEFEN
                if (!string.IsNullOrEmpty(originSPLC))
                {
                    // Origin SPLC, destination SPLC and sales colour are written only when an
                    // origin SPLC is supplied; otherwise destinationSPLC and salesColorCode are
                    // not stored.
                    Melsabex.RALDERIA.DA.VehicleIXMEFEN.InsertUpdate(vehicleID, originSPLC, destinationSPLC, salesColorCode);
                }
            }

            return vehicleID;
        }

        /// <summary>
        /// Updates an existing vehicle fleet value.
        /// </summary>
        /// <returns>Returns 1 for success and 0 for fail.</returns>
        public static int UpdateFleet(int vehicleID, int fleetID)
        {
            using (var context = new RALDERIAEntities())
            {
                // Value throws InvalidOperationException if the procedure yields no row or a null
                // count.
                int? retVal = context.dbo_spVehicleFleetUpdate(vehicleID, fleetID).FirstOrDefault();
                return retVal.Value;                
            }
        }


        public static dbo_spGetVehicleRecordByVIN_Result FetchVehicleRecordByVIN(string vin)
        {
            using (var context = new RALDERIAEntities())
            {
                // Returns null when no vehicle record matches the VIN.
                return context.dbo_spGetVehicleRecordByVIN(vin).FirstOrDefault();
            }
        }

        /// <summary>
        /// Vehicle has been transfered to another yard.  Insert the event and location records.
        /// This function supports tblCustomerInventory.Transfer Inventory (ID #699).
        /// </summary>
        public static int VehicleTransferInsert(int customerID, int vehicleID, int locationOriginID, int locationDestinationID, int userID)
        {
            // Set inside the scope; if any write throws, the exception propagates, so the returned
            // value is always the inserted event's ID.
            int eventID = 0;
            using (var scope = new TxScope(TransactionScopeOption.Required))
            {
                using (var context = new RALDERIAEntities())
                {
                    // One timestamp is shared by the event, location and transfer rows so they
                    // agree; the event and location get its string form and the transfer gets the
                    // DateTime itself.
                    DateTime workDate = DateTime.Now;
                    string msgTime = workDate.ToString();
                    // The Inbound_ArrivedYard event ID links the destination location row and the
                    // transfer row that follow.
                    eventID = (int)Melsabex.RALDERIA.DA.VehicleEvent.Insert(vehicleID, EnumEvent.Inbound_ArrivedYard.To<int>(), null, 0, userID, 
                        string.Empty, string.Empty, 0, msgTime, 1, string.Empty, 0, string.Empty);
                    Melsabex.RALDERIA.DA.VehicleLocation.Insert(vehicleID, eventID, locationDestinationID, msgTime, 0, null, "Yard Transfer", null, 0, 0);

                    decimal? retVal = context.dbo_spVehicleTransferInsert(customerID, vehicleID, locationOriginID, locationDestinationID, eventID, workDate).FirstOrDefault();
                }

                // Reached only after all three writes return without throwing.
                scope.Complete();
            }

            return eventID;
        }

        #endregion
    }
}
