/*
 * Turns C# calls into stored procedure calls through the base context's ExecuteFunction. The
 * procedures cover van cycle headers and details, a dashboard log, a search for arrivals with no
 * inspection, claims, a bulk vehicle flag update, a location lookup, and pre-bay rules and rule
 * groups. Every method that takes arguments builds one named ObjectParameter per argument, then
 * passes them with the function import name. ExecuteFunction returns an ObjectResult: a single
 * scalar for inserts, updates and the delete, and rows of a generated result class for fetches and
 * searches. The methods keep no fields, share only the context they run on, and never call one
 * another.
 */
using System;
using System.Data.Entity;
using System.Data.Objects;
using System.Data.Objects.DataClasses;
using Melsabex.RALDERIA.EltaVik.Entity;

namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    public partial class RALDERIA_dbo_Entities : BaseContext
    {
        /// <summary>
        /// Records one driver scan within a van cycle and yields a single nullable decimal. Callers
        /// that need an int key must convert it and handle a null row value. The result can be
        /// enumerated only once, so read it straight away, for example with FirstOrDefault.
        /// </summary>
        public ObjectResult<Nullable<decimal>> spPrebayVanCycleDetailInsert(Nullable<int> prebayVanCycleHeaderID, string driver, Nullable<System.DateTime> driverScanDateTime, string latitude, string longitude, Nullable<int> prebayCycleDriverExceptionID, string vIN)
        {
            // Each parameter follows one rule. When the argument has a value, the parameter
            // carries it. When it is null, the parameter is built from the CLR type alone, so it
            // is still declared and the procedure receives NULL. A null value gives no type to
            // infer from, which is why typeof is needed.
            ObjectParameter prebayVanCycleHeaderIDParameter;
            // HasValue is tested rather than comparing to zero. A header id of 0 is therefore sent
            // as 0, and only a missing id becomes NULL.
            if (prebayVanCycleHeaderID.HasValue)
            {
                // The nullable argument is boxed here. A Nullable<int> that holds a value boxes to
                // a plain int, so the parameter's type is inferred as Int32. This is the same type
                // the typeof(int) branch declares.
                prebayVanCycleHeaderIDParameter = new ObjectParameter("PrebayVanCycleHeaderID", prebayVanCycleHeaderID);
            }
            else
            {
                // The name passed here must match the function import's parameter name exactly. If
                // it is renamed or misspelled, ExecuteFunction fails at run time instead of
                // sending NULL.
                prebayVanCycleHeaderIDParameter = new ObjectParameter("PrebayVanCycleHeaderID", typeof(int));
            }
    
            ObjectParameter driverParameter;
            // Strings are tested only against null. An empty or all-space driver string goes to
            // the procedure as that string, not as NULL.
            if (driver != null)
            {
                driverParameter = new ObjectParameter("Driver", driver);
            }
            else
            {
                driverParameter = new ObjectParameter("Driver", typeof(string));
            }
    
            ObjectParameter driverScanDateTimeParameter;
            // The scan time is passed as given, time of day included. No time zone conversion
            // happens here, so a scan at 14:05 reaches the procedure as 14:05.
            if (driverScanDateTime.HasValue)
            {
                driverScanDateTimeParameter = new ObjectParameter("DriverScanDateTime", driverScanDateTime);
            }
            else
            {
                // typeof names DateTime, the same type the value branch infers from a boxed
                // DateTime. Both branches therefore declare the parameter with one type.
                driverScanDateTimeParameter = new ObjectParameter("DriverScanDateTime", typeof(System.DateTime));
            }
    
            ObjectParameter latitudeParameter;
            // Latitude and longitude travel as strings, so nothing here parses them or checks
            // their range. A text such as "45.5" is passed exactly as written.
            if (latitude != null)
            {
                latitudeParameter = new ObjectParameter("Latitude", latitude);
            }
            else
            {
                latitudeParameter = new ObjectParameter("Latitude", typeof(string));
            }
    
            ObjectParameter longitudeParameter;
            if (longitude != null)
            {
                longitudeParameter = new ObjectParameter("Longitude", longitude);
            }
            else
            {
                longitudeParameter = new ObjectParameter("Longitude", typeof(string));
            }
    
            ObjectParameter prebayCycleDriverExceptionIDParameter;
            // The exception id is optional on this side. Passing null sends NULL, while passing 0
            // sends the number 0, so the two reach the procedure as different inputs.
            if (prebayCycleDriverExceptionID.HasValue)
            {
                prebayCycleDriverExceptionIDParameter = new ObjectParameter("PrebayCycleDriverExceptionID", prebayCycleDriverExceptionID);
            }
            else
            {
                prebayCycleDriverExceptionIDParameter = new ObjectParameter("PrebayCycleDriverExceptionID", typeof(int));
            }
    
            ObjectParameter vINParameter;
            // The VIN is not checked for length or characters here, so any format rule has to live
            // in the procedure or the database.
            if (vIN != null)
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
    
            // The function name is resolved against the model's function imports in this context's
            // container. If the import is renamed or removed, the call fails at run time, not at
            // compile time.
            return base.ExecuteFunction<Nullable<decimal>>("spPrebayVanCycleDetailInsert", prebayVanCycleHeaderIDParameter, driverParameter, driverScanDateTimeParameter, latitudeParameter, longitudeParameter, prebayCycleDriverExceptionIDParameter, vINParameter);
        }
    
        /// <summary>
        /// Creates a van cycle header and yields a single nullable decimal. The result is what a
        /// caller would hand to spPrebayVanCycleDetailInsert as prebayVanCycleHeaderID, after
        /// converting it to int.
        /// </summary>
        public ObjectResult<Nullable<decimal>> spPrebayVanCycleHeaderInsert(string vanID, Nullable<System.DateTime> tripSubmissionTime, string latitude, string longitude, string vanDriver, Nullable<int> locationID, string deviceID, Nullable<System.DateTime> workDate, Nullable<int> weatherOptionID, Nullable<int> exceptionCommentID)
        {
            ObjectParameter vanIDParameter;
            // Each argument is checked on its own, so any mix of supplied and missing values is
            // accepted. Nothing in this method requires vanID, vanDriver or deviceID to be present
            // before the procedure runs.
            if (vanID != null)
            {
                vanIDParameter = new ObjectParameter("VanID", vanID);
            }
            else
            {
                vanIDParameter = new ObjectParameter("VanID", typeof(string));
            }
    
            ObjectParameter tripSubmissionTimeParameter;
            if (tripSubmissionTime.HasValue)
            {
                tripSubmissionTimeParameter = new ObjectParameter("TripSubmissionTime", tripSubmissionTime);
            }
            else
            {
                // A missing trip time is sent as NULL, not as DateTime.MinValue. The parameter is
                // declared with a type only, so whatever the procedure does with NULL is what
                // happens.
                tripSubmissionTimeParameter = new ObjectParameter("TripSubmissionTime", typeof(System.DateTime));
            }
    
            ObjectParameter latitudeParameter;
            if (latitude != null)
            {
                latitudeParameter = new ObjectParameter("Latitude", latitude);
            }
            else
            {
                latitudeParameter = new ObjectParameter("Latitude", typeof(string));
            }
    
            ObjectParameter longitudeParameter;
            if (longitude != null)
            {
                longitudeParameter = new ObjectParameter("Longitude", longitude);
            }
            else
            {
                longitudeParameter = new ObjectParameter("Longitude", typeof(string));
            }
    
            ObjectParameter vanDriverParameter;
            if (vanDriver != null)
            {
                vanDriverParameter = new ObjectParameter("VanDriver", vanDriver);
            }
            else
            {
                vanDriverParameter = new ObjectParameter("VanDriver", typeof(string));
            }
    
            ObjectParameter locationIDParameter;
            // LocationID is an int, while VanID and DeviceID are strings. Each typeof must name
            // the same type the value branch would infer, so both branches declare one parameter
            // type whether or not a value is given.
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            ObjectParameter deviceIDParameter;
            if (deviceID != null)
            {
                deviceIDParameter = new ObjectParameter("DeviceID", deviceID);
            }
            else
            {
                deviceIDParameter = new ObjectParameter("DeviceID", typeof(string));
            }
    
            ObjectParameter workDateParameter;
            // WorkDate and TripSubmissionTime are separate parameters. Neither is derived from the
            // other here, so a null workDate is sent as NULL even when a trip time is supplied.
            if (workDate.HasValue)
            {
                workDateParameter = new ObjectParameter("WorkDate", workDate);
            }
            else
            {
                workDateParameter = new ObjectParameter("WorkDate", typeof(System.DateTime));
            }
    
            ObjectParameter weatherOptionIDParameter;
            // The weather option and exception comment ids are optional ints. For example,
            // weatherOptionID 3 with exceptionCommentID null sends WeatherOptionID = 3 and
            // ExceptionCommentID = NULL.
            if (weatherOptionID.HasValue)
            {
                weatherOptionIDParameter = new ObjectParameter("WeatherOptionID", weatherOptionID);
            }
            else
            {
                weatherOptionIDParameter = new ObjectParameter("WeatherOptionID", typeof(int));
            }
    
            ObjectParameter exceptionCommentIDParameter;
            if (exceptionCommentID.HasValue)
            {
                exceptionCommentIDParameter = new ObjectParameter("ExceptionCommentID", exceptionCommentID);
            }
            else
            {
                exceptionCommentIDParameter = new ObjectParameter("ExceptionCommentID", typeof(int));
            }
    
            // The procedure runs when ExecuteFunction is called. Enumerating the returned
            // ObjectResult a second time throws, so callers should materialize it once.
            return base.ExecuteFunction<Nullable<decimal>>("spPrebayVanCycleHeaderInsert", vanIDParameter, tripSubmissionTimeParameter, latitudeParameter, longitudeParameter, vanDriverParameter, locationIDParameter, deviceIDParameter, workDateParameter, weatherOptionIDParameter, exceptionCommentIDParameter);
        }
    
        /// <summary>
        /// Fetches the dashboard log rows for one cycle header. A null id is passed through as NULL
        /// and is not rejected here.
        /// </summary>
        public ObjectResult<spPrebayLogFetchForDashboardByPrebayCycle_Result> spPrebayLogFetchForDashboardByPrebayCycle(Nullable<int> cycleHeaderID)
        {
            ObjectParameter cycleHeaderIDParameter;
            // Only null becomes NULL here. A header id of 0 or below is sent as that number, and
            // whatever matches it is up to the procedure.
            if (cycleHeaderID.HasValue)
            {
                cycleHeaderIDParameter = new ObjectParameter("CycleHeaderID", cycleHeaderID);
            }
            else
            {
                cycleHeaderIDParameter = new ObjectParameter("CycleHeaderID", typeof(int));
            }
    
            // Each returned row is materialized as an
            // spPrebayLogFetchForDashboardByPrebayCycle_Result, so the procedure's result columns
            // must line up with that type's mapping. A header with no log rows yields an empty
            // result, not null.
            return base.ExecuteFunction<spPrebayLogFetchForDashboardByPrebayCycle_Result>("spPrebayLogFetchForDashboardByPrebayCycle", cycleHeaderIDParameter);
        }
    
        /// <summary>
        /// Searches for arrivals that have no inspection. Every filter is optional on this side: a
        /// null customer, location, date or search type reaches the procedure as NULL, and the
        /// procedure alone decides what NULL means.
        /// </summary>
        public ObjectResult<spInspectionMissingByArrivalSearch_Result> spInspectionMissingByArrivalSearch(Nullable<int> customerID, Nullable<int> locationID, Nullable<System.DateTime> fromDate, Nullable<System.DateTime> toDate, Nullable<int> searchType)
        {
            // The five filters are built one after another, and each stands alone. For example,
            // customerID 7 with every other argument null sends CustomerID = 7 and four NULLs.
            ObjectParameter customerIDParameter;
            if (customerID.HasValue)
            {
                customerIDParameter = new ObjectParameter("CustomerID", customerID);
            }
            else
            {
                customerIDParameter = new ObjectParameter("CustomerID", typeof(int));
            }
    
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            ObjectParameter fromDateParameter;
            // A fromDate later than toDate is neither swapped nor rejected here. The pair reaches
            // the procedure in the order given.
            if (fromDate.HasValue)
            {
                fromDateParameter = new ObjectParameter("FromDate", fromDate);
            }
            else
            {
                fromDateParameter = new ObjectParameter("FromDate", typeof(System.DateTime));
            }
    
            // The dates are passed exactly as given, including their time part. Whether ToDate is
            // inclusive depends on the procedure, not on this method.
            ObjectParameter toDateParameter;
            if (toDate.HasValue)
            {
                toDateParameter = new ObjectParameter("ToDate", toDate);
            }
            else
            {
                toDateParameter = new ObjectParameter("ToDate", typeof(System.DateTime));
            }
    
            ObjectParameter searchTypeParameter;
            // SearchType is a plain int, and no set of allowed values is checked here. Any number,
            // including 0 or a negative one, reaches the procedure.
            if (searchType.HasValue)
            {
                searchTypeParameter = new ObjectParameter("SearchType", searchType);
            }
            else
            {
                searchTypeParameter = new ObjectParameter("SearchType", typeof(int));
            }
    
            // A search with no matches yields an empty ObjectResult of
            // spInspectionMissingByArrivalSearch_Result rows. It does not yield null.
            return base.ExecuteFunction<spInspectionMissingByArrivalSearch_Result>("spInspectionMissingByArrivalSearch", customerIDParameter, locationIDParameter, fromDateParameter, toDateParameter, searchTypeParameter);
        }
    
        /// <summary>
        /// Fetches one claim by id. Callers should expect zero rows when the id is null or unknown,
        /// because nothing here checks for either case.
        /// </summary>
        public ObjectResult<spClaimFetch_Result> spClaimFetch(Nullable<int> claimID)
        {
            ObjectParameter claimIDParameter;
            // A caller after the one claim can call FirstOrDefault on the result. That returns
            // null when no row comes back and the first row otherwise.
            if (claimID.HasValue)
            {
                claimIDParameter = new ObjectParameter("ClaimID", claimID);
            }
            else
            {
                claimIDParameter = new ObjectParameter("ClaimID", typeof(int));
            }
    
            return base.ExecuteFunction<spClaimFetch_Result>("spClaimFetch", claimIDParameter);
        }
    
        /// <summary>
        /// Updates a claim through twenty parameters. Every null argument is still sent, as NULL.
        /// This method cannot tell "leave unchanged" apart from "clear", so which one happens is
        /// decided by the procedure.
        /// </summary>
        public ObjectResult<Nullable<int>> spClaimUpdateEF(Nullable<int> claimID, Nullable<int> claimStatusID, Nullable<int> claimPaymentStatusID, Nullable<int> claimServiceProviderID, Nullable<System.DateTime> approvalDate, Nullable<System.DateTime> paidDate, Nullable<System.DateTime> deniedDate, string reasonDenied, Nullable<int> locationID, Nullable<bool> submitClaim, Nullable<int> customerStatusID, Nullable<decimal> totalPaid, string checkNumber, Nullable<System.DateTime> processedDate, Nullable<int> claimReasonIDPaid, Nullable<int> claimReasonIDDenied, string comment, Nullable<System.DateTime> inspectionDate, string subrogatedInvoiceNumber, Nullable<decimal> totalPaidUSD)
        {
            // ClaimID picks the row to update, yet a null claimID is built into a typed NULL like
            // any other argument. Nothing on this side throws for it.
            ObjectParameter claimIDParameter;
            if (claimID.HasValue)
            {
                claimIDParameter = new ObjectParameter("ClaimID", claimID);
            }
            else
            {
                claimIDParameter = new ObjectParameter("ClaimID", typeof(int));
            }
    
            ObjectParameter claimStatusIDParameter;
            if (claimStatusID.HasValue)
            {
                claimStatusIDParameter = new ObjectParameter("ClaimStatusID", claimStatusID);
            }
            else
            {
                claimStatusIDParameter = new ObjectParameter("ClaimStatusID", typeof(int));
            }
    
            ObjectParameter claimPaymentStatusIDParameter;
            // The status, payment status and service provider ids are independent optional ints.
            // Supplying one does not fill in or clear the others before the call.
            if (claimPaymentStatusID.HasValue)
            {
                claimPaymentStatusIDParameter = new ObjectParameter("ClaimPaymentStatusID", claimPaymentStatusID);
            }
            else
            {
                claimPaymentStatusIDParameter = new ObjectParameter("ClaimPaymentStatusID", typeof(int));
            }
    
            ObjectParameter claimServiceProviderIDParameter;
            if (claimServiceProviderID.HasValue)
            {
                claimServiceProviderIDParameter = new ObjectParameter("ClaimServiceProviderID", claimServiceProviderID);
            }
            else
            {
                claimServiceProviderIDParameter = new ObjectParameter("ClaimServiceProviderID", typeof(int));
            }
    
            ObjectParameter approvalDateParameter;
            // The approval, paid and denied dates are sent independently. Setting paidDate here
            // leaves deniedDate exactly as the caller passed it, value or NULL.
            if (approvalDate.HasValue)
            {
                approvalDateParameter = new ObjectParameter("ApprovalDate", approvalDate);
            }
            else
            {
                approvalDateParameter = new ObjectParameter("ApprovalDate", typeof(System.DateTime));
            }
    
            ObjectParameter paidDateParameter;
            if (paidDate.HasValue)
            {
                paidDateParameter = new ObjectParameter("PaidDate", paidDate);
            }
            else
            {
                paidDateParameter = new ObjectParameter("PaidDate", typeof(System.DateTime));
            }
    
            ObjectParameter deniedDateParameter;
            if (deniedDate.HasValue)
            {
                deniedDateParameter = new ObjectParameter("DeniedDate", deniedDate);
            }
            else
            {
                deniedDateParameter = new ObjectParameter("DeniedDate", typeof(System.DateTime));
            }
    
            ObjectParameter reasonDeniedParameter;
            // ReasonDenied is free text and is separate from the ClaimReasonIDDenied id further
            // down. Both are sent as given, and neither is filled from the other.
            if (reasonDenied != null)
            {
                reasonDeniedParameter = new ObjectParameter("ReasonDenied", reasonDenied);
            }
            else
            {
                reasonDeniedParameter = new ObjectParameter("ReasonDenied", typeof(string));
            }
    
            ObjectParameter locationIDParameter;
            // LocationID on a claim update is optional like the rest. A null value is sent as NULL
            // and is not looked up or defaulted here.
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            // The nullable bool keeps three states here: true, false, or NULL when no value is
            // supplied.
            ObjectParameter submitClaimParameter;
            if (submitClaim.HasValue)
            {
                submitClaimParameter = new ObjectParameter("SubmitClaim", submitClaim);
            }
            else
            {
                submitClaimParameter = new ObjectParameter("SubmitClaim", typeof(bool));
            }
    
            ObjectParameter customerStatusIDParameter;
            if (customerStatusID.HasValue)
            {
                customerStatusIDParameter = new ObjectParameter("CustomerStatusID", customerStatusID);
            }
            else
            {
                customerStatusIDParameter = new ObjectParameter("CustomerStatusID", typeof(int));
            }
    
            // TotalPaid and TotalPaidUSD are passed as independent decimals. No conversion or
            // consistency check between them is made here.
            ObjectParameter totalPaidParameter;
            if (totalPaid.HasValue)
            {
                totalPaidParameter = new ObjectParameter("TotalPaid", totalPaid);
            }
            else
            {
                totalPaidParameter = new ObjectParameter("TotalPaid", typeof(decimal));
            }
    
            ObjectParameter checkNumberParameter;
            // CheckNumber is a string, so leading zeros are kept. For example, "00123" reaches the
            // procedure as "00123", not as 123.
            if (checkNumber != null)
            {
                checkNumberParameter = new ObjectParameter("CheckNumber", checkNumber);
            }
            else
            {
                checkNumberParameter = new ObjectParameter("CheckNumber", typeof(string));
            }
    
            ObjectParameter processedDateParameter;
            // ProcessedDate is not set to the current time when it is missing. A null value is
            // sent as NULL.
            if (processedDate.HasValue)
            {
                processedDateParameter = new ObjectParameter("ProcessedDate", processedDate);
            }
            else
            {
                processedDateParameter = new ObjectParameter("ProcessedDate", typeof(System.DateTime));
            }
    
            ObjectParameter claimReasonIDPaidParameter;
            if (claimReasonIDPaid.HasValue)
            {
                claimReasonIDPaidParameter = new ObjectParameter("ClaimReasonIDPaid", claimReasonIDPaid);
            }
            else
            {
                claimReasonIDPaidParameter = new ObjectParameter("ClaimReasonIDPaid", typeof(int));
            }
    
            ObjectParameter claimReasonIDDeniedParameter;
            // The paid and denied reason ids are two separate parameters. A call can supply both,
            // one or neither, and no check here keeps them consistent with the claim's status.
            if (claimReasonIDDenied.HasValue)
            {
                claimReasonIDDeniedParameter = new ObjectParameter("ClaimReasonIDDenied", claimReasonIDDenied);
            }
            else
            {
                claimReasonIDDeniedParameter = new ObjectParameter("ClaimReasonIDDenied", typeof(int));
            }
    
            ObjectParameter commentParameter;
            // An empty comment is sent as an empty string. A null comment is sent as NULL, so the
            // procedure receives the two as different inputs.
            if (comment != null)
            {
                commentParameter = new ObjectParameter("Comment", comment);
            }
            else
            {
                commentParameter = new ObjectParameter("Comment", typeof(string));
            }
    
            ObjectParameter inspectionDateParameter;
            if (inspectionDate.HasValue)
            {
                inspectionDateParameter = new ObjectParameter("InspectionDate", inspectionDate);
            }
            else
            {
                inspectionDateParameter = new ObjectParameter("InspectionDate", typeof(System.DateTime));
            }
    
            ObjectParameter subrogatedInvoiceNumberParameter;
            // The subrogated invoice number is passed as text without any format check.
            if (subrogatedInvoiceNumber != null)
            {
                subrogatedInvoiceNumberParameter = new ObjectParameter("SubrogatedInvoiceNumber", subrogatedInvoiceNumber);
            }
            else
            {
                subrogatedInvoiceNumberParameter = new ObjectParameter("SubrogatedInvoiceNumber", typeof(string));
            }
    
            ObjectParameter totalPaidUSDParameter;
            if (totalPaidUSD.HasValue)
            {
                totalPaidUSDParameter = new ObjectParameter("TotalPaidUSD", totalPaidUSD);
            }
            else
            {
                totalPaidUSDParameter = new ObjectParameter("TotalPaidUSD", typeof(decimal));
            }
    
            // The argument order in this call does not bind the parameters. They are matched by
            // name, so reordering the arguments changes nothing, but renaming a parameter does.
            return base.ExecuteFunction<Nullable<int>>("spClaimUpdateEF", claimIDParameter, claimStatusIDParameter, claimPaymentStatusIDParameter, claimServiceProviderIDParameter, approvalDateParameter, paidDateParameter, deniedDateParameter, reasonDeniedParameter, locationIDParameter, submitClaimParameter, customerStatusIDParameter, totalPaidParameter, checkNumberParameter, processedDateParameter, claimReasonIDPaidParameter, claimReasonIDDeniedParameter, commentParameter, inspectionDateParameter, subrogatedInvoiceNumberParameter, totalPaidUSDParameter);
        }
    
        /// <summary>
        /// Sets the flag on a set of vehicles given as one string of VINs. The string is passed
        /// through unparsed, so its format must be the one the procedure expects. The result rows
        /// come from the procedure.
        /// </summary>
        public ObjectResult<MB_spVehicleInventoryBulkUpdatePFDFlag_Result> MB_spVehicleInventoryBulkUpdatePFDFlag(string vINList, string pFDFlag, Nullable<int> userID, string userName, Nullable<int> eventSourceID, Nullable<int> eventSourceRecordID, Nullable<int> manufacturerID)
        {
            ObjectParameter vINListParameter;
            // All vehicles arrive in this one string, so the whole batch goes out in a single
            // procedure call through a single parameter.
            if (vINList != null)
            {
                // An empty string is not null, so it is sent as an empty value rather than NULL.
                vINListParameter = new ObjectParameter("VINList", vINList);
            }
            else
            {
                vINListParameter = new ObjectParameter("VINList", typeof(string));
            }
    
            ObjectParameter pFDFlagParameter;
            // PFDFlag is a string, not a bool. No mapping from true or false happens here, so the
            // caller must supply the text the procedure expects.
            if (pFDFlag != null)
            {
                pFDFlagParameter = new ObjectParameter("PFDFlag", pFDFlag);
            }
            else
            {
                pFDFlagParameter = new ObjectParameter("PFDFlag", typeof(string));
            }
    
            ObjectParameter userIDParameter;
            // UserID and UserName are both sent as given. Nothing here checks that they name the
            // same user, and either one may be NULL.
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(int));
            }
    
            ObjectParameter userNameParameter;
            if (userName != null)
            {
                userNameParameter = new ObjectParameter("UserName", userName);
            }
            else
            {
                userNameParameter = new ObjectParameter("UserName", typeof(string));
            }
    
            ObjectParameter eventSourceIDParameter;
            // EventSourceID and EventSourceRecordID are two separate optional ints. Neither is
            // required by this method, and one can be sent without the other.
            if (eventSourceID.HasValue)
            {
                eventSourceIDParameter = new ObjectParameter("EventSourceID", eventSourceID);
            }
            else
            {
                eventSourceIDParameter = new ObjectParameter("EventSourceID", typeof(int));
            }
    
            ObjectParameter eventSourceRecordIDParameter;
            if (eventSourceRecordID.HasValue)
            {
                eventSourceRecordIDParameter = new ObjectParameter("EventSourceRecordID", eventSourceRecordID);
            }
            else
            {
                eventSourceRecordIDParameter = new ObjectParameter("EventSourceRecordID", typeof(int));
            }
    
            ObjectParameter manufacturerIDParameter;
            if (manufacturerID.HasValue)
            {
                manufacturerIDParameter = new ObjectParameter("ManufacturerID", manufacturerID);
            }
            else
            {
                manufacturerIDParameter = new ObjectParameter("ManufacturerID", typeof(int));
            }
    
            // The rows are read from the same open result as the update. Read them, for example
            // with ToList, before the context is disposed.
            return base.ExecuteFunction<MB_spVehicleInventoryBulkUpdatePFDFlag_Result>("MB_spVehicleInventoryBulkUpdatePFDFlag", vINListParameter, pFDFlagParameter, userIDParameter, userNameParameter, eventSourceIDParameter, eventSourceRecordIDParameter, manufacturerIDParameter);
        }
    
        /// <summary>
        /// Looks up the mapped location for a location id and a company id. If either id is null,
        /// it is sent as NULL.
        /// </summary>
        public ObjectResult<dbo_spIDMLocationFetchByRALDERIALocationIDAndIDMCompanyID_Result> dbo_spIDMLocationFetchByRALDERIALocationIDAndIDMCompanyID(Nullable<int> locationID, Nullable<int> companyID)
        {
            ObjectParameter locationIDParameter;
            // Both ids together describe one lookup, but either may be null here. For example,
            // locationID 12 with companyID null sends LocationID = 12 and CompanyID = NULL.
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            ObjectParameter companyIDParameter;
            if (companyID.HasValue)
            {
                companyIDParameter = new ObjectParameter("CompanyID", companyID);
            }
            else
            {
                companyIDParameter = new ObjectParameter("CompanyID", typeof(int));
            }
    
            // The function import name carries the dbo_ prefix, and ExecuteFunction matches it as
            // written.
            return base.ExecuteFunction<dbo_spIDMLocationFetchByRALDERIALocationIDAndIDMCompanyID_Result>("dbo_spIDMLocationFetchByRALDERIALocationIDAndIDMCompanyID", locationIDParameter, companyIDParameter);
        }
    
        /// <summary>
        /// Deletes one pre-bay rule and yields a single nullable int from the procedure.
        /// </summary>
        public ObjectResult<Nullable<int>> spPreBayRuleDelete_EF(Nullable<int> preBayRuleID)
        {
            ObjectParameter preBayRuleIDParameter;
            // A null rule id is sent as NULL, just as in the fetch calls. The delete is not
            // skipped on this side.
            if (preBayRuleID.HasValue)
            {
                preBayRuleIDParameter = new ObjectParameter("PreBayRuleID", preBayRuleID);
            }
            else
            {
                preBayRuleIDParameter = new ObjectParameter("PreBayRuleID", typeof(int));
            }
    
            // The result is a single nullable int. FirstOrDefault gives null both when no row
            // comes back and when the row holds NULL, so the caller sees those two cases the same
            // way.
            return base.ExecuteFunction<Nullable<int>>("spPreBayRuleDelete_EF", preBayRuleIDParameter);
        }
    
        /// <summary>
        /// Fetches a single pre-bay rule by id.
        /// </summary>
        public ObjectResult<spPreBayRuleFetch_Result> spPreBayRuleFetch(Nullable<int> preBayRuleID)
        {
            ObjectParameter preBayRuleIDParameter;
            // The value branch boxes the int, and the null branch declares typeof(int). Both
            // therefore give the PreBayRuleID parameter the same type.
            if (preBayRuleID.HasValue)
            {
                preBayRuleIDParameter = new ObjectParameter("PreBayRuleID", preBayRuleID);
            }
            else
            {
                preBayRuleIDParameter = new ObjectParameter("PreBayRuleID", typeof(int));
            }
    
            return base.ExecuteFunction<spPreBayRuleFetch_Result>("spPreBayRuleFetch", preBayRuleIDParameter);
        }
    
        /// <summary>
        /// Fetches the rules that belong to one rule group.
        /// </summary>
        public ObjectResult<spPreBayRuleFetchByPreBayRuleGroupID_Result> spPreBayRuleFetchByPreBayRuleGroupID(Nullable<int> preBayRuleGroupID)
        {
            ObjectParameter preBayRuleGroupIDParameter;
            // The name string, not the C# variable, chooses which procedure parameter is bound.
            // PreBayRuleGroupID here and PreBayRuleID in spPreBayRuleFetch are different
            // parameters.
            if (preBayRuleGroupID.HasValue)
            {
                preBayRuleGroupIDParameter = new ObjectParameter("PreBayRuleGroupID", preBayRuleGroupID);
            }
            else
            {
                preBayRuleGroupIDParameter = new ObjectParameter("PreBayRuleGroupID", typeof(int));
            }
    
            return base.ExecuteFunction<spPreBayRuleFetchByPreBayRuleGroupID_Result>("spPreBayRuleFetchByPreBayRuleGroupID", preBayRuleGroupIDParameter);
        }
    
        /// <summary>
        /// Fetches one rule group by id.
        /// </summary>
        public ObjectResult<spPreBayRuleGroupFetch_Result> spPreBayRuleGroupFetch(Nullable<int> preBayRuleGroupID)
        {
            ObjectParameter preBayRuleGroupIDParameter;
            if (preBayRuleGroupID.HasValue)
            {
                preBayRuleGroupIDParameter = new ObjectParameter("PreBayRuleGroupID", preBayRuleGroupID);
            }
            else
            {
                preBayRuleGroupIDParameter = new ObjectParameter("PreBayRuleGroupID", typeof(int));
            }
    
            // Unlike spPreBayRuleGroupFetchAll, this call always declares the PreBayRuleGroupID
            // parameter, either with a value or as NULL.
            return base.ExecuteFunction<spPreBayRuleGroupFetch_Result>("spPreBayRuleGroupFetch", preBayRuleGroupIDParameter);
        }
    
        /// <summary>
        /// Takes no parameters, so no ObjectParameter array is built. The call returns every rule
        /// group.
        /// </summary>
        public ObjectResult<spPreBayRuleGroupFetchAll_Result> spPreBayRuleGroupFetchAll()
        {
            // Every row of every group comes back in one result, so the number of rows read grows
            // with the table. No paging or filter is applied here.
            return base.ExecuteFunction<spPreBayRuleGroupFetchAll_Result>("spPreBayRuleGroupFetchAll");
        }
    
        /// <summary>
        /// Fetches the rule groups for one location. A null location reaches the procedure as NULL.
        /// </summary>
        public ObjectResult<spPrebayRuleGroupFetchAllByLocationID_Result> spPrebayRuleGroupFetchAllByLocationID(Nullable<int> locationID)
        {
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            // This function import spells "Prebay" with a lower-case b, while the rule calls above
            // use "PreBay". Model names are matched exactly, so that casing must be kept.
            return base.ExecuteFunction<spPrebayRuleGroupFetchAllByLocationID_Result>("spPrebayRuleGroupFetchAllByLocationID", locationIDParameter);
        }
    
        /// <summary>
        /// Inserts a rule group and yields a single nullable decimal. The same null-to-typed-NULL
        /// rule applies to name and description.
        /// </summary>
        public ObjectResult<Nullable<decimal>> spPreBayRuleGroupInsert_EF(string name, string description, Nullable<int> locationID, Nullable<int> carrierID)
        {
            ObjectParameter nameParameter;
            // Name and description are both optional here. A group with a null name is sent with
            // Name = NULL, and no error is raised on this side.
            if (name != null)
            {
                nameParameter = new ObjectParameter("Name", name);
            }
            else
            {
                nameParameter = new ObjectParameter("Name", typeof(string));
            }
    
            ObjectParameter descriptionParameter;
            if (description != null)
            {
                descriptionParameter = new ObjectParameter("Description", description);
            }
            else
            {
                descriptionParameter = new ObjectParameter("Description", typeof(string));
            }
    
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            ObjectParameter carrierIDParameter;
            // LocationID and CarrierID are independent. For example, a group for location 5 with
            // no carrier sends LocationID = 5 and CarrierID = NULL.
            if (carrierID.HasValue)
            {
                carrierIDParameter = new ObjectParameter("CarrierID", carrierID);
            }
            else
            {
                carrierIDParameter = new ObjectParameter("CarrierID", typeof(int));
            }
    
            // The new group's value comes back as a decimal. A C# (int) cast drops any fraction,
            // so 12.0m becomes 12. It throws OverflowException for values above 2147483647.
            return base.ExecuteFunction<Nullable<decimal>>("spPreBayRuleGroupInsert_EF", nameParameter, descriptionParameter, locationIDParameter, carrierIDParameter);
        }
    
        /// <summary>
        /// Updates a rule group. Sending a null name or description passes NULL rather than keeping
        /// the stored value, unless the procedure handles that case.
        /// </summary>
        public ObjectResult<Nullable<int>> spPreBayRuleGroupUpdate_EF(Nullable<int> preBayRuleGroupID, string name, string description, Nullable<int> locationID, Nullable<int> carrierID)
        {
            ObjectParameter preBayRuleGroupIDParameter;
            // The group id is the only value that picks the row. A null id is still sent as NULL,
            // so the call goes ahead even without a target.
            if (preBayRuleGroupID.HasValue)
            {
                preBayRuleGroupIDParameter = new ObjectParameter("PreBayRuleGroupID", preBayRuleGroupID);
            }
            else
            {
                preBayRuleGroupIDParameter = new ObjectParameter("PreBayRuleGroupID", typeof(int));
            }
    
            ObjectParameter nameParameter;
            if (name != null)
            {
                nameParameter = new ObjectParameter("Name", name);
            }
            else
            {
                nameParameter = new ObjectParameter("Name", typeof(string));
            }
    
            ObjectParameter descriptionParameter;
            if (description != null)
            {
                descriptionParameter = new ObjectParameter("Description", description);
            }
            else
            {
                descriptionParameter = new ObjectParameter("Description", typeof(string));
            }
    
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            ObjectParameter carrierIDParameter;
            if (carrierID.HasValue)
            {
                carrierIDParameter = new ObjectParameter("CarrierID", carrierID);
            }
            else
            {
                carrierIDParameter = new ObjectParameter("CarrierID", typeof(int));
            }
    
            // The update yields Nullable<int>, while the group insert yields Nullable<decimal>.
            // Code that reads both results must handle the two element types separately.
            return base.ExecuteFunction<Nullable<int>>("spPreBayRuleGroupUpdate_EF", preBayRuleGroupIDParameter, nameParameter, descriptionParameter, locationIDParameter, carrierIDParameter);
        }
    
        /// <summary>
        /// Inserts a pre-bay rule into a group and yields a single nullable decimal. The masks,
        /// codes and wildcard are passed through as plain strings, with no validation on this side.
        /// </summary>
        public ObjectResult<Nullable<decimal>> spPreBayRuleInsert_EF(Nullable<int> preBayRuleGroupID, Nullable<bool> active, Nullable<int> priority, string vINMask, string productionStatus, string routeCode, string dealerCode, Nullable<System.DateTime> beginDate, Nullable<System.DateTime> endDate, Nullable<int> userID, string wildcard)
        {
            ObjectParameter preBayRuleGroupIDParameter;
            // The rule is tied to its group only through this id. Nothing here checks that the
            // group exists before the insert is sent.
            if (preBayRuleGroupID.HasValue)
            {
                preBayRuleGroupIDParameter = new ObjectParameter("PreBayRuleGroupID", preBayRuleGroupID);
            }
            else
            {
                preBayRuleGroupIDParameter = new ObjectParameter("PreBayRuleGroupID", typeof(int));
            }
    
            ObjectParameter activeParameter;
            // Active is a nullable bool, so true, false and NULL are three distinct inputs. A null
            // value is not turned into false here.
            if (active.HasValue)
            {
                activeParameter = new ObjectParameter("Active", active);
            }
            else
            {
                activeParameter = new ObjectParameter("Active", typeof(bool));
            }
    
            // Priority is sent as given. Any ordering or uniqueness among rules in a group is not
            // enforced here.
            ObjectParameter priorityParameter;
            if (priority.HasValue)
            {
                priorityParameter = new ObjectParameter("Priority", priority);
            }
            else
            {
                priorityParameter = new ObjectParameter("Priority", typeof(int));
            }
    
            ObjectParameter vINMaskParameter;
            // VINMask, ProductionStatus, RouteCode, DealerCode and Wildcard are all strings bound
            // by name. Swapping two of them at the call site compiles, but sends each value to the
            // wrong parameter.
            if (vINMask != null)
            {
                vINMaskParameter = new ObjectParameter("VINMask", vINMask);
            }
            else
            {
                vINMaskParameter = new ObjectParameter("VINMask", typeof(string));
            }
    
            ObjectParameter productionStatusParameter;
            if (productionStatus != null)
            {
                productionStatusParameter = new ObjectParameter("ProductionStatus", productionStatus);
            }
            else
            {
                productionStatusParameter = new ObjectParameter("ProductionStatus", typeof(string));
            }
    
            ObjectParameter routeCodeParameter;
            if (routeCode != null)
            {
                routeCodeParameter = new ObjectParameter("RouteCode", routeCode);
            }
            else
            {
                routeCodeParameter = new ObjectParameter("RouteCode", typeof(string));
            }
    
            ObjectParameter dealerCodeParameter;
            if (dealerCode != null)
            {
                dealerCodeParameter = new ObjectParameter("DealerCode", dealerCode);
            }
            else
            {
                dealerCodeParameter = new ObjectParameter("DealerCode", typeof(string));
            }
    
            ObjectParameter beginDateParameter;
            if (beginDate.HasValue)
            {
                beginDateParameter = new ObjectParameter("BeginDate", beginDate);
            }
            else
            {
                beginDateParameter = new ObjectParameter("BeginDate", typeof(System.DateTime));
            }
    
            // No check is made here that BeginDate precedes EndDate. Either one may be NULL.
            ObjectParameter endDateParameter;
            if (endDate.HasValue)
            {
                endDateParameter = new ObjectParameter("EndDate", endDate);
            }
            else
            {
                endDateParameter = new ObjectParameter("EndDate", typeof(System.DateTime));
            }
    
            ObjectParameter userIDParameter;
            // UserID is optional like the other arguments. A null value is sent as NULL, and no
            // current user is filled in here.
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(int));
            }
    
            ObjectParameter wildcardParameter;
            // Wildcard is a string rather than a char or bool, so a value such as "*" is passed
            // through exactly as written.
            if (wildcard != null)
            {
                wildcardParameter = new ObjectParameter("Wildcard", wildcard);
            }
            else
            {
                wildcardParameter = new ObjectParameter("Wildcard", typeof(string));
            }
    
            // As with the group insert, the result is a decimal. A caller needing an int rule id
            // converts it, and values above 2147483647 overflow.
            return base.ExecuteFunction<Nullable<decimal>>("spPreBayRuleInsert_EF", preBayRuleGroupIDParameter, activeParameter, priorityParameter, vINMaskParameter, productionStatusParameter, routeCodeParameter, dealerCodeParameter, beginDateParameter, endDateParameter, userIDParameter, wildcardParameter);
        }
    }
}
