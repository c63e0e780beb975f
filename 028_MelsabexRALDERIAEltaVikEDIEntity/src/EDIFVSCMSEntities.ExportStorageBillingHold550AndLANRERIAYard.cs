/*
 * Exposes stored-procedure calls for EDI export staging on EDIFVSCMSEntities. Each method forwards
 * to the same-named or similarly named method on the EDIFVSCMS_Export_Entities_Instance member,
 * passing its arguments unchanged and in the same order. No method here validates, converts,
 * caches or enumerates anything. The ObjectResult from the inner call goes straight back to the
 * caller, so query behaviour and errors come from that inner object. Methods form families that
 * share key parameters: counts of unbatched rows take a filter, batching calls take an eDIBatchID
 * followed by that same filter, and selects are keyed by eDIBatchID. Every call goes through the
 * single inner instance, so that instance's lifetime governs all of them.
 */
namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    using System;


    public partial class EDIFVSCMSEntities : IDisposable
    {
        /// <summary>
        /// Returns typed result rows rather than a scalar. An ObjectResult can be enumerated only
        /// once, so a caller that needs the rows twice must first copy them, for example with
        /// ToList.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spSelrozoDeMexicoExportDocumentLookupSelectByDestinationModeDistributorKatashiki_Result> export_spSelrozoDeMexicoExportDocumentLookupSelectByDestinationModeDistributorKatashiki(Nullable<int> destinationLocationID, string transportationMode, string distributorCode, string katashiki)
        {
            // Nulls for the nullable destination ID and empty strings pass through untouched. Any
            // meaning given to them is decided inside the inner method, not here.
            return EDIFVSCMS_Export_Entities_Instance.export_spSelrozoDeMexicoExportDocumentLookupSelectByDestinationModeDistributorKatashiki(destinationLocationID, transportationMode, distributorCode, katashiki);
        }

        /// <summary>
        /// The count comes back as a sequence of Nullable&lt;int&gt;, not as an int. A caller
        /// reading one count must take the first element and decide for itself what a null or
        /// missing element means.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spR30WorkOrderCompletionStageCountByVIN(string vIN, string pIOCode, Nullable<int> locationID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spR30WorkOrderCompletionStageCountByVIN(vIN, pIOCode, locationID);
        }

        /// <summary>
        /// Even though this is an insert, it returns an ObjectResult. ObjectResult implements
        /// IDisposable, so a caller that only wants the side effect should still dispose the result
        /// it gets back.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spFordVMACSAdvancedCarrierInputStageInsert(string transactionType, string locationName, Nullable<System.DateTime> transactionDate, string vIN, string transportationType, string transportationName, Nullable<int> vehicleEventID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spFordVMACSAdvancedCarrierInputStageInsert(transactionType, locationName, transactionDate, vIN, transportationType, transportationName, vehicleEventID);
        }

        /// <summary>
        /// Takes only eDIBatchID, with no partner, location or manufacturer filter. The storage
        /// billing and R32 batching calls further down add locationID and manufacturerID after the
        /// batch ID.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spFordVMACSAdvancedCarrierInputStageBatch(Nullable<int> eDIBatchID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spFordVMACSAdvancedCarrierInputStageBatch(eDIBatchID);
        }

        /// <summary>
        /// Takes no arguments, so the count is not narrowed by partner, location or load. This
        /// matches the filter-free batching call above it.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spFordVMACSAdvancedCarrierInputStageUnbatchedCount()
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spFordVMACSAdvancedCarrierInputStageUnbatchedCount();
        }

        /// <summary>
        /// The last argument is the stage row key. The two strings before it are both plain
        /// strings, so swapping allocationNumber and dealerCode compiles without error and sends
        /// the values to the wrong columns.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spR30YardDepartureMaufacturerStageUpdateAllocationNumberAndDealerCode(string allocationNumber, string dealerCode, Nullable<int> r30YardDepartureManufacturerStageID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spR30YardDepartureMaufacturerStageUpdateAllocationNumberAndDealerCode(allocationNumber, dealerCode, r30YardDepartureManufacturerStageID);
        }

        /// <summary>
        /// Its Nullable&lt;int&gt; element type matches the stage-ID parameter of the update
        /// methods around it, so a value read here can be passed there without conversion.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spR30YardCarrierAllocationManufacturerStageFetchLatestRecordbyVIN(string vIN)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spR30YardCarrierAllocationManufacturerStageFetchLatestRecordbyVIN(vIN);
        }

        /// <summary>
        /// Has the same parameter shape as the departure variant that follows: three strings, then
        /// a nullable stage ID. Passing a departure-stage ID to this carrier-allocation method, or
        /// the reverse, type-checks, so the ID must come from the matching stage.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spR30YardCarrierAllocationMaufacturerStageUpdateAllocationNumberDealerCodeAndSCAC(string allocationNumber, string dealerCode, string sCAC, Nullable<int> r30YardCarrierAllocationManufacturerStageID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spR30YardCarrierAllocationMaufacturerStageUpdateAllocationNumberDealerCodeAndSCAC(allocationNumber, dealerCode, sCAC, r30YardCarrierAllocationManufacturerStageID);
        }

        public System.Data.Objects.ObjectResult<Nullable<int>> export_spR30YardDepartureMaufacturerStageUpdateAllocationNumberDealerCodeAndSCAC(string allocationNumber, string dealerCode, string sCAC, Nullable<int> r30YardDepartureManufacturerStageID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spR30YardDepartureMaufacturerStageUpdateAllocationNumberDealerCodeAndSCAC(allocationNumber, dealerCode, sCAC, r30YardDepartureManufacturerStageID);
        }

        /// <summary>
        /// Takes only a VIN string. A null or empty VIN is forwarded as given.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spR30YardDepartureManufacturerStageFetchLatestRecordbyVIN(string vIN)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spR30YardDepartureManufacturerStageFetchLatestRecordbyVIN(vIN);
        }

        /// <summary>
        /// Takes three Nullable&lt;int&gt; keys in the order vehicleID, vehicleEventID, loadID.
        /// Because all three share one type, a misordered call still compiles.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spICLR24PreStageInsert(Nullable<int> vehicleID, Nullable<int> vehicleEventID, Nullable<int> loadID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spICLR24PreStageInsert(vehicleID, vehicleEventID, loadID);
        }

        /// <summary>
        /// maxRetryCount is forwarded as given. A null or zero value reaches the inner method
        /// unchanged, and what it means is decided there.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spICLR24PreStageSelectUnprocessed_Result> export_spICLR24PreStageSelectUnprocessed(Nullable<int> maxRetryCount)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spICLR24PreStageSelectUnprocessed(maxRetryCount);
        }

        /// <summary>
        /// Takes the same preStageID key as the stage-date update below. This one also carries an
        /// error message string, which is passed through without trimming or a length check.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spICLR24PreStageUpdateErrorMessage(Nullable<int> preStageID, string errorMessage)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spICLR24PreStageUpdateErrorMessage(preStageID, errorMessage);
        }

        public System.Data.Objects.ObjectResult<Nullable<int>> export_spICLR24PreStageUpdateStageDate(Nullable<int> preStageID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spICLR24PreStageUpdateStageDate(preStageID);
        }

        /// <summary>
        /// This and the vessel-departure count next to it both take only loadID and return a
        /// Nullable&lt;int&gt; sequence. Code can switch between them without any other change.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spInsight2RSelectUnbatchedCountByLoadID(Nullable<int> loadID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spInsight2RSelectUnbatchedCountByLoadID(loadID);
        }

        public System.Data.Objects.ObjectResult<Nullable<int>> export_spVesselDepartureSelectUnbatchedCountByLoadID(Nullable<int> loadID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spVesselDepartureSelectUnbatchedCountByLoadID(loadID);
        }

        /// <summary>
        /// Maps a railcar stage ID to a Nullable&lt;int&gt; sequence. Callers get an empty sequence
        /// or a null element back rather than an exception if the inner procedure finds nothing.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spRailCarrierShipmentInformation404RailcarStageSelectOriginIDByStageID(Nullable<int> railcarStageID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spRailCarrierShipmentInformation404RailcarStageSelectOriginIDByStageID(railcarStageID);
        }

        /// <summary>
        /// The inner method's name has a different prefix from this public one, so searching for
        /// this name alone will not find the method it calls. The argument order eDIBatchID,
        /// locationID, manufacturerID is kept as received.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spCalvodexStorageBillingStageBatchUnbatchedRecords(Nullable<int> eDIBatchID, Nullable<int> locationID, Nullable<int> manufacturerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spGlovisStorageBillingStageBatchUnbatchedRecords(eDIBatchID, locationID, manufacturerID);
        }

        /// <summary>
        /// Nineteen arguments pass by position. Most dates and times are strings, so this layer
        /// parses and checks no date format, and two swapped string dates would still compile. Only
        /// sequence, daysToBeCharged, invoiceAmount, locationID and manufacturerID are typed as
        /// numbers.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spCalvodexStorageBillingStageInsert(string vendorInvoiceNumber, string invoiceDate, string invoicePeriod, string vIN, string mainPort, string storagePort, Nullable<int> sequence, string mainPortArrivalDate, string mainPortArrivalTime, string mainPortShipOutDate, string mainPortShipOutTime, string portInDate, string portOutDate, string periodStartDate, string periodEndDate, Nullable<int> daysToBeCharged, Nullable<decimal> invoiceAmount, Nullable<int> locationID, Nullable<int> manufacturerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spGlovisStorageBillingStageInsert(vendorInvoiceNumber, invoiceDate, invoicePeriod, vIN, mainPort, storagePort, sequence, mainPortArrivalDate, mainPortArrivalTime, mainPortShipOutDate, mainPortShipOutTime, portInDate, portOutDate, periodStartDate, periodEndDate, daysToBeCharged, invoiceAmount, locationID, manufacturerID);
        }

        /// <summary>
        /// The result type carries the inner method's prefix, not this method's. Code that names
        /// the row type must use that prefix.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spGlovisStorageBillingStageSelectByEDIBatchID_Result> export_spCalvodexStorageBillingStageSelectByEDIBatchID(Nullable<int> eDIBatchID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spGlovisStorageBillingStageSelectByEDIBatchID(eDIBatchID);
        }

        /// <summary>
        /// Takes the same locationID and manufacturerID pair that the batching call takes after its
        /// eDIBatchID. A count and a batch for one location and manufacturer therefore use matching
        /// arguments.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spCalvodexStorageBillingCountUnbatched(Nullable<int> locationID, Nullable<int> manufacturerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spGlovisStorageBillingCountUnbatched(locationID, manufacturerID);
        }

        /// <summary>
        /// Filters by both a routing matrix ID and a partner ID. Both are Nullable&lt;int&gt;, so
        /// their order is checked only by position.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spDamagePreventionInspectionStageUnbatchedCountByMatrixID(Nullable<int> damagePreventionRoutingMatrixID, Nullable<int> eDIPartnerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spDamagePreventionInspectionStageUnbatchedCountByMatrixID(damagePreventionRoutingMatrixID, eDIPartnerID);
        }

        /// <summary>
        /// Unlike the storage billing insert, its dates are Nullable&lt;DateTime&gt;. A null date
        /// reaches the inner method as null rather than as an empty string.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spCheckCallDataStageInsert(string vIN, Nullable<System.DateTime> trackingDate, string secondMileCarrier, Nullable<System.DateTime> loadingDate, string currentCity, string exactLocation, Nullable<System.DateTime> revisedETA, string remarks, Nullable<int> eDIPartnerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spCheckCallDataStageInsert(vIN, trackingDate, secondMileCarrier, loadingDate, currentCity, exactLocation, revisedETA, remarks, eDIPartnerID);
        }

        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spCheckCallDataStageSelectByEDIBatchID_Result> export_spCheckCallDataStageSelectByEDIBatchID(Nullable<int> eDIBatchID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spCheckCallDataStageSelectByEDIBatchID(eDIBatchID);
        }

        /// <summary>
        /// Unlike most inserts here, the result element is Nullable&lt;decimal&gt;. A caller
        /// needing an int key must convert it, and an explicit cast to int drops any fraction and
        /// throws OverflowException above int.MaxValue.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<decimal>> export_spIndiaAutoDumpLoadStageInsert(Nullable<int> loadID, Nullable<int> manufacturerID, Nullable<int> carrierID, Nullable<int> vehicleEventID, Nullable<int> vehicleID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spIndiaAutoDumpLoadStageInsert(loadID, manufacturerID, carrierID, vehicleEventID, vehicleID);
        }

        /// <summary>
        /// Takes no filter, so every row the inner procedure treats as unprocessed comes back in
        /// one result. That result can still be enumerated only once.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spIndiaAutoDumpLoadStageSelectUnprocessed_Result> export_spIndiaAutoDumpLoadStageSelectUnprocessed()
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spIndiaAutoDumpLoadStageSelectUnprocessed();
        }

        /// <summary>
        /// Needs both eDIBatchID and eDIPartnerID, in that order. Compare the update below, which
        /// takes them in the reverse order.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spFCA127VehicleBayingOrderStageSelectByBatchID_Result> export_spLANRERIA127VehicleBayingOrderStageSelectByBatchID(Nullable<int> eDIBatchID, Nullable<int> eDIPartnerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spFCA127VehicleBayingOrderStageSelectByBatchID(eDIBatchID, eDIPartnerID);
        }

        /// <summary>
        /// Returns the count for one partner. The matching update takes that same partner ID as its
        /// first argument.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spLANRERIA127VehicleBayingOrderStageSelectUnbatchedCountByEDIPartnerID(Nullable<int> eDIPartnerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spFCA127VehicleBayingOrderStageSelectUnbatchedCountByEDIPartnerID(eDIPartnerID);
        }

        /// <summary>
        /// The partner ID comes before the batch ID here. In
        /// export_spLANRERIA127VehicleBayingOrderStageSelectByBatchID and
        /// export_spLANRERIAYardArrival2VStageUpdateEDIBatchIDByLoadID the batch ID comes first.
        /// Both parameters are nullable ints, so swapping them still compiles and changes which
        /// rows are touched.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spLANRERIA127VehicleBayingOrderStageUpdateUnbatched(Nullable<int> eDIPartnerID, Nullable<int> eDIBatchID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spFCA127VehicleBayingOrderStageUpdateUnbatched(eDIPartnerID, eDIBatchID);
        }

        /// <summary>
        /// Has the same signature as the R32 lookup further down. Only the procedure called
        /// differs, so passing an R32 batch ID here compiles.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spR30EDIBatchLocationIDXRefFetchLocationIDbyEDIBatchID(Nullable<int> eDIBatchID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spR30EDIBatchLocationIDXRefFetchLocationIDbyEDIBatchID(eDIBatchID);
        }

        /// <summary>
        /// Returns distinct load IDs as Nullable&lt;int&gt;. Each one fits the loadID parameter of
        /// the count method that follows without conversion.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spTalvedex520StageSelectDistinctUnbatchedLoadID()
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spTalvedex520StageSelectDistinctUnbatchedLoadID();
        }

        public System.Data.Objects.ObjectResult<Nullable<int>> export_spTalvedex520StageSelectLoadCountByLoadID(Nullable<int> loadID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spTalvedex520StageSelectLoadCountByLoadID(loadID);
        }

        /// <summary>
        /// Dates are Nullable&lt;DateTime&gt;, and the location is given both as an ID and as a
        /// string. The two are forwarded independently, with no check that they agree.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spLANRERIABackProductionStatusNotificationStageInsert(string vIN, string originalProductionStatus, Nullable<System.DateTime> originalProductionStatusDate, string newProductionStatus, Nullable<System.DateTime> newProductionStatusDate, Nullable<int> currentLocationID, string currentLocation)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spFCABackProductionStatusNotificationStageInsert(vIN, originalProductionStatus, originalProductionStatusDate, newProductionStatus, newProductionStatusDate, currentLocationID, currentLocation);
        }

        /// <summary>
        /// Takes SPLC codes and the VIN as strings plus a nullable vehicle ID. Nothing here checks
        /// that the VIN and vehicleID refer to the same vehicle.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spLANRERIA127VehicleBayingOrderStageInsertFrom680(string originSPLC, string destinationSPLC, string vIN, Nullable<int> vehicleID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spFCA127VehicleBayingOrderStageInsertFrom680(originSPLC, destinationSPLC, vIN, vehicleID);
        }

        /// <summary>
        /// The header fetch is keyed by batch ID, while the detail fetch below is keyed by
        /// headerID. Reading a full batch therefore means enumerating headers and then calling the
        /// detail fetch once per header.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_sp926HeaderFetchByBatchID_Result> export_sp926HeaderFetchByBatchID(Nullable<int> eDIBatchID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_sp926HeaderFetchByBatchID(eDIBatchID);
        }

        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_sp926DetailFetchByHeaderID_Result> export_sp926DetailFetchByHeaderID(Nullable<int> headerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_sp926DetailFetchByHeaderID(headerID);
        }

        /// <summary>
        /// headerStageID ties a detail row to a header. It has the same Nullable&lt;int&gt; type
        /// that the header insert below returns.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_sp926DetailStageInsert(Nullable<int> headerStageID, string lineItemNumber, string reasonCode)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_sp926DetailStageInsert(headerStageID, lineItemNumber, reasonCode);
        }

        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_sp926FetchCheckNumber_Result> export_sp926FetchCheckNumber(Nullable<int> customerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_sp926FetchCheckNumber(customerID);
        }

        /// <summary>
        /// ackOnly is a Nullable&lt;int&gt; here, but a Nullable&lt;bool&gt; in the batch update
        /// below. A value carried from one to the other needs converting, for example true to 1.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_sp926HeaderStageInsert(Nullable<int> customerID, Nullable<System.DateTime> claimDate, string claimNumber, string carrierClaimNumber, Nullable<decimal> claimAmount, Nullable<decimal> paidAmount, string statusCode, Nullable<System.DateTime> statusReportDate, string reasonCode, string currencyCode, string checkNumber, Nullable<decimal> checkAmount, Nullable<int> ackOnly)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_sp926HeaderStageInsert(customerID, claimDate, claimNumber, carrierClaimNumber, claimAmount, paidAmount, statusCode, statusReportDate, reasonCode, currencyCode, checkNumber, checkAmount, ackOnly);
        }

        /// <summary>
        /// checkString is forwarded as a single string, so any joining or separator format for
        /// several checks is the caller's responsibility.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_sp926UpdateBatchIDAndBeginProcessForChecks(string checkString, Nullable<bool> ackOnly, Nullable<int> eDIBatchID, Nullable<int> customerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_sp926UpdateBatchIDAndBeginProcessForChecks(checkString, ackOnly, eDIBatchID, customerID);
        }

        /// <summary>
        /// Takes only the batch ID. It closes out whatever the begin-process update above opened
        /// for the same eDIBatchID.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_sp926UpdateProcessEnd(Nullable<int> eDIBatchID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_sp926UpdateProcessEnd(eDIBatchID);
        }

        /// <summary>
        /// Takes only eDIBatchID and no filter, just as the count after it takes no arguments.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spGarvatixVFOStageBatchUnbatched(Nullable<int> eDIBatchID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spGarvatixVFOStageBatchUnbatched(eDIBatchID);
        }

        public System.Data.Objects.ObjectResult<Nullable<int>> export_spGarvatixVFOStageCountUnbatched()
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spGarvatixVFOStageCountUnbatched();
        }

        public System.Data.Objects.ObjectResult<Nullable<int>> export_spGarvatixVFOStageInsert(string yardCode, string vIN, string orderNumber, string optionCode)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spGarvatixVFOStageInsert(yardCode, vIN, orderNumber, optionCode);
        }

        /// <summary>
        /// The parameter is spelled eDIBatchid, with a lower-case "id". A caller using named
        /// arguments must match that spelling, not the eDIBatchID used elsewhere.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spGarvatixVFOStageSelectByEDIBatchID_Result> export_spGarvatixVFOStageSelectByEDIBatchID(Nullable<int> eDIBatchid)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spGarvatixVFOStageSelectByEDIBatchID(eDIBatchid);
        }

        /// <summary>
        /// Returns location rows for one partner. The inner method and its result type both carry
        /// the other prefix.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spGlovisStorageBillingLocationIDFetchUnbatched_Result> export_spCalvodexStorageBillingLocationIDFetchUnbatched(Nullable<int> eDIPartnerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spGlovisStorageBillingLocationIDFetchUnbatched(eDIPartnerID);
        }

        /// <summary>
        /// Also returns Nullable&lt;decimal&gt;, like the other decimal-returning insert above.
        /// fileType is a free string, not checked here.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<decimal>> export_spSelrozoDeMexicoPreStageTableInsert(string fileType, string vIN, Nullable<int> vehicleID, Nullable<int> vehicleEventID, Nullable<int> loadID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spSelrozoDeMexicoPreStageTableInsert(fileType, vIN, vehicleID, vehicleEventID, loadID);
        }

        /// <summary>
        /// Looks up a batch ID by two strings, railcar and bill of lading. Swapping them compiles.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spRailCarrierShipmentInformation404RailcarStageSelectEDIBatchIDByRailcarAndBOL(string railcar, string billOfLading)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spRailCarrierShipmentInformation404RailcarStageSelectEDIBatchIDByRailcarAndBOL(railcar, billOfLading);
        }

        /// <summary>
        /// Has the same three-argument shape as the storage billing batching call: eDIBatchID, then
        /// locationID and manufacturerID.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spR32BatchUnbatchedRecords(Nullable<int> eDIBatchID, Nullable<int> locationID, Nullable<int> manufacturerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spR32BatchUnbatchedRecords(eDIBatchID, locationID, manufacturerID);
        }

        /// <summary>
        /// Uses the same filter pair as the batching call above, without the batch ID. This gives a
        /// count of what that call would act on with the same filter.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spR32CountUnbatchedRecords(Nullable<int> locationID, Nullable<int> manufacturerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spR32CountUnbatchedRecords(locationID, manufacturerID);
        }

        public System.Data.Objects.ObjectResult<Nullable<int>> export_spR32CountByEDIBatchID(Nullable<int> eDIBatchID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spR32CountByEDIBatchID(eDIBatchID);
        }

        /// <summary>
        /// Returns unbatched locations for one partner. Each row's location can then feed the count
        /// and batching calls above.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spR32LocationIDFetchUnbatched_Result> export_spR32LocationIDFetchUnbatched(Nullable<int> eDIPartnerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spR32LocationIDFetchUnbatched(eDIPartnerID);
        }

        public System.Data.Objects.ObjectResult<Nullable<int>> export_spR32EDIBatchLocationIDXRefFetchLocationIDbyEDIBatchID(Nullable<int> eDIBatchID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spR32EDIBatchLocationIDXRefFetchLocationIDbyEDIBatchID(eDIBatchID);
        }

        /// <summary>
        /// Filters by eDIPartnerID, not manufacturerID, unlike the R32 and storage billing batching
        /// calls of the same shape. All three parameters are Nullable&lt;int&gt;, so passing a
        /// manufacturer ID here compiles.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spHold550BatchUnbatchedRecords(Nullable<int> eDIBatchID, Nullable<int> locationID, Nullable<int> eDIPartnerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spHold550BatchUnbatchedRecords(eDIBatchID, locationID, eDIPartnerID);
        }

        public System.Data.Objects.ObjectResult<Nullable<int>> export_spHold550CountUnbatchedRecords(Nullable<int> locationID, Nullable<int> eDIPartnerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spHold550CountUnbatchedRecords(locationID, eDIPartnerID);
        }

        /// <summary>
        /// The inner name here starts with HoldAdvice550 rather than the Hold550 of its two
        /// neighbours. Search with both forms when tracing it.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spHoldAdvice550CountByEDIBatchID(Nullable<int> eDIBatchID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spHoldAdvice550CountByEDIBatchID(eDIBatchID);
        }

        /// <summary>
        /// Takes three Nullable&lt;int&gt; keys in the order vehicleID, vehicleEventID, loadID, the
        /// same order as the other pre-stage inserts in this class.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spLANRERIAYardArrival2VPreStageInsert(Nullable<int> vehicleID, Nullable<int> vehicleEventID, Nullable<int> loadID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spLANRERIAYardArrival2VPreStageInsert(vehicleID, vehicleEventID, loadID);
        }

        /// <summary>
        /// maxRetryCount is forwarded unchanged. A null value is not replaced by a default in this
        /// layer.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spLANRERIAYardArrival2VPreStageSelectUnprocessed_Result> export_spLANRERIAYardArrival2VPreStageSelectUnprocessed(Nullable<int> maxRetryCount)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spLANRERIAYardArrival2VPreStageSelectUnprocessed(maxRetryCount);
        }

        /// <summary>
        /// The error-message and stage-date updates that follow both key on preStageID. Only the
        /// error variant carries text.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spLANRERIAYardArrival2VPreStageUpdateErrorMessage(Nullable<int> preStageID, string errorMessage)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spLANRERIAYardArrival2VPreStageUpdateErrorMessage(preStageID, errorMessage);
        }

        public System.Data.Objects.ObjectResult<Nullable<int>> export_spLANRERIAYardArrival2VPreStageUpdateStageDate(Nullable<int> preStageID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spLANRERIAYardArrival2VPreStageUpdateStageDate(preStageID);
        }

        /// <summary>
        /// Seventeen arguments pass by position. The first is the pre-stage row ID, which links the
        /// stage row to its pre-stage row. Several neighbouring strings, such as sPLC, rampCode,
        /// locationCode and productionStatusCode, can be swapped without a compile error.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spLANRERIAYardArrival2VStageInsert(Nullable<int> lanreRiaYardArrival2VPreStageID, Nullable<int> vehicleID, string vIN, string dealerCode, Nullable<int> vehicleEventID, Nullable<int> locationID, string sPLC, string rampCode, Nullable<System.DateTime> eventDate, string bayLocation, Nullable<int> carrierID, string sCAC, Nullable<int> loadID, string type, Nullable<int> eDIPartnerID, string locationCode, string productionStatusCode)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spLANRERIAYardArrival2VStageInsert(lanreRiaYardArrival2VPreStageID, vehicleID, vIN, dealerCode, vehicleEventID, locationID, sPLC, rampCode, eventDate, bayLocation, carrierID, sCAC, loadID, type, eDIPartnerID, locationCode, productionStatusCode);
        }

        /// <summary>
        /// Returns load IDs for a batch as Nullable&lt;int&gt;. Each one fits the loadID parameter
        /// of the batch-by-load update below.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spLANRERIAYardArrival2VStageSelectLoadIDByEDIBatchID(Nullable<int> eDIBatchID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spLANRERIAYardArrival2VStageSelectLoadIDByEDIBatchID(eDIBatchID);
        }

        /// <summary>
        /// Takes loadID first and partner second. Compare the batch-by-load update, which puts
        /// eDIBatchID before both.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spLANRERIAYardArrival2VStageSelectUnbatched2RCountByLoadID(Nullable<int> loadID, Nullable<int> eDIPartnerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spLANRERIAYardArrival2VStageSelectUnbatched2RCountByLoadID(loadID, eDIPartnerID);
        }

        /// <summary>
        /// The count comes back as a sequence of string, not Nullable&lt;int&gt;. Callers must
        /// parse it and decide what a null, empty or non-numeric value means.
        /// </summary>
        public System.Data.Objects.ObjectResult<string> export_spLANRERIAYardArrival2VStageSelectUnbatchedCount(Nullable<int> eDIPartnerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spLANRERIAYardArrival2VStageSelectUnbatchedCount(eDIPartnerID);
        }

        /// <summary>
        /// Takes only the partner ID. The whole unprocessed set for that partner is returned in one
        /// ObjectResult.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spLANRERIAYardArrival2VStageSelectUnprocessed2R_Result> export_spLANRERIAYardArrival2VStageSelectUnprocessed2R(Nullable<int> eDIPartnerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spLANRERIAYardArrival2VStageSelectUnprocessed2R(eDIPartnerID);
        }

        /// <summary>
        /// The third argument is a ramp code string. Compare the departure batching update below,
        /// whose third argument is an SPLC string.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spLANRERIAYardArrival2VStageUpdateEDIBatchID(Nullable<int> eDIPartnerID, Nullable<int> eDIBatchID, string rampCode)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spLANRERIAYardArrival2VStageUpdateEDIBatchID(eDIPartnerID, eDIBatchID, rampCode);
        }

        /// <summary>
        /// Unlike export_spLANRERIAYardArrival2VStageUpdateEDIBatchID, which filters by ramp code
        /// and takes the partner ID first, this overload takes the batch ID first and filters by
        /// load.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spLANRERIAYardArrival2VStageUpdateEDIBatchIDByLoadID(Nullable<int> eDIBatchID, Nullable<int> loadID, Nullable<int> eDIPartnerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spLANRERIAYardArrival2VStageUpdateEDIBatchIDByLoadID(eDIBatchID, loadID, eDIPartnerID);
        }

        /// <summary>
        /// Takes two stage IDs, the arrival one first. Both are Nullable&lt;int&gt;, so swapping
        /// them compiles and links the rows the wrong way round.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spLANRERIAYardArrival2VStageUpdateYardDepartureID(Nullable<int> lanreRiaYardArrival2VStageID, Nullable<int> lanreRiaYardDeparture3RStageID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spLANRERIAYardArrival2VStageUpdateYardDepartureID(lanreRiaYardArrival2VStageID, lanreRiaYardDeparture3RStageID);
        }

        /// <summary>
        /// The departure pre-stage select, error update and stage-date update mirror the arrival
        /// ones in parameters and return types.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spLANRERIAYardDeparture3RPreStageSelectUnprocessed_Result> export_spLANRERIAYardDeparture3RPreStageSelectUnprocessed(Nullable<int> maxRetryCount)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spLANRERIAYardDeparture3RPreStageSelectUnprocessed(maxRetryCount);
        }

        public System.Data.Objects.ObjectResult<Nullable<int>> export_spLANRERIAYardDeparture3RPreStageUpdateErrorMessage(Nullable<int> preStageID, string errorMessage)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spLANRERIAYardDeparture3RPreStageUpdateErrorMessage(preStageID, errorMessage);
        }

        public System.Data.Objects.ObjectResult<Nullable<int>> export_spLANRERIAYardDeparture3RPreStageUpdateStageDate(Nullable<int> preStageID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spLANRERIAYardDeparture3RPreStageUpdateStageDate(preStageID);
        }

        /// <summary>
        /// Returns typed departure rows for a batch. Like every ObjectResult here, they can be
        /// enumerated only once.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spLANRERIAYardDeparture3RStageSelectByEDIBatchID_Result> export_spLANRERIAYardDeparture3RStageSelectByEDIBatchID(Nullable<int> eDIBatchID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spLANRERIAYardDeparture3RStageSelectByEDIBatchID(eDIBatchID);
        }

        /// <summary>
        /// Like the arrival count, this returns a sequence of string, not Nullable&lt;int&gt;, so
        /// it must be parsed before any numeric comparison.
        /// </summary>
        public System.Data.Objects.ObjectResult<string> export_spLANRERIAYardDeparture3RStageSelectUnbatchedCount(Nullable<int> eDIPartnerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spLANRERIAYardDeparture3RStageSelectUnbatchedCount(eDIPartnerID);
        }

        /// <summary>
        /// Takes partner, batch, then an SPLC string. This is the same order as the arrival update
        /// with ramp code, but the string filters on a different field.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spLANRERIAYardDeparture3RStageUpdateEDIBatchID(Nullable<int> eDIPartnerID, Nullable<int> eDIBatchID, string sPLC)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spLANRERIAYardDeparture3RStageUpdateEDIBatchID(eDIPartnerID, eDIBatchID, sPLC);
        }

        /// <summary>
        /// Takes vehicle, location and an arrival partner ID, all Nullable&lt;int&gt;. The result
        /// element is a Nullable&lt;int&gt; that fits the arrival stage ID parameter of the
        /// yard-departure link update above.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spLANRERIAYardArrival2VStageSelectUnpaired(Nullable<int> vehicleID, Nullable<int> locationID, Nullable<int> lanreRiaYardArrival2VEDIPartnerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spLANRERIAYardArrival2VStageSelectUnpaired(vehicleID, locationID, lanreRiaYardArrival2VEDIPartnerID);
        }

        /// <summary>
        /// Takes the batch ID first and the stage ID last. The two strings between them,
        /// partnerBatch and proBillNumber, can be swapped without a compile error.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spTalvedex510UpdateProBillNumberByEDIBatchID(Nullable<int> eDIBatchID, string partnerBatch, string proBillNumber, Nullable<int> stageID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spTalvedex510UpdateProBillNumberByEDIBatchID(eDIBatchID, partnerBatch, proBillNumber, stageID);
        }

    }
}
