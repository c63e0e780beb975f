/*
 * Exposes stored database functions as typed methods on an Entity Framework object context, so
 * callers can stage, batch and read EDI export records without writing SQL. Every method follows
 * the same path: it wraps each argument in an ObjectParameter, giving a null argument a typed
 * parameter with no value, and then passes the function name and parameters to the context's
 * ExecuteFunction. The only state the methods share is the context they run on. This layer keeps
 * nothing between calls, so any required order of staging, batching and fetching is left to the
 * caller and the database functions.
 */
namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
	using System;
	using System.Data.Objects;
	using System.Data.Objects.DataClasses;
	using System.Data.EntityClient;
	using System.Xml.Serialization;
	using Melsabex.RALDERIA.EltaVik.EDI.Entity;
	

	#region Contexts
	
	/// <summary>
	/// No Metadata Documentation available.
	/// </summary>
	public partial class EDIFVSCMS_Export_Entities : BaseContext
	{
        /// <summary>
        /// Runs the header-stage insert with thirteen arguments and returns its single-column
        /// result as nullable ints. Every argument may be null, because each one is turned into
        /// either a valued parameter or a typed parameter with no value. The wrapper does not check
        /// that any field is present.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spVesselDepartureHeaderStageInsert(Nullable<int> fdLoadID, string fdVesselNumber, string fdVesselName, string fdVesselCompany, string fdDepartPortCode, string fdDepartPortName, string fdDestinationPortCode, string fdDestinationPortName, Nullable<global::System.DateTime> fdActualVesselDeparture, Nullable<global::System.DateTime> fdEstimatedArrival, string fdCaseNumber, string fdBookingNumber, string fdBillOfLading)
        {
            // Builds the parameter from the nullable int when it has a value. Otherwise it
            // declares the parameter as int with no value, so the database receives a null of the
            // right type. For example, a null fdLoadID becomes an int-typed parameter named
            // fdLoadID with no value.
            var fdLoadIDParameter = fdLoadID.HasValue ?
                new ObjectParameter("fdLoadID", fdLoadID) :
                new ObjectParameter("fdLoadID", typeof(int));
    
            // Strings are tested only against null, so a null becomes a string-typed parameter
            // with no value and any other string is sent unchanged. The same test is repeated for
            // each string argument below.
            var fdVesselNumberParameter = fdVesselNumber != null ?
                new ObjectParameter("fdVesselNumber", fdVesselNumber) :
                new ObjectParameter("fdVesselNumber", typeof(string));
    
            var fdVesselNameParameter = fdVesselName != null ?
                new ObjectParameter("fdVesselName", fdVesselName) :
                new ObjectParameter("fdVesselName", typeof(string));
    
            var fdVesselCompanyParameter = fdVesselCompany != null ?
                new ObjectParameter("fdVesselCompany", fdVesselCompany) :
                new ObjectParameter("fdVesselCompany", typeof(string));
    
            var fdDepartPortCodeParameter = fdDepartPortCode != null ?
                new ObjectParameter("fdDepartPortCode", fdDepartPortCode) :
                new ObjectParameter("fdDepartPortCode", typeof(string));
    
            var fdDepartPortNameParameter = fdDepartPortName != null ?
                new ObjectParameter("fdDepartPortName", fdDepartPortName) :
                new ObjectParameter("fdDepartPortName", typeof(string));
    
            var fdDestinationPortCodeParameter = fdDestinationPortCode != null ?
                new ObjectParameter("fdDestinationPortCode", fdDestinationPortCode) :
                new ObjectParameter("fdDestinationPortCode", typeof(string));
    
            var fdDestinationPortNameParameter = fdDestinationPortName != null ?
                new ObjectParameter("fdDestinationPortName", fdDestinationPortName) :
                new ObjectParameter("fdDestinationPortName", typeof(string));
    
            // A missing departure time is declared as DateTime with no value, so the parameter
            // keeps its type even when it has no value. The estimated-arrival parameter below
            // works the same way.
            var fdActualVesselDepartureParameter = fdActualVesselDeparture.HasValue ?
                new ObjectParameter("fdActualVesselDeparture", fdActualVesselDeparture) :
                new ObjectParameter("fdActualVesselDeparture", typeof(global::System.DateTime));
    
            var fdEstimatedArrivalParameter = fdEstimatedArrival.HasValue ?
                new ObjectParameter("fdEstimatedArrival", fdEstimatedArrival) :
                new ObjectParameter("fdEstimatedArrival", typeof(global::System.DateTime));
    
            var fdCaseNumberParameter = fdCaseNumber != null ?
                new ObjectParameter("fdCaseNumber", fdCaseNumber) :
                new ObjectParameter("fdCaseNumber", typeof(string));
    
            var fdBookingNumberParameter = fdBookingNumber != null ?
                new ObjectParameter("fdBookingNumber", fdBookingNumber) :
                new ObjectParameter("fdBookingNumber", typeof(string));
    
            var fdBillOfLadingParameter = fdBillOfLading != null ?
                new ObjectParameter("fdBillOfLading", fdBillOfLading) :
                new ObjectParameter("fdBillOfLading", typeof(string));
    
            // The function name and each ObjectParameter name must match the function import
            // declared in the model. Renaming a C# argument is harmless, but changing one of the
            // quoted strings breaks the call. The returned ObjectResult can be enumerated only
            // once, so callers that need the value twice must copy it first.
            return base.ExecuteFunction<Nullable<int>>("export_spVesselDepartureHeaderStageInsert", fdLoadIDParameter, fdVesselNumberParameter, fdVesselNameParameter, fdVesselCompanyParameter, fdDepartPortCodeParameter, fdDepartPortNameParameter, fdDestinationPortCodeParameter, fdDestinationPortNameParameter, fdActualVesselDepartureParameter, fdEstimatedArrivalParameter, fdCaseNumberParameter, fdBookingNumberParameter, fdBillOfLadingParameter);
        }
    
        /// <summary>
        /// Sends a pre-stage id and an error message to the named function and returns its
        /// nullable-int result. Either argument may be null, and a null is passed on as a typed
        /// null.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spVesselDeparturePreStageUpdateErrorMessage(Nullable<int> preStageID, string errorMessage)
        {
            // The parameter name here is the capitalised PreStageID, which differs from the
            // fd-prefixed names above. Each quoted name has to match its own function import
            // exactly.
            var preStageIDParameter = preStageID.HasValue ?
                new ObjectParameter("PreStageID", preStageID) :
                new ObjectParameter("PreStageID", typeof(int));
    
            var errorMessageParameter = errorMessage != null ?
                new ObjectParameter("ErrorMessage", errorMessage) :
                new ObjectParameter("ErrorMessage", typeof(string));
    
            // Only two parameters are sent, in the same order the method declares them.
            return base.ExecuteFunction<Nullable<int>>("export_spVesselDeparturePreStageUpdateErrorMessage", preStageIDParameter, errorMessageParameter);
        }
    
        /// <summary>
        /// Takes only the pre-stage id, so all it gives the database is which record to act on.
        /// Nothing else is sent from this side.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spVesselDeparturePreStageUpdateStagedDate(Nullable<int> preStageID)
        {
            var preStageIDParameter = preStageID.HasValue ?
                new ObjectParameter("PreStageID", preStageID) :
                new ObjectParameter("PreStageID", typeof(int));
    
            // The result is passed back as an enumerable of nullable ints, and reading it is left
            // to the caller.
            return base.ExecuteFunction<Nullable<int>>("export_spVesselDeparturePreStageUpdateStagedDate", preStageIDParameter);
        }
    
        /// <summary>
        /// Takes no arguments, so the call depends entirely on what the database function selects.
        /// Its single-column result comes back as nullable ints.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spVesselDepartureSelectUnbatchedRecordCount()
        {
            // The overload of ExecuteFunction without parameters is used, because this function
            // import declares none.
            return base.ExecuteFunction<Nullable<int>>("export_spVesselDepartureSelectUnbatchedRecordCount");
        }
    
        /// <summary>
        /// Returns rows materialised as the generated result type rather than scalars. This lets
        /// the caller read several columns per pre-stage record.
        /// </summary>
        public ObjectResult<export_spVesselDepartureSelectUnprocessedPreStageRecords_Result> export_spVesselDepartureSelectUnprocessedPreStageRecords(Nullable<int> maxRetryCount)
        {
            // A null retry limit is sent as a typed null. How the database function treats that
            // null is decided there, not here.
            var maxRetryCountParameter = maxRetryCount.HasValue ?
                new ObjectParameter("MaxRetryCount", maxRetryCount) :
                new ObjectParameter("MaxRetryCount", typeof(int));
    
            // The generic type argument must match the complex type that the function import maps
            // to. If they differ, the rows cannot be materialised.
            return base.ExecuteFunction<export_spVesselDepartureSelectUnprocessedPreStageRecords_Result>("export_spVesselDepartureSelectUnprocessedPreStageRecords", maxRetryCountParameter);
        }
    
        /// <summary>
        /// Sends a batch id and a load id together, so both values reach the function in one call.
        /// Either may be null.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spVesselDepartureUpdateUnbatchedEDIBatchID(Nullable<int> eDIBatchID, Nullable<int> loadID)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new ObjectParameter("EDIBatchID", eDIBatchID) :
                new ObjectParameter("EDIBatchID", typeof(int));
    
            // This parameter name is the lower-case loadID, unlike the capitalised EDIBatchID
            // beside it. The quoted casing must stay as the model defines it.
            var loadIDParameter = loadID.HasValue ?
                new ObjectParameter("loadID", loadID) :
                new ObjectParameter("loadID", typeof(int));
    
            // The two parameters are passed in the declared order, batch first and load second.
            return base.ExecuteFunction<Nullable<int>>("export_spVesselDepartureUpdateUnbatchedEDIBatchID", eDIBatchIDParameter, loadIDParameter);
        }
    
        /// <summary>
        /// Takes a header-stage id, a VIN string and a pre-stage id. A caller therefore needs the
        /// header-stage id and the pre-stage id in hand before it makes this call. The wrapper
        /// itself does not link the two ids to anything.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spVesselDepartureVINStageInsert(Nullable<int> fdVesselDepartureHeaderStageID, string fdVIN, Nullable<int> fdPreStageID)
        {
            var fdVesselDepartureHeaderStageIDParameter = fdVesselDepartureHeaderStageID.HasValue ?
                new ObjectParameter("fdVesselDepartureHeaderStageID", fdVesselDepartureHeaderStageID) :
                new ObjectParameter("fdVesselDepartureHeaderStageID", typeof(int));
    
            // A null VIN becomes a string-typed parameter with no value. Any other string is sent
            // exactly as given, with no trimming or length check.
            var fdVINParameter = fdVIN != null ?
                new ObjectParameter("fdVIN", fdVIN) :
                new ObjectParameter("fdVIN", typeof(string));
    
            var fdPreStageIDParameter = fdPreStageID.HasValue ?
                new ObjectParameter("fdPreStageID", fdPreStageID) :
                new ObjectParameter("fdPreStageID", typeof(int));
    
            return base.ExecuteFunction<Nullable<int>>("export_spVesselDepartureVINStageInsert", fdVesselDepartureHeaderStageIDParameter, fdVINParameter, fdPreStageIDParameter);
        }
    
        /// <summary>
        /// Uses the same MaxRetryCount parameter as the record-level selection above but returns
        /// nullable ints instead of complex rows. This fits a function that yields one id column
        /// per row.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spVesselDepartureSelectUnprocessedPreStageLoads(Nullable<int> maxRetryCount)
        {
            var maxRetryCountParameter = maxRetryCount.HasValue ?
                new ObjectParameter("MaxRetryCount", maxRetryCount) :
                new ObjectParameter("MaxRetryCount", typeof(int));
    
            // Each element of the result may be null, because the element type is Nullable<int>.
            return base.ExecuteFunction<Nullable<int>>("export_spVesselDepartureSelectUnprocessedPreStageLoads", maxRetryCountParameter);
        }
    
        /// <summary>
        /// A parameterless call, handled the same way as the unbatched record count above. The only
        /// difference is the function name.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spVesselDepartureSelectUnbatchedLoads()
        {
            return base.ExecuteFunction<Nullable<int>>("export_spVesselDepartureSelectUnbatchedLoads");
        }
    
        /// <summary>
        /// Passes a load id and a batch id, both named in lower case. Its nullable-int result is
        /// returned without being interpreted.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spVesselDepartureRecordsOnBatchCount(Nullable<int> loadID, Nullable<int> batchID)
        {
            var loadIDParameter = loadID.HasValue ?
                new ObjectParameter("loadID", loadID) :
                new ObjectParameter("loadID", typeof(int));
    
            var batchIDParameter = batchID.HasValue ?
                new ObjectParameter("batchID", batchID) :
                new ObjectParameter("batchID", typeof(int));
    
            // The parameter order matches the method signature, load first and batch second.
            return base.ExecuteFunction<Nullable<int>>("export_spVesselDepartureRecordsOnBatchCount", loadIDParameter, batchIDParameter);
        }
    
        /// <summary>
        /// The only method here whose result type is string. Each row yields one string value, and
        /// the caller enumerates them.
        /// </summary>
        public ObjectResult<string> export_spVesselDepartureSelectVinsByHeaderID(Nullable<int> headerID)
        {
            // A null header id is sent as a typed int null rather than being rejected.
            var headerIDParameter = headerID.HasValue ?
                new ObjectParameter("headerID", headerID) :
                new ObjectParameter("headerID", typeof(int));
    
            return base.ExecuteFunction<string>("export_spVesselDepartureSelectVinsByHeaderID", headerIDParameter);
        }
    
        /// <summary>
        /// Fetches rows for one EDI batch and materialises them as the generated result type for
        /// this function import.
        /// </summary>
        public ObjectResult<export_spR30WorkOrderCompletionStageFetchByEDIBatchID_Result> export_spR30WorkOrderCompletionStageFetchByEDIBatchID(Nullable<int> eDIBatchID)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new ObjectParameter("EDIBatchID", eDIBatchID) :
                new ObjectParameter("EDIBatchID", typeof(int));
    
            // As with the other complex results, the returned ObjectResult reads its rows as it is
            // enumerated and can be read only once.
            return base.ExecuteFunction<export_spR30WorkOrderCompletionStageFetchByEDIBatchID_Result>("export_spR30WorkOrderCompletionStageFetchByEDIBatchID", eDIBatchIDParameter);
        }
    
        /// <summary>
        /// Returns nullable decimals rather than ints, so callers must read the result as decimals.
        /// The completion date and time are passed as strings, so their format is set by the caller
        /// and is not checked here.
        /// </summary>
        public ObjectResult<Nullable<decimal>> export_spR30WorkOrderCompletionStageInsert(string workOrderNumber, string pIOCode, string vIN, string dealerCode, string completionDate, string completionTime, Nullable<int> locationID, Nullable<int> manufacturerID, Nullable<int> vehicleEventID)
        {
            var workOrderNumberParameter = workOrderNumber != null ?
                new ObjectParameter("WorkOrderNumber", workOrderNumber) :
                new ObjectParameter("WorkOrderNumber", typeof(string));
    
            var pIOCodeParameter = pIOCode != null ?
                new ObjectParameter("PIOCode", pIOCode) :
                new ObjectParameter("PIOCode", typeof(string));
    
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
    
            var dealerCodeParameter = dealerCode != null ?
                new ObjectParameter("DealerCode", dealerCode) :
                new ObjectParameter("DealerCode", typeof(string));
    
            // Date and time travel as plain string parameters, so no DateTime conversion happens
            // in this method.
            var completionDateParameter = completionDate != null ?
                new ObjectParameter("CompletionDate", completionDate) :
                new ObjectParameter("CompletionDate", typeof(string));
    
            var completionTimeParameter = completionTime != null ?
                new ObjectParameter("CompletionTime", completionTime) :
                new ObjectParameter("CompletionTime", typeof(string));
    
            // The three trailing ids are nullable ints, each sent as a typed null when it is
            // missing.
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            var manufacturerIDParameter = manufacturerID.HasValue ?
                new ObjectParameter("ManufacturerID", manufacturerID) :
                new ObjectParameter("ManufacturerID", typeof(int));
    
            var vehicleEventIDParameter = vehicleEventID.HasValue ?
                new ObjectParameter("VehicleEventID", vehicleEventID) :
                new ObjectParameter("VehicleEventID", typeof(int));
    
            // Nine parameters are passed in signature order, and the decimal result type comes
            // from the function import.
            return base.ExecuteFunction<Nullable<decimal>>("export_spR30WorkOrderCompletionStageInsert", workOrderNumberParameter, pIOCodeParameter, vINParameter, dealerCodeParameter, completionDateParameter, completionTimeParameter, locationIDParameter, manufacturerIDParameter, vehicleEventIDParameter);
        }
    
        /// <summary>
        /// Stages one record from a VIN, an arrival date and time given as strings, a location id
        /// and a vehicle event id. It returns the function's nullable-int result.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spICLR01StageInsert(string vIN, string actualPortArrivalDate, string actualPortArrivalTime, Nullable<int> locationID, Nullable<int> vehicleEventID)
        {
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
    
            // The arrival date is a string like the completion date above, so its format is up to
            // the caller.
            var actualPortArrivalDateParameter = actualPortArrivalDate != null ?
                new ObjectParameter("ActualPortArrivalDate", actualPortArrivalDate) :
                new ObjectParameter("ActualPortArrivalDate", typeof(string));
    
            var actualPortArrivalTimeParameter = actualPortArrivalTime != null ?
                new ObjectParameter("ActualPortArrivalTime", actualPortArrivalTime) :
                new ObjectParameter("ActualPortArrivalTime", typeof(string));
    
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            var vehicleEventIDParameter = vehicleEventID.HasValue ?
                new ObjectParameter("VehicleEventID", vehicleEventID) :
                new ObjectParameter("VehicleEventID", typeof(int));
    
            // All five parameters are forwarded as they are, and a null argument becomes a typed
            // null.
            return base.ExecuteFunction<Nullable<int>>("export_spICLR01StageInsert", vINParameter, actualPortArrivalDateParameter, actualPortArrivalTimeParameter, locationIDParameter, vehicleEventIDParameter);
        }
    
        /// <summary>
        /// Sends a location id and a partner id to the function that creates the batch, and returns
        /// its nullable-int result.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spICLR01ArrivalCreateBatch(Nullable<int> locationID, Nullable<int> eDIPartnerID)
        {
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new ObjectParameter("EDIPartnerID", typeof(int));
    
            // The wrapper does not check whether either id is present. A call with both null still
            // reaches the database.
            return base.ExecuteFunction<Nullable<int>>("export_spICLR01ArrivalCreateBatch", locationIDParameter, eDIPartnerIDParameter);
        }
    
        /// <summary>
        /// Takes a single location id and returns a list of nullable ints from the named function.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spICLR01ArrivalLocationIDsToBeSent(Nullable<int> locationID)
        {
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            return base.ExecuteFunction<Nullable<int>>("export_spICLR01ArrivalLocationIDsToBeSent", locationIDParameter);
        }
    
        /// <summary>
        /// Fetches staged rows for one EDI batch as the generated result type. It mirrors the other
        /// fetch-by-batch methods.
        /// </summary>
        public ObjectResult<export_spICLR01StageFetchByEDIBatchID_Result> export_spICLR01StageFetchByEDIBatchID(Nullable<int> eDIBatchID)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new ObjectParameter("EDIBatchID", eDIBatchID) :
                new ObjectParameter("EDIBatchID", typeof(int));
    
            return base.ExecuteFunction<export_spICLR01StageFetchByEDIBatchID_Result>("export_spICLR01StageFetchByEDIBatchID", eDIBatchIDParameter);
        }
    
        /// <summary>
        /// The widest insert in this class, with fourteen arguments. Twelve of them are strings,
        /// including the event date and time, and two are nullable ints.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spICLR24StageInsert(string vIN, string railcarCode, string aARRampOrigin, string aARRampDestination, string destinationCity, string destinationState, string r24StatusCode, string eventDate, string eventTime, string eventCity, string eventState, string bayLocation, Nullable<int> locationID, Nullable<int> customerID)
        {
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
    
            var railcarCodeParameter = railcarCode != null ?
                new ObjectParameter("RailcarCode", railcarCode) :
                new ObjectParameter("RailcarCode", typeof(string));
    
            var aARRampOriginParameter = aARRampOrigin != null ?
                new ObjectParameter("AARRampOrigin", aARRampOrigin) :
                new ObjectParameter("AARRampOrigin", typeof(string));
    
            var aARRampDestinationParameter = aARRampDestination != null ?
                new ObjectParameter("AARRampDestination", aARRampDestination) :
                new ObjectParameter("AARRampDestination", typeof(string));
    
            var destinationCityParameter = destinationCity != null ?
                new ObjectParameter("DestinationCity", destinationCity) :
                new ObjectParameter("DestinationCity", typeof(string));
    
            var destinationStateParameter = destinationState != null ?
                new ObjectParameter("DestinationState", destinationState) :
                new ObjectParameter("DestinationState", typeof(string));
    
            // The status code is forwarded as an opaque string, and its values are not checked
            // here.
            var r24StatusCodeParameter = r24StatusCode != null ?
                new ObjectParameter("R24StatusCode", r24StatusCode) :
                new ObjectParameter("R24StatusCode", typeof(string));
    
            var eventDateParameter = eventDate != null ?
                new ObjectParameter("EventDate", eventDate) :
                new ObjectParameter("EventDate", typeof(string));
    
            var eventTimeParameter = eventTime != null ?
                new ObjectParameter("EventTime", eventTime) :
                new ObjectParameter("EventTime", typeof(string));
    
            var eventCityParameter = eventCity != null ?
                new ObjectParameter("EventCity", eventCity) :
                new ObjectParameter("EventCity", typeof(string));
    
            var eventStateParameter = eventState != null ?
                new ObjectParameter("EventState", eventState) :
                new ObjectParameter("EventState", typeof(string));
    
            var bayLocationParameter = bayLocation != null ?
                new ObjectParameter("BayLocation", bayLocation) :
                new ObjectParameter("BayLocation", typeof(string));
    
            // The last two parameters are the location and customer ids, each sent as a typed null
            // when it is missing.
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            // All fourteen parameters must keep the names that the function import declares. Their
            // order in this list follows the method signature.
            return base.ExecuteFunction<Nullable<int>>("export_spICLR24StageInsert", vINParameter, railcarCodeParameter, aARRampOriginParameter, aARRampDestinationParameter, destinationCityParameter, destinationStateParameter, r24StatusCodeParameter, eventDateParameter, eventTimeParameter, eventCityParameter, eventStateParameter, bayLocationParameter, locationIDParameter, customerIDParameter);
        }
    
        /// <summary>
        /// Pairs a batch id with a customer id and returns the function's nullable-int result.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spICLR24StageBatch(Nullable<int> eDIBatchID, Nullable<int> customerID)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new ObjectParameter("EDIBatchID", eDIBatchID) :
                new ObjectParameter("EDIBatchID", typeof(int));
    
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            return base.ExecuteFunction<Nullable<int>>("export_spICLR24StageBatch", eDIBatchIDParameter, customerIDParameter);
        }
    
        /// <summary>
        /// Takes only a customer id, so any count it returns covers that one customer as the
        /// function defines it.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spICLR24StageUnbatchedCount(Nullable<int> customerID)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            return base.ExecuteFunction<Nullable<int>>("export_spICLR24StageUnbatchedCount", customerIDParameter);
        }
    
        /// <summary>
        /// Reads the staged rows for one batch and materialises them as the generated result type
        /// for this function.
        /// </summary>
        public ObjectResult<export_spICLR24StageSelectByBatchID_Result> export_spICLR24StageSelectByBatchID(Nullable<int> eDIBatchID)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new ObjectParameter("EDIBatchID", eDIBatchID) :
                new ObjectParameter("EDIBatchID", typeof(int));
    
            return base.ExecuteFunction<export_spICLR24StageSelectByBatchID_Result>("export_spICLR24StageSelectByBatchID", eDIBatchIDParameter);
        }
    
        /// <summary>
        /// The only selection here that is keyed by a string. A null record type becomes a
        /// string-typed parameter with no value.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spSelrozoDeMexicoExportDocumentHeaderStageIDSelectUnbatched(string recordType)
        {
            var recordTypeParameter = recordType != null ?
                new ObjectParameter("RecordType", recordType) :
                new ObjectParameter("RecordType", typeof(string));
    
            return base.ExecuteFunction<Nullable<int>>("export_spSelrozoDeMexicoExportDocumentHeaderStageIDSelectUnbatched", recordTypeParameter);
        }
    
        /// <summary>
        /// Sends a stage id together with the EDI batch id to apply to it. Either value may be
        /// null.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spSelrozoDeMexicoExportDocumentHeaderStageUpdateEDIBatchID(Nullable<int> stageID, Nullable<int> eDIBatchID)
        {
            var stageIDParameter = stageID.HasValue ?
                new ObjectParameter("StageID", stageID) :
                new ObjectParameter("StageID", typeof(int));
    
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new ObjectParameter("EDIBatchID", eDIBatchID) :
                new ObjectParameter("EDIBatchID", typeof(int));
    
            return base.ExecuteFunction<Nullable<int>>("export_spSelrozoDeMexicoExportDocumentHeaderStageUpdateEDIBatchID", stageIDParameter, eDIBatchIDParameter);
        }
    
        /// <summary>
        /// Fetches rows for one EDI batch into this function's own result type. It follows the same
        /// null handling and single-read rule as the other fetch methods.
        /// </summary>
        public ObjectResult<export_spR30YardDepartureManufacturerStageFetchByEDIBatchID_Result> export_spR30YardDepartureManufacturerStageFetchByEDIBatchID(Nullable<int> eDIBatchID)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new ObjectParameter("EDIBatchID", eDIBatchID) :
                new ObjectParameter("EDIBatchID", typeof(int));
    
            return base.ExecuteFunction<export_spR30YardDepartureManufacturerStageFetchByEDIBatchID_Result>("export_spR30YardDepartureManufacturerStageFetchByEDIBatchID", eDIBatchIDParameter);
        }
	}
	

    #endregion

}
