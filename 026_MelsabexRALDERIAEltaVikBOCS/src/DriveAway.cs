/*
 * Records vehicle drive-away events and reads back related lists. ProcessDriveAways handles an
 * incoming drive-away scan: it makes sure the vehicle exists, checks where the vehicle was at the
 * event time, may auto-outgate it through a dummy manual load, and then calls Insert. Insert and
 * InsertCorrection first write a vehicle event and then the drive-away row that points to it.
 * UpdateCarrierOriginDestination, Delete and InsertCorrection call LogCorrectionEvent, which
 * snapshots the object's current property values, so update and delete expect an object already
 * loaded by the constructor or FetchDriveawayByVehicleEventID. Every write runs inside a TxScope,
 * and the nested scopes commit only when the outer one reaches Complete.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Transactions;
using Melsabex.Common;
using Melsabex.RALDERIA.EltaVik.Common;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.Library;
using Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel;
using Melsabex.Casper.Entity;
using Melsabex.Casper.EntityDataModel;
using DA = Melsabex.RALDERIA.DA;
using BO = Melsabex.RALDERIA.EltaVik.BO;
using Melsabex.Transactions;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    /// <summary>
    /// This is the class definition for table tbDriveAway
    /// </summary>
    public class DriveAway
    {
        #region Constructor(s)

        /// <summary>
        /// Instantiates a new (empty) class
        /// </summary>
        public DriveAway()
        {

        }

        /// <summary>
        /// Instantiates a new class filled with database info from the given row.
        /// </summary>
        /// <param name="id">The Primary Key for the row to fill the class with.</param>
        public DriveAway(int id) : this()
        {
            // Loads the row through spDriveAwayFetchByID. If no row matches, every property keeps
            // its default and ID stays 0, so callers can test ID to see whether the record was
            // found.
            using (RALDERIAEntities entity = new RALDERIAEntities())
            {
                var result = entity.spDriveAwayFetchByID(id).FirstOrDefault();
                if(result != null)
                {
                    this.ID = result.fdDriveAwayID;
                    this.CarrierID = result.fdCarrierID;
                    this.ChargeToCode = result.fdChargeToCode;
                    this.CreateDate = result.fdCreateDate;
                    this.CustomNumber = result.fdCustomNumber;
                    this.DestinationLocationID = result.fdDestinationLocationID;
                    this.EventID = result.fdEventID;
                    this.ExceptionAuthorization = result.fdExceptionAuthorization;
                    this.ExceptionCode = result.fdExceptionCode;
                    this.OriginLocationID = result.fdOriginLocationID;
                    this.PlateNumber = result.fdPlateNumber;
                    this.VehicleEventID = result.fdVehicleEventID;
                    this.VehicleID = result.fdVehicleID;
                    this.ScannerProfileID = result.fdScannerProfileID;
                }
            }


        }

        #endregion


        #region Public Members

        /// <summary>
        /// An ID of 0 marks an object that has not been inserted. ValidateInsert requires 0, while
        /// ValidateSave and Delete reject 0.
        /// </summary>
        public int ID { get; set; }
        public int VehicleID { get; set; }
        public int VehicleEventID { get; set; }
        public int EventID { get; set; }
        public int CarrierID { get; set; }
        public int OriginLocationID { get; set; }
        public int DestinationLocationID { get; set; }
        public DateTime CreateDate { get; set; }
        public string ExceptionCode { get; set; }
        public string ExceptionAuthorization { get; set; }
        public string ChargeToCode { get; set; }
        public string CustomNumber { get; set; }
        public string PlateNumber { get; set; }
        /// <summary>
        /// Nullable because a drive-away may have no scanner profile. Insert always stores null,
        /// while InsertCorrection and UpdateCarrierOriginDestination pass a value through.
        /// </summary>
        public int? ScannerProfileID { get; set; }

        #endregion

        #region ProcessDriveAways

        /// <summary>
        /// Processes a DRIAW and performs an auto-outgate if the vehicle
        /// </summary>
        public int ProcessDriveAways(string vin, DateTime eventDate, int carrierID, int eventID, int originLocationID, int destinationLocationID, EventLogItem eventDetails, string strOperator = "", string driver = "", string plateNumber = "")
        {
            // Nothing reassigns this, so the method returns 0 whenever it finishes; failures reach
            // the caller as ValidationException or other exceptions instead.
            int result = 0;
            // One scope covers vehicle creation, the auto-outgate and the drive-away insert. An
            // exception anywhere skips Complete, so none of these writes commits on its own.
            using (TxScope scope = new TxScope())
            {
                // Looks the vehicle up by VIN. A VehicleID of 0 or less means no row exists yet,
                // so Save creates one.
                BO.Vehicle vehicle = new BO.Vehicle(vin);
                if (vehicle.Properties.VehicleID <= 0)
                {
                    vehicle.Save();
                }

                // Checked again after Save: if the vehicle still has no ID, the drive-away cannot
                // reference it and processing stops here.
                if (vehicle.Properties.VehicleID <= 0)
                {
                    throw new ValidationException("VIN (" + vin + ") cannot be added to the tbVehicle table.");
                }
                // Becomes true only when the vehicle's current location is already the destination
                // and that stay began after the scan's event time. In that case the auto-outgate
                // further down is skipped.
                Boolean booIsInYard = false;
                int vehicleLocationID = 0;
                int iLocationTypeID = 0;
                if (vehicle.Properties.CurrentLocationID > 0)
                {
                    vehicleLocationID = vehicle.Properties.CurrentLocationID;
                    DateTime CurrentLocationBeginDate = new DateTime();

                    // The loop keeps the values from the last row read. If no row comes back, the
                    // begin date stays DateTime.MinValue and the location type stays 0, and a type
                    // of 0 turns off the auto-outgate.
                    using (var reader = (IDataReader)Melsabex.RALDERIA.DA.VehicleLocation.GetCurrentLocation(vehicle.Properties.VehicleID, Melsabex.RALDERIA.DA.ResultSetType.DataReader))
                    {
                        while (reader.Read())
                        {
                            CurrentLocationBeginDate = reader.ReplaceNull<DateTime>("fdBeginDate");
                            iLocationTypeID = reader.ReplaceNull<int>("fdLocationTypeID");
                        }
                    }
                    // Example: the destination is location 12, the vehicle's current location is
                    // 12, that stay began at 10:00 and the scan happened at 09:30. The vehicle
                    // already reached the destination after the scan, so booIsInYard is set.
                    if (vehicleLocationID == destinationLocationID
                        && CurrentLocationBeginDate > eventDate)
                    {
                        booIsInYard = true;
                    }
                    // Where the vehicle was at the event time may differ from its current
                    // location. A result of 0 or less means no dated location was found, and then
                    // the yard check is skipped.
                    int DatedLocationID = Melsabex.RALDERIA.DA.VehicleLocation.VechicleLocationFetchLocationAtEventDate(vehicle.Properties.VehicleID, eventDate);
                    string strDatedLocationName = "";
                    int iDatedLocationTypeID = 0;
                    if (DatedLocationID > 0)
                    {
                        var dLocation = new BO.Location(DatedLocationID);
                        strDatedLocationName = dLocation.Properties.LocationName;
                        iDatedLocationTypeID = dLocation.Properties.LocationTypeID;
                        // Rejects the scan when the vehicle sat in a yard-type location at event
                        // time and that yard is not the origin stated on the scan. Both location
                        // names are loaded to build the message.
                        if (iDatedLocationTypeID == (int)Melsabex.RALDERIA.DA.EnumLocationType.Yard && (DatedLocationID != originLocationID))
                        {
                            string StrOriginLocationName = "";
                            var oLocation = new BO.Location(originLocationID);
                            StrOriginLocationName = oLocation.Properties.LocationName;
                            throw new ValidationException(String.Format("At the event time of the Driveaway scan, the VIN {0} is at a Melsabex Location : {1} different that the Origin Location : {2}! Please contact Yard manager.", vin, strDatedLocationName, StrOriginLocationName));
                        }
                    }
                }
                else
                {
                    // A vehicle with no current location is treated as starting at the scan's
                    // origin. iLocationTypeID stays 0, so no auto-outgate happens for it.
                    vehicleLocationID = originLocationID;
                }

                // An auto-outgate is attempted only when the current location's type is known and
                // the vehicle has not already arrived at the destination. Yard-type locations are
                // refused, and any other type gets a dummy load and departure.
                if (iLocationTypeID > 0 && !booIsInYard)
                {
                    if (iLocationTypeID == (int)Melsabex.RALDERIA.DA.EnumLocationType.Yard)
                    {
                        throw new ValidationException("Cannot auto outgate from a MELSABEX yard! Please contact Yard manager to outgate VIN: " + vin);
                    }
                    else
                    {
                        // Dates the departure one minute before the scan's event time, or one
                        // minute before now when no event time was given. Example: an event at
                        // 14:05 gives 14:04.
                        DateTime ModifiedDate = ((eventDate == DateTime.MinValue) ? DateTime.Now : eventDate).AddMinutes(-1);
                        // The dummy load uses the transportation mode whose description is
                        // "Unknown".
                        int m_intUnknownTransModeID = BO.TransportationMode.SelectTransportationModeIDbyDescription("Unknown");

                        // Builds a placeholder truck id from an underscore followed by the current
                        // month, day, four-digit year, hour, minute and second.
                        string strExternalTruckID = "_" + DateTime.Now.ToString("MMddyyyyHHmmss");

                        // The outgate log item is tied to the tbDriveAway table and to the
                        // incoming event's user and source record, and it copies the operator and
                        // shift from the incoming event.
                        EventLogItem m_elgEventLog = new EventLogItem(eventDetails.m_intUserID, (int)RALDERIATable.tbDriveAway, eventDetails.m_intEventSourceRecordID);
                        m_elgEventLog.Comments = "Auto Outgate For Driveaway";

                        m_elgEventLog.m_Operator = eventDetails.m_Operator;
                        m_elgEventLog.m_Shift = eventDetails.m_Shift;

                        LegacyManualLoad clsLegacyManualLoad;

                        // The dummy load is marked isDummy, given the scan's carrier, and saved
                        // before any vehicle is added to it.
                        clsLegacyManualLoad = new LegacyManualLoad(strExternalTruckID, m_intUnknownTransModeID);
                        clsLegacyManualLoad.Properties.isDummy = true;
                        clsLegacyManualLoad.Properties.CarrierID = carrierID;
                        clsLegacyManualLoad.Save();


                        LegacyManualLoadVehicle vehicle_wLoad;

                        // The load vehicle starts from vehicleLocationID, the vehicle's current
                        // location. IgnoreHolds is set, and the work date and event date both use
                        // the adjusted departure time.
                        vehicle_wLoad = new LegacyManualLoadVehicle(LoadVehicleType.Inbound);
                        vehicle_wLoad.Properties.OriginLocationID = vehicleLocationID;
                        vehicle_wLoad.Properties.VehicleID = vehicle.Properties.VehicleID;
                        vehicle_wLoad.CurrentEventItem = m_elgEventLog;
                        vehicle_wLoad.Properties.Operator = "AO";
                        vehicle_wLoad.Properties.Driver = "AO";
                        vehicle_wLoad.Properties.Comments = "Auto Outgate For Driveaway";
                        vehicle_wLoad.Properties.WorkDate = ModifiedDate;
                        vehicle_wLoad.Properties.IgnoreHolds = true;
                        vehicle_wLoad.Properties.EventDate = ModifiedDate;

                        // Order: attach the vehicle to the load, save it, run validateDeparture,
                        // then Depart, all with the same date and log item. An exception from any
                        // step leaves the outer scope uncompleted.
                        clsLegacyManualLoad.Add(vehicle_wLoad);
                        vehicle_wLoad.Save();
                        vehicle_wLoad.validateDeparture(ModifiedDate, m_elgEventLog);
                        vehicle_wLoad.Depart(ModifiedDate, m_elgEventLog);

                    }
                }

                // Insert opens its own scope inside this one. It records the origin given on the
                // scan, not vehicleLocationID.
                this.Insert(vehicle.Properties.VehicleID, eventID, carrierID, originLocationID, destinationLocationID, eventDetails, strOperator, driver, plateNumber);

                scope.Complete();
            }
            return result;
        }
        #endregion  

        #region Validation
        /// <summary>
        /// Guards Insert and InsertCorrection so that a loaded or already inserted object cannot be
        /// inserted a second time.
        /// </summary>
        private void ValidateInsert()
        {
            if (this.ID != 0)
            {
                throw new ValidationException("May only call insert on a new driveaway object. ID has already been set for this object.");
            }

            ValidateFieldConstraints();

        }

        /// <summary>
        /// Guards updates, which need an existing row id. The field checks then run against the
        /// object's current values.
        /// </summary>
        private void ValidateSave()
        {
            if (this.ID == 0)
            {
                throw new ValidationException("May only update an instantiated object (ID cannot be 0)");
            }

            ValidateFieldConstraints();
        }

        /// <summary>
        /// Every required id must be non-zero. Null strings skip the length checks, and a length
        /// equal to the limit passes: a two-character ExceptionCode is accepted, while three
        /// characters throws.
        /// </summary>
        private void ValidateFieldConstraints()
        {
            if (this.OriginLocationID == 0)
            {
                throw new ValidationException("OriginLocationID is Required.");
            }
            if (this.DestinationLocationID == 0)
            {
                throw new ValidationException("DestinationLocationID is Required.");
            }
            if (this.VehicleID == 0)
            {
                throw new ValidationException("VehicleID is Required.");
            }
            if (this.CarrierID == 0)
            {
                throw new ValidationException("CarrierID is Required.");
            }
            if (this.EventID == 0)
            {
                throw new ValidationException("EventID is Required.");
            }
            if (this.VehicleEventID == 0)
            {
                throw new ValidationException("VehicleEventID is Required.");
            }
            if (this.ExceptionCode != null && this.ExceptionCode.Length > 2)
            {
                throw new ValidationException("ExceptionCode must be under 2 characters.");
            }
            if (this.ExceptionAuthorization != null && this.ExceptionAuthorization.Length > 7)
            {
                throw new ValidationException("ExceptionAuthorization must be under 7 characters.");
            }
            if (this.ChargeToCode != null && this.ChargeToCode.Length > 12)
            {
                throw new ValidationException("ChargeToCode must be under 12 characters.");
            }
            if (this.CustomNumber != null && this.CustomNumber.Length > 13)
            {
                throw new ValidationException("CustomNumber must be under 13 characters.");
            }
            if (this.PlateNumber != null && this.PlateNumber.Length > 10)
            {
                throw new ValidationException("PlateNumber must be under 10 characters.");
            }
        }

        #endregion

        #region Database Operations

        /// <summary>
        /// Works like Insert but also stores scannerProfileID and, after the row exists, writes an
        /// "Insert" entry to the correction log. The log entry therefore carries the new ID.
        /// </summary>
        public void InsertCorrection(int vehicleID, int eventID, int carrierID, int originLocationID, int destinationLocationID, EventLogItem eventDetails, string strOperator = "", string driver = "", string plateNumber = "", int? scannerProfileID = null)
        {
            this.VehicleID = vehicleID;
            this.EventID = eventID;
            this.CarrierID = carrierID;
            this.OriginLocationID = originLocationID;
            this.DestinationLocationID = destinationLocationID;
            this.PlateNumber = plateNumber;
            this.ScannerProfileID = scannerProfileID;

            using (TxScope scope = new TxScope())
            {
                // The vehicle event is written first because ValidateFieldConstraints requires
                // VehicleEventID. A failed validation leaves the scope uncompleted, so that
                // vehicle event is not committed.
                VehicleEvent ve = new VehicleEvent();
                ve.Properties.EventID = eventID;
                ve.Properties.VehicleID = vehicleID;
                ve.Properties.Operator = strOperator;
                ve.Properties.Driver = driver;
                ve.Properties.LocationID = originLocationID;
                ve.Properties.EventSourceID = eventDetails.m_intEventSourceID;
                ve.Properties.EventSourceRecordID = eventDetails.m_intEventSourceRecordID;
                ve.Properties.UserID = eventDetails.m_intUserID;
                ve.Properties.EventDate = eventDetails.m_dtmWorkDate;
                ve.Properties.Comment = eventDetails.Comments;
                ve.Insert();
                this.VehicleEventID = ve.Properties.VehicleEventID;

                this.ValidateInsert();
                using (RALDERIAEntities entity = new RALDERIAEntities())
                {
                    // The stored procedure's first result is converted to an int. A result of 0 is
                    // treated as a failed insert.
                    this.ID = entity.spDriveawayInsert(vehicleID, VehicleEventID, eventID, carrierID, originLocationID, destinationLocationID, plateNumber, scannerProfileID)
                                    .FirstOrDefault()
                                    .To<int>();

                    if(this.ID == 0)
                    {
                        throw new ValidationException("An error occurred insertting the driveaway into the database");
                    }
                }

                // CreateDate was never loaded here, so it is still MinValue, and
                // LogCorrectionEvent records the current time as the original create date.
                LogCorrectionEvent("Insert", eventDetails, null);

                scope.Complete();
            }
        }
        /// <summary>
        /// Sets the properties from the arguments, writes a vehicle event dated from
        /// eventDetails.m_dtmWorkDate, validates, then stores the drive-away row with a null
        /// scanner profile.
        /// </summary>
        public void Insert(int vehicleID, int eventID, int carrierID, int originLocationID, int destinationLocationID, EventLogItem eventDetails, string strOperator = "", string driver = "", string plateNumber = "")
        {
            this.VehicleID = vehicleID;
            this.EventID = eventID;
            this.CarrierID = carrierID;
            this.OriginLocationID = originLocationID;
            this.DestinationLocationID = destinationLocationID;
            this.PlateNumber = plateNumber;

            using (TxScope scope = new TxScope())
            {
                VehicleEvent ve = new VehicleEvent();
                ve.Properties.EventID = eventID;
                ve.Properties.VehicleID = vehicleID;
                ve.Properties.Operator = strOperator;
                ve.Properties.Driver = driver;
                ve.Properties.LocationID = originLocationID;
                ve.Properties.EventSourceID = eventDetails.m_intEventSourceID;
                ve.Properties.EventSourceRecordID = eventDetails.m_intEventSourceRecordID;
                ve.Properties.UserID = eventDetails.m_intUserID;
                ve.Properties.EventDate = eventDetails.m_dtmWorkDate;
                ve.Properties.Comment = eventDetails.Comments;
                ve.Insert();
                this.VehicleEventID = ve.Properties.VehicleEventID;

                this.ValidateInsert();
                using (RALDERIAEntities entity = new RALDERIAEntities())
                {
                    // Passes null for the scanner profile, unlike InsertCorrection.
                    this.ID = entity.spDriveawayInsert(vehicleID, VehicleEventID, eventID, carrierID, originLocationID, destinationLocationID, plateNumber, null)
                                    .FirstOrDefault()
                                    .To<int>();

                    if (this.ID == 0)
                    {
                        throw new ValidationException("An error occurred insertting the driveaway into the database");
                    }
                }

                scope.Complete();
            }
        }

        /// <summary>
        /// Validates and logs while the properties still hold the old values, so the correction log
        /// captures the state before the change. The properties are updated only after the stored
        /// procedure runs, which keeps the object in step with the row.
        /// </summary>
        public void UpdateCarrierOriginDestination(int carrierID, int originLocationID, int destinationLocationID, EventLogItem eventLogItem, int correctionReasonID, int? scannerProfileID)
        {
            using (TxScope scope = new TxScope())
            {
                this.ValidateSave();

                this.LogCorrectionEvent("UPDATE", eventLogItem, correctionReasonID);

                using (RALDERIAEntities entity = new RALDERIAEntities())
                {
                    entity.spDriveAwayUpdateOriginAndDestination(this.ID, carrierID, originLocationID, destinationLocationID, scannerProfileID)
                        .FirstOrDefault();
                }
                this.CarrierID = carrierID;
                this.OriginLocationID = originLocationID;
                this.DestinationLocationID = destinationLocationID;
                this.ScannerProfileID = scannerProfileID;
                scope.Complete();
            }
        }

        /// <summary>
        /// The correction log is written before the row is deleted, so it still records the deleted
        /// values. The object's properties, including ID, are left unchanged afterwards.
        /// </summary>
        public void Delete(EventLogItem eventLogItem, int correctionReasonID)
        {
            if(this.ID == 0)
            {
                throw new ValidationException("Cannot call Delete on a DriveAway object with ID = 0");
            }

            using (TxScope scope = new TxScope())
            {
                this.LogCorrectionEvent("DELETE", eventLogItem, correctionReasonID);


                using (RALDERIAEntities entity = new RALDERIAEntities())
                {
                    var result = entity.spDriveAwayDeleteByID(this.ID).FirstOrDefault();
                }

                scope.Complete();
            }

        }
        #endregion

        #region Static

        /// <summary>
        /// ToList runs the query before the context is disposed at the end of the using block. The
        /// same pattern applies to every static fetch below.
        /// </summary>
        public static List<spDriveAwayCorrectionReasonFetchAll_Result> FetchCorrectionReasons(bool showInactive)
        {
            using (RALDERIAEntities entity = new RALDERIAEntities())
            {
                return entity.spDriveAwayCorrectionReasonFetchAll(showInactive).ToList();
            }
        }

        /// <summary>
        /// Writes a vehicle event with EventID 90 for this vehicle, then a correction-log row that
        /// pairs the action and reason with the object's current property values as the "original"
        /// values. It runs in its own scope, nested inside the caller's.
        /// </summary>
        private void LogCorrectionEvent(string action, EventLogItem eventLogItem, int? correctionReasonID)
        {
            int vehicleEventID;
            using (TxScope scope = new TxScope())
            {
                VehicleEvent ve = new VehicleEvent();
                ve.Properties.EventID = 90;
                ve.Properties.VehicleID = this.VehicleID;
                ve.Properties.Comment = eventLogItem.Comments;
                ve.Properties.EventSourceID = eventLogItem.m_intEventSourceID;
                ve.Properties.EventSourceRecordID = eventLogItem.m_intEventSourceRecordID;
                ve.Properties.UserID = eventLogItem.m_intUserID;

                // A work date of DateTime.MinValue means none was given, and the current time is
                // used instead.
                if(eventLogItem.m_dtmWorkDate == DateTime.MinValue)
                {
                    ve.Properties.EventDate = DateTime.Now;
                }
                else
                {
                    ve.Properties.EventDate = eventLogItem.m_dtmWorkDate;
                }

                ve.Insert();
                vehicleEventID = ve.Properties.VehicleEventID;

                using (var logCorrection = new RALDERIAEntities())
                {
                    // correctionReasonID is null for InsertCorrection and comes from the caller
                    // for updates and deletes. The log links both the new vehicle event and the
                    // drive-away's own VehicleEventID.
                    logCorrection.spDriveAwayCorrectionsLogInsert(
                        action,
                        vehicleEventID,
                        this.ID,
                        this.VehicleID,
                        this.VehicleEventID,
                        this.EventID,
                        this.CarrierID,
                        this.OriginLocationID,
                        this.DestinationLocationID,
                        originalCreateDate: this.CreateDate == DateTime.MinValue ? DateTime.Now : this.CreateDate,
                        originalExceptionCode: this.ExceptionCode,
                        originalExceptionAuthorization: this.ExceptionAuthorization,
                        originalChargeToCode: this.ChargeToCode,
                        originalCustomNumber: this.CustomNumber,
                        originalPlateNumber: this.PlateNumber,
                        comment: eventLogItem.Comments,
                        driveAwayCorrectionReasonID: correctionReasonID,
                        originalScannerProfileID: this.ScannerProfileID
                        ).FirstOrDefault();
                }
                scope.Complete();
            }

        }

        /// <summary>
        /// The VIN list is passed to the stored procedure as one string. The null filter arguments
        /// are passed through as they are.
        /// </summary>
        public static List<spDriveawayEventsFetchByVINList_Result> FetchVehicleDriveAways(string vinList, int? originLocationID, int? destinationLocationID, DateTime? eventDate)
        {
            using (RALDERIAEntities entity = new RALDERIAEntities())
            {
                return entity.spDriveawayEventsFetchByVINList(vinList, originLocationID, destinationLocationID, eventDate).ToList();
            }
        }

        /// <summary>
        /// Returns every drive-away event the stored procedure finds for the given vehicle id.
        /// </summary>
        public static List<spDriveawayEventsFetchByVehicleID_Result> FetchVehicleDriveAways(int vehicleID)
        {
            using (RALDERIAEntities entity = new RALDERIAEntities())
            {
                return entity.spDriveawayEventsFetchByVehicleID(vehicleID).ToList();
            }
        }

        public static List<spDriveawayOriginsFetch_Result> FetchDriveAwayOrigins()
        {
            using (RALDERIAEntities entity = new RALDERIAEntities())
            {
                return entity.spDriveawayOriginsFetch().ToList();
            }
        }

        public static List<spDriveawayDestinationsFetch_Result> FetchDriveAwayDestinations()
        {
            using (RALDERIAEntities entity = new RALDERIAEntities())
            {
                return entity.spDriveawayDestinationsFetch().ToList();
            }
        }

        public static List<spDriveawayFetchDistinctCarrier_Result> FetchDriveAwayCarriers()
        {
            using (RALDERIAEntities entity = new RALDERIAEntities())
            {
                return entity.spDriveawayFetchDistinctCarrier().ToList();
            }
        }

        /// <summary>
        /// Reads from the Casper context instead of RALDERIA and keeps only the scanner profiles
        /// for the drive-away event type.
        /// </summary>
        public static List<spScannerProfileFetchByEventTypeID_Result> FetchDriveAwayScannerProfiles()
        {
            using (CasperEntities entity = new CasperEntities())
            {
                return entity.spScannerProfileFetchByEventTypeID((int)Melsabex.RALDERIA.DA.EnumEvent.DriveAway).ToList();
            }
        }

        /// <summary>
        /// Fills this object with the same field mapping the id constructor uses, keyed by vehicle
        /// event. If no row matches, the object keeps whatever values it already had.
        /// </summary>
        public void FetchDriveawayByVehicleEventID(int vehicleEventID)
        {
            using (RALDERIAEntities entity = new RALDERIAEntities())
            {
                var result = entity.spDriveAwayFetchByVehicleEventID(vehicleEventID).FirstOrDefault();
                if (result != null)
                {
                    this.ID = result.fdDriveAwayID;
                    this.CarrierID = result.fdCarrierID;
                    this.ChargeToCode = result.fdChargeToCode;
                    this.CreateDate = result.fdCreateDate;
                    this.CustomNumber = result.fdCustomNumber;
                    this.DestinationLocationID = result.fdDestinationLocationID;
                    this.EventID = result.fdEventID;
                    this.ExceptionAuthorization = result.fdExceptionAuthorization;
                    this.ExceptionCode = result.fdExceptionCode;
                    this.OriginLocationID = result.fdOriginLocationID;
                    this.PlateNumber = result.fdPlateNumber;
                    this.VehicleEventID = result.fdVehicleEventID;
                    this.VehicleID = result.fdVehicleID;
                    this.ScannerProfileID = result.fdScannerProfileID;
                }
            }
        }
        #endregion


    }
}
