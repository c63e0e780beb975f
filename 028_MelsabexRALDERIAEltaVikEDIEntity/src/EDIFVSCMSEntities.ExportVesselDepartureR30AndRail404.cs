namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    using Melsabex.RALDERIA.EltaVik.EDI.Entity;
    using System;
    using System.Collections.Generic;
    using System.Data.Objects;
    using System.Data.Objects.DataClasses;
    using System.Linq;

    /// <summary>
    /// An object context for the EDIFVSCMS Entity Data Model.
    /// </summary>
    public partial class EDIFVSCMSEntities : IDisposable
    {
        #region VesselDepartures

        /// <summary>
        /// Select the ID of last record inserted
        /// </summary>
        /// <returns>ID of last record inserted</returns>
        public ObjectResult<int?> export_spVesselDeparturePreStageInsert(int? vehicleID, int? vehicleEventID, int? loadID)
        {
            // Every member of this class is a one-line pass-through to
            // EDIFVSCMS_Export_Entities_Instance. Nothing here opens a transaction, retries or
            // validates, so any ordering across calls is the caller's responsibility. The
            // ObjectResult that comes back can be enumerated only once; read it into a list if the
            // value is needed twice. The single value may be null, because the element type is
            // int?.
            return EDIFVSCMS_Export_Entities_Instance.export_spVesselDeparturePreStageInsert(vehicleID, vehicleEventID, loadID);
        }

        #endregion VesselDepartures

        /// <summary>
        /// Fetch EDI 310 Vehicle Stage Records by BatchID
        /// </summary>
        /// <param name="batchID"></param>
        /// <returns>List of all records associated with batch</returns>
        public ObjectResult<export_spR30YardCarrierAllocationManufacturerStageFetchByEDIBatchID_Result> export_spR30YardCarrierAllocationManufacturerStageFetchByEDIBatchID(int? eDIBatchID)
        {
            // This is a read-only fetch of every stage row carrying the given batch ID. An ID with
            // no rows yields an empty sequence.
            return EDIFVSCMS_Export_Entities_Instance.export_spR30YardCarrierAllocationManufacturerStageFetchByEDIBatchID(eDIBatchID);
        }

        /// <summary>
        /// Insert Stage Record to be processed
        /// </summary>
        /// <param name="manufacturerID"></param>
        /// <param name="locationID"></param>
        /// <param name="vehicleEventID"></param>
        /// <param name="eventDate"></param>
        /// <param name="vIN"></param>
        /// <param name="sCAC"></param>
        /// <param name="dealerCode"></param>
        /// <param name="groupNumber"></param>
        /// <param name="bayLocation"></param>

        /// <returns>ID of new record</returns>
        public ObjectResult<decimal?> export_spR30YardCarrierAllocationManufacturerStageInsert(int? manufacturerID, int? locationID, int? vehicleEventID, DateTime? eventDate, string vIN, string sCAC, string dealerCode, int? groupNumber, string bayLocation, int? transportationModeID, string allocationNumber)
        {
            // This insert returns decimal? rather than int?, like the other R30 stage inserts, so
            // callers must convert the new ID themselves. The call passes the arguments through in
            // the declared order. Because several neighbouring parameters share a type, swapping
            // two of them here would still compile and would store values in the wrong columns.
            return EDIFVSCMS_Export_Entities_Instance.export_spR30YardCarrierAllocationManufacturerStageInsert(manufacturerID, locationID, vehicleEventID, eventDate, vIN, sCAC, dealerCode, groupNumber, bayLocation, transportationModeID, allocationNumber);
        }

        #region VesselDepartures

        /// <summary>
        /// Select the ID of last record inserted
        /// </summary>
        /// <returns>ID of last record inserted</returns>
        public ObjectResult<int?> export_spVesselDepartureHeaderStageInsert(int? fdLoadID, string fdVesselNumber, string fdVesselName, string fdVesselCompany, string fdDepartPortCode, string fdDepartPortName, string fdDestinationPortCode, string fdDestinationPortName, DateTime? fdActualVesselDeparture, DateTime? fdEstimatedArrival, string fdCaseNumber, string fdBookingNumber, string fdBillOfLading)
        {
            // The header is inserted first. The ID it returns is the
            // fdVesselDepartureHeaderStageID that export_spVesselDepartureVINStageInsert needs, so
            // the VIN rows must be written after it.
            return EDIFVSCMS_Export_Entities_Instance.export_spVesselDepartureHeaderStageInsert(fdLoadID, fdVesselNumber, fdVesselName, fdVesselCompany, fdDepartPortCode, fdDepartPortName, fdDestinationPortCode, fdDestinationPortName, fdActualVesselDeparture, fdEstimatedArrival, fdCaseNumber, fdBookingNumber, fdBillOfLading);
        }

        /// <summary>
        /// Update PreStage Record for Errors
        /// </summary>
        /// <returns>ID updated</returns>
        public ObjectResult<int?> export_spVesselDeparturePreStageUpdateErrorMessage(int? preStageID, string errorMessage)
        {
            // The error text is stored against the pre-stage row. The retry-limited selects take
            // maxRetryCount, so a record's failures are what decide when it stops being picked up.
            return EDIFVSCMS_Export_Entities_Instance.export_spVesselDeparturePreStageUpdateErrorMessage(preStageID, errorMessage);
        }

        /// <summary>
        /// Update PreStage Record
        /// </summary>
        /// <returns>ID updated</returns>
        public ObjectResult<int?> export_spVesselDeparturePreStageUpdateStagedDate(int? preStageID)
        {
            // This is the success counterpart of the error-message update. A pre-stage row is
            // expected to receive one of the two after a processing attempt.
            return EDIFVSCMS_Export_Entities_Instance.export_spVesselDeparturePreStageUpdateStagedDate(preStageID);
        }

        /// <summary>
        /// Select Count of Unbatched Records
        /// </summary>
        /// <returns>Count</returns>
        public ObjectResult<int?> export_spVesselDepartureSelectUnbatchedRecordCount()
        {
            // The count comes back as a one-element sequence of int?, so compare it with zero only
            // after checking for null.
            return EDIFVSCMS_Export_Entities_Instance.export_spVesselDepartureSelectUnbatchedRecordCount();
        }

        /// <summary>
        /// Select Unprocessed PreStage Records
        /// </summary>
        /// <returns>List of preStage records ready to be staged</returns>
        public ObjectResult<export_spVesselDepartureSelectUnprocessedPreStageRecords_Result> export_spVesselDepartureSelectUnprocessedPreStageRecords(int? maxRetryCount)
        {
            // maxRetryCount is forwarded unchanged to the procedure. The limit on retries is
            // applied there, not in this class. Pass the same value here and to
            // export_spVesselDepartureSelectUnprocessedPreStageLoads so both calls see the same
            // set of rows.
            return EDIFVSCMS_Export_Entities_Instance.export_spVesselDepartureSelectUnprocessedPreStageRecords(maxRetryCount);
        }

        /// <summary>
        /// Update Unbatched Records of a Load with the BatchID
        /// </summary>
        /// <returns>ID updated with batched ID</returns>
        public ObjectResult<int?> export_spVesselDepartureUpdateUnbatchedEDIBatchID(int? eDIBatchID, int? loadID)
        {
            // The batch ID is applied per load. A caller that batches several loads calls this
            // once per load with the same eDIBatchID. Compare with
            // export_spVesselDepartureRecordsOnBatchCount to see whether anything was attached.
            return EDIFVSCMS_Export_Entities_Instance.export_spVesselDepartureUpdateUnbatchedEDIBatchID(eDIBatchID, loadID);
        }

        /// <summary>
        /// Insert Header Stage Records
        /// </summary>
        /// <param name="fdVesselDepartureHeaderStageID"></param>
        /// <param name="fdVIN"></param>
        /// <param name="fdPreStageID"></param>
        /// <returns>New VIN Header Stage ID</returns>
        public ObjectResult<int?> export_spVesselDepartureVINStageInsert(int? fdVesselDepartureHeaderStageID, string fdVIN, int? fdPreStageID)
        {
            // fdVesselDepartureHeaderStageID comes from the header insert, and fdPreStageID ties
            // the VIN row back to its pre-stage record.
            return EDIFVSCMS_Export_Entities_Instance.export_spVesselDepartureVINStageInsert(fdVesselDepartureHeaderStageID, fdVIN, fdPreStageID);
        }

        /// <summary>
        /// Select Unprocessed Loads (to be batched)
        /// </summary>
        /// <returns>List of loads ready to be staged</returns>
        public ObjectResult<int?> export_spVesselDepartureSelectUnprocessedPreStageLoads(int? maxRetryCount)
        {
            // This returns load IDs rather than whole rows. It takes the same maxRetryCount as the
            // per-record select, so use one value for both calls.
            return EDIFVSCMS_Export_Entities_Instance.export_spVesselDepartureSelectUnprocessedPreStageLoads(maxRetryCount);
        }

        /// <summary>
        /// Select Unbatched Loads for Vessel Depatures CSV
        /// </summary>
        /// <returns>List of loadIDs that have not been batched</returns>
        public ObjectResult<int?> export_spVesselDepartureSelectUnbatchedLoads()
        {
            // These are load IDs that are not yet on a batch. The procedure takes no filter, so
            // every unbatched load is returned.
            return EDIFVSCMS_Export_Entities_Instance.export_spVesselDepartureSelectUnbatchedLoads();
        }

        /// <summary>
        /// Check To See if Any Records on Batch
        /// </summary>
        /// <returns>Count of records of the load on the batch</returns>
        public ObjectResult<int?> export_spVesselDepartureRecordsOnBatchCount(int? loadID, int? batchID)
        {
            // Both IDs are nullable and are passed straight through. The result is a sequence even
            // though it holds one count, so read the first element and treat null as the absence
            // of a count.
            return EDIFVSCMS_Export_Entities_Instance.export_spVesselDepartureRecordsOnBatchCount(loadID, batchID);
        }

        /// <summary>
        /// Select VIN of PreStage Record
        /// </summary>
        /// <returns>VINs associated with LoadID of batched header</returns>
        public ObjectResult<string> export_spVesselDepartureSelectVinsByHeaderID(int? headerID)
        {
            // Several VINs can come back for one header. The sequence is read only once.
            return EDIFVSCMS_Export_Entities_Instance.export_spVesselDepartureSelectVinsByHeaderID(headerID);
        }
        #endregion VesselDepartures
        /// <summary>
        /// Fetch R30 Work Order Completion Records by BatchID
        /// </summary>
        /// <param name="batchID"></param>
        /// <returns>List of all records associated with batch</returns>
        public ObjectResult<export_spR30WorkOrderCompletionStageFetchByEDIBatchID_Result> export_spR30WorkOrderCompletionStageFetchByEDIBatchID(int? eDIBatchID)
        {
            // This is a read-only fetch of all rows for one batch.
            return EDIFVSCMS_Export_Entities_Instance.export_spR30WorkOrderCompletionStageFetchByEDIBatchID(eDIBatchID);
        }

        /// <summary>
        /// Insert Stage Record to be processed
        /// </summary>
        /// <param name="workOrderNumber"></param>
        /// <param name="pIOCode"></param>
        /// <param name="vIN"></param>
        /// <param name="dealerCode"></param>
        /// <param name="completionDate"></param>
        /// <param name="completionTime"></param>
        /// <param name="locationID"></param>
        /// <param name="manufacturerID"></param>
        /// <param name="vehicleEventID"></param>
        /// <returns>ID of new record</returns>
        public ObjectResult<decimal?> export_spR30WorkOrderCompletionStageInsert(string workOrderNumber, string pIOCode, string vIN, string dealerCode, string completionDate, string completionTime, int? locationID, int? manufacturerID, int? vehicleEventID)
        {
            // Completion date and time are strings and are passed through unparsed.
            return EDIFVSCMS_Export_Entities_Instance.export_spR30WorkOrderCompletionStageInsert(workOrderNumber, pIOCode, vIN, dealerCode, completionDate, completionTime, locationID, manufacturerID, vehicleEventID);
        }

        #region Talvedex Canada
        /// <summary>
        /// Insert Stage Record to be processed
        /// </summary>
        /// <returns>ID of new record</returns>
        public ObjectResult<int?> export_spICLR01StageInsert(string vIN, string actualPortArrivalDate, string actualPortArrivalTime, int? locationID, int? vehicleEventID)
        {
            // Arrival date and time are passed as separate strings. Their format is whatever the
            // procedure expects; no parsing happens here.
            return EDIFVSCMS_Export_Entities_Instance.export_spICLR01StageInsert(vIN, actualPortArrivalDate, actualPortArrivalTime, locationID, vehicleEventID);
        }

        /// <summary>
        /// Batches the ICLR01 Stage Arrival Records
        /// </summary>
        /// <param name="locationID">Stage Record Location Filter</param>
        /// <param name="eDIPartnerID">Stage Record EDIPartnerID Filter</param>
        /// <returns>Count of records batched</returns>
        public ObjectResult<int?> export_spICLR01ArrivalCreateBatch(int? locationID, int? eDIPartnerID)
        {
            // The return value is the number of records batched, not a batch ID. Zero means
            // nothing matched the location and partner filters.
            return EDIFVSCMS_Export_Entities_Instance.export_spICLR01ArrivalCreateBatch(locationID, eDIPartnerID);
        }

        /// <summary>
        /// Select location IDs of ICLR01 Stage batches to be sent
        /// </summary>
        /// <param name="locationID">Stage Record Location Filter</param>
        /// <returns>Distinct location of unsent ICLR01 Stage batches</returns>
        public ObjectResult<int?> export_spICLR01ArrivalLocationIDsToBeSent(int? locationID)
        {
            // The locationID filter is passed through unchanged. The result holds distinct
            // location IDs, one per location that has unsent batches.
            return EDIFVSCMS_Export_Entities_Instance.export_spICLR01ArrivalLocationIDsToBeSent(locationID);
        }

        /// <summary>
        /// Fetch ICLR01 Vehicle Stage Records by BatchID
        /// </summary>
        /// <param name="batchID"></param>
        /// <returns>List of all records associated with batch</returns>
        public ObjectResult<export_spICLR01StageFetchByEDIBatchID_Result> export_spICLR01StageFetchByEDIBatchID(int? eDIBatchID)
        {
            // This reads arrival rows for one batch; the sequence can be read only once.
            return EDIFVSCMS_Export_Entities_Instance.export_spICLR01StageFetchByEDIBatchID(eDIBatchID);
        }
        #endregion Talvedex Canada

        /// <summary>
        /// Insert Stage Record to be processed
        /// </summary>
        /// <returns>ID of new record</returns>
        public ObjectResult<int?> export_spICLR24StageInsert(string vIN, string railcarCode, string aARRampOrigin, string aARRampDestination, string destinationCity, string destinationState, string r24StatusCode, string eventDate, string eventTime, string eventCity, string eventState, string bayLocation, int? locationID, int? customerID)
        {
            // Event date and time are strings, as in the ICLR01 insert. Location and customer are
            // the only IDs stored with the row.
            return EDIFVSCMS_Export_Entities_Instance.export_spICLR24StageInsert(vIN, railcarCode, aARRampOrigin, aARRampDestination, destinationCity, destinationState, r24StatusCode, eventDate, eventTime, eventCity, eventState, bayLocation, locationID, customerID);
        }


        /// <summary>
        /// Batch R24 records by Customer
        /// </summary>
        /// <returns>ID updated with batched ID</returns>       
        public ObjectResult<int?> export_spICLR24StageBatch(int? eDIBatchID, int? customerID)
        {
            // Batching is scoped to one customer. Call export_spICLR24StageUnbatchedCount with the
            // same customerID first if an empty batch should be avoided.
            return EDIFVSCMS_Export_Entities_Instance.export_spICLR24StageBatch(eDIBatchID, customerID);
        }

        /// <summary>
        /// Select Count of Unbatched StageStayus Records
        /// </summary>
        /// <returns>Count</returns>       
        public ObjectResult<int?> export_spICLR24StageUnbatchedCount(int? customerID)
        {
            // The count covers one customer and matches the scope of export_spICLR24StageBatch.
            return EDIFVSCMS_Export_Entities_Instance.export_spICLR24StageUnbatchedCount(customerID);
        }

        /// <summary>
        /// Fetch ICLR24 Stage Records by BatchID
        /// </summary>
        /// <param name="batchID"></param>
        /// <returns>List of all records associated with batch</returns>
        public ObjectResult<export_spICLR24StageSelectByBatchID_Result> export_spICLR24StageSelectByBatchID(int? eDIBatchID)
        {
            // This reads the rows that export_spICLR24StageBatch tagged with the same batch ID.
            return EDIFVSCMS_Export_Entities_Instance.export_spICLR24StageSelectByBatchID(eDIBatchID);
        }

        #region Export Document
        /// <summary>
        /// Select an export document header record ID of unbatched
        /// </summary>
        /// <returns></returns>
        public ObjectResult<int?> export_spSelrozoDeMexicoExportDocumentHeaderStageIDSelectUnbatched(string recordType)
        {
            // recordType selects which kind of header is looked for. The result is a sequence of
            // IDs that may be empty.
            return EDIFVSCMS_Export_Entities_Instance.export_spSelrozoDeMexicoExportDocumentHeaderStageIDSelectUnbatched(recordType);
        }

        /// <summary>
        /// Update an export document header stage record with the batch id
        /// </summary>
        /// <param name="stageID">Stage record of the header</param>
        /// <param name="eDIBatchID">Batch ID to update the header with</param>
        /// <returns></returns>
        public ObjectResult<int?> export_spSelrozoDeMexicoExportDocumentHeaderStageUpdateEDIBatchID(int? stageID, int? eDIBatchID)
        {
            // The header is tagged by its stage ID. Use an ID obtained from one of the header ID
            // selects.
            return EDIFVSCMS_Export_Entities_Instance.export_spSelrozoDeMexicoExportDocumentHeaderStageUpdateEDIBatchID(stageID, eDIBatchID);
        }
        #endregion

        /// <summary>
        /// Fetch EDI 311 Vehicle Stage Records by BatchID
        /// </summary>
        /// <param name="batchID"></param>
        /// <returns>List of all records associated with batch</returns>
        public ObjectResult<export_spR30YardDepartureManufacturerStageFetchByEDIBatchID_Result> export_spR30YardDepartureManufacturerStageFetchByEDIBatchID(int? eDIBatchID)
        {
            // This is a read-only fetch of all rows for one batch.
            return EDIFVSCMS_Export_Entities_Instance.export_spR30YardDepartureManufacturerStageFetchByEDIBatchID(eDIBatchID);
        }

        /// <summary>
        /// Insert Stage Record to be processed
        /// </summary>
        /// <param name="manufacturerID"></param>
        /// <param name="locationID"></param>
        /// <param name="vehicleEventID"></param>
        /// <param name="eventDate"></param>
        /// <param name="vIN"></param>
        /// <param name="transportationModeID"></param>
        /// <param name="sCAC"></param>
        /// <param name="dealerCode"></param>
        /// <param name="groupNumber"></param>
        /// <param name="loadNumber"></param>
        /// <param name="transportationType"></param>
        /// <param name="rowNumber"></param>
        /// <param name="railCarType"></param>
        /// <param name="wayBill"></param>
        /// <param name="bOL"></param>
        /// <param name="allocationNumber"></param>
        /// <returns>ID of new record</returns>
        public ObjectResult<decimal?> export_spR30YardDepartureManufacturerStageInsert(int? manufacturerID, int? locationID, int? vehicleEventID, DateTime? eventDate, string vIN, int? transportationModeID, string sCAC, string dealerCode, int? groupNumber, string loadNumber, string transportationType, string rowNumber, string railCarType, string wayBill, string bOL, string allocationNumber)
        {
            // Sixteen arguments are passed positionally, with several adjacent strings, so keep
            // them in the same order as the procedure's parameters.
            return EDIFVSCMS_Export_Entities_Instance.export_spR30YardDepartureManufacturerStageInsert(manufacturerID, locationID, vehicleEventID, eventDate, vIN, transportationModeID, sCAC, dealerCode, groupNumber, loadNumber, transportationType, rowNumber, railCarType, wayBill, bOL, allocationNumber);
        }

        /// <summary>
        /// Select Count of Unbatched Status Records
        /// </summary>
        /// <returns>Count</returns>
        public ObjectResult<int?> export_sp824StageSelectUnbatchedCount(int? eDIPartnerID)
        {
            // The count is scoped by EDI partner. The batch update below takes the partner first
            // and the batch ID second, the reverse of most batch calls here.
            return EDIFVSCMS_Export_Entities_Instance.export_sp824StageSelectUnbatchedCount(eDIPartnerID);
        }

        /// <summary>
        /// Batch 824 Stage records
        /// </summary>
        /// <returns>ID updated with batched ID</returns>
        public ObjectResult<int?> export_sp824StageUpdateEDIBatchID(int? eDIPartnerID, int? eDIBatchID)
        {
            // Mind the argument order, partner then batch. Both are int?, so swapping them still
            // compiles.
            return EDIFVSCMS_Export_Entities_Instance.export_sp824StageUpdateEDIBatchID(eDIPartnerID, eDIBatchID);
        }

        #region LANRERIA Group Yard Arrival
        /// <summary>
        /// Batch Yard Arrival Stage records
        /// </summary>
        /// <returns>ID updated with batched ID</returns>
        public ObjectResult<int?> export_spLANRERIAGroupYardArrivalStageBatch(int? eDIBatchID)
        {
            // No filter other than the batch ID is passed, so all unbatched yard arrival rows are
            // candidates.
            return EDIFVSCMS_Export_Entities_Instance.export_spLANRERIAGroupYardArrivalStageBatch(eDIBatchID);
        }

        /// <summary>
        /// Insert Stage Record to be processed
        /// </summary>
        /// <returns>ID of new record</returns>
        public ObjectResult<int?> export_spLANRERIAGroupYardArrivalStageInsert(string vIN, string locationName, string locationCode)
        {
            // Only the VIN and location name and code are stored. There is no location ID.
            return EDIFVSCMS_Export_Entities_Instance.export_spLANRERIAGroupYardArrivalStageInsert(vIN, locationName, locationCode);
        }

        /// <summary>
        /// Select Count of Unbatched Yard Arrival Stage Records
        /// </summary>
        /// <returns>Count</returns>
        public ObjectResult<int?> export_spLANRERIAGroupYardArrivalStageUnbatchedCount()
        {
            // This count takes no filter, so it covers all unbatched yard arrival rows.
            return EDIFVSCMS_Export_Entities_Instance.export_spLANRERIAGroupYardArrivalStageUnbatchedCount();
        }
        #endregion LANRERIA Group Yard Arrival

        #region LANRERIA Group Paper Request
        /// <summary>
        /// Batch Paper Request Stage records
        /// </summary>
        /// <returns>ID updated with batched ID</returns>
        public ObjectResult<int?> export_spLANRERIAGroupPaperRequestStageBatch(int? eDIBatchID)
        {
            // As with yard arrivals, only the batch ID is passed.
            return EDIFVSCMS_Export_Entities_Instance.export_spLANRERIAGroupPaperRequestStageBatch(eDIBatchID);
        }

        /// <summary>
        /// Insert Stage Record to be processed
        /// </summary>
        /// <returns>ID of new record</returns>
        public ObjectResult<int?> export_spLANRERIAGroupPaperRequestStageInsert(string vIN, string locationName, string lotAssignment, int? locationID, string bayLocation)
        {
            // locationID and locationName are both stored with the row.
            return EDIFVSCMS_Export_Entities_Instance.export_spLANRERIAGroupPaperRequestStageInsert(vIN, locationName, lotAssignment, locationID, bayLocation);
        }

        /// <summary>
        /// Fetch Paper Request Stage Records by BatchID
        /// </summary>
        /// <param name="eDIBatchID"></param>
        /// <returns>List of all records associated with batch</returns>
        public ObjectResult<export_spLANRERIAGroupPaperRequestStageSelectByBatchID_Result> export_spLANRERIAGroupPaperRequestStageSelectByBatchID(int? eDIBatchID)
        {
            // This reads the rows tagged by export_spLANRERIAGroupPaperRequestStageBatch.
            return EDIFVSCMS_Export_Entities_Instance.export_spLANRERIAGroupPaperRequestStageSelectByBatchID(eDIBatchID);
        }

        /// <summary>
        /// Select Count of Unbatched Paper Request Stage Records
        /// </summary>
        /// <returns>Count</returns>
        public ObjectResult<int?> export_spLANRERIAGroupPaperRequestStageUnbatchedCount()
        {
            // This count takes no filter, so it covers all unbatched paper request rows.
            return EDIFVSCMS_Export_Entities_Instance.export_spLANRERIAGroupPaperRequestStageUnbatchedCount();
        }
        #endregion LANRERIA Group Paper Request

        #region Calvodex Parts Inventory
        /// <summary>
        /// Batch Daily Parts Inventory Stage records
        /// </summary>
        /// <returns>ID updated with batched ID</returns>
        public ObjectResult<int?> export_spCalvodexPartsInventoryStageDailyBatch(int? eDIBatchID, int? locationID)
        {
            // Daily and hourly batches are separate procedures. Use the daily count and daily
            // select with this one.
            return EDIFVSCMS_Export_Entities_Instance.export_spCalvodexPartsInventoryStageDailyBatch(eDIBatchID, locationID);
        }

        /// <summary>
        /// Select Count of Unbatched Daily Parts Inventory Stage Records
        /// </summary>
        /// <returns>Count</returns>
        public ObjectResult<int?> export_spCalvodexPartsInventoryStageDailyUnbatchedCount(int? locationID, int? eDIPartnerID)
        {
            // Counting takes a partner ID, but the batch call takes only location and batch.
            return EDIFVSCMS_Export_Entities_Instance.export_spCalvodexPartsInventoryStageDailyUnbatchedCount(locationID, eDIPartnerID);
        }

        /// <summary>
        /// Batch Hourly Parts Inventory Stage records
        /// </summary>
        /// <returns>ID updated with batched ID</returns>
        public ObjectResult<int?> export_spCalvodexPartsInventoryStageHourlyBatch(int? eDIBatchID, int? locationID)
        {
            // This is the hourly counterpart. Pairing it with the daily select would read a
            // different set of rows.
            return EDIFVSCMS_Export_Entities_Instance.export_spCalvodexPartsInventoryStageHourlyBatch(eDIBatchID, locationID);
        }

        /// <summary>
        /// Select Count of Unbatched Hourly Parts Inventory Stage Records
        /// </summary>
        /// <returns>Count</returns>
        public ObjectResult<int?> export_spCalvodexPartsInventoryStageHourlyUnbatchedCount(int? locationID, int? eDIPartnerID)
        {
            // This hourly count is scoped by location and partner.
            return EDIFVSCMS_Export_Entities_Instance.export_spCalvodexPartsInventoryStageHourlyUnbatchedCount(locationID, eDIPartnerID);
        }

        /// <summary>
        /// Insert Stage Record to be processed
        /// </summary>
        /// <returns>ID of new record</returns>
        public ObjectResult<int?> export_spCalvodexPartsInventoryStageInsert(string companyCode, string portCode, string vIN, string pIOOptionCode, string partNumber, string installationDate, int? locationID)
        {
            // installationDate is a string and is passed through unparsed.
            return EDIFVSCMS_Export_Entities_Instance.export_spCalvodexPartsInventoryStageInsert(companyCode, portCode, vIN, pIOOptionCode, partNumber, installationDate, locationID);
        }

        /// <summary>
        /// Fetch Daily Parts Inventory Stage Records by BatchID
        /// </summary>
        /// <param name="eDIBatchID"></param>
        /// <returns>List of all records associated with batch</returns>
        public ObjectResult<export_spCalvodexPartsInventoryStageSelectDailyByBatchID_Result> export_spCalvodexPartsInventoryStageSelectDailyByBatchID(int? eDIBatchID)
        {
            // This reads the daily rows only.
            return EDIFVSCMS_Export_Entities_Instance.export_spCalvodexPartsInventoryStageSelectDailyByBatchID(eDIBatchID);
        }

        /// <summary>
        /// Fetch Hourly Parts Inventory Stage Records by BatchID
        /// </summary>
        /// <param name="eDIBatchID"></param>
        /// <returns>List of all records associated with batch</returns>
        public ObjectResult<export_spCalvodexPartsInventoryStageSelectHourlyByBatchID_Result> export_spCalvodexPartsInventoryStageSelectHourlyByBatchID(int? eDIBatchID)
        {
            // This reads the hourly rows only.
            return EDIFVSCMS_Export_Entities_Instance.export_spCalvodexPartsInventoryStageSelectHourlyByBatchID(eDIBatchID);
        }
        #endregion Calvodex Parts Inventory

        #region Article 23
        /// <summary>
        /// Insert PreStage Record
        /// </summary>
        /// <returns>ID of new record</returns>
        public ObjectResult<int?> export_spSelrozoDeMexicoArticle23PreStageInsert(int? vehicleID, int? vehicleEventID, int? loadID)
        {
            // Like the vessel departure pre-stage insert, this records vehicle, event and load for
            // later staging.
            return EDIFVSCMS_Export_Entities_Instance.export_spSelrozoDeMexicoArticle23PreStageInsert(vehicleID, vehicleEventID, loadID);
        }

        /// <summary>
        /// Select Unprocessed PreStage Records
        /// </summary>
        /// <returns>List of preStage records ready to be staged</returns>
        public ObjectResult<export_spSelrozoDeMexicoArticle23PreStageSelectUnprocessed_Result> export_spSelrozoDeMexicoArticle23PreStageSelectUnprocessed(int? maxRetryCount)
        {
            // The retry cap is forwarded to the procedure.
            return EDIFVSCMS_Export_Entities_Instance.export_spSelrozoDeMexicoArticle23PreStageSelectUnprocessed(maxRetryCount);
        }

        /// <summary>
        /// Update PreStage Record for Errors
        /// </summary>
        /// <returns>ID updated</returns>
        public ObjectResult<int?> export_spSelrozoDeMexicoArticle23PreStageUpdateErrorMessage(int? preStageID, string errorMessage)
        {
            // This stores a failure against the pre-stage row; the retry-limited select depends on
            // it.
            return EDIFVSCMS_Export_Entities_Instance.export_spSelrozoDeMexicoArticle23PreStageUpdateErrorMessage(preStageID, errorMessage);
        }

        /// <summary>
        /// Update PreStage Record
        /// </summary>
        /// <returns>ID updated</returns>
        public ObjectResult<int?> export_spSelrozoDeMexicoArticle23PreStageUpdateStageDate(int? preStageID)
        {
            // This marks the pre-stage row as staged after success.
            return EDIFVSCMS_Export_Entities_Instance.export_spSelrozoDeMexicoArticle23PreStageUpdateStageDate(preStageID);
        }
        #endregion Article 23

        #region Export Document
        /// <summary>
        /// Select an export document header record ID of unbatched
        /// </summary>
        /// <returns></returns>
        public ObjectResult<int?> export_spSelrozoDeMexicoExportDocumentHeaderStageSelectIDByVesselVoyageRecordTypeTransportMode(string vessel, string voyage, string recordType, string transportMode, string recipientCode)
        {
            // The header is matched on five values together. A change in any one of them,
            // including recipientCode, matches a different header or none.
            return EDIFVSCMS_Export_Entities_Instance.export_spSelrozoDeMexicoExportDocumentHeaderStageSelectIDByVesselVoyageRecordTypeTransportMode(vessel, voyage, recordType, transportMode, recipientCode);
        }

        /// <summary>
        /// Select an export document header record ID by the invoice number and record type. 
        /// </summary>
        /// <param name="invoiceNumber"></param>
        /// <param name="recordType"></param>
        /// <returns></returns>
        public ObjectResult<int?> export_spSelrozoDeMexicoExportDocumentHeaderStageSelectIDByInvoiceNumberRecordType(string invoiceNumber, string recordType)
        {
            // The header is matched on invoice number and record type together.
            return EDIFVSCMS_Export_Entities_Instance.export_spSelrozoDeMexicoExportDocumentHeaderStageSelectIDByInvoiceNumberRecordType(invoiceNumber, recordType);
        }

        /// <summary>
        /// Select a document header lookup record that coresponds to the destination and mode. 
        /// </summary>
        /// <returns></returns>
        public ObjectResult<export_spSelrozoDeMexicoExportDocumentLookupSelectByDestinationMode_Result> export_spSelrozoDeMexicoExportDocumentLookupSelectByDestinationMode(int? destinationLocationID, string transportationMode)
        {
            // The lookup is by destination location and transportation mode only. The price-aware
            // variant below adds vehiclePrice.
            return EDIFVSCMS_Export_Entities_Instance.export_spSelrozoDeMexicoExportDocumentLookupSelectByDestinationMode(destinationLocationID, transportationMode);
        }

        /// <summary>
        /// Select a document header lookup record that coresponds to the destination, mode and vehicle price.
        /// </summary>
        /// <returns></returns>
        public ObjectResult<export_spSelrozoDeMexicoExportDocumentLookupSelectByDestinationModePrice_Result> export_spSelrozoDeMexicoExportDocumentLookupSelectByDestinationModePrice(int? destinationLocationID, string transportationMode, decimal? vehiclePrice)
        {
            // vehiclePrice is a nullable decimal passed as is. How it selects a lookup row is
            // decided by the procedure.
            return EDIFVSCMS_Export_Entities_Instance.export_spSelrozoDeMexicoExportDocumentLookupSelectByDestinationModePrice(destinationLocationID, transportationMode, vehiclePrice);
        }
        #endregion Export Document

        /// <summary>
        /// Fetch EDI 301 Vehicle Stage Records by BatchID
        /// </summary>
        /// <param name="batchID"></param>
        /// <returns>List of all records associated with batch</returns>
        public ObjectResult<export_spR30YardCarrierDeallocationManufacturerStageFetchByEDIBatchID_Result> export_spR30YardCarrierDeallocationManufacturerStageFetchByEDIBatchID(int? eDIBatchID)
        {
            // This is a read-only fetch of all rows for one batch.
            return EDIFVSCMS_Export_Entities_Instance.export_spR30YardCarrierDeallocationManufacturerStageFetchByEDIBatchID(eDIBatchID);
        }

        /// <summary>
        /// Insert Stage Record to be processed
        /// </summary>
        /// <param name="manufacturerID"></param>
        /// <param name="locationID"></param>
        /// <param name="vIN"></param>
        /// <param name="port"></param>
        /// <param name="untenderedDateTime"></param>
        /// <returns>ID of new record</returns>
        public ObjectResult<decimal?> export_spR30YardCarrierDeallocationManufacturerStageInsert(int? manufacturerID, int? locationID, string vIN, string port, DateTime? untenderedDateTime, int? vehicleEventID)
        {
            // untenderedDateTime is a nullable DateTime, unlike the string dates used by other
            // inserts.
            return EDIFVSCMS_Export_Entities_Instance.export_spR30YardCarrierDeallocationManufacturerStageInsert(manufacturerID, locationID, vIN, port, untenderedDateTime, vehicleEventID);
        }

        /// <summary>
        /// R32 Yard Inventory Status Message
        /// </summary>        
        /// <returns>Yard Status</returns>
        public ObjectResult<string> export_spR32AcesYardInventoryStatusByVIN(string vIN)
        {
            // This returns the status as a string sequence for one VIN. An unknown VIN can give an
            // empty sequence.
            return EDIFVSCMS_Export_Entities_Instance.export_spR32AcesYardInventoryStatusByVIN(vIN);
        }

        #region RailCarrierShipmentInformation404
        /// <summary>
        /// Select the ID of last record inserted
        /// </summary>
        /// <returns>ID of last record inserted</returns>
        public ObjectResult<int?> export_spRailCarrierShipmentInformation404PreStageInsert(int? vehicleID, int? vehicleEventID, int? loadID)
        {
            // This records vehicle, event and load ahead of the railcar, route and vehicle stage
            // rows.
            return EDIFVSCMS_Export_Entities_Instance.export_spRailCarrierShipmentInformation404PreStageInsert(vehicleID, vehicleEventID, loadID);
        }

        /// <summary>
        /// Update PreStage Record for Errors
        /// </summary>
        /// <returns>ID updated</returns>
        public ObjectResult<int?> export_spRailCarrierShipmentInformation404PreStageUpdateErrorMessage(int? preStageID, string errorMessage)
        {
            // This stores a failure against the pre-stage row for the retry-limited select.
            return EDIFVSCMS_Export_Entities_Instance.export_spRailCarrierShipmentInformation404PreStageUpdateErrorMessage(preStageID, errorMessage);
        }

        /// <summary>
        /// Update PreStage Record
        /// </summary>
        /// <returns>ID updated</returns>
        public ObjectResult<int?> export_spRailCarrierShipmentInformation404PreStageUpdateStageDate(int? preStageID)
        {
            // This marks the pre-stage row as staged.
            return EDIFVSCMS_Export_Entities_Instance.export_spRailCarrierShipmentInformation404PreStageUpdateStageDate(preStageID);
        }

        /// <summary>
        /// Select Unprocessed PreStage Records
        /// </summary>
        /// <returns>List of preStage records ready to be staged</returns>
        public ObjectResult<export_spRailCarrierShipmentInformation404PreStageSelectUnprocessed_Result> export_spRailCarrierShipmentInformation404PreStageSelectUnprocessed(int? maxRetryCount)
        {
            // The retry cap is forwarded to the procedure.
            return EDIFVSCMS_Export_Entities_Instance.export_spRailCarrierShipmentInformation404PreStageSelectUnprocessed(maxRetryCount);
        }

        /// <summary>
        /// Insert Stage Record to be processed
        /// </summary>
        /// <returns>ID of new record</returns>
        public ObjectResult<int?> export_spRailCarrierShipmentInformation404RailcarStageInsert(int? loadID, int? customerID, int? carrierID, int? originLocationID, int? destinationLocationID, string originRouteCode, string destinationRouteCode, string transactionSetPurposeCode, string shipmentMethod, string carrierCode, DateTime? departureDate, string billOfLading, string equipmentInitial, string equipmentNumber, string seal1, string seal2, string seal3, string seal4, string commodityCode, bool? isExport, string originalEquipmentInitial, string originalEquipmentNumber, string originalBillOfLading, DateTime? originalDepartureDate)
        {
            // All 24 arguments pass through by position. Many adjacent parameters are strings, and
            // several are nullable dates, so a reordering mistake would compile silently. The
            // original-equipment, original bill of lading and original departure fields travel
            // alongside the current ones, so a caller can stage both values on one row.
            return EDIFVSCMS_Export_Entities_Instance.export_spRailCarrierShipmentInformation404RailcarStageInsert(loadID, customerID, carrierID, originLocationID, destinationLocationID, originRouteCode, destinationRouteCode, transactionSetPurposeCode, shipmentMethod, carrierCode, departureDate, billOfLading, equipmentInitial, equipmentNumber, seal1, seal2, seal3, seal4, commodityCode, isExport, originalEquipmentInitial, originalEquipmentNumber, originalBillOfLading, originalDepartureDate);
        }

        /// <summary>
        /// Update Railcar stage record with EDIBatchID
        /// </summary>
        /// <returns>ID of updated EDITBatchID stage record</returns>
        public ObjectResult<int?> export_spRailCarrierShipmentInformation404RailcarStageUpdateEDIBatchID(int? railcarStageID, int? eDIBatchID)
        {
            // The batch ID is applied per railcar stage row.
            return EDIFVSCMS_Export_Entities_Instance.export_spRailCarrierShipmentInformation404RailcarStageUpdateEDIBatchID(railcarStageID, eDIBatchID);
        }

        /// <summary>
        /// Select Railcar stage Records by BatchID
        /// </summary>
        /// <param name="eDIBatchID"></param>
        /// <returns>List of unbatched stage records</returns>
        public ObjectResult<export_spRailCarrierShipmentInformation404RailcarStageSelectByEDIBatchID_Result> export_spRailCarrierShipmentInformation404RailcarStageSelectByEDIBatchID(int? eDIBatchID)
        {
            // This reads the railcar rows carrying the given batch ID.
            return EDIFVSCMS_Export_Entities_Instance.export_spRailCarrierShipmentInformation404RailcarStageSelectByEDIBatchID(eDIBatchID);
        }

        /// <summary>
        /// Selects the distinct unbatched loads that have a defined railcode
        /// </summary>
        /// <param name="carrierID">ID of the carrier</param>
        /// <returns>List of distinct LoadIDs</returns>
        public ObjectResult<int?> export_spRailCarrierShipmentInformation404RailcarStageSelectDistinctUnbatchedLoadID(int? carrierID, int? customerID, int? maxRetryCount)
        {
            // Carrier, customer and retry cap together scope which loads are returned.
            return EDIFVSCMS_Export_Entities_Instance.export_spRailCarrierShipmentInformation404RailcarStageSelectDistinctUnbatchedLoadID(carrierID, customerID, maxRetryCount);
        }

        /// <summary>
        /// Count the number of loads staged for a givenRailcarStageID
        /// </summary>
        /// <param name="railcarStageID">RailcarStageID to check</param>
        /// <returns>Load count</returns>
        public ObjectResult<int?> export_spRailCarrierShipmentInformation404RailcarStageSelectLoadCountByRailcarStageID(int? railcarStageID)
        {
            // The result is a count for the given railcar stage row, returned as a nullable single
            // value.
            return EDIFVSCMS_Export_Entities_Instance.export_spRailCarrierShipmentInformation404RailcarStageSelectLoadCountByRailcarStageID(railcarStageID);
        }

        /// <summary>
        /// Select LoadID of given Stage
        /// </summary>
        /// <param name="railcarStageID">RailcarStageID to check</param>
        /// <returns>LoadID</returns>
        public ObjectResult<int?> export_spRailCarrierShipmentInformation404RailcarStageSelectLoadIDByStageID(int? railcarStageID)
        {
            // The load ID comes back as a nullable single value.
            return EDIFVSCMS_Export_Entities_Instance.export_spRailCarrierShipmentInformation404RailcarStageSelectLoadIDByStageID(railcarStageID);
        }

        /// <summary>
        /// Select Original Stage Record of given LoadID
        /// </summary>
        public ObjectResult<export_spRailCarrierShipmentInformation404RailcarStageSelectOriginalByLoadID_Result> export_spRailCarrierShipmentInformation404RailcarStageSelectOriginalByLoadID(int? loadID)
        {
            // Reads the earlier stage row for a load. Its values can fill the original-equipment
            // fields of a new railcar stage insert.
            return EDIFVSCMS_Export_Entities_Instance.export_spRailCarrierShipmentInformation404RailcarStageSelectOriginalByLoadID(loadID);
        }

        /// <summary>
        /// Select RailcarStageID by LoadID
        /// </summary>
        /// <param name="loadID">LoadID</param>
        /// <returns>RailcarStageIDs of the load</returns>
        public ObjectResult<int?> export_spRailCarrierShipmentInformation404RailcarStageSelectStageIDByLoadID(int? loadID, int? maxRetryCount)
        {
            // One load can have several railcar stage IDs. The retry cap limits which of them are
            // returned.
            return EDIFVSCMS_Export_Entities_Instance.export_spRailCarrierShipmentInformation404RailcarStageSelectStageIDByLoadID(loadID, maxRetryCount);
        }

        /// <summary>
        /// Update Railcar Stage Record with Error Message
        /// </summary>
        /// <param name="railcarStageID">Railcar ID to update</param>
        /// <param name="errorMessage">ErrorMessage to add</param>
        /// <returns>ID of the ErrorMessage updated</returns>
        public ObjectResult<int?> export_spRailCarrierShipmentInformation404RailcarStageUpdateErrorMessage(int? railcarStageID, string errorMessage)
        {
            // The error is stored on the railcar stage row.
            return EDIFVSCMS_Export_Entities_Instance.export_spRailCarrierShipmentInformation404RailcarStageUpdateErrorMessage(railcarStageID, errorMessage);
        }

        /// <summary>
        /// Insert Stage Record to be processed
        /// </summary>
        /// <returns>ID of new record</returns>
        public ObjectResult<int?> export_spRailCarrierShipmentInformation404RouteStageInsert(int? railCarrierShipmentInformation404RailcarStageID, string carrierCode, int? routeStop, string routeSequenceCode, string locationCode)
        {
            // Route rows hang off a railcar stage ID, so the railcar row must exist first.
            // routeStop orders the stops.
            return EDIFVSCMS_Export_Entities_Instance.export_spRailCarrierShipmentInformation404RouteStageInsert(railCarrierShipmentInformation404RailcarStageID, carrierCode, routeStop, routeSequenceCode, locationCode);
        }

        /// <summary>
        /// Select Railcar stage Records by RailcarID
        /// </summary>
        /// <param name="eDIBatchID"></param>
        /// <returns>List of unbatched stage records</returns>
        public ObjectResult<export_spRailCarrierShipmentInformation404RouteStageSelectByRailcarID_Result> export_spRailCarrierShipmentInformation404RouteStageSelectByRailcarID(int? railCarrierShipmentInformation404RailcarStageID)
        {
            // This reads route rows by railcar stage ID.
            return EDIFVSCMS_Export_Entities_Instance.export_spRailCarrierShipmentInformation404RouteStageSelectByRailcarID(railCarrierShipmentInformation404RailcarStageID);
        }

        /// <summary>
        /// Insert Stage Record to be processed
        /// </summary>
        /// <returns>ID of new record</returns>
        public ObjectResult<int?> export_spRailCarrierShipmentInformation404VehicleStageInsert(int? railCarrierShipmentInformation404RailcarStageID, int? railCarrierShipmentInformation404PreStageID, string vIN, string unitPosition, string vehicleType, string dealerCode, int? weight)
        {
            // A vehicle row links both a railcar stage ID and a pre-stage ID.
            return EDIFVSCMS_Export_Entities_Instance.export_spRailCarrierShipmentInformation404VehicleStageInsert(railCarrierShipmentInformation404RailcarStageID, railCarrierShipmentInformation404PreStageID, vIN, unitPosition, vehicleType, dealerCode, weight);
        }

        /// <summary>
        /// Select Railcar stage Records by RailcarID
        /// </summary>
        /// <param name="eDIBatchID"></param>
        /// <returns>List of unbatched stage records</returns>
        public ObjectResult<export_spRailCarrierShipmentInformation404VehicleStageSelectByRailcarID_Result> export_spRailCarrierShipmentInformation404VehicleStageSelectByRailcarID(int? railCarrierShipmentInformation404RailcarStageID)
        {
            // This reads vehicle rows by railcar stage ID.
            return EDIFVSCMS_Export_Entities_Instance.export_spRailCarrierShipmentInformation404VehicleStageSelectByRailcarID(railCarrierShipmentInformation404RailcarStageID);
        }

        /// <summary>
        /// Select Railcar Segment Lookup record
        /// </summary>
        public ObjectResult<export_spRailCarrierShipmentInformation404SegmentLookupSelect_Result> export_spRailCarrierShipmentInformation404SegmentLookupSelect(int? customerID, int? carrierID, int? originLocationID, int? destinationLocationID, string originRouteCode, string destinationRouteCode)
        {
            // The segment lookup is matched on six values together: customer, carrier, both
            // locations and both route codes.
            return EDIFVSCMS_Export_Entities_Instance.export_spRailCarrierShipmentInformation404SegmentLookupSelect(customerID, carrierID, originLocationID, destinationLocationID, originRouteCode, destinationRouteCode);
        }
        #endregion RailCarrierShipmentInformation404
    }
}
