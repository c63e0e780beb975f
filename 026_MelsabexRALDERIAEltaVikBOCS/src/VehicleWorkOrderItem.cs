/*
 * Manages one vehicle work order item: loading it by ID, inserting, updating, completing and
 * deleting it through stored procedures, and importing items from EDI records by VIN and option
 * code. Insert, Update and Complete copy their arguments into the object's properties, derive
 * Completed with IsComplete, validate, and write the row. Only after the write do they call
 * CheckCompleteAndSetHolds, so its database count of open items sees the saved state.
 * CheckCompleteAndSetHolds logs vehicle events for a finished item or a finished work order, then
 * either releases or places an "AH" hold on the vehicle. Insert, Update, Delete, the EDI import
 * and hold processing run inside TxScope blocks opened with TransactionScopeOption.Required, so
 * nested scopes join an enclosing transaction.
 */
using System;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.Transactions;
using System.Data;
using System.Linq;
using Melsabex.Common;
using Melsabex.RALDERIA.EltaVik.DA;
using Melsabex.RALDERIA.DA;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.Dynamic;
using Dapper;
using Melsabex.Data;
using Melsabex.Library;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{

    #region Class Properties
    /// <summary>
    /// Instances carry one row's fields as shared state between the write methods. Update does not
    /// assign CustomerOptionID, so a reused instance keeps whatever value an earlier call left
    /// there.
    /// </summary>
    public class VehicleWorkOrderItem
    {
        /// <summary>
        /// IsWorkOrderComplete and the hold lookup key on this value, so it must be nonzero before
        /// hold processing runs.
        /// </summary>
        public int VehicleID { get; set; }
        public int LocationID { get; set; }
        public int BatchID { get; set; }
        /// <summary>
        /// Assigned only by Insert and InsertWithDuplicateCheck; the ID constructor and Update
        /// leave it at its prior value, and IsComplete then accepts a nonzero ID in its place.
        /// </summary>
        public int CustomerOptionID { get; set; }
        /// <summary>
        /// Loaded from fdAddRemoveActionID; it must be nonzero for IsComplete to report a
        /// non-cancelled item as complete.
        /// </summary>
        public int CustomerOptionActionID { get; set; }
        public bool Cancelled { get; set; }
        public DateTime? BeginWorkDate { get; set; }
        public string InstallerName { get; set; }
        public DateTime? EndWorkDate { get; set; }
        public string QCName { get; set; }
        public DateTime? QCDate { get; set; }
        public string WorkSite { get; set; }
        /// <summary>
        /// Held as a nullable decimal, but the update procedure receives it converted with
        /// To&lt;int&gt;(), while both insert paths pass the decimal as is.
        /// </summary>
        public decimal? ActualWorkHours { get; set; }
        public string Comments { get; set; }
        /// <summary>
        /// Never read from the database; the constructor and every write method set it from
        /// IsComplete.
        /// </summary>
        public bool Completed { get; set; }
        public decimal? Reading { get; set; }
        /// <summary>
        /// Zero until the item is loaded or inserted; ValidateUpdate rejects zero, and the delete
        /// and event-association procedures key on it.
        /// </summary>
        public int ID { get; set; }
        #endregion

        #region Constructors

        /// <summary>
        /// Leaves every property at its default (ID 0), ready for Insert, InsertWithDuplicateCheck
        /// or ProcessFromEDI, which assign the fields themselves.
        /// </summary>
        public VehicleWorkOrderItem()
        {
            
        }

        /// <summary>
        /// Reads only the first row of spVehicleWorkOrderItemFetchByID; if none comes back, the
        /// object stays at its defaults with ID 0, and a later Complete then fails in
        /// ValidateUpdate.
        /// </summary>
        public VehicleWorkOrderItem(int id)
        {
            using (RALDERIAEntities db = new RALDERIAEntities())
            {
                spVehicleWorkOrderItemFetchByID_Result recordSet = db.spVehicleWorkOrderItemFetchByID(id).FirstOrDefault();
                if (recordSet != null)
                {
                    this.ID = id;
                    this.VehicleID = recordSet.fdVehicleID;
                    this.LocationID = recordSet.fdLocationID.To<int>();
                    this.BatchID = recordSet.fdBatchID.To<int>();
                    this.CustomerOptionActionID = recordSet.fdAddRemoveActionID;
                    this.Cancelled = recordSet.fdCancelled;
                    this.BeginWorkDate = recordSet.fdBeginWorkDate;
                    this.EndWorkDate = recordSet.fdEndWorkDate;
                    this.InstallerName = recordSet.fdInstallerName;
                    this.QCName = recordSet.fdQCName;
                    this.QCDate = recordSet.fdQCDate;
                    this.WorkSite = recordSet.fdWorkSite;
                    this.ActualWorkHours = recordSet.fdActualWorkHours;
                    this.Comments = recordSet.fdComments;
                    // Completed is recomputed from the loaded fields rather than copied from the
                    // row; IsComplete does not read Reading, so assigning Reading afterwards does
                    // not change the result.
                    this.Completed = IsComplete();
                    this.Reading = recordSet.fdReading;

                }

            }
        }
        #endregion

        #region Public Methods

        /// <summary>
        /// Records QC sign-off on an item that is already loaded, writes the row, then runs hold
        /// processing. This method opens no TxScope around the row write; CheckCompleteAndSetHolds
        /// opens its own scope afterwards.
        /// </summary>
        public void Complete(string qcName, DateTime? qcDate, int actualWorkHours,
                     EventLogItem eventLogItem)
        {
            this.QCName = qcName;
            this.QCDate = qcDate;
            // A zero hour count means keep the stored value: with ActualWorkHours 6, passing 0
            // leaves 6, while passing 8 replaces it with 8.
            this.ActualWorkHours = actualWorkHours == 0 ? this.ActualWorkHours : (decimal?)actualWorkHours;
            this.Completed = IsComplete();

            using (RALDERIAEntities db = new RALDERIAEntities())
            {
                // Throws before anything is written when ID is 0 or when the QC, location or date
                // rules fail.
                ValidateUpdate();

                // Every field is sent, not only the QC ones, so the object must already hold the
                // item's current values, as it does after the ID constructor.
                var results = db.spVehicleWorkOrderItemUpdateByWorkOrderID_EF(this.ID, this.CustomerOptionActionID,
                                                                            this.Cancelled, this.BeginWorkDate, this.EndWorkDate,
                                                                            this.InstallerName, this.QCName, this.QCDate, 
                                                                            this.ActualWorkHours.To<int>(),
                                                                            this.Comments, this.LocationID, this.Completed, 
                                                                            this.WorkSite, this.Reading).FirstOrDefault();
                // The vehicle is loaded only for its ManufacturerID, which the hold lookup needs;
                // VehicleID must already be set.
                EltaVik.BO.Vehicle vehicle = new BO.Vehicle(this.VehicleID);

                // Runs after the update so that IsWorkOrderComplete counts this item in its new
                // state.
                CheckCompleteAndSetHolds(eventLogItem, vehicle.Properties.ManufacturerID, LocationID);

            }
        }

        /// <summary>
        /// Overwrites every property except CustomerOptionID, validates, writes the row and runs
        /// hold processing, all inside one TxScope that the nested scopes join. Completed is
        /// derived by IsComplete from the other values. ManufacturerID comes from the caller
        /// instead of being loaded from the vehicle as in Complete.
        /// </summary>
        public void Update(int workItemID, int locationID, int batchID, int customerOptionActionID,
                    bool cancelled, DateTime? beginWorkDate, DateTime? endWorkDate, string installerName,
                    string qCName, DateTime? qCDate, string workSite, decimal? actualWorkHours,
                    string comments, bool completed, decimal? reading, EventLogItem eventLogItem, 
                    int ManufacturerID, int vehicleID)
        {

            using (var scope = new TxScope(System.Transactions.TransactionScopeOption.Required))
            {
                this.VehicleID = vehicleID;  
                this.ID = workItemID;
                this.LocationID = locationID;
                this.BatchID = batchID;
                this.CustomerOptionActionID = customerOptionActionID;
                this.Cancelled = cancelled;
                this.BeginWorkDate = beginWorkDate;
                this.EndWorkDate = endWorkDate;
                this.InstallerName = installerName;
                this.QCName = qCName;
                this.QCDate = qCDate;
                this.WorkSite = workSite;
                this.ActualWorkHours = actualWorkHours;
                this.Comments = comments;
                this.Completed = IsComplete();
                this.Reading = reading;

                // Runs after all properties are assigned, because the rules compare QCName,
                // QCDate, LocationID and the work dates together.
                ValidateUpdate();

                    using (RALDERIAEntities db = new RALDERIAEntities())
                    {
                        var results = db.spVehicleWorkOrderItemUpdateByWorkOrderID_EF(this.ID, this.CustomerOptionActionID,
                                                                            this.Cancelled, this.BeginWorkDate, this.EndWorkDate,
                                                                            this.InstallerName, this.QCName, this.QCDate, this.ActualWorkHours.To<int>(),
                                                                            this.Comments, this.LocationID, this.Completed, this.WorkSite, this.Reading).FirstOrDefault();

                    }

                    // Called after the update's context has closed but still within the scope, so
                    // the open-item count reflects the new row.
                    CheckCompleteAndSetHolds(eventLogItem, ManufacturerID, LocationID);

                // Reached only when no earlier step threw.
                scope.Complete();
            }
        }

        /// <summary>
        /// Imports one EDI completion record. It resolves the VIN to a vehicle, creating one if
        /// needed, then resolves the option code for that vehicle. It then inserts a new item or
        /// updates the matching one. Begin, end and QC dates all take eventDate, and the inspector
        /// fills both the installer and QC names.
        /// </summary>
        public void ProcessFromEDI(int stageID, int eventID, string vin, string inspector, string customerOptionCode,
                                   DateTime eventDate, int customerOptionActionID, int locationID, decimal reading)
        {
            // This EventLogItem is passed down to the event loggers, which append a work order
            // suffix to its Comments.
            var eventLogItem = new EventLogItem(0, (int)EnumEventSourceTable.edtVehicleEvent, stageID,
                                                "Completed by Accessorization Processor", eventDate, true);

            // A result of zero or less counts as not found and leads to a vehicle insert. That
            // insert happens before the TxScope below is opened.
            int vehicleID = Melsabex.RALDERIA.BO.Vehicle.GetVehicleIDFromVINorToken(vin);
            if (vehicleID <= 0)
            {
                //add vehicle if not found
                Melsabex.RALDERIA.BO.Vehicle v = new Melsabex.RALDERIA.BO.Vehicle();

                // Only the returned ID is used; the arguments after the VIN are zeros, empty
                // strings, flags and new DateTime(0).
                vehicleID = v.Insert(vin, 0, true, true, "", 0, "", "", "", "", "", "", 0, 0, "", "", "", new DateTime(0), 0, 0);
            }

            // The vehicle is reloaded whether it was found or just inserted; the VehicleID > 0
            // check below is what rejects a failed insert.
            var vehicle = new BO.Vehicle(vehicleID);

            if (!(vehicle.Properties.VehicleID > 0))
                throw new ValidationException(string.Format("VIN ({0}) cannot be added to the vehicle table.",
                 vin));
            //validate option code, if not exist, throw exception
            int customerOptionID = RALDERIA.DA.CustomerOption.FetchIDByVehicleIDOptionCode(customerOptionCode, vehicle.Properties.VehicleID);

            // Zero is the not-found result; the message repeats the code exactly as it was
            // received.
            if (customerOptionID == 0)
                throw new ValidationException(string.Format("Customer Option Code ({0}) not found.",
                    customerOptionCode));

            //check for existing record
            int workOrderItemID = RALDERIA.DA.VehicleWorkOrderItem.Exists(vehicle.Properties.VehicleID, customerOptionID,
                                                                        customerOptionActionID, locationID, "");
            //create vehicle event and insert work order item
            using (var scope = new TxScope(System.Transactions.TransactionScopeOption.Required))
            {
                // The Exists result is treated as the matching item's ID, with 0 meaning no item
                // matches this vehicle, option, action and location.
                if (workOrderItemID == 0)
                {
                    // New items get batch 0, zero hours and a fixed importer comment; Completed
                    // comes from IsComplete, and hold processing runs inside Insert.
                    workOrderItemID = Insert(vehicle.Properties.VehicleID, locationID, 0, customerOptionID, customerOptionActionID,
                                        false, eventDate, eventDate, inspector, inspector, eventDate, "", 0M,
                                        "Added by Casper 3 Accessorization Importer.", true, reading, 
                                        eventLogItem, vehicle.Properties.ManufacturerID);

                    // Insert returns this.ID, and a zero is turned into a ValidationException, so
                    // the scope is left without Complete.
                    if (workOrderItemID == 0)
                        throw new ValidationException("Vehicle Work Order Item could not be inserted.");
                }
                else
                {
                    // Existing items are rewritten with the same EDI values, including 0 hours;
                    // unlike Complete, Update does not keep the stored hours when given 0.
                    Update(workOrderItemID, locationID, 0, customerOptionActionID, false, eventDate, eventDate, inspector, 
                          inspector, eventDate, "", 0, "Updated by Casper 3 Accessorization importer.", true, reading, 
                          eventLogItem, vehicle.Properties.ManufacturerID, vehicle.Properties.VehicleID);
                }

                scope.Complete();
            }
        }

        /// <summary>
        /// Follows the same flow as the other overload, except that workSite is stored on both
        /// insert and update instead of an empty string.
        /// </summary>
        public void ProcessFromEDI(int stageID, int eventID, string vin, string inspector, string customerOptionCode,
                           DateTime eventDate, int customerOptionActionID, int locationID, decimal reading, string workSite)
        {
            var eventLogItem = new EventLogItem(0, (int)EnumEventSourceTable.edtVehicleEvent, stageID, "Completed by Accessorization Processor", eventDate, true);

            int vehicleID = Melsabex.RALDERIA.BO.Vehicle.GetVehicleIDFromVINorToken(vin);
            if (vehicleID <= 0)
            {
                //add vehicle if not found
                Melsabex.RALDERIA.BO.Vehicle v = new Melsabex.RALDERIA.BO.Vehicle();

                vehicleID = v.Insert(vin, 0, true, true, "", 0, "", "", "", "", "", "", 0, 0, "", "", "", new DateTime(0), 0, 0);
            }

            var vehicle = new BO.Vehicle(vehicleID);

            if (!(vehicle.Properties.VehicleID > 0))
                throw new ValidationException(string.Format("VIN ({0}) cannot be added to the vehicle table.",
                 vin));
            //validate option code, if not exist, throw exception
            int customerOptionID = RALDERIA.DA.CustomerOption.FetchIDByVehicleIDOptionCode(customerOptionCode, vehicle.Properties.VehicleID);

            if (customerOptionID == 0)
                throw new ValidationException(string.Format("Customer Option Code ({0}) not found.",
                    customerOptionCode));

            //check for existing record
            int workOrderItemID = RALDERIA.DA.VehicleWorkOrderItem.Exists(vehicle.Properties.VehicleID, customerOptionID,
                                                                        customerOptionActionID, locationID, "");
            //create vehicle event and insert work order item
            using (var scope = new TxScope(System.Transactions.TransactionScopeOption.Required))
            {
                if (workOrderItemID == 0)
                {
                    workOrderItemID = Insert(vehicle.Properties.VehicleID, locationID, 0, customerOptionID, customerOptionActionID,
                                        false, eventDate, eventDate, inspector, inspector, eventDate, workSite, 0M,
                                        "Added by Casper 3 Accessorization Importer.", true, reading, eventLogItem, vehicle.Properties.ManufacturerID);

                    if (workOrderItemID == 0)
                        throw new ValidationException("Vehicle Work Order Item could not be inserted.");
                }
                else
                {
                    Update(workOrderItemID, locationID, 0, customerOptionActionID, false, eventDate, eventDate, inspector, inspector, eventDate,
                        workSite, 0, "Updated by Casper 3 Accessorization importer.", true, reading, eventLogItem, vehicle.Properties.ManufacturerID, vehicle.Properties.VehicleID);
                }

                scope.Complete();
            }
        }

        #endregion

        #region Private Methods

        /// <summary>
        /// Location-less form: passes 0, which CheckCompleteAndSetHolds forwards to the event
        /// loggers.
        /// </summary>
        private void CheckCompleteAndSetHolds(EventLogItem eventLogItem, int manufacturerID)
        {
            CheckCompleteAndSetHolds(eventLogItem, manufacturerID, 0);
        }

        /// <summary>
        /// Logs a completion event for this item when IsComplete holds, then reads the vehicle's
        /// holds. If no non-completed items remain, it logs the work order completion and releases
        /// the first "AH" hold in table 0. Otherwise, if no "AH" hold has a future scheduled end,
        /// it places the vehicle on the "AH" hold listed in table 1. It must run after the item's
        /// row is saved, because IsWorkOrderComplete queries the database.
        /// </summary>
        private void CheckCompleteAndSetHolds(EventLogItem eventLogItem, int manufacturerID, int locationID)
        {
            using (var scope = new TxScope(System.Transactions.TransactionScopeOption.Required))
            {
                if ((IsComplete()))
                {
                    // This flag decides whether the new event's ID is also written back onto this
                    // work order item.
                    if (eventLogItem.m_UpdateWorkOrderItemWithCompletionVehicleEventID)
                    {
                        LogWorkItemCompleteVehicleEventWithVEIDAssociation(eventLogItem, locationID);
                    }
                    else
                    {
                        LogWorkItemCompleteVehicleEvent(eventLogItem, locationID);
                    }
                }

                // The DataSet is read as two tables. Table 0 rows carry fdHoldCode, fdHoldCodeID
                // and fdScheduledEndDate; table 1 rows carry fdHoldCode and fdHoldCodeID and
                // supply the hold to apply.
                DataSet holds = (DataSet)VehicleHoldDetails.GetVehicleHolds(this.VehicleID, manufacturerID, ResultSetType.Username) ;
                //test if this was the last work order to be completed
                if (IsWorkOrderComplete())
                {
                    LogWorkOrderCompleteVehicleEvent(eventLogItem, locationID);
                    // These guards skip the release when the DataSet has no table or the table has
                    // no rows.
                    if (holds.Tables.Count > 0)
                    {
                        if (holds.Tables[0].Rows.Count > 0)
                        {
                            foreach (DataRow row in holds.Tables[0].Rows)
                            {
                                // The code is upper-cased before comparing, so "ah" also matches.
                                // The break stops after the first matching hold, even if more
                                // exist.
                                if(row.ReplaceNull<string>("fdHoldCode").ToUpper() == "AH")
                                {
                                    string holdCodeID = row.ReplaceNull<string>("fdHoldCodeID");
                                    var vehicle = new RALDERIA.BO.Vehicle();
                                    // The release time is passed as DateTime.Now formatted with
                                    // the "g" short date and time pattern of the current culture.
                                    vehicle.ReleaseIndividualHoldFromVehicle(this.VehicleID, eventLogItem.m_intUserID, 
                                        holdCodeID, 0, DateTime.Now.ToString("g"), 0);
                                    break;
                                }
                            }
                        }
                    }
                }
                else
                {
                    if (holds.Tables.Count > 0)
                    {
                        int activeAccesorizationHolds = 0;
                        if (holds.Tables[0].Rows.Count > 0)
                        {
                            // Counts "AH" holds whose scheduled end is after now, with now
                            // embedded in the filter as a "g"-formatted string. A hold ending
                            // tomorrow counts as active; one that ended yesterday does not.
                            DataRow[] activeHolds = holds.Tables[0].Select("fdHoldCode='AH' and fdScheduledEndDate > '" + DateTime.Now.ToString("g") + "'");
                            activeAccesorizationHolds = activeHolds.Length;
                        }
                        // A new hold is placed only when no unexpired "AH" hold exists, so a
                        // vehicle that already has one is not given another.
                        if (activeAccesorizationHolds == 0)
                        {
                            if (holds.Tables[1].Rows.Count > 0)
                            {
                                // The first "AH" row of table 1 supplies the fdHoldCodeID of the
                                // hold to apply.
                                List<DataRow> holdsType = holds.Tables[1].Select("fdHoldCode='AH'").ToList<DataRow>();
                                if (holdsType.Count > 0)
                                {
                                    DataRow dr = holdsType[0];
                                    var vehicle = new RALDERIA.BO.Vehicle();
                                    // The hold starts now and gets a far-future end date, so the
                                    // active-hold filter above keeps counting it until the
                                    // completion branch releases it.
                                    vehicle.PutVehicleOnOneHold(dr.ReplaceNull<int>("fdHoldCodeID"), DateTime.Now, new DateTime(2599, 12, 30, 0, 0, 0), 0, 
                                        this.VehicleID, eventLogItem.m_intUserID, 0, 0);
                                }
                            }
                        }
                    }
                }
                scope.Complete();
            }
        }

        /// <summary>
        /// Returns true only when spVehicleWorkOrderItemNonCompletedCount reports zero for
        /// VehicleID: a count of 2 gives false, 0 gives true. VehicleID 0 is rejected before the
        /// query, and First() throws if the procedure returns no row.
        /// </summary>
        public bool IsWorkOrderComplete()
        {
            if (this.VehicleID == 0)
            {
                throw new ValidationException("Vehicle ID must be set before can check for open work orders");
            }
            int workOrders = 0;
            using (RALDERIAEntities db = new RALDERIAEntities())
            {
                //Count the number of open work order items
                workOrders = (int)db.spVehicleWorkOrderItemNonCompletedCount(this.VehicleID).First();

            }
            //if there are open Items
            if (workOrders > 0)
            {
                return false;
            }

            return true;
        }

        //Logs the completion of the work order.
        private void LogWorkOrderCompleteVehicleEvent(EventLogItem eventLogItem)
        {
            // Passing 0 means the two-argument form leaves the event's LocationID unassigned.
            LogWorkOrderCompleteVehicleEvent(eventLogItem, 0);
        }
        /// <summary>
        /// Inserts a VehicleInstallCompleted event with a fixed comment, copying operator, source,
        /// user and work date from the EventLogItem. LocationID is assigned only when nonzero. If
        /// the insert yields VehicleEventID 0 it throws a plain Exception, so the caller's scope is
        /// never completed.
        /// </summary>
        private void LogWorkOrderCompleteVehicleEvent(EventLogItem eventLogItem, int locationID)
        {
            int eventID = 0;
            VehicleEvent eventInfo = new VehicleEvent();

            eventInfo.Properties.EventID = (int)EnumEvent.VehicleInstallCompleted;
            eventInfo.Properties.VehicleID = VehicleID;
            eventInfo.Properties.Operator = eventLogItem.m_Operator;
            if (locationID != 0)
            {
                eventInfo.Properties.LocationID = locationID;
            }
            eventInfo.Properties.EventSourceID = eventLogItem.m_intEventSourceID;
            eventInfo.Properties.EventSourceRecordID = eventLogItem.m_intEventSourceRecordID;
            eventInfo.Properties.UserID = eventLogItem.m_intUserID;
            eventInfo.Properties.EventDate = eventLogItem.m_dtmWorkDate;

            //Building Comment String....
            eventInfo.Properties.Comment = "Vehicle Accessorization Completed";

            eventInfo.Insert();
            eventID = eventInfo.Properties.VehicleEventID;
            if (eventID == 0)
            {
                throw new Exception("Unable to add vehicle event for work order item completed.");
            }
        }

        //Logs the completion of a single work item.
        private void LogWorkItemCompleteVehicleEvent(EventLogItem eventLogItem)
        {
            // Appends to the caller's EventLogItem, so suffixes chain when one item is reused.
            // Comments "A" with ID 12 becomes "A-WorkOrderID: 12 Completed.", and a later item 13
            // appends "-WorkOrderID: 13 Completed." after that.
            eventLogItem.Comments = eventLogItem.Comments + "-WorkOrderID: " + this.ID + " Completed.";
            int eventID = 0;
            VehicleEvent eventInfo = new VehicleEvent();

            eventInfo.Properties.EventID = (int)EnumEvent.VehicleAccessorizationItem;
            eventInfo.Properties.VehicleID = VehicleID;
            eventInfo.Properties.Operator = eventLogItem.m_Operator;
            eventInfo.Properties.EventSourceID = eventLogItem.m_intEventSourceID;
            eventInfo.Properties.EventSourceRecordID = eventLogItem.m_intEventSourceRecordID;
            eventInfo.Properties.UserID = eventLogItem.m_intUserID;
            eventInfo.Properties.EventDate = eventLogItem.m_dtmWorkDate;
            eventInfo.Properties.Comment = eventLogItem.Comments;

            eventInfo.Insert();
            eventID = eventInfo.Properties.VehicleEventID;
            if (eventID == 0)
            {
                throw new Exception("Unable to add vehicle event for work order item completed.");
            }

        }

        //Logs the completion of a single work item.
        private void LogWorkItemCompleteVehicleEvent(EventLogItem eventLogItem, int locationID)
        {
            eventLogItem.Comments = eventLogItem.Comments + "-WorkOrderID: " + this.ID + " Completed.";
            int eventID = 0;
            VehicleEvent eventInfo = new VehicleEvent();

            eventInfo.Properties.EventID = (int)EnumEvent.VehicleAccessorizationItem;
            eventInfo.Properties.VehicleID = VehicleID;
            eventInfo.Properties.Operator = eventLogItem.m_Operator;
            // Unlike the work order completion event, LocationID is assigned here even when it is
            // 0.
            eventInfo.Properties.LocationID = locationID;
            eventInfo.Properties.EventSourceID = eventLogItem.m_intEventSourceID;
            eventInfo.Properties.EventSourceRecordID = eventLogItem.m_intEventSourceRecordID;
            eventInfo.Properties.UserID = eventLogItem.m_intUserID;
            eventInfo.Properties.EventDate = eventLogItem.m_dtmWorkDate;
            eventInfo.Properties.Comment = eventLogItem.Comments;

            eventInfo.Insert();
            eventID = eventInfo.Properties.VehicleEventID;
            if (eventID == 0)
            {
                throw new Exception("Unable to add vehicle event for work order item completed.");
            }

        }

        //Logs the completion of a single work item and updates the work order record.
        private void LogWorkItemCompleteVehicleEventWithVEIDAssociation(EventLogItem eventLogItem)
        {
            eventLogItem.Comments = eventLogItem.Comments + "-WorkOrderID: " + this.ID + " Completed.";
            int eventID = 0;
            VehicleEvent eventInfo = new VehicleEvent();

            eventInfo.Properties.EventID = (int)EnumEvent.VehicleAccessorizationItem;
            eventInfo.Properties.VehicleID = VehicleID;
            eventInfo.Properties.Operator = eventLogItem.m_Operator;
            eventInfo.Properties.EventSourceID = eventLogItem.m_intEventSourceID;
            eventInfo.Properties.EventSourceRecordID = eventLogItem.m_intEventSourceRecordID;
            eventInfo.Properties.UserID = eventLogItem.m_intUserID;
            eventInfo.Properties.EventDate = eventLogItem.m_dtmWorkDate;
            eventInfo.Properties.Comment = eventLogItem.Comments;

            eventInfo.Insert();
            eventID = eventInfo.Properties.VehicleEventID;
            if (eventID == 0)
            {
                throw new Exception("Unable to add vehicle event for work order item completed.");
            }
            // Needs both the inserted event's ID and this item's ID, so it must follow the insert
            // and the zero check; this call links the item to its completion event.
            RALDERIA.DA.VehicleWorkOrderItem.UpdateCompletionVehicleEvent(eventID, ID);

        }

        /// <summary>
        /// CheckCompleteAndSetHolds calls this form when the EventLogItem's association flag is
        /// set. It matches the one-argument form but also assigns LocationID from the argument.
        /// </summary>
        private void LogWorkItemCompleteVehicleEventWithVEIDAssociation(EventLogItem eventLogItem, int locationID)
        {
            eventLogItem.Comments = eventLogItem.Comments + "-WorkOrderID: " + this.ID + " Completed.";
            int eventID = 0;
            VehicleEvent eventInfo = new VehicleEvent();

            eventInfo.Properties.EventID = (int)EnumEvent.VehicleAccessorizationItem;
            eventInfo.Properties.VehicleID = VehicleID;
            eventInfo.Properties.Operator = eventLogItem.m_Operator;
            eventInfo.Properties.LocationID = locationID;
            eventInfo.Properties.EventSourceID = eventLogItem.m_intEventSourceID;
            eventInfo.Properties.EventSourceRecordID = eventLogItem.m_intEventSourceRecordID;
            eventInfo.Properties.UserID = eventLogItem.m_intUserID;
            eventInfo.Properties.EventDate = eventLogItem.m_dtmWorkDate;
            eventInfo.Properties.Comment = eventLogItem.Comments;

            eventInfo.Insert();
            eventID = eventInfo.Properties.VehicleEventID;
            if (eventID == 0)
            {
                throw new Exception("Unable to add vehicle event for work order item completed.");
            }
            RALDERIA.DA.VehicleWorkOrderItem.UpdateCompletionVehicleEvent(eventID, ID);
        }

        /// <summary>
        /// An item counts as complete when it has an option or an ID, a location, an action, a QC
        /// name and a QC date, or whenever it is cancelled. For example, ID 5, LocationID 3, action
        /// 2, QCName "Q" and a QCDate give true. The same values with QCName "" give false, unless
        /// Cancelled is true.
        /// </summary>
        private bool IsComplete()
        {
            if (((this.CustomerOptionID == 0 && this.ID == 0) || this.LocationID == 0 || this.CustomerOptionActionID == 0 ||
                    string.IsNullOrEmpty(this.QCName) ||
                    this.QCDate == null) && this.Cancelled == false)
            {
                return false;
            }

            return true;    
        }


        /// <summary>
        /// Inserts skip the ID check because the ID is assigned by the database.
        /// </summary>
        private void ValidateInsert()
        {

            ValidateFieldConstraints();
        }

        /// <summary>
        /// Updates need an ID to address the row, so a newly constructed item or an unmatched
        /// loaded one fails here.
        /// </summary>
        private void ValidateUpdate()
        {
            if (this.ID == 0)
            {
                throw new ValidationException("Work Order ID must be set before calling Update Method");
            }
            ValidateFieldConstraints();
        }

        //Below are the rules that should not be broken according to the DB constraints
        private void ValidateFieldConstraints()
        {
            //When processing records from EDI if the vehicle does not have a location yet this might be zero.  This is okay.
            if (this.LocationID == 0 && this.QCName != String.Empty && this.QCDate != null && this.QCDate > DateTime.MinValue)
            {
                // The rule above compares with String.Empty, so a null QCName also passes it: with
                // LocationID 0, a null QCName and a real QCDate, this location message is thrown
                // before the QC name rule below.
                throw new ValidationException("A location is required when QCName and QCDate are specified.");
            }
            // A null QCName is treated as empty. QC name and QC
            // date must be supplied together, and DateTime.MinValue counts as no date.
            if (!string.IsNullOrWhiteSpace(this.QCName) && (this.QCDate == null || this.QCDate == DateTime.MinValue))
            {
                throw new ValidationException("The QC date cannot be empty.");
            }
            if (this.QCDate != null && this.QCDate > DateTime.MinValue && string.IsNullOrWhiteSpace(this.QCName))
            {
                throw new ValidationException("The QC Name cannot be empty when QC Date is supplied");
            }
            // An end date without a begin date is rejected. When both are present, equal dates
            // pass because Compare returns 0, while a begin date one day after the end date fails.
            if (this.BeginWorkDate == null && this.EndWorkDate != null)
            {
                throw new ValidationException("An end date cannot be specified without a begin date.");
            }
            if (this.BeginWorkDate != null && this.EndWorkDate != null)
            {
                if (DateTime.Compare(this.BeginWorkDate.To<DateTime>(), this.EndWorkDate.To<DateTime>()) > 0)
                {
                    throw new ValidationException("Begin Date may not be after the End Date");
                }
            }
        }
        #endregion

        #region Other Methods
        /// <summary>
        /// Assigns every property, derives Completed, validates, inserts through
        /// spVehicleWorkOrderItemInsert and stores the returned value as ID. Hold processing then
        /// runs in the same TxScope, and the new ID is returned.
        /// </summary>
        public int Insert(int vehicleID, int locationID, int batchID, int customerOptionID, int customerOptionActionID,
                         bool cancelled, DateTime? beginWorkDate, DateTime? endWorkDate, string installerName,
                         string qCName, DateTime? qCDate, string workSite, decimal? actualWorkHours,
                         string comments, bool completed, decimal? reading, EventLogItem eventLogItem, int manufacturerID)
        {
            using (var scope = new TxScope(System.Transactions.TransactionScopeOption.Required))
            {
                this.VehicleID = vehicleID;  
                this.LocationID = locationID;
                this.BatchID = batchID;
                this.CustomerOptionID = customerOptionID;
                this.CustomerOptionActionID = customerOptionActionID;
                this.Cancelled = cancelled;
                this.BeginWorkDate = beginWorkDate;
                this.EndWorkDate = endWorkDate;
                this.InstallerName = installerName;
                this.QCName = qCName;
                this.QCDate = qCDate;
                this.WorkSite = workSite;
                this.ActualWorkHours = actualWorkHours;
                this.Comments = comments;
                // ID is not yet assigned by the insert here, so on a new instance CustomerOptionID
                // decides the first clause of IsComplete.
                this.Completed = IsComplete();
                this.Reading = reading;

                ValidateInsert();

                using (RALDERIAEntities db = new RALDERIAEntities())
                {
                    // The procedure's returned value is unwrapped with .Value, so a missing or
                    // null result throws instead of yielding 0.
                    this.ID = (int)db.spVehicleWorkOrderItemInsert(this.VehicleID, this.LocationID, this.BatchID, this.CustomerOptionID,
                           this.CustomerOptionActionID, this.Cancelled, this.BeginWorkDate, this.EndWorkDate,
                           this.InstallerName, this.QCName, this.QCDate, this.WorkSite, this.ActualWorkHours, this.Comments,
                           this.Completed, this.Reading).FirstOrDefault().Value;
                }

                // The locationID argument passed here equals the LocationID assigned above.
                CheckCompleteAndSetHolds(eventLogItem, manufacturerID, locationID);

                scope.Complete();
            }

            return this.ID;

        }

        /// <summary>
        /// Deletes through dbo_spVehicleWorkOrderDelete keyed on this.ID with the acting userID.
        /// Returns false when no row comes back or fdDeleted is null; otherwise it returns
        /// fdDeleted's value.
        /// </summary>
        public bool Delete(int userID)
        {
            bool deleted = false;

            using (var scope = new TxScope(System.Transactions.TransactionScopeOption.Required))
            {

                    using (RALDERIAEntities db = new RALDERIAEntities())
                    {
                        var results = db.dbo_spVehicleWorkOrderDelete(this.ID, userID).FirstOrDefault();
                        if (results != null)
                            deleted = results.fdDeleted == null ? false : results.fdDeleted.Value;
                    }

                scope.Complete();
            }

            return deleted;

        }

        #endregion

        #region Static Methods
        /// <summary>
        /// Passes the filters straight to the procedure; ToList runs the query while the context is
        /// still open, before the using block disposes it.
        /// </summary>
        public static List<dbo_spVehicleWorkOrderItemSelectByCriteria_Result> VehicleWorkOrderItemSelectByCriteria(int locationID, int manufacturerID,
                                int? customerOptionID, int? optionActionID, string inspector, string vehicles)
        {
            using (RALDERIAEntities db = new RALDERIAEntities())
            {
                return db.dbo_spVehicleWorkOrderItemSelectByCriteria(locationID, manufacturerID, customerOptionID, optionActionID,
                                inspector, vehicles).ToList();
            }

        }

        /// <summary>
        /// Follows the same steps as Insert, but writes the row through Dapper on a plain
        /// SqlConnection to spVehicleWorkOrderItemInsertWithDuplicateCheck, rather than through the
        /// entity context.
        /// </summary>
        public int InsertWithDuplicateCheck(int vehicleID, int locationID, int batchID, int customerOptionID, int customerOptionActionID,
                 bool cancelled, DateTime? beginWorkDate, DateTime? endWorkDate, string installerName,
                 string qCName, DateTime? qCDate, string workSite, decimal? actualWorkHours,
                 string comments, bool completed, decimal? reading, EventLogItem eventLogItem, int manufacturerID)
        {
            //this handles what the original insert handled.  The only change is the check that skips the add if it already exists IN the database.
            using (var scope = new TxScope(System.Transactions.TransactionScopeOption.Required))
            {
                this.VehicleID = vehicleID;
                this.LocationID = locationID;
                this.BatchID = batchID;
                this.CustomerOptionID = customerOptionID;
                this.CustomerOptionActionID = customerOptionActionID;
                this.Cancelled = cancelled;
                this.BeginWorkDate = beginWorkDate;
                this.EndWorkDate = endWorkDate;
                this.InstallerName = installerName;
                this.QCName = qCName;
                this.QCDate = qCDate;
                this.WorkSite = workSite;
                this.ActualWorkHours = actualWorkHours;
                this.Comments = comments;
                this.Completed = IsComplete();
                this.Reading = reading;
                ValidateInsert();

                using (SqlConnection cnn = new SqlConnection(ConfigCache.GetConStr("RALDERIA")))
                {
                    //This method uses Dapper, an extension to the SqlConnection object
                    //to call a stored procedure.  The stored proc takes in object parameters, and returns the
                    //new ID as a single int field.
                    dynamic p = new ExpandoObject();
                    // Each ExpandoObject member is sent as a procedure parameter of the same name,
                    // so renaming a member here changes the parameter Dapper sends.
                    p.VehicleID = this.VehicleID;
                    p.LocationID = this.LocationID;
                    p.BatchID = this.BatchID;
                    p.CustomerOptionID = this.CustomerOptionID;
                    p.CustomerOptionActionID = this.CustomerOptionActionID;
                    p.Cancelled = this.Cancelled;
                    p.BeginWorkDate = this.BeginWorkDate;
                    p.EndWorkDate = this.EndWorkDate;
                    p.InstallerName = this.InstallerName;
                    p.QCName = this.QCName;
                    p.QCDate = this.QCDate;
                    p.WorkSite = this.WorkSite;
                    p.ActualWorkHours = this.ActualWorkHours;
                    p.Comments = this.Comments;
                    p.Completed = this.Completed;
                    p.Reading = this.Reading;


                    // The cast to object keeps the Query extension call statically bound, since
                    // extension methods cannot be called with a dynamic argument. FirstOrDefault
                    // yields 0 when no row returns, and that 0 is stored as ID and returned.
                    this.ID = cnn.Query<int>(
                        "dbo.spVehicleWorkOrderItemInsertWithDuplicateCheck",
                                (object)p,
                                commandType: CommandType.StoredProcedure).FirstOrDefault();
                }

                
                // Hold processing runs whatever ID came back, including 0.
                CheckCompleteAndSetHolds(eventLogItem, manufacturerID, locationID);

                scope.Complete();
            }
            return this.ID;
        }

        #endregion

        #region Batch Process Methods
            /// <summary>
            /// Returns the vehicle's open items at the location as a list, materialized before the
            /// context is disposed.
            /// </summary>
            public static List<dbo_spVehicleWorkOrderItemSelectOpenByVehicleIDLocationID_Result> 
                            SelectVehicleOpenWorkOrders(int vehicleID, int locationID)
            {
                using (RALDERIAEntities db = new RALDERIAEntities())
                {
                    return db.dbo_spVehicleWorkOrderItemSelectOpenByVehicleIDLocationID(vehicleID, locationID).ToList();
                }
            }
        #endregion

    }
}
