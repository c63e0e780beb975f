/*
 * Wraps a set of database stored procedures as typed methods on an Entity Framework object
 * context, so callers can run staging inserts, updates, counts, batch assignments and lookups
 * without building commands themselves. Each method turns its arguments into named ObjectParameter
 * objects, sending a present value as given and an absent one as a typed database null. It then
 * hands them, with the function import name, to the context's ExecuteFunction. Results come back
 * as an ObjectResult of either a generated result type or nullable integers. The methods keep no
 * state of their own and do not call one another, so any order between them, such as inserting
 * rows before counting or batching them, is left to callers and the procedures.
 */
namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    using System;
    using Melsabex.RALDERIA.EltaVik.EDI.Entity;

    /// <summary>
    /// Context class to handle retrieval of RALDERIA_Export stored procedures.
    /// </summary>
    public partial class EDIFVSCMS_Export_Entities : BaseContext
    {
        /// <summary>
        /// Looks up export document rows by four filters and returns them as the generated result
        /// type, one element per row the procedure returns. Any filter may be null, and each null
        /// reaches the procedure as a database null, so the procedure decides whether a missing
        /// filter narrows or widens the lookup.
        /// </summary>
        public System.Data.Objects.ObjectResult<export_spSelrozoDeMexicoExportDocumentLookupSelectByDestinationModeDistributorKatashiki_Result> export_spSelrozoDeMexicoExportDocumentLookupSelectByDestinationModeDistributorKatashiki(Nullable<int> destinationLocationID, string transportationMode, string distributorCode, string katashiki)
        {
            // A present Nullable<int> is boxed to a plain int, so the value constructor infers the
            // int type: 5 becomes DestinationLocationID = 5 of type int. A missing value has no
            // type to infer from, so the type-only constructor supplies int and leaves the value
            // null, which is sent as a database null.
            var destinationLocationIDParameter = destinationLocationID.HasValue ?
                new System.Data.Objects.ObjectParameter("DestinationLocationID", destinationLocationID) :
                new System.Data.Objects.ObjectParameter("DestinationLocationID", typeof(int));

            // The test is for null only. An empty string is still a value and is sent as an empty
            // string, not as a database null.
            var transportationModeParameter = transportationMode != null ?
                new System.Data.Objects.ObjectParameter("TransportationMode", transportationMode) :
                new System.Data.Objects.ObjectParameter("TransportationMode", typeof(string));

            var distributorCodeParameter = distributorCode != null ?
                new System.Data.Objects.ObjectParameter("DistributorCode", distributorCode) :
                new System.Data.Objects.ObjectParameter("DistributorCode", typeof(string));

            var katashikiParameter = katashiki != null ?
                new System.Data.Objects.ObjectParameter("Katashiki", katashiki) :
                new System.Data.Objects.ObjectParameter("Katashiki", typeof(string));

            // The first argument is the function import name in the model, and the parameter names
            // above must match that import's parameter names. Being plain strings, a mismatch is
            // only discovered when this call runs. The returned ObjectResult can be enumerated
            // once, and a second enumeration throws, so a caller that needs the rows twice must
            // copy them into a list first.
            return this.ExecuteFunction<export_spSelrozoDeMexicoExportDocumentLookupSelectByDestinationModeDistributorKatashiki_Result>("export_spSelrozoDeMexicoExportDocumentLookupSelectByDestinationModeDistributorKatashiki", destinationLocationIDParameter, transportationModeParameter, distributorCodeParameter, katashikiParameter);
        }

        /// <summary>
        /// Returns the procedure's rows as nullable integers, one per row. An element is null when
        /// the procedure returns a database null in that column. A caller wanting a single number
        /// has to read the first element and handle both an empty result and a null element.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spR30WorkOrderCompletionStageCountByVIN(string vIN, string pIOCode, Nullable<int> locationID)
        {
            var vINParameter = vIN != null ?
                new System.Data.Objects.ObjectParameter("VIN", vIN) :
                new System.Data.Objects.ObjectParameter("VIN", typeof(string));

            var pIOCodeParameter = pIOCode != null ?
                new System.Data.Objects.ObjectParameter("PIOCode", pIOCode) :
                new System.Data.Objects.ObjectParameter("PIOCode", typeof(string));

            var locationIDParameter = locationID.HasValue ?
                new System.Data.Objects.ObjectParameter("LocationID", locationID) :
                new System.Data.Objects.ObjectParameter("LocationID", typeof(int));

            // All three parameters are always attached, including null ones, so the procedure
            // receives the same parameter list whether or not a PIO code or location is given.
            return this.ExecuteFunction<Nullable<int>>("export_spR30WorkOrderCompletionStageCountByVIN", vINParameter, pIOCodeParameter, locationIDParameter);
        }

        /// <summary>
        /// Sends one event record to the procedure and returns its integer result rows; what that
        /// integer holds is defined by the procedure. The seven arguments map one to one onto seven
        /// named parameters, each falling back to a typed null when missing.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spFordVMACSAdvancedCarrierInputStageInsert(string transactionType, string locationName, Nullable<System.DateTime> transactionDate, string vIN, string transportationType, string transportationName, Nullable<int> vehicleEventID)
        {
            var transactionTypeParameter = transactionType != null ?
                new System.Data.Objects.ObjectParameter("TransactionType", transactionType) :
                new System.Data.Objects.ObjectParameter("TransactionType", typeof(string));

            var locationNameParameter = locationName != null ?
                new System.Data.Objects.ObjectParameter("LocationName", locationName) :
                new System.Data.Objects.ObjectParameter("LocationName", typeof(string));

            // The date keeps its full DateTime value, time part included. A null date becomes a
            // typed DateTime null, not a default date such as DateTime.MinValue.
            var transactionDateParameter = transactionDate.HasValue ?
                new System.Data.Objects.ObjectParameter("TransactionDate", transactionDate) :
                new System.Data.Objects.ObjectParameter("TransactionDate", typeof(System.DateTime));

            var vINParameter = vIN != null ?
                new System.Data.Objects.ObjectParameter("VIN", vIN) :
                new System.Data.Objects.ObjectParameter("VIN", typeof(string));

            var transportationTypeParameter = transportationType != null ?
                new System.Data.Objects.ObjectParameter("TransportationType", transportationType) :
                new System.Data.Objects.ObjectParameter("TransportationType", typeof(string));

            var transportationNameParameter = transportationName != null ?
                new System.Data.Objects.ObjectParameter("TransportationName", transportationName) :
                new System.Data.Objects.ObjectParameter("TransportationName", typeof(string));

            var vehicleEventIDParameter = vehicleEventID.HasValue ?
                new System.Data.Objects.ObjectParameter("VehicleEventID", vehicleEventID) :
                new System.Data.Objects.ObjectParameter("VehicleEventID", typeof(int));

            // Because every parameter is passed, even as a null, the procedure's own default
            // values for these inputs, if any, are not used on this call path.
            return this.ExecuteFunction<Nullable<int>>("export_spFordVMACSAdvancedCarrierInputStageInsert", transactionTypeParameter, locationNameParameter, transactionDateParameter, vINParameter, transportationTypeParameter, transportationNameParameter, vehicleEventIDParameter);
        }

        /// <summary>
        /// Takes a batch ID and returns the procedure's integer rows. A null ID is still sent, as a
        /// typed int null, so the procedure decides what an absent batch ID means.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spFordVMACSAdvancedCarrierInputStageBatch(Nullable<int> eDIBatchID)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIBatchID", eDIBatchID) :
                new System.Data.Objects.ObjectParameter("EDIBatchID", typeof(int));

            return this.ExecuteFunction<Nullable<int>>("export_spFordVMACSAdvancedCarrierInputStageBatch", eDIBatchIDParameter);
        }

        /// <summary>
        /// Takes no inputs, so ExecuteFunction gets only the function name and an empty parameter
        /// array. The procedure's result is read from the returned integer rows.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spFordVMACSAdvancedCarrierInputStageUnbatchedCount()
        {
            return this.ExecuteFunction<Nullable<int>>("export_spFordVMACSAdvancedCarrierInputStageUnbatchedCount");
        }

        /// <summary>
        /// Passes two string values and a stage row ID to the procedure and returns its integer
        /// rows. A null ID is sent as a database null. This method does not check that an ID is
        /// given before the call.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spR30YardDepartureMaufacturerStageUpdateAllocationNumberAndDealerCode(string allocationNumber, string dealerCode, Nullable<int> r30YardDepartureManufacturerStageID)
        {
            var allocationNumberParameter = allocationNumber != null ?
                new System.Data.Objects.ObjectParameter("AllocationNumber", allocationNumber) :
                new System.Data.Objects.ObjectParameter("AllocationNumber", typeof(string));

            var dealerCodeParameter = dealerCode != null ?
                new System.Data.Objects.ObjectParameter("DealerCode", dealerCode) :
                new System.Data.Objects.ObjectParameter("DealerCode", typeof(string));

            var r30YardDepartureManufacturerStageIDParameter = r30YardDepartureManufacturerStageID.HasValue ?
                new System.Data.Objects.ObjectParameter("R30YardDepartureManufacturerStageID", r30YardDepartureManufacturerStageID) :
                new System.Data.Objects.ObjectParameter("R30YardDepartureManufacturerStageID", typeof(int));

            return this.ExecuteFunction<Nullable<int>>("export_spR30YardDepartureMaufacturerStageUpdateAllocationNumberAndDealerCode", allocationNumberParameter, dealerCodeParameter, r30YardDepartureManufacturerStageIDParameter);
        }

        /// <summary>
        /// Looks up by VIN and returns integer rows. Callers must handle an empty result as well as
        /// a null element, since this method passes on exactly what the procedure returns.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spR30YardCarrierAllocationManufacturerStageFetchLatestRecordbyVIN(string vIN)
        {
            var vINParameter = vIN != null ?
                new System.Data.Objects.ObjectParameter("VIN", vIN) :
                new System.Data.Objects.ObjectParameter("VIN", typeof(string));

            return this.ExecuteFunction<Nullable<int>>("export_spR30YardCarrierAllocationManufacturerStageFetchLatestRecordbyVIN", vINParameter);
        }

        /// <summary>
        /// Has the same four-argument shape as the departure-stage update below and differs only in
        /// the function name and the ID parameter name. When the shared inputs change, both methods
        /// need the same change.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spR30YardCarrierAllocationMaufacturerStageUpdateAllocationNumberDealerCodeAndSCAC(string allocationNumber, string dealerCode, string sCAC, Nullable<int> r30YardCarrierAllocationManufacturerStageID)
        {
            var allocationNumberParameter = allocationNumber != null ?
                new System.Data.Objects.ObjectParameter("AllocationNumber", allocationNumber) :
                new System.Data.Objects.ObjectParameter("AllocationNumber", typeof(string));

            var dealerCodeParameter = dealerCode != null ?
                new System.Data.Objects.ObjectParameter("DealerCode", dealerCode) :
                new System.Data.Objects.ObjectParameter("DealerCode", typeof(string));

            var sCACParameter = sCAC != null ?
                new System.Data.Objects.ObjectParameter("SCAC", sCAC) :
                new System.Data.Objects.ObjectParameter("SCAC", typeof(string));

            var r30YardCarrierAllocationManufacturerStageIDParameter = r30YardCarrierAllocationManufacturerStageID.HasValue ?
                new System.Data.Objects.ObjectParameter("R30YardCarrierAllocationManufacturerStageID", r30YardCarrierAllocationManufacturerStageID) :
                new System.Data.Objects.ObjectParameter("R30YardCarrierAllocationManufacturerStageID", typeof(int));

            // The carrier-allocation stage ID is the last parameter passed; a null ID goes as a
            // typed int null.
            return this.ExecuteFunction<Nullable<int>>("export_spR30YardCarrierAllocationMaufacturerStageUpdateAllocationNumberDealerCodeAndSCAC", allocationNumberParameter, dealerCodeParameter, sCACParameter, r30YardCarrierAllocationManufacturerStageIDParameter);
        }

        /// <summary>
        /// Adds an SCAC string to the two-value departure update above. The two departure updates
        /// are separate function imports, so calling one never sends SCAC to the other.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spR30YardDepartureMaufacturerStageUpdateAllocationNumberDealerCodeAndSCAC(string allocationNumber, string dealerCode, string sCAC, Nullable<int> r30YardDepartureManufacturerStageID)
        {
            var allocationNumberParameter = allocationNumber != null ?
                new System.Data.Objects.ObjectParameter("AllocationNumber", allocationNumber) :
                new System.Data.Objects.ObjectParameter("AllocationNumber", typeof(string));

            var dealerCodeParameter = dealerCode != null ?
                new System.Data.Objects.ObjectParameter("DealerCode", dealerCode) :
                new System.Data.Objects.ObjectParameter("DealerCode", typeof(string));

            var sCACParameter = sCAC != null ?
                new System.Data.Objects.ObjectParameter("SCAC", sCAC) :
                new System.Data.Objects.ObjectParameter("SCAC", typeof(string));

            var r30YardDepartureManufacturerStageIDParameter = r30YardDepartureManufacturerStageID.HasValue ?
                new System.Data.Objects.ObjectParameter("R30YardDepartureManufacturerStageID", r30YardDepartureManufacturerStageID) :
                new System.Data.Objects.ObjectParameter("R30YardDepartureManufacturerStageID", typeof(int));

            return this.ExecuteFunction<Nullable<int>>("export_spR30YardDepartureMaufacturerStageUpdateAllocationNumberDealerCodeAndSCAC", allocationNumberParameter, dealerCodeParameter, sCACParameter, r30YardDepartureManufacturerStageIDParameter);
        }

        /// <summary>
        /// Mirrors the carrier-allocation VIN lookup but calls the departure-stage procedure; only
        /// the function name differs.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spR30YardDepartureManufacturerStageFetchLatestRecordbyVIN(string vIN)
        {
            var vINParameter = vIN != null ?
                new System.Data.Objects.ObjectParameter("VIN", vIN) :
                new System.Data.Objects.ObjectParameter("VIN", typeof(string));

            return this.ExecuteFunction<Nullable<int>>("export_spR30YardDepartureManufacturerStageFetchLatestRecordbyVIN", vINParameter);
        }

        /// <summary>
        /// The three IDs are passed as nullable ints. Any combination of them may be null, and each
        /// missing one goes as a typed int null.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spICLR24PreStageInsert(Nullable<int> vehicleID, Nullable<int> vehicleEventID, Nullable<int> loadID)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new System.Data.Objects.ObjectParameter("VehicleID", vehicleID) :
                new System.Data.Objects.ObjectParameter("VehicleID", typeof(int));

            var vehicleEventIDParameter = vehicleEventID.HasValue ?
                new System.Data.Objects.ObjectParameter("VehicleEventID", vehicleEventID) :
                new System.Data.Objects.ObjectParameter("VehicleEventID", typeof(int));

            var loadIDParameter = loadID.HasValue ?
                new System.Data.Objects.ObjectParameter("LoadID", loadID) :
                new System.Data.Objects.ObjectParameter("LoadID", typeof(int));

            return this.ExecuteFunction<Nullable<int>>("export_spICLR24PreStageInsert", vehicleIDParameter, vehicleEventIDParameter, loadIDParameter);
        }

        /// <summary>
        /// Returns rows of the generated result type, limited by a retry count. The limit is passed
        /// through unchanged: zero, a negative number or null all go to the procedure as given, and
        /// this method applies no bound of its own.
        /// </summary>
        public System.Data.Objects.ObjectResult<export_spICLR24PreStageSelectUnprocessed_Result> export_spICLR24PreStageSelectUnprocessed(Nullable<int> maxRetryCount)
        {
            var maxRetryCountParameter = maxRetryCount.HasValue ?
                new System.Data.Objects.ObjectParameter("MaxRetryCount", maxRetryCount) :
                new System.Data.Objects.ObjectParameter("MaxRetryCount", typeof(int));

            return this.ExecuteFunction<export_spICLR24PreStageSelectUnprocessed_Result>("export_spICLR24PreStageSelectUnprocessed", maxRetryCountParameter);
        }

        /// <summary>
        /// Sends an error text for one pre-stage row. An empty message is sent as an empty string
        /// while a null message is sent as a database null, so the procedure receives the two
        /// differently.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spICLR24PreStageUpdateErrorMessage(Nullable<int> preStageID, string errorMessage)
        {
            var preStageIDParameter = preStageID.HasValue ?
                new System.Data.Objects.ObjectParameter("PreStageID", preStageID) :
                new System.Data.Objects.ObjectParameter("PreStageID", typeof(int));

            var errorMessageParameter = errorMessage != null ?
                new System.Data.Objects.ObjectParameter("ErrorMessage", errorMessage) :
                new System.Data.Objects.ObjectParameter("ErrorMessage", typeof(string));

            return this.ExecuteFunction<Nullable<int>>("export_spICLR24PreStageUpdateErrorMessage", preStageIDParameter, errorMessageParameter);
        }

        /// <summary>
        /// Only the row ID is passed. Any date value set by this call comes from the procedure,
        /// since no date is sent from here.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spICLR24PreStageUpdateStageDate(Nullable<int> preStageID)
        {
            var preStageIDParameter = preStageID.HasValue ?
                new System.Data.Objects.ObjectParameter("PreStageID", preStageID) :
                new System.Data.Objects.ObjectParameter("PreStageID", typeof(int));

            return this.ExecuteFunction<Nullable<int>>("export_spICLR24PreStageUpdateStageDate", preStageIDParameter);
        }

        /// <summary>
        /// Counts by load ID, and the count comes back as the first integer element. A null load ID
        /// is sent as a database null, not treated as zero.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spInsight2RSelectUnbatchedCountByLoadID(Nullable<int> loadID)
        {
            var loadIDParameter = loadID.HasValue ?
                new System.Data.Objects.ObjectParameter("LoadID", loadID) :
                new System.Data.Objects.ObjectParameter("LoadID", typeof(int));

            return this.ExecuteFunction<Nullable<int>>("export_spInsight2RSelectUnbatchedCountByLoadID", loadIDParameter);
        }

        /// <summary>
        /// Has the same shape as the Insight2R count above and uses the same LoadID parameter name;
        /// only the function import name differs.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spVesselDepartureSelectUnbatchedCountByLoadID(Nullable<int> loadID)
        {
            var loadIDParameter = loadID.HasValue ?
                new System.Data.Objects.ObjectParameter("LoadID", loadID) :
                new System.Data.Objects.ObjectParameter("LoadID", typeof(int));

            return this.ExecuteFunction<Nullable<int>>("export_spVesselDepartureSelectUnbatchedCountByLoadID", loadIDParameter);
        }

        /// <summary>
        /// Maps one railcar stage ID to an integer result from the procedure. The element may be
        /// null if the procedure returns a database null.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spRailCarrierShipmentInformation404RailcarStageSelectOriginIDByStageID(Nullable<int> railcarStageID)
        {
            var railcarStageIDParameter = railcarStageID.HasValue ?
                new System.Data.Objects.ObjectParameter("RailcarStageID", railcarStageID) :
                new System.Data.Objects.ObjectParameter("RailcarStageID", typeof(int));

            return this.ExecuteFunction<Nullable<int>>("export_spRailCarrierShipmentInformation404RailcarStageSelectOriginIDByStageID", railcarStageIDParameter);
        }

        /// <summary>
        /// Passes a batch ID together with a location and manufacturer pair. All three are optional
        /// here, and each missing one goes as a typed int null.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spGlovisStorageBillingStageBatchUnbatchedRecords(Nullable<int> eDIBatchID, Nullable<int> locationID, Nullable<int> manufacturerID)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIBatchID", eDIBatchID) :
                new System.Data.Objects.ObjectParameter("EDIBatchID", typeof(int));

            var locationIDParameter = locationID.HasValue ?
                new System.Data.Objects.ObjectParameter("LocationID", locationID) :
                new System.Data.Objects.ObjectParameter("LocationID", typeof(int));

            var manufacturerIDParameter = manufacturerID.HasValue ?
                new System.Data.Objects.ObjectParameter("ManufacturerID", manufacturerID) :
                new System.Data.Objects.ObjectParameter("ManufacturerID", typeof(int));

            return this.ExecuteFunction<Nullable<int>>("export_spGlovisStorageBillingStageBatchUnbatchedRecords", eDIBatchIDParameter, locationIDParameter, manufacturerIDParameter);
        }

        /// <summary>
        /// Stages one storage billing line with nineteen named parameters. Only Sequence,
        /// DaysToBeCharged, InvoiceAmount, LocationID and ManufacturerID are typed values. Every
        /// date, time and period goes in as text, so this method neither parses nor checks them,
        /// and the text reaches the procedure exactly as given.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spGlovisStorageBillingStageInsert(string vendorInvoiceNumber, string invoiceDate, string invoicePeriod, string vIN, string mainPort, string storagePort, Nullable<int> sequence, string mainPortArrivalDate, string mainPortArrivalTime, string mainPortShipOutDate, string mainPortShipOutTime, string portInDate, string portOutDate, string periodStartDate, string periodEndDate, Nullable<int> daysToBeCharged, Nullable<decimal> invoiceAmount, Nullable<int> locationID, Nullable<int> manufacturerID)
        {
            var vendorInvoiceNumberParameter = vendorInvoiceNumber != null ?
                new System.Data.Objects.ObjectParameter("VendorInvoiceNumber", vendorInvoiceNumber) :
                new System.Data.Objects.ObjectParameter("VendorInvoiceNumber", typeof(string));

            var invoiceDateParameter = invoiceDate != null ?
                new System.Data.Objects.ObjectParameter("InvoiceDate", invoiceDate) :
                new System.Data.Objects.ObjectParameter("InvoiceDate", typeof(string));

            var invoicePeriodParameter = invoicePeriod != null ?
                new System.Data.Objects.ObjectParameter("InvoicePeriod", invoicePeriod) :
                new System.Data.Objects.ObjectParameter("InvoicePeriod", typeof(string));

            var vINParameter = vIN != null ?
                new System.Data.Objects.ObjectParameter("VIN", vIN) :
                new System.Data.Objects.ObjectParameter("VIN", typeof(string));

            var mainPortParameter = mainPort != null ?
                new System.Data.Objects.ObjectParameter("MainPort", mainPort) :
                new System.Data.Objects.ObjectParameter("MainPort", typeof(string));

            var storagePortParameter = storagePort != null ?
                new System.Data.Objects.ObjectParameter("StoragePort", storagePort) :
                new System.Data.Objects.ObjectParameter("StoragePort", typeof(string));

            // A Sequence or DaysToBeCharged of 0 is a real value and is sent as 0. Only a missing
            // one is sent as a database null.
            var sequenceParameter = sequence.HasValue ?
                new System.Data.Objects.ObjectParameter("Sequence", sequence) :
                new System.Data.Objects.ObjectParameter("Sequence", typeof(int));

            var mainPortArrivalDateParameter = mainPortArrivalDate != null ?
                new System.Data.Objects.ObjectParameter("MainPortArrivalDate", mainPortArrivalDate) :
                new System.Data.Objects.ObjectParameter("MainPortArrivalDate", typeof(string));

            var mainPortArrivalTimeParameter = mainPortArrivalTime != null ?
                new System.Data.Objects.ObjectParameter("MainPortArrivalTime", mainPortArrivalTime) :
                new System.Data.Objects.ObjectParameter("MainPortArrivalTime", typeof(string));

            var mainPortShipOutDateParameter = mainPortShipOutDate != null ?
                new System.Data.Objects.ObjectParameter("MainPortShipOutDate", mainPortShipOutDate) :
                new System.Data.Objects.ObjectParameter("MainPortShipOutDate", typeof(string));

            var mainPortShipOutTimeParameter = mainPortShipOutTime != null ?
                new System.Data.Objects.ObjectParameter("MainPortShipOutTime", mainPortShipOutTime) :
                new System.Data.Objects.ObjectParameter("MainPortShipOutTime", typeof(string));

            var portInDateParameter = portInDate != null ?
                new System.Data.Objects.ObjectParameter("PortInDate", portInDate) :
                new System.Data.Objects.ObjectParameter("PortInDate", typeof(string));

            var portOutDateParameter = portOutDate != null ?
                new System.Data.Objects.ObjectParameter("PortOutDate", portOutDate) :
                new System.Data.Objects.ObjectParameter("PortOutDate", typeof(string));

            var periodStartDateParameter = periodStartDate != null ?
                new System.Data.Objects.ObjectParameter("PeriodStartDate", periodStartDate) :
                new System.Data.Objects.ObjectParameter("PeriodStartDate", typeof(string));

            var periodEndDateParameter = periodEndDate != null ?
                new System.Data.Objects.ObjectParameter("PeriodEndDate", periodEndDate) :
                new System.Data.Objects.ObjectParameter("PeriodEndDate", typeof(string));

            var daysToBeChargedParameter = daysToBeCharged.HasValue ?
                new System.Data.Objects.ObjectParameter("DaysToBeCharged", daysToBeCharged) :
                new System.Data.Objects.ObjectParameter("DaysToBeCharged", typeof(int));

            // The decimal is passed as given, with no rounding or scale applied here. For example,
            // 125.50m becomes an InvoiceAmount parameter of type decimal, while a missing amount
            // becomes a typed decimal null.
            var invoiceAmountParameter = invoiceAmount.HasValue ?
                new System.Data.Objects.ObjectParameter("InvoiceAmount", invoiceAmount) :
                new System.Data.Objects.ObjectParameter("InvoiceAmount", typeof(decimal));

            var locationIDParameter = locationID.HasValue ?
                new System.Data.Objects.ObjectParameter("LocationID", locationID) :
                new System.Data.Objects.ObjectParameter("LocationID", typeof(int));

            var manufacturerIDParameter = manufacturerID.HasValue ?
                new System.Data.Objects.ObjectParameter("ManufacturerID", manufacturerID) :
                new System.Data.Objects.ObjectParameter("ManufacturerID", typeof(int));

            // The single call passes all nineteen parameters, including nulls, and returns the
            // procedure's integer rows. The method adds no computed values of its own.
            return this.ExecuteFunction<Nullable<int>>("export_spGlovisStorageBillingStageInsert", vendorInvoiceNumberParameter, invoiceDateParameter, invoicePeriodParameter, vINParameter, mainPortParameter, storagePortParameter, sequenceParameter, mainPortArrivalDateParameter, mainPortArrivalTimeParameter, mainPortShipOutDateParameter, mainPortShipOutTimeParameter, portInDateParameter, portOutDateParameter, periodStartDateParameter, periodEndDateParameter, daysToBeChargedParameter, invoiceAmountParameter, locationIDParameter, manufacturerIDParameter);
        }

        /// <summary>
        /// Returns one result object per row the procedure produces for the batch. A batch with no
        /// rows gives an empty sequence, not null.
        /// </summary>
        public System.Data.Objects.ObjectResult<export_spGlovisStorageBillingStageSelectByEDIBatchID_Result> export_spGlovisStorageBillingStageSelectByEDIBatchID(Nullable<int> eDIBatchID)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIBatchID", eDIBatchID) :
                new System.Data.Objects.ObjectParameter("EDIBatchID", typeof(int));

            return this.ExecuteFunction<export_spGlovisStorageBillingStageSelectByEDIBatchID_Result>("export_spGlovisStorageBillingStageSelectByEDIBatchID", eDIBatchIDParameter);
        }

        /// <summary>
        /// Takes the same location and manufacturer pair as the batching call above, without a
        /// batch ID, and returns the procedure's count rows.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spGlovisStorageBillingCountUnbatched(Nullable<int> locationID, Nullable<int> manufacturerID)
        {
            var locationIDParameter = locationID.HasValue ?
                new System.Data.Objects.ObjectParameter("LocationID", locationID) :
                new System.Data.Objects.ObjectParameter("LocationID", typeof(int));

            var manufacturerIDParameter = manufacturerID.HasValue ?
                new System.Data.Objects.ObjectParameter("ManufacturerID", manufacturerID) :
                new System.Data.Objects.ObjectParameter("ManufacturerID", typeof(int));

            return this.ExecuteFunction<Nullable<int>>("export_spGlovisStorageBillingCountUnbatched", locationIDParameter, manufacturerIDParameter);
        }

        /// <summary>
        /// Counts by routing matrix ID and EDI partner ID. Either may be null and is then sent as a
        /// typed int null.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spDamagePreventionInspectionStageUnbatchedCountByMatrixID(Nullable<int> damagePreventionRoutingMatrixID, Nullable<int> eDIPartnerID)
        {
            var damagePreventionRoutingMatrixIDParameter = damagePreventionRoutingMatrixID.HasValue ?
                new System.Data.Objects.ObjectParameter("DamagePreventionRoutingMatrixID", damagePreventionRoutingMatrixID) :
                new System.Data.Objects.ObjectParameter("DamagePreventionRoutingMatrixID", typeof(int));

            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new System.Data.Objects.ObjectParameter("EDIPartnerID", typeof(int));

            return this.ExecuteFunction<Nullable<int>>("export_spDamagePreventionInspectionStageUnbatchedCountByMatrixID", damagePreventionRoutingMatrixIDParameter, eDIPartnerIDParameter);
        }
    }
}
