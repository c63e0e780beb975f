/*
 * Wraps database functions as typed methods on an Entity Framework ObjectContext, one method per
 * function name, so callers pass plain .NET values and get back an ObjectResult. Every method
 * follows the same path: each argument becomes a named ObjectParameter, and a null argument still
 * yields a parameter that carries only its CLR type. The parameters and the function name then go
 * to ObjectContext.ExecuteFunction on this same context, so all calls share its connection and
 * mapping. The methods hold no state of their own. The one order the code states is between the
 * two Garvatix batching calls.
 */
using System;
using Melsabex.RALDERIA.EltaVik.EDI.Entity;

namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    public partial class EDIFVSCMS_Export_Entities : BaseContext
    {
        /// <summary>
        /// Sends nine values to export_spCheckCallDataStageInsert: four strings and the VIN as
        /// reference arguments, three dates and the partner ID as nullable values. Any of them may
        /// be null, and each null becomes a typed empty parameter rather than being dropped. The
        /// result is a sequence of nullable ints, so a single returned number is its first element
        /// and may itself be null.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spCheckCallDataStageInsert(string vIN, Nullable<System.DateTime> trackingDate, string secondMileCarrier, Nullable<System.DateTime> loadingDate, string currentCity, string exactLocation, Nullable<System.DateTime> revisedETA, string remarks, Nullable<int> eDIPartnerID)
        {
            // A null string cannot carry a value, so the typed constructor is used instead and EF
            // sends a database NULL of string type. For example, vIN = null gives
            // ObjectParameter("VIN", typeof(string)) with no value, and vIN = "ABC" gives a
            // parameter whose value is "ABC".
            var vINParameter = vIN != null ?
                new System.Data.Objects.ObjectParameter("VIN", vIN) :
                new System.Data.Objects.ObjectParameter("VIN", typeof(string));

            // For nullable value types, HasValue picks the branch. trackingDate = null yields a
            // parameter typed DateTime with no value. A set date is passed through as the boxed
            // value.
            var trackingDateParameter = trackingDate.HasValue ?
                new System.Data.Objects.ObjectParameter("TrackingDate", trackingDate) :
                new System.Data.Objects.ObjectParameter("TrackingDate", typeof(System.DateTime));

            var secondMileCarrierParameter = secondMileCarrier != null ?
                new System.Data.Objects.ObjectParameter("SecondMileCarrier", secondMileCarrier) :
                new System.Data.Objects.ObjectParameter("SecondMileCarrier", typeof(string));

            var loadingDateParameter = loadingDate.HasValue ?
                new System.Data.Objects.ObjectParameter("LoadingDate", loadingDate) :
                new System.Data.Objects.ObjectParameter("LoadingDate", typeof(System.DateTime));

            var currentCityParameter = currentCity != null ?
                new System.Data.Objects.ObjectParameter("CurrentCity", currentCity) :
                new System.Data.Objects.ObjectParameter("CurrentCity", typeof(string));

            var exactLocationParameter = exactLocation != null ?
                new System.Data.Objects.ObjectParameter("ExactLocation", exactLocation) :
                new System.Data.Objects.ObjectParameter("ExactLocation", typeof(string));

            var revisedETAParameter = revisedETA.HasValue ?
                new System.Data.Objects.ObjectParameter("RevisedETA", revisedETA) :
                new System.Data.Objects.ObjectParameter("RevisedETA", typeof(System.DateTime));

            var remarksParameter = remarks != null ?
                new System.Data.Objects.ObjectParameter("Remarks", remarks) :
                new System.Data.Objects.ObjectParameter("Remarks", typeof(string));

            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new System.Data.Objects.ObjectParameter("EDIPartnerID", typeof(int));

            // The cast makes the call resolve to ObjectContext's own ExecuteFunction, which needs
            // this context's class to derive from ObjectContext. Parameters are matched by the
            // name strings above, so each string must stay identical to the function import's
            // parameter name. ObjectResult can be enumerated only once and implements IDisposable.
            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<Nullable<int>>("export_spCheckCallDataStageInsert", vINParameter, trackingDateParameter, secondMileCarrierParameter, loadingDateParameter, currentCityParameter, exactLocationParameter, revisedETAParameter, remarksParameter, eDIPartnerIDParameter);
        }
    
        /// <summary>
        /// Takes one nullable batch ID and returns rows typed as
        /// export_spCheckCallDataStageSelectByEDIBatchID_Result. A null ID still sends an int-typed
        /// EDIBatchID parameter, so the function runs with a NULL argument and nothing is rejected
        /// on the .NET side.
        /// </summary>
        public System.Data.Objects.ObjectResult<export_spCheckCallDataStageSelectByEDIBatchID_Result> export_spCheckCallDataStageSelectByEDIBatchID(Nullable<int> eDIBatchID)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIBatchID", eDIBatchID) :
                new System.Data.Objects.ObjectParameter("EDIBatchID", typeof(int));

            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<export_spCheckCallDataStageSelectByEDIBatchID_Result>("export_spCheckCallDataStageSelectByEDIBatchID", eDIBatchIDParameter);
        }
    
        /// <summary>
        /// Five nullable ints go to export_spIndiaAutoDumpLoadStageInsert in the order LoadID,
        /// ManufacturerID, CarrierID, VehicleEventID, VehicleID. Unlike the check call insert, this
        /// one is read as a sequence of nullable decimals, so callers needing an int must convert
        /// the value themselves.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<decimal>> export_spIndiaAutoDumpLoadStageInsert(Nullable<int> loadID, Nullable<int> manufacturerID, Nullable<int> carrierID, Nullable<int> vehicleEventID, Nullable<int> vehicleID)
        {
            var loadIDParameter = loadID.HasValue ?
                new System.Data.Objects.ObjectParameter("LoadID", loadID) :
                new System.Data.Objects.ObjectParameter("LoadID", typeof(int));

            var manufacturerIDParameter = manufacturerID.HasValue ?
                new System.Data.Objects.ObjectParameter("ManufacturerID", manufacturerID) :
                new System.Data.Objects.ObjectParameter("ManufacturerID", typeof(int));

            var carrierIDParameter = carrierID.HasValue ?
                new System.Data.Objects.ObjectParameter("CarrierID", carrierID) :
                new System.Data.Objects.ObjectParameter("CarrierID", typeof(int));

            var vehicleEventIDParameter = vehicleEventID.HasValue ?
                new System.Data.Objects.ObjectParameter("VehicleEventID", vehicleEventID) :
                new System.Data.Objects.ObjectParameter("VehicleEventID", typeof(int));

            var vehicleIDParameter = vehicleID.HasValue ?
                new System.Data.Objects.ObjectParameter("VehicleID", vehicleID) :
                new System.Data.Objects.ObjectParameter("VehicleID", typeof(int));

            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<Nullable<decimal>>("export_spIndiaAutoDumpLoadStageInsert", loadIDParameter, manufacturerIDParameter, carrierIDParameter, vehicleEventIDParameter, vehicleIDParameter);
        }
    
        /// <summary>
        /// Takes no arguments, so ExecuteFunction gets only the function name and an empty
        /// parameter list. The rows come back as
        /// export_spIndiaAutoDumpLoadStageSelectUnprocessed_Result.
        /// </summary>
        public System.Data.Objects.ObjectResult<export_spIndiaAutoDumpLoadStageSelectUnprocessed_Result> export_spIndiaAutoDumpLoadStageSelectUnprocessed()
        {
            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<export_spIndiaAutoDumpLoadStageSelectUnprocessed_Result>("export_spIndiaAutoDumpLoadStageSelectUnprocessed");
        }
    
        /// <summary>
        /// Two nullable keys, batch ID then partner ID, go to the select. Either one may be null
        /// independently, and each null becomes an int-typed NULL parameter.
        /// </summary>
        public System.Data.Objects.ObjectResult<export_spFCA127VehicleBayingOrderStageSelectByBatchID_Result> export_spFCA127VehicleBayingOrderStageSelectByBatchID(Nullable<int> eDIBatchID, Nullable<int> eDIPartnerID)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIBatchID", eDIBatchID) :
                new System.Data.Objects.ObjectParameter("EDIBatchID", typeof(int));

            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new System.Data.Objects.ObjectParameter("EDIPartnerID", typeof(int));

            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<export_spFCA127VehicleBayingOrderStageSelectByBatchID_Result>("export_spFCA127VehicleBayingOrderStageSelectByBatchID", eDIBatchIDParameter, eDIPartnerIDParameter);
        }
    
        /// <summary>
        /// Returns a sequence of nullable ints for one partner ID. A count produced by the function
        /// appears as the first element, and both an empty sequence and a null element are possible
        /// results, so a caller should handle both before treating it as zero.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spFCA127VehicleBayingOrderStageSelectUnbatchedCountByEDIPartnerID(Nullable<int> eDIPartnerID)
        {
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new System.Data.Objects.ObjectParameter("EDIPartnerID", typeof(int));

            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<Nullable<int>>("export_spFCA127VehicleBayingOrderStageSelectUnbatchedCountByEDIPartnerID", eDIPartnerIDParameter);
        }
    
        /// <summary>
        /// The parameters are built partner first, then batch. That is the reverse of the select at
        /// the method above, and both signatures keep the order in which their arguments are
        /// declared. Because binding is by name, the list order matters only for readability, while
        /// the argument order at the call site must follow this signature.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spFCA127VehicleBayingOrderStageUpdateUnbatched(Nullable<int> eDIPartnerID, Nullable<int> eDIBatchID)
        {
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new System.Data.Objects.ObjectParameter("EDIPartnerID", typeof(int));

            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIBatchID", eDIBatchID) :
                new System.Data.Objects.ObjectParameter("EDIBatchID", typeof(int));

            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<Nullable<int>>("export_spFCA127VehicleBayingOrderStageUpdateUnbatched", eDIPartnerIDParameter, eDIBatchIDParameter);
        }
    
        /// <summary>
        /// Returns nullable ints for a batch ID. Although the name reads as a single location ID,
        /// the result type is still a sequence, and callers take what they need from it.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spR30EDIBatchLocationIDXRefFetchLocationIDbyEDIBatchID(Nullable<int> eDIBatchID)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIBatchID", eDIBatchID) :
                new System.Data.Objects.ObjectParameter("EDIBatchID", typeof(int));

            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<Nullable<int>>("export_spR30EDIBatchLocationIDXRefFetchLocationIDbyEDIBatchID", eDIBatchIDParameter);
        }

        /// <summary>
        /// Takes no parameters and yields a sequence of nullable ints. Any number of rows,
        /// including none, can be returned.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spTalvedex520StageSelectDistinctUnbatchedLoadID()
        {
            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<Nullable<int>>("export_spTalvedex520StageSelectDistinctUnbatchedLoadID");
        }
    
        /// <summary>
        /// Takes one load ID, which would typically come from the distinct unbatched list above,
        /// and returns nullable ints. A null loadID sends an int-typed NULL.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spTalvedex520StageSelectLoadCountByLoadID(Nullable<int> loadID)
        {
            var loadIDParameter = loadID.HasValue ?
                new System.Data.Objects.ObjectParameter("LoadID", loadID) :
                new System.Data.Objects.ObjectParameter("LoadID", typeof(int));

            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<Nullable<int>>("export_spTalvedex520StageSelectLoadCountByLoadID", loadIDParameter);
        }

        /// <summary>
        /// Seven values go in, with the strings checked against null and the two dates and
        /// CurrentLocationID checked with HasValue. CurrentLocationID and CurrentLocation are
        /// separate parameters, so both an ID and a text location can be sent, either of them, or
        /// neither.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spFCABackProductionStatusNotificationStageInsert(string vIN, string originalProductionStatus, Nullable<System.DateTime> originalProductionStatusDate, string newProductionStatus, Nullable<System.DateTime> newProductionStatusDate, Nullable<int> currentLocationID, string currentLocation)
        {
            var vINParameter = vIN != null ?
                new System.Data.Objects.ObjectParameter("VIN", vIN) :
                new System.Data.Objects.ObjectParameter("VIN", typeof(string));

            var originalProductionStatusParameter = originalProductionStatus != null ?
                new System.Data.Objects.ObjectParameter("OriginalProductionStatus", originalProductionStatus) :
                new System.Data.Objects.ObjectParameter("OriginalProductionStatus", typeof(string));

            var originalProductionStatusDateParameter = originalProductionStatusDate.HasValue ?
                new System.Data.Objects.ObjectParameter("OriginalProductionStatusDate", originalProductionStatusDate) :
                new System.Data.Objects.ObjectParameter("OriginalProductionStatusDate", typeof(System.DateTime));

            var newProductionStatusParameter = newProductionStatus != null ?
                new System.Data.Objects.ObjectParameter("NewProductionStatus", newProductionStatus) :
                new System.Data.Objects.ObjectParameter("NewProductionStatus", typeof(string));

            var newProductionStatusDateParameter = newProductionStatusDate.HasValue ?
                new System.Data.Objects.ObjectParameter("NewProductionStatusDate", newProductionStatusDate) :
                new System.Data.Objects.ObjectParameter("NewProductionStatusDate", typeof(System.DateTime));

            var currentLocationIDParameter = currentLocationID.HasValue ?
                new System.Data.Objects.ObjectParameter("CurrentLocationID", currentLocationID) :
                new System.Data.Objects.ObjectParameter("CurrentLocationID", typeof(int));

            var currentLocationParameter = currentLocation != null ?
                new System.Data.Objects.ObjectParameter("CurrentLocation", currentLocation) :
                new System.Data.Objects.ObjectParameter("CurrentLocation", typeof(string));

            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<Nullable<int>>("export_spFCABackProductionStatusNotificationStageInsert", vINParameter, originalProductionStatusParameter, originalProductionStatusDateParameter, newProductionStatusParameter, newProductionStatusDateParameter, currentLocationIDParameter, currentLocationParameter);
        }

        /// <summary>
        /// Passes the origin and destination SPLC strings, the VIN and the vehicle ID, and reads
        /// back nullable ints. An empty string is not null, so "" is sent as a value, while only
        /// null becomes a database NULL.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spFCA127VehicleBayingOrderStageInsertFrom680(string originSPLC, string destinationSPLC, string vIN, Nullable<int> vehicleID)
        {
            var originSPLCParameter = originSPLC != null ?
                new System.Data.Objects.ObjectParameter("OriginSPLC", originSPLC) :
                new System.Data.Objects.ObjectParameter("OriginSPLC", typeof(string));

            var destinationSPLCParameter = destinationSPLC != null ?
                new System.Data.Objects.ObjectParameter("DestinationSPLC", destinationSPLC) :
                new System.Data.Objects.ObjectParameter("DestinationSPLC", typeof(string));

            var vINParameter = vIN != null ?
                new System.Data.Objects.ObjectParameter("VIN", vIN) :
                new System.Data.Objects.ObjectParameter("VIN", typeof(string));

            var vehicleIDParameter = vehicleID.HasValue ?
                new System.Data.Objects.ObjectParameter("VehicleID", vehicleID) :
                new System.Data.Objects.ObjectParameter("VehicleID", typeof(int));

            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<Nullable<int>>("export_spFCA127VehicleBayingOrderStageInsertFrom680", originSPLCParameter, destinationSPLCParameter, vINParameter, vehicleIDParameter);
        }

        /// <summary>
        /// Fetches rows of export_sp926HeaderFetchByBatchID_Result for one batch ID. Its results
        /// would supply the header ID that the detail fetch below takes, though the link between
        /// the two is made by callers, not here.
        /// </summary>
        public System.Data.Objects.ObjectResult<export_sp926HeaderFetchByBatchID_Result> export_sp926HeaderFetchByBatchID(Nullable<int> eDIBatchID)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIBatchID", eDIBatchID) :
                new System.Data.Objects.ObjectParameter("EDIBatchID", typeof(int));

            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<export_sp926HeaderFetchByBatchID_Result>("export_sp926HeaderFetchByBatchID", eDIBatchIDParameter);
        }
    
        /// <summary>
        /// Takes a nullable header ID and returns rows typed as
        /// export_sp926DetailFetchByHeaderID_Result. With a null headerID, the function still runs
        /// with an int-typed NULL argument.
        /// </summary>
        public System.Data.Objects.ObjectResult<export_sp926DetailFetchByHeaderID_Result> export_sp926DetailFetchByHeaderID(Nullable<int> headerID)
        {
            var headerIDParameter = headerID.HasValue ?
                new System.Data.Objects.ObjectParameter("HeaderID", headerID) :
                new System.Data.Objects.ObjectParameter("HeaderID", typeof(int));

            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<export_sp926DetailFetchByHeaderID_Result>("export_sp926DetailFetchByHeaderID", headerIDParameter);
        }
    
        /// <summary>
        /// Takes a header stage ID plus two strings. The nullable int that
        /// export_sp926HeaderStageInsert returns has the same type as headerStageID here, so a
        /// value read from that result can be passed straight in.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_sp926DetailStageInsert(Nullable<int> headerStageID, string lineItemNumber, string reasonCode)
        {
            var headerStageIDParameter = headerStageID.HasValue ?
                new System.Data.Objects.ObjectParameter("HeaderStageID", headerStageID) :
                new System.Data.Objects.ObjectParameter("HeaderStageID", typeof(int));

            var lineItemNumberParameter = lineItemNumber != null ?
                new System.Data.Objects.ObjectParameter("LineItemNumber", lineItemNumber) :
                new System.Data.Objects.ObjectParameter("LineItemNumber", typeof(string));

            var reasonCodeParameter = reasonCode != null ?
                new System.Data.Objects.ObjectParameter("ReasonCode", reasonCode) :
                new System.Data.Objects.ObjectParameter("ReasonCode", typeof(string));

            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<Nullable<int>>("export_sp926DetailStageInsert", headerStageIDParameter, lineItemNumberParameter, reasonCodeParameter);
        }
    
        /// <summary>
        /// Looks up check-number rows for one customer ID. A null customerID is sent as an
        /// int-typed NULL and is not rejected before the call.
        /// </summary>
        public System.Data.Objects.ObjectResult<export_sp926FetchCheckNumber_Result> export_sp926FetchCheckNumber(Nullable<int> customerID)
        {
            var customerIDParameter = customerID.HasValue ?
                new System.Data.Objects.ObjectParameter("CustomerID", customerID) :
                new System.Data.Objects.ObjectParameter("CustomerID", typeof(int));

            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<export_sp926FetchCheckNumber_Result>("export_sp926FetchCheckNumber", customerIDParameter);
        }
    
        /// <summary>
        /// Builds thirteen parameters, the most in this class. Amounts go as nullable decimals,
        /// dates as nullable DateTimes, and AckOnly as a nullable int. Each one is null-checked on
        /// its own, so for example claimAmount = null with paidAmount = 0 sends NULL and 0.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_sp926HeaderStageInsert(Nullable<int> customerID, Nullable<System.DateTime> claimDate, string claimNumber, string carrierClaimNumber, Nullable<decimal> claimAmount, Nullable<decimal> paidAmount, string statusCode, Nullable<System.DateTime> statusReportDate, string reasonCode, string currencyCode, string checkNumber, Nullable<decimal> checkAmount, Nullable<int> ackOnly)
        {
            var customerIDParameter = customerID.HasValue ?
                new System.Data.Objects.ObjectParameter("CustomerID", customerID) :
                new System.Data.Objects.ObjectParameter("CustomerID", typeof(int));

            var claimDateParameter = claimDate.HasValue ?
                new System.Data.Objects.ObjectParameter("ClaimDate", claimDate) :
                new System.Data.Objects.ObjectParameter("ClaimDate", typeof(System.DateTime));

            var claimNumberParameter = claimNumber != null ?
                new System.Data.Objects.ObjectParameter("ClaimNumber", claimNumber) :
                new System.Data.Objects.ObjectParameter("ClaimNumber", typeof(string));

            var carrierClaimNumberParameter = carrierClaimNumber != null ?
                new System.Data.Objects.ObjectParameter("CarrierClaimNumber", carrierClaimNumber) :
                new System.Data.Objects.ObjectParameter("CarrierClaimNumber", typeof(string));

            var claimAmountParameter = claimAmount.HasValue ?
                new System.Data.Objects.ObjectParameter("ClaimAmount", claimAmount) :
                new System.Data.Objects.ObjectParameter("ClaimAmount", typeof(decimal));

            var paidAmountParameter = paidAmount.HasValue ?
                new System.Data.Objects.ObjectParameter("PaidAmount", paidAmount) :
                new System.Data.Objects.ObjectParameter("PaidAmount", typeof(decimal));

            var statusCodeParameter = statusCode != null ?
                new System.Data.Objects.ObjectParameter("StatusCode", statusCode) :
                new System.Data.Objects.ObjectParameter("StatusCode", typeof(string));

            var statusReportDateParameter = statusReportDate.HasValue ?
                new System.Data.Objects.ObjectParameter("StatusReportDate", statusReportDate) :
                new System.Data.Objects.ObjectParameter("StatusReportDate", typeof(System.DateTime));

            var reasonCodeParameter = reasonCode != null ?
                new System.Data.Objects.ObjectParameter("ReasonCode", reasonCode) :
                new System.Data.Objects.ObjectParameter("ReasonCode", typeof(string));

            var currencyCodeParameter = currencyCode != null ?
                new System.Data.Objects.ObjectParameter("CurrencyCode", currencyCode) :
                new System.Data.Objects.ObjectParameter("CurrencyCode", typeof(string));

            var checkNumberParameter = checkNumber != null ?
                new System.Data.Objects.ObjectParameter("CheckNumber", checkNumber) :
                new System.Data.Objects.ObjectParameter("CheckNumber", typeof(string));

            var checkAmountParameter = checkAmount.HasValue ?
                new System.Data.Objects.ObjectParameter("CheckAmount", checkAmount) :
                new System.Data.Objects.ObjectParameter("CheckAmount", typeof(decimal));

            // AckOnly is typed int here. The batch-update method below declares its AckOnly as
            // bool, so a caller holding one form must convert it before calling the other method.
            var ackOnlyParameter = ackOnly.HasValue ?
                new System.Data.Objects.ObjectParameter("AckOnly", ackOnly) :
                new System.Data.Objects.ObjectParameter("AckOnly", typeof(int));

            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<Nullable<int>>("export_sp926HeaderStageInsert", customerIDParameter, claimDateParameter, claimNumberParameter, carrierClaimNumberParameter, claimAmountParameter, paidAmountParameter, statusCodeParameter, statusReportDateParameter, reasonCodeParameter, currencyCodeParameter, checkNumberParameter, checkAmountParameter, ackOnlyParameter);
        }
    
        /// <summary>
        /// Sends CheckString as a single string, AckOnly as a nullable bool, and the batch and
        /// customer IDs as nullable ints. A null ackOnly yields a bool-typed parameter with no
        /// value, not false.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_sp926UpdateBatchIDAndBeginProcessForChecks(string checkString, Nullable<bool> ackOnly, Nullable<int> eDIBatchID, Nullable<int> customerID)
        {
            var checkStringParameter = checkString != null ?
                new System.Data.Objects.ObjectParameter("CheckString", checkString) :
                new System.Data.Objects.ObjectParameter("CheckString", typeof(string));

            var ackOnlyParameter = ackOnly.HasValue ?
                new System.Data.Objects.ObjectParameter("AckOnly", ackOnly) :
                new System.Data.Objects.ObjectParameter("AckOnly", typeof(bool));

            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIBatchID", eDIBatchID) :
                new System.Data.Objects.ObjectParameter("EDIBatchID", typeof(int));

            var customerIDParameter = customerID.HasValue ?
                new System.Data.Objects.ObjectParameter("CustomerID", customerID) :
                new System.Data.Objects.ObjectParameter("CustomerID", typeof(int));

            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<Nullable<int>>("export_sp926UpdateBatchIDAndBeginProcessForChecks", checkStringParameter, ackOnlyParameter, eDIBatchIDParameter, customerIDParameter);
        }
    
        /// <summary>
        /// Takes only the batch ID and returns nullable ints. Like every other method here, it runs
        /// through the same context and its open connection handling.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_sp926UpdateProcessEnd(Nullable<int> eDIBatchID)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIBatchID", eDIBatchID) :
                new System.Data.Objects.ObjectParameter("EDIBatchID", typeof(int));

            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<Nullable<int>>("export_sp926UpdateProcessEnd", eDIBatchIDParameter);
        }
    
        /// <summary>
        /// This assigns all currently unbatched staged rows to the given batch. Use
        /// export_spGarvatixVFOStageCountUnbatched first so that an empty batch is not created when
        /// the count is zero.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spGarvatixVFOStageBatchUnbatched(Nullable<int> eDIBatchID)
        {
            // Builds the single batch ID parameter. A null eDIBatchID still executes the function,
            // with an int-typed NULL as the batch.
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIBatchID", eDIBatchID) :
                new System.Data.Objects.ObjectParameter("EDIBatchID", typeof(int));

            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<Nullable<int>>("export_spGarvatixVFOStageBatchUnbatched", eDIBatchIDParameter);
        }
    
        /// <summary>
        /// Takes no parameters. The count arrives as the first nullable int of the sequence, and
        /// that value is what decides whether the batching call above is made.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spGarvatixVFOStageCountUnbatched()
        {
            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<Nullable<int>>("export_spGarvatixVFOStageCountUnbatched");
        }
    
        /// <summary>
        /// Sends four strings: yard code, VIN, order number and option code. Each null becomes a
        /// string-typed NULL, and the result is read as nullable ints.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> export_spGarvatixVFOStageInsert(string yardCode, string vIN, string orderNumber, string optionCode)
        {
            var yardCodeParameter = yardCode != null ?
                new System.Data.Objects.ObjectParameter("YardCode", yardCode) :
                new System.Data.Objects.ObjectParameter("YardCode", typeof(string));

            var vINParameter = vIN != null ?
                new System.Data.Objects.ObjectParameter("VIN", vIN) :
                new System.Data.Objects.ObjectParameter("VIN", typeof(string));

            var orderNumberParameter = orderNumber != null ?
                new System.Data.Objects.ObjectParameter("OrderNumber", orderNumber) :
                new System.Data.Objects.ObjectParameter("OrderNumber", typeof(string));

            var optionCodeParameter = optionCode != null ?
                new System.Data.Objects.ObjectParameter("OptionCode", optionCode) :
                new System.Data.Objects.ObjectParameter("OptionCode", typeof(string));

            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<Nullable<int>>("export_spGarvatixVFOStageInsert", yardCodeParameter, vINParameter, orderNumberParameter, optionCodeParameter);
        }
    
        /// <summary>
        /// The argument and its parameter string use the casing "EDIBatchid", and this string must
        /// keep matching the function import's declared name for the value to bind. Rows come back
        /// typed as export_spGarvatixVFOStageSelectByEDIBatchID_Result.
        /// </summary>
        public System.Data.Objects.ObjectResult<export_spGarvatixVFOStageSelectByEDIBatchID_Result> export_spGarvatixVFOStageSelectByEDIBatchID(Nullable<int> eDIBatchid)
        {
            var eDIBatchidParameter = eDIBatchid.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIBatchid", eDIBatchid) :
                new System.Data.Objects.ObjectParameter("EDIBatchid", typeof(int));

            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<export_spGarvatixVFOStageSelectByEDIBatchID_Result>("export_spGarvatixVFOStageSelectByEDIBatchID", eDIBatchidParameter);
        }

        /// <summary>
        /// Takes a nullable partner ID and returns rows of
        /// export_spGlovisStorageBillingLocationIDFetchUnbatched_Result. This and the
        /// SelrozoDeMexico insert below are wrapped in the same way as every other method in the
        /// class.
        /// </summary>
        public System.Data.Objects.ObjectResult<export_spGlovisStorageBillingLocationIDFetchUnbatched_Result> export_spGlovisStorageBillingLocationIDFetchUnbatched(Nullable<int> eDIPartnerID)
        {
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new System.Data.Objects.ObjectParameter("EDIPartnerID", typeof(int));

            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<export_spGlovisStorageBillingLocationIDFetchUnbatched_Result>("export_spGlovisStorageBillingLocationIDFetchUnbatched", eDIPartnerIDParameter);
        }

        /// <summary>
        /// The FileType string comes first, then the VIN and three nullable IDs. The result is read
        /// as nullable decimals, the same as the India insert, so an identity-like number has to be
        /// converted before use as an int.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<decimal>> export_spSelrozoDeMexicoPreStageTableInsert(string fileType, string vIN, Nullable<int> vehicleID, Nullable<int> vehicleEventID, Nullable<int> loadID)
        {
            var fileTypeParameter = fileType != null ?
                new System.Data.Objects.ObjectParameter("FileType", fileType) :
                new System.Data.Objects.ObjectParameter("FileType", typeof(string));

            var vINParameter = vIN != null ?
                new System.Data.Objects.ObjectParameter("VIN", vIN) :
                new System.Data.Objects.ObjectParameter("VIN", typeof(string));

            var vehicleIDParameter = vehicleID.HasValue ?
                new System.Data.Objects.ObjectParameter("VehicleID", vehicleID) :
                new System.Data.Objects.ObjectParameter("VehicleID", typeof(int));

            var vehicleEventIDParameter = vehicleEventID.HasValue ?
                new System.Data.Objects.ObjectParameter("VehicleEventID", vehicleEventID) :
                new System.Data.Objects.ObjectParameter("VehicleEventID", typeof(int));

            var loadIDParameter = loadID.HasValue ?
                new System.Data.Objects.ObjectParameter("LoadID", loadID) :
                new System.Data.Objects.ObjectParameter("LoadID", typeof(int));

            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<Nullable<decimal>>("export_spSelrozoDeMexicoPreStageTableInsert", fileTypeParameter, vINParameter, vehicleIDParameter, vehicleEventIDParameter, loadIDParameter);
        }
    }
}
