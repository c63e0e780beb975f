/*
 * Holds one electronic proof-of-delivery record as settable properties and wraps the stored
 * procedures that load, insert, correct, delete and report on such records. The ID constructor
 * fills the properties from the database, and Insert writes them and stores the returned key in
 * ID. Corrections and deletes first write a correction vehicle event and a log row holding the
 * record's current values, then change the row, all inside a Required transaction scope. They
 * therefore need an object whose ID and fields were loaded beforehand. The static methods each
 * open a short-lived context and return lists from read procedures.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Melsabex.RALDERIA.DA;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.Library;
using Melsabex.Transactions;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class VehicleProofOfDelivery
    {
        #region Private variables
        /// <summary>
        /// Assigned only by Insert; every other method opens and disposes its own context.
        /// </summary>
        private RALDERIAEntities _ralderiaEntity;
        #endregion

        public int ID { get; set; }
        public int VehicleID { get; set; }
        public int VehicleEventID { get; set; }
        public byte[] Signature { get; set; }
        public string RecipientName { get; set; }
        public int LocationID { get; set; }
        public int? OriginLocationID { get; set; }
        public int DestinationLocationID { get; set; }
        public int CarrierID { get; set; }
        public DateTime ScanDate { get; set; }
        public DateTime? CreateDate { get; set; }
        public int CasperSourceID { get; set; }

        /// <summary>
        /// Leaves every property at its default; the caller fills them before calling Insert.
        /// </summary>
        public VehicleProofOfDelivery()
        {}

        /// <summary>
        /// Constructor used to fetch a VehicleProofOfDelivery object by a specific ePoDID
        /// </summary>
        /// <param name="id"> ID of the ePoD object being fetched </param>
        public VehicleProofOfDelivery(int id)
        {
            // store the ID of this ePoD object
            ID = id;

            // call the stored procedure and pass it the ID passed in.
            using (RALDERIAEntities ralderiaEntity = new RALDERIAEntities())
            {
                spVehicleProofOfDeliveryFetchByID_Result qepod = ralderiaEntity.spVehicleProofOfDeliveryFetchByID(id).FirstOrDefault<spVehicleProofOfDeliveryFetchByID_Result>();

                // When no row matches, only ID is set and every other property keeps its default.
                if (qepod != null)
                {
                    // Nullable columns become DateTime.MinValue or 0 here, while OriginLocationID
                    // and CreateDate stay nullable and keep a null value distinct.
                    ScanDate = qepod.fdScanDate ?? DateTime.MinValue;
                    CasperSourceID = qepod.fdCasperSourceID ?? 0;
                    Signature = qepod.fdSignature;
                    CarrierID = qepod.fdCarrierID ?? 0;
                    DestinationLocationID = qepod.fdDestinationLocationID ?? 0;
                    OriginLocationID = qepod.fdOriginLocationID;
                    LocationID = qepod.fdLocationID ?? 0;
                    CreateDate = qepod.fdcreatedate;
                    VehicleEventID = qepod.fdVehicleEventID;
                    VehicleID = qepod.fdVehicleID;
                    RecipientName = qepod.fdRecipientName;
                }
            };
        }

        /// <summary>
        /// Inserts one ePoD record, sets the current business object's ePoDID parameter equal to the primary key returned from the stored procedure
        /// </summary>
        public void Insert()
        {
            _ralderiaEntity = new RALDERIAEntities();

            // The procedure returns the new key; this record sends no e-mail address.
            ID = (int)_ralderiaEntity.spVehicleProofOfDeliveryInsert(VehicleID, VehicleEventID, Signature, RecipientName, LocationID, DestinationLocationID, CarrierID, ScanDate, OriginLocationID, CasperSourceID, null).FirstOrDefault<int?>();
        }

        /// <summary>
        /// Updates carrier Id, origin Location Id, destination Location Id corrections
        /// </summary>
        public void UpdateCarrierOriginDestination(int carrierID, int originLocationID, int destinationLocationID, EventLogItem eventLogItem, int correctionReasonID)
        {
            using (var scope = new TxScope(System.Transactions.TransactionScopeOption.Required))
            {
                // Checks the values this object already holds, not the new arguments. For example,
                // an object built with the parameterless constructor has ID 0 and fails here
                // before anything is logged.
                ValidateSave();

                // first log this update and what existing values are
                LogCorrectionEvent("UPDATE", eventLogItem, correctionReasonID);

                // second, make the update
                using (RALDERIAEntities ralderiaEntity = new RALDERIAEntities())
                {
                    ralderiaEntity.spVehicleProofOfDeliveryUpdateOriginAndDestination(ID, carrierID, originLocationID, destinationLocationID).FirstOrDefault<Nullable<int>>();
                }

                // The properties change only after the procedure runs, so the log row written
                // above holds the prior carrier, origin and destination.
                this.CarrierID = carrierID;
                this.OriginLocationID = originLocationID;
                this.DestinationLocationID = destinationLocationID;
                scope.Complete();
            }
        }


        /// <summary>
        /// An ID of 0 means the object was never loaded or inserted, so there is no row to update.
        /// </summary>
        private void ValidateSave()
        {
            if (ID == 0)
                throw new ValidationException("May only update an instantiated object (ID cannot be 0)");

            ValidateFieldConstraints();
        }

        /// <summary>
        /// Throws on the first missing value, checked in this order. OriginLocationID, LocationID,
        /// Signature and RecipientName are not required.
        /// </summary>
        private void ValidateFieldConstraints()
        {
            if (DestinationLocationID == 0)
                throw new ValidationException("DestinationLocationID is Required.");

            if (VehicleID == 0)
                throw new ValidationException("VehicleID is Required.");

            if (CarrierID == 0)
                throw new ValidationException("CarrierID is Required.");

            if (VehicleEventID == 0)
                throw new ValidationException("VehicleEventID is Required.");
        }

        /// <summary>
        /// Deletes the ePoD that is currently represented by this business object.
        /// </summary>
        public void Delete(EventLogItem eventLogItem, int correctionReasonID)
        {
            // Delete checks only the ID, not the field constraints that updates enforce.
            if (ID == 0)
                throw new ValidationException("Cannot call Delete on an ePoD object with ID = 0");

            using (var scope = new TxScope(System.Transactions.TransactionScopeOption.Required))
            {
                // first log this delete and what existing values are
                LogCorrectionEvent("DELETE", eventLogItem, correctionReasonID);

                // second, make the delete
                using (RALDERIAEntities ralderiaEntity = new RALDERIAEntities())
                {
                    ralderiaEntity.spVehicleProofOfDeliveryDeleteByID(ID).FirstOrDefault<Nullable<int>>();
                }

                scope.Complete();
            }
        }

        /// <summary>
        /// showInactive is passed straight to the procedure, which decides whether inactive reasons
        /// are returned.
        /// </summary>
        public static List<spVehicleProofOfDeliveryCorrectionReasonFetchAll_Result> FetchCorrectionReasons(bool showInactive)
        {
            using (RALDERIAEntities ralderiaEntity = new RALDERIAEntities())
            {
                return ralderiaEntity.spVehicleProofOfDeliveryCorrectionReasonFetchAll(showInactive).ToList();
            }
        }

        private void LogCorrectionEvent(string action, EventLogItem eventLogItem, int? correctionReasonID)
        {
            int vehicleEventId;
            // The event insert and the log row share one Required scope, and Complete is reached
            // only if both succeed.
            using (var scope = new TxScope(System.Transactions.TransactionScopeOption.Required))
            {
                // insert the correction vehicle event
                VehicleEvent correctionVehicleEvent = new VehicleEvent();

                correctionVehicleEvent.Properties.EventID = (int)EnumEvent.eEventPODCorrection;
                correctionVehicleEvent.Properties.VehicleID = VehicleID;
                correctionVehicleEvent.Properties.Comment = eventLogItem.Comments;
                correctionVehicleEvent.Properties.EventSourceID = eventLogItem.m_intEventSourceID;
                correctionVehicleEvent.Properties.EventSourceRecordID = eventLogItem.m_intEventSourceRecordID;
                correctionVehicleEvent.Properties.UserID = eventLogItem.m_intUserID;

                // A default work date means none was supplied, so the current local time is used
                // instead.
                if (eventLogItem.m_dtmWorkDate != default(DateTime))
                {
                    correctionVehicleEvent.Properties.EventDate = eventLogItem.m_dtmWorkDate;
                }
                else
                {
                    correctionVehicleEvent.Properties.EventDate = DateTime.Now;
                }

                correctionVehicleEvent.Insert();
                // The key of the event just inserted links the correction log row to that event.
                vehicleEventId = correctionVehicleEvent.Properties.VehicleEventID;

                using (RALDERIAEntities ralderiaEntity = new RALDERIAEntities())
                {
                    // Snapshots every current property of this object, which is why callers run it
                    // before the row is updated or deleted.
                    ralderiaEntity.spVehicleProofOfDeliveryCorrectionsLogInsert(action, vehicleEventId, ID, VehicleID, VehicleEventID, Signature, RecipientName, LocationID, DestinationLocationID, CarrierID, ScanDate, CreateDate, OriginLocationID, CasperSourceID).FirstOrDefault<Nullable<decimal>>();
                }
                scope.Complete();
            }
        }

        /// <summary>
        /// This will return the list of ePoD report rows
        /// </summary>
        public static List<spRPTVehicleProofOfDelivery_Result> FetchDeliveryReport(DateTime startDate, DateTime endDate, string vin, int? carrierID, int? origin, int? destinationLocationID, int customerID, int userID)
        {
            using (RALDERIAEntities ralderiaEntity = new RALDERIAEntities())
            {
                // The procedure takes customerID and userID ahead of the VIN and the other
                // filters, an order that differs from this method's parameters.
                return ralderiaEntity.spRPTVehicleProofOfDelivery(startDate, endDate, customerID, userID, vin, carrierID, origin, destinationLocationID).ToList();
            }
        }

        /// <summary>
        /// Returns a list of ePoD results for a VIN.
        /// </summary>
        public static List<spVehicleProofOfDeliveryFetchByVIN_Result> FetchByVIN(string vin)
        {
            using (RALDERIAEntities ralderiaEntity = new RALDERIAEntities())
            {
                return ralderiaEntity.spVehicleProofOfDeliveryFetchByVIN(vin).ToList();
            }
        }

        /// <summary>
        /// vinList is passed unchanged as a single string, and null filters are passed through as
        /// nulls.
        /// </summary>
        public static List<spVehicleProofOfDeliveryEventsFetchByVINList_Result> FetchEPODScans(string vinList, int? originLocationID, int? destinationLocationID, DateTime? eventDate)
        {
            using (RALDERIAEntities ralderiaEntity = new RALDERIAEntities())
            {
                return ralderiaEntity.spVehicleProofOfDeliveryEventsFetchByVINList(vinList, originLocationID, destinationLocationID, eventDate).ToList();
            }
        }


    }
}
