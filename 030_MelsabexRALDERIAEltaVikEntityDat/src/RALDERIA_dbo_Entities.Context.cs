/*
 * Exposes database stored procedures as typed methods on the context. Each method turns its
 * arguments into named ObjectParameter objects and passes them with the procedure name to the base
 * ExecuteFunction, which returns an ObjectResult of either scalars or generated result rows. Every
 * nullable or string argument goes through the same rule: a value becomes a valued parameter, and
 * null becomes a parameter that carries only its CLR type, so the database receives NULL. The
 * methods share no state besides the context they run on and never call one another, so any order
 * of calls comes from the caller.
 */
namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using System.Data.Objects.DataClasses;

    public partial class RALDERIA_dbo_Entities : BaseContext
    {
        /// <summary>
        /// Takes no arguments, so no parameters are built. It yields a sequence of nullable ints
        /// from the procedure.
        /// </summary>
        public ObjectResult<Nullable<int>> spMigrationIDMVINModelNameCopyToRALDERIA_EF()
        {
            // The string must equal the function import name in the model, or ExecuteFunction
            // cannot resolve the call. The returned ObjectResult can be enumerated only once, so
            // callers that need the values twice must copy them, for example with ToList.
            return base.ExecuteFunction<Nullable<int>>("spMigrationIDMVINModelNameCopyToRALDERIA_EF");
        }
    
        /// <summary>
        /// Returns generated result rows for one customer. A null customerID is passed on as a
        /// database NULL rather than rejected, so what null selects depends on the procedure.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spManualASNFieldConfigurationFetchByCustomerID_Result> spManualASNFieldConfigurationFetchByCustomerID(Nullable<int> customerID)
        {
            // A parameter built with typeof(int) and no value still tells EF the parameter's type,
            // so a typed NULL goes to the server. If only the value were passed and it were null,
            // no type could be inferred from it.
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            // Rows are read from the data reader as the caller enumerates the result, so the
            // reader stays open until the sequence is fully read or disposed.
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spManualASNFieldConfigurationFetchByCustomerID_Result>("spManualASNFieldConfigurationFetchByCustomerID", customerIDParameter);
        }
    
        /// <summary>
        /// Fetches result rows for one user-file ID. It builds its parameter with the same null
        /// rule as the methods above.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spManualASNPreUploadFetchByUserFileID_Result> spManualASNPreUploadFetchByUserFileID(Nullable<int> aSNUserFileID)
        {
            var aSNUserFileIDParameter = aSNUserFileID.HasValue ?
                new ObjectParameter("ASNUserFileID", aSNUserFileID) :
                new ObjectParameter("ASNUserFileID", typeof(int));
    
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spManualASNPreUploadFetchByUserFileID_Result>("spManualASNPreUploadFetchByUserFileID", aSNUserFileIDParameter);
        }
    
        /// <summary>
        /// Sends an ID and a string payload to the procedure and yields nullable ints. The string
        /// is passed through unchanged, with no parsing, escaping or length check here.
        /// </summary>
        public ObjectResult<Nullable<int>> spManualASNPreUploadInitialBulkInsert(Nullable<int> manualASNUserFileID, string file)
        {
            var manualASNUserFileIDParameter = manualASNUserFileID.HasValue ?
                new ObjectParameter("ManualASNUserFileID", manualASNUserFileID) :
                new ObjectParameter("ManualASNUserFileID", typeof(int));
    
            // Strings are reference types, so the test is against null rather than HasValue. An
            // empty string is not null and goes through as a valued parameter.
            var fileParameter = file != null ?
                new ObjectParameter("file", file) :
                new ObjectParameter("file", typeof(string));
    
            // Each parameter keeps its name, here "ManualASNUserFileID" and "file", and that name
            // must match the function import parameter of the same name.
            return base.ExecuteFunction<Nullable<int>>("spManualASNPreUploadInitialBulkInsert", manualASNUserFileIDParameter, fileParameter);
        }
    
        /// <summary>
        /// Takes one file ID and seven column-slot IDs, one per column position from 1 to 7. Each
        /// slot is converted on its own, so any subset can be null.
        /// </summary>
        public ObjectResult<Nullable<int>> spManualASNPreUploadUpdateColumnMappingsByUserFileID(Nullable<int> aSNUserFileID, Nullable<int> col1ASNFieldConfigurationID, Nullable<int> col2ASNFieldConfigurationID, Nullable<int> col3ASNFieldConfigurationID, Nullable<int> col4ASNFieldConfigurationID, Nullable<int> col5ASNFieldConfigurationID, Nullable<int> col6ASNFieldConfigurationID, Nullable<int> col7ASNFieldConfigurationID)
        {
            var aSNUserFileIDParameter = aSNUserFileID.HasValue ?
                new ObjectParameter("ASNUserFileID", aSNUserFileID) :
                new ObjectParameter("ASNUserFileID", typeof(int));
    
            // The seven slot blocks differ only in name. For example, with col1 = 5, col3 = null
            // and the rest set, Col3ASNFieldConfigurationID goes out as a typed NULL and the
            // others carry their values.
            var col1ASNFieldConfigurationIDParameter = col1ASNFieldConfigurationID.HasValue ?
                new ObjectParameter("Col1ASNFieldConfigurationID", col1ASNFieldConfigurationID) :
                new ObjectParameter("Col1ASNFieldConfigurationID", typeof(int));
    
            var col2ASNFieldConfigurationIDParameter = col2ASNFieldConfigurationID.HasValue ?
                new ObjectParameter("Col2ASNFieldConfigurationID", col2ASNFieldConfigurationID) :
                new ObjectParameter("Col2ASNFieldConfigurationID", typeof(int));
    
            var col3ASNFieldConfigurationIDParameter = col3ASNFieldConfigurationID.HasValue ?
                new ObjectParameter("Col3ASNFieldConfigurationID", col3ASNFieldConfigurationID) :
                new ObjectParameter("Col3ASNFieldConfigurationID", typeof(int));
    
            var col4ASNFieldConfigurationIDParameter = col4ASNFieldConfigurationID.HasValue ?
                new ObjectParameter("Col4ASNFieldConfigurationID", col4ASNFieldConfigurationID) :
                new ObjectParameter("Col4ASNFieldConfigurationID", typeof(int));
    
            var col5ASNFieldConfigurationIDParameter = col5ASNFieldConfigurationID.HasValue ?
                new ObjectParameter("Col5ASNFieldConfigurationID", col5ASNFieldConfigurationID) :
                new ObjectParameter("Col5ASNFieldConfigurationID", typeof(int));
    
            var col6ASNFieldConfigurationIDParameter = col6ASNFieldConfigurationID.HasValue ?
                new ObjectParameter("Col6ASNFieldConfigurationID", col6ASNFieldConfigurationID) :
                new ObjectParameter("Col6ASNFieldConfigurationID", typeof(int));
    
            var col7ASNFieldConfigurationIDParameter = col7ASNFieldConfigurationID.HasValue ?
                new ObjectParameter("Col7ASNFieldConfigurationID", col7ASNFieldConfigurationID) :
                new ObjectParameter("Col7ASNFieldConfigurationID", typeof(int));
    
            // The arguments are listed in the same order as the method's own parameters: file ID
            // first, then slots 1 through 7. Adding an eighth slot would need a new argument, a
            // new parameter block and a matching function import parameter.
            return base.ExecuteFunction<Nullable<int>>("spManualASNPreUploadUpdateColumnMappingsByUserFileID", aSNUserFileIDParameter, col1ASNFieldConfigurationIDParameter, col2ASNFieldConfigurationIDParameter, col3ASNFieldConfigurationIDParameter, col4ASNFieldConfigurationIDParameter, col5ASNFieldConfigurationIDParameter, col6ASNFieldConfigurationIDParameter, col7ASNFieldConfigurationIDParameter);
        }
    
        /// <summary>
        /// Returns result rows for one user ID. A null userID becomes a database NULL.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spManualASNUserFileFetchUnprocessedByUserID_Result> spManualASNUserFileFetchUnprocessedByUserID(Nullable<int> userID)
        {
            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));
    
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spManualASNUserFileFetchUnprocessedByUserID_Result>("spManualASNUserFileFetchUnprocessedByUserID", userIDParameter);
        }
    
        /// <summary>
        /// Unlike most of the methods here, it yields nullable decimals. Any conversion of the
        /// returned value to an integer key is left to the caller.
        /// </summary>
        public ObjectResult<Nullable<decimal>> spManualASNUserFileInsert(string userUploadFileName, Nullable<int> userID, Nullable<int> customerID)
        {
            var userUploadFileNameParameter = userUploadFileName != null ?
                new ObjectParameter("UserUploadFileName", userUploadFileName) :
                new ObjectParameter("UserUploadFileName", typeof(string));
    
            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));
    
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            // The three parameters are built on their own, so each can be null independently of
            // the others.
            return base.ExecuteFunction<Nullable<decimal>>("spManualASNUserFileInsert", userUploadFileNameParameter, userIDParameter, customerIDParameter);
        }
    
        /// <summary>
        /// Fetches result rows by a single ID. The parameter name here is "ID", not a longer name
        /// like those used by other methods.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spManualASNUserFileFetchByFileID_Result> spManualASNUserFileFetchByFileID(Nullable<int> iD)
        {
            var iDParameter = iD.HasValue ?
                new ObjectParameter("ID", iD) :
                new ObjectParameter("ID", typeof(int));
    
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spManualASNUserFileFetchByFileID_Result>("spManualASNUserFileFetchByFileID", iDParameter);
        }
    
        /// <summary>
        /// Takes a customer ID and a dealer code string and yields nullable ints. An empty sequence
        /// or a null element is passed through to the caller as is, with no check here.
        /// </summary>
        public ObjectResult<Nullable<int>> spLocationFetchByDealerCodeAndCustomerID(Nullable<int> customerID, string dealerCode)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            // A null dealer code becomes a typed NULL string parameter. An empty dealer code is
            // sent as a valued empty string.
            var dealerCodeParameter = dealerCode != null ?
                new ObjectParameter("DealerCode", dealerCode) :
                new ObjectParameter("DealerCode", typeof(string));
    
            return base.ExecuteFunction<Nullable<int>>("spLocationFetchByDealerCodeAndCustomerID", customerIDParameter, dealerCodeParameter);
        }
    
        /// <summary>
        /// Runs a procedure keyed by "ID" and yields nullable ints. The method neither checks nor
        /// interprets the returned value.
        /// </summary>
        public ObjectResult<Nullable<int>> spManualASNFileDeleteByFileID(Nullable<int> iD)
        {
            var iDParameter = iD.HasValue ?
                new ObjectParameter("ID", iD) :
                new ObjectParameter("ID", typeof(int));
    
            return base.ExecuteFunction<Nullable<int>>("spManualASNFileDeleteByFileID", iDParameter);
        }
    
        /// <summary>
        /// It has the same shape as the method above but names a different procedure. Swapping the
        /// two procedure names would compile and still run, so the name strings are the only thing
        /// that tells them apart.
        /// </summary>
        public ObjectResult<Nullable<int>> spManualASNPreUploadDeleteByFileID(Nullable<int> iD)
        {
            var iDParameter = iD.HasValue ?
                new ObjectParameter("ID", iD) :
                new ObjectParameter("ID", typeof(int));
    
            return base.ExecuteFunction<Nullable<int>>("spManualASNPreUploadDeleteByFileID", iDParameter);
        }
    
        /// <summary>
        /// Sends an ID and a nullable DateTime. The date value is passed on as given, with no
        /// conversion to local or universal time here.
        /// </summary>
        public ObjectResult<Nullable<int>> spManualASNPreUploadUpdateProcessedDateByID(Nullable<int> iD, Nullable<global::System.DateTime> processCompleteDate)
        {
            var iDParameter = iD.HasValue ?
                new ObjectParameter("ID", iD) :
                new ObjectParameter("ID", typeof(int));
    
            // global:: makes typeof resolve System.DateTime from the root namespace, so a type
            // named System inside this namespace could not capture it. A null date goes out as a
            // typed NULL DateTime.
            var processCompleteDateParameter = processCompleteDate.HasValue ?
                new ObjectParameter("ProcessCompleteDate", processCompleteDate) :
                new ObjectParameter("ProcessCompleteDate", typeof(global::System.DateTime));
    
            return base.ExecuteFunction<Nullable<int>>("spManualASNPreUploadUpdateProcessedDateByID", iDParameter, processCompleteDateParameter);
        }
    
        /// <summary>
        /// It has the same parameter layout as the method above, with "ID" and
        /// "ProcessCompleteDate", but runs a different procedure.
        /// </summary>
        public ObjectResult<Nullable<int>> spManualASNUserFileUpdateProcessedDateByID(Nullable<int> iD, Nullable<global::System.DateTime> processCompleteDate)
        {
            var iDParameter = iD.HasValue ?
                new ObjectParameter("ID", iD) :
                new ObjectParameter("ID", typeof(int));
    
            var processCompleteDateParameter = processCompleteDate.HasValue ?
                new ObjectParameter("ProcessCompleteDate", processCompleteDate) :
                new ObjectParameter("ProcessCompleteDate", typeof(global::System.DateTime));
    
            return base.ExecuteFunction<Nullable<int>>("spManualASNUserFileUpdateProcessedDateByID", iDParameter, processCompleteDateParameter);
        }
    
        /// <summary>
        /// Sends an ID and an error message string. A null message sends NULL, and an empty message
        /// sends an empty string, which the database can treat differently.
        /// </summary>
        public ObjectResult<Nullable<int>> spManualASNPreUploadUpdateErrorMessage(Nullable<int> iD, string errorMessage)
        {
            var iDParameter = iD.HasValue ?
                new ObjectParameter("ID", iD) :
                new ObjectParameter("ID", typeof(int));
    
            var errorMessageParameter = errorMessage != null ?
                new ObjectParameter("ErrorMessage", errorMessage) :
                new ObjectParameter("ErrorMessage", typeof(string));
    
            return base.ExecuteFunction<Nullable<int>>("spManualASNPreUploadUpdateErrorMessage", iDParameter, errorMessageParameter);
        }
    
        /// <summary>
        /// Yields plain strings rather than result rows, because the function import returns a
        /// scalar string column.
        /// </summary>
        public ObjectResult<string> spRouteCodeJunctionHeaderFetchDestinationCodesByOriginCode(string originRouteCode, Nullable<int> customerID)
        {
            var originRouteCodeParameter = originRouteCode != null ?
                new ObjectParameter("OriginRouteCode", originRouteCode) :
                new ObjectParameter("OriginRouteCode", typeof(string));
    
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            // The arguments are given as route code first, then customer ID. That matches the
            // method's own parameter order, not the customer-first order that
            // spRouteCodeJunctionHeaderFetch uses.
            return base.ExecuteFunction<string>("spRouteCodeJunctionHeaderFetchDestinationCodesByOriginCode", originRouteCodeParameter, customerIDParameter);
        }
    
        /// <summary>
        /// Returns generated result rows for one customer, with the same typed-NULL rule for a
        /// missing customerID.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spRouteCodeJunctionHeaderFetchOriginCarriersByCustomerID_Result> spRouteCodeJunctionHeaderFetchOriginCarriersByCustomerID(Nullable<int> customerID)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spRouteCodeJunctionHeaderFetchOriginCarriersByCustomerID_Result>("spRouteCodeJunctionHeaderFetchOriginCarriersByCustomerID", customerIDParameter);
        }
    
        /// <summary>
        /// Yields one string per returned row. A null customerID is sent as NULL.
        /// </summary>
        public ObjectResult<string> spRouteCodeJunctionHeaderFetchOriginCodesByCustomerID(Nullable<int> customerID)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            return base.ExecuteFunction<string>("spRouteCodeJunctionHeaderFetchOriginCodesByCustomerID", customerIDParameter);
        }
    
        /// <summary>
        /// Returns result rows for one customer, built and passed through exactly like the other
        /// customer lookups here.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spVINModelFetchByCustomerID_Result> spVINModelFetchByCustomerID(Nullable<int> customerID)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spVINModelFetchByCustomerID_Result>("spVINModelFetchByCustomerID", customerIDParameter);
        }
    
        /// <summary>
        /// Fetches result rows for one header ID. The header ID argument is the only filter passed
        /// from here.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spRouteCodeJunctionDetailsFetch_Result> spRouteCodeJunctionDetailsFetch(Nullable<int> routeCodeJunctionHeaderID)
        {
            var routeCodeJunctionHeaderIDParameter = routeCodeJunctionHeaderID.HasValue ?
                new ObjectParameter("RouteCodeJunctionHeaderID", routeCodeJunctionHeaderID) :
                new ObjectParameter("RouteCodeJunctionHeaderID", typeof(int));
    
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spRouteCodeJunctionDetailsFetch_Result>("spRouteCodeJunctionDetailsFetch", routeCodeJunctionHeaderIDParameter);
        }
    
        /// <summary>
        /// Takes four optional filters. Each one that is null becomes a typed NULL, so a caller can
        /// pass any mix, for example only customerID = 7 with the other three null.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spRouteCodeJunctionHeaderFetch_Result> spRouteCodeJunctionHeaderFetch(Nullable<int> customerID, string originRouteCode, string destinationRouteCode, Nullable<int> originCarrierID)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            // Both route code strings use the null check rather than HasValue. Passing "" instead
            // of null sends an empty string, not NULL.
            var originRouteCodeParameter = originRouteCode != null ?
                new ObjectParameter("OriginRouteCode", originRouteCode) :
                new ObjectParameter("OriginRouteCode", typeof(string));
    
            var destinationRouteCodeParameter = destinationRouteCode != null ?
                new ObjectParameter("DestinationRouteCode", destinationRouteCode) :
                new ObjectParameter("DestinationRouteCode", typeof(string));
    
            var originCarrierIDParameter = originCarrierID.HasValue ?
                new ObjectParameter("OriginCarrierID", originCarrierID) :
                new ObjectParameter("OriginCarrierID", typeof(int));
    
            // The four parameters are passed in the method's own order: customer, origin route
            // code, destination route code, origin carrier.
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spRouteCodeJunctionHeaderFetch_Result>("spRouteCodeJunctionHeaderFetch", customerIDParameter, originRouteCodeParameter, destinationRouteCodeParameter, originCarrierIDParameter);
        }
    
        /// <summary>
        /// Yields nullable ints for one load ID. A caller that reads a single count should handle
        /// an empty sequence and a null element.
        /// </summary>
        public ObjectResult<Nullable<int>> spLoadVehicleCountbyLoadID(Nullable<int> loadID)
        {
            var loadIDParameter = loadID.HasValue ?
                new ObjectParameter("LoadID", loadID) :
                new ObjectParameter("LoadID", typeof(int));
    
            return base.ExecuteFunction<Nullable<int>>("spLoadVehicleCountbyLoadID", loadIDParameter);
        }
    
        /// <summary>
        /// Yields one string per returned row for a customer.
        /// </summary>
        public ObjectResult<string> spLocationFetchCitiesByCustomerID(Nullable<int> customerID)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            return base.ExecuteFunction<string>("spLocationFetchCitiesByCustomerID", customerIDParameter);
        }
    
        /// <summary>
        /// Returns generated result rows for a customer, passed through like the other customer
        /// lookups.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spLocationFetchCityStateComboByCustomerID_Result> spLocationFetchCityStateComboByCustomerID(Nullable<int> customerID)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spLocationFetchCityStateComboByCustomerID_Result>("spLocationFetchCityStateComboByCustomerID", customerIDParameter);
        }
    
        /// <summary>
        /// It has the same shape as the cities lookup above but calls a different procedure and
        /// yields strings.
        /// </summary>
        public ObjectResult<string> spLocationFetchStatesByCustomerID(Nullable<int> customerID)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            return base.ExecuteFunction<string>("spLocationFetchStatesByCustomerID", customerIDParameter);
        }
    
        /// <summary>
        /// Returns generated result rows for one customer. The customer ID is the only argument
        /// passed from here.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spLocationsFetchDestinationsForRailLoadingByCustomerID_Result> spLocationsFetchDestinationsForRailLoadingByCustomerID(Nullable<int> customerID)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spLocationsFetchDestinationsForRailLoadingByCustomerID_Result>("spLocationsFetchDestinationsForRailLoadingByCustomerID", customerIDParameter);
        }
    
        /// <summary>
        /// Yields nullable decimals, like the other insert wrapper above. The third parameter is
        /// named "customerID" in lower camel case, and it must match the function import exactly as
        /// written.
        /// </summary>
        public ObjectResult<Nullable<decimal>> spWayBillInvoiceFileInsert(string fileName, Nullable<int> userID, Nullable<int> customerID)
        {
            var fileNameParameter = fileName != null ?
                new ObjectParameter("FileName", fileName) :
                new ObjectParameter("FileName", typeof(string));
    
            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));
    
            // This name differs in case from the "CustomerID" used elsewhere. Each function import
            // defines its own names, so it should not be changed to match the others.
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("customerID", customerID) :
                new ObjectParameter("customerID", typeof(int));
    
            return base.ExecuteFunction<Nullable<decimal>>("spWayBillInvoiceFileInsert", fileNameParameter, userIDParameter, customerIDParameter);
        }
    
        /// <summary>
        /// Sends an XML string and a file ID, and returns generated result rows. The XML is not
        /// parsed or validated here.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spWayBillVehicleInvoiceBulkInsert_Result> spWayBillVehicleInvoiceBulkInsert(string xml, Nullable<int> fileID)
        {
            // A null xml string sends NULL. Any well-formedness check happens in the procedure, if
            // anywhere.
            var xmlParameter = xml != null ?
                new ObjectParameter("xml", xml) :
                new ObjectParameter("xml", typeof(string));
    
            var fileIDParameter = fileID.HasValue ?
                new ObjectParameter("fileID", fileID) :
                new ObjectParameter("fileID", typeof(int));
    
            // The parameters "xml" and "fileID" are lower camel case and must stay spelled this
            // way.
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spWayBillVehicleInvoiceBulkInsert_Result>("spWayBillVehicleInvoiceBulkInsert", xmlParameter, fileIDParameter);
        }
    
        /// <summary>
        /// Fetches result rows for a file ID, using the same "fileID" parameter name as the insert
        /// above.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spWayBillVehicleInvoiceFetchByFileID_Result> spWayBillVehicleInvoiceFetchByFileID(Nullable<int> fileID)
        {
            var fileIDParameter = fileID.HasValue ?
                new ObjectParameter("fileID", fileID) :
                new ObjectParameter("fileID", typeof(int));
    
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spWayBillVehicleInvoiceFetchByFileID_Result>("spWayBillVehicleInvoiceFetchByFileID", fileIDParameter);
        }
    
        /// <summary>
        /// Takes no arguments and returns result rows. Nothing is sent besides the procedure name.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spRouteLocationSelectAll_Result> spRouteLocationSelectAll()
        {
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spRouteLocationSelectAll_Result>("spRouteLocationSelectAll");
        }
    
        /// <summary>
        /// Fetches result rows for one vehicle. The parameter is named "vehicleID" in lower camel
        /// case.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spInlandWayBillFetchByVehicleID_Result> spInlandWayBillFetchByVehicleID(Nullable<int> vehicleID)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("vehicleID", vehicleID) :
                new ObjectParameter("vehicleID", typeof(int));
    
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spInlandWayBillFetchByVehicleID_Result>("spInlandWayBillFetchByVehicleID", vehicleIDParameter);
        }
    
        /// <summary>
        /// Yields strings for one vehicle. The method does not limit the result to one row, so a
        /// caller must decide what to do with none or several.
        /// </summary>
        public ObjectResult<string> spInlandWayBillFetchStatusByVehicleID(Nullable<int> vehicleID)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("vehicleID", vehicleID) :
                new ObjectParameter("vehicleID", typeof(int));
    
            return base.ExecuteFunction<string>("spInlandWayBillFetchStatusByVehicleID", vehicleIDParameter);
        }
    
        /// <summary>
        /// Runs a procedure for one detail ID and yields nullable ints. A null ID is sent as NULL,
        /// not rejected.
        /// </summary>
        public ObjectResult<Nullable<int>> spRouteCodeJunctionDetailDelete(Nullable<int> routeCodeJunctionDetailID)
        {
            var routeCodeJunctionDetailIDParameter = routeCodeJunctionDetailID.HasValue ?
                new ObjectParameter("RouteCodeJunctionDetailID", routeCodeJunctionDetailID) :
                new ObjectParameter("RouteCodeJunctionDetailID", typeof(int));
    
            return base.ExecuteFunction<Nullable<int>>("spRouteCodeJunctionDetailDelete", routeCodeJunctionDetailIDParameter);
        }
    
        /// <summary>
        /// Takes a header ID, a junction number and a detail ID, each optional. They are sent as
        /// three independently typed int parameters.
        /// </summary>
        public ObjectResult<Nullable<int>> spRouteCodeJunctionDetailFetchByHeaderIDAndJunction(Nullable<int> routeCodeJunctionHeaderID, Nullable<int> junctionNumber, Nullable<int> routeCodeJunctionDetailID)
        {
            var routeCodeJunctionHeaderIDParameter = routeCodeJunctionHeaderID.HasValue ?
                new ObjectParameter("RouteCodeJunctionHeaderID", routeCodeJunctionHeaderID) :
                new ObjectParameter("RouteCodeJunctionHeaderID", typeof(int));
    
            var junctionNumberParameter = junctionNumber.HasValue ?
                new ObjectParameter("JunctionNumber", junctionNumber) :
                new ObjectParameter("JunctionNumber", typeof(int));
    
            var routeCodeJunctionDetailIDParameter = routeCodeJunctionDetailID.HasValue ?
                new ObjectParameter("RouteCodeJunctionDetailID", routeCodeJunctionDetailID) :
                new ObjectParameter("RouteCodeJunctionDetailID", typeof(int));
    
            // The arguments go in the method's own order: header, junction number, detail. The
            // result is handed back unread, so how many rows come back and what their values mean
            // is left to the caller.
            return base.ExecuteFunction<Nullable<int>>("spRouteCodeJunctionDetailFetchByHeaderIDAndJunction", routeCodeJunctionHeaderIDParameter, junctionNumberParameter, routeCodeJunctionDetailIDParameter);
        }
    }
}
