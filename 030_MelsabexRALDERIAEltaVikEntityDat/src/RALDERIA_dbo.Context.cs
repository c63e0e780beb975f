/*
 * Wraps the database's stored procedures as typed C# calls on an Entity Framework object context,
 * for vehicle, load, location, customer, manufacturer and accessorization report queries. Each
 * method follows the same path: every nullable or string argument becomes a named ObjectParameter,
 * and the method then hands the function import name and those parameters to the inherited
 * ExecuteFunction, returning its ObjectResult without further processing. An argument with no
 * value still becomes a parameter, typed but with a null value, so the procedure receives a
 * database null for it. The methods share no state beyond the context itself and need no
 * particular call order.
 */
namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using System.Data.Objects.DataClasses;
    using Melsabex.RALDERIA.EltaVik.Entity;
    
    public partial class RALDERIA_dbo_Entities : BaseContext
    {
        /// <summary>
        /// Builds ten parameters for the vehicle list report and runs the function import of the
        /// same name, returning rows of spRPTVehicleListForCheckCallMassInsert_Result. Any filter
        /// left null is sent as a database null, so whether a null means "no filter" depends on the
        /// procedure.
        /// </summary>
        public ObjectResult<spRPTVehicleListForCheckCallMassInsert_Result> spRPTVehicleListForCheckCallMassInsert(Nullable<System.DateTime> startDate, Nullable<System.DateTime> endDate, Nullable<int> customerID, Nullable<int> carrierID, Nullable<int> destinationID, Nullable<int> rakeID, string vINList, Nullable<int> loadID, Nullable<bool> inTransitOnly, Nullable<int> manufacturerID)
        {
            // When a value is present the parameter carries it, so startDate = 2020-01-05 is
            // passed as that DateTime. When it is null, the type-only constructor still declares
            // StartDate as DateTime with a null value, so the parameter list is complete and the
            // procedure sees a database null.
            var startDateParameter = startDate.HasValue ?
                new ObjectParameter("StartDate", startDate) :
                new ObjectParameter("StartDate", typeof(System.DateTime));
    
            var endDateParameter = endDate.HasValue ?
                new ObjectParameter("EndDate", endDate) :
                new ObjectParameter("EndDate", typeof(System.DateTime));
    
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            var carrierIDParameter = carrierID.HasValue ?
                new ObjectParameter("CarrierID", carrierID) :
                new ObjectParameter("CarrierID", typeof(int));
    
            var destinationIDParameter = destinationID.HasValue ?
                new ObjectParameter("DestinationID", destinationID) :
                new ObjectParameter("DestinationID", typeof(int));
    
            var rakeIDParameter = rakeID.HasValue ?
                new ObjectParameter("RakeID", rakeID) :
                new ObjectParameter("RakeID", typeof(int));
    
            // Strings are tested only for null, not for emptiness: vINList = "" is passed through
            // as an empty string and is not turned into a database null.
            var vINListParameter = vINList != null ?
                new ObjectParameter("VINList", vINList) :
                new ObjectParameter("VINList", typeof(string));
    
            var loadIDParameter = loadID.HasValue ?
                new ObjectParameter("LoadID", loadID) :
                new ObjectParameter("LoadID", typeof(int));
    
            var inTransitOnlyParameter = inTransitOnly.HasValue ?
                new ObjectParameter("InTransitOnly", inTransitOnly) :
                new ObjectParameter("InTransitOnly", typeof(bool));
    
            var manufacturerIDParameter = manufacturerID.HasValue ?
                new ObjectParameter("ManufacturerID", manufacturerID) :
                new ObjectParameter("ManufacturerID", typeof(int));
    
            // The name strings given to each ObjectParameter, such as "VINList", must stay
            // identical to the function import's parameter names. The returned ObjectResult reads
            // rows as it is enumerated and can be enumerated only once, so callers who need the
            // rows again should copy them, for example with ToList.
            return base.ExecuteFunction<spRPTVehicleListForCheckCallMassInsert_Result>("spRPTVehicleListForCheckCallMassInsert", startDateParameter, endDateParameter, customerIDParameter, carrierIDParameter, destinationIDParameter, rakeIDParameter, vINListParameter, loadIDParameter, inTransitOnlyParameter, manufacturerIDParameter);
        }
    
        /// <summary>
        /// Passes a single serial string to dbo_spVehicleFetchBySerial; a null serial is sent as a
        /// database null, not skipped.
        /// </summary>
        public ObjectResult<dbo_spVehicleFetchBySerial_Result> dbo_spVehicleFetchBySerial(string serial)
        {
            var serialParameter = serial != null ?
                new ObjectParameter("Serial", serial) :
                new ObjectParameter("Serial", typeof(string));
    
            // The result type dbo_spVehicleFetchBySerial_Result fixes the shape of each returned
            // row; a change in the procedure's columns needs a matching change to that type.
            return base.ExecuteFunction<dbo_spVehicleFetchBySerial_Result>("dbo_spVehicleFetchBySerial", serialParameter);
        }
    
        /// <summary>
        /// Takes no arguments, so ExecuteFunction is called with the function name alone and
        /// returns every row the procedure yields as spVehicleCheckCallSelectForExport_Result.
        /// </summary>
        public ObjectResult<spVehicleCheckCallSelectForExport_Result> spVehicleCheckCallSelectForExport()
        {
            return base.ExecuteFunction<spVehicleCheckCallSelectForExport_Result>("spVehicleCheckCallSelectForExport");
        }
    
        /// <summary>
        /// Returns ObjectResult&lt;Nullable&lt;int&gt;&gt;, a sequence of scalar values rather than
        /// entity rows; callers read the value they need from it, for example with FirstOrDefault.
        /// </summary>
        public ObjectResult<Nullable<int>> spVehicleCheckCallUpdateEDIDateSent(Nullable<int> vehicleCheckCallID)
        {
            // A missing vehicleCheckCallID is still sent, as a typed int parameter with a null
            // value.
            var vehicleCheckCallIDParameter = vehicleCheckCallID.HasValue ?
                new ObjectParameter("VehicleCheckCallID", vehicleCheckCallID) :
                new ObjectParameter("VehicleCheckCallID", typeof(int));
    
            return base.ExecuteFunction<Nullable<int>>("spVehicleCheckCallUpdateEDIDateSent", vehicleCheckCallIDParameter);
        }

        /// <summary>
        /// Unlike spRPTAccessorizationLog_EF, this method takes the work order dates as strings, so
        /// no date parsing or range check happens here; the text is handed to the procedure as
        /// given.
        /// </summary>
        public ObjectResult<spRPTAccessorizationLog_Result> spRPTAccessorizationLog(Nullable<int> customerID, Nullable<int> manufacturerID, string locationIDs, string workOrderDateFrom, string workOrderDateTo)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            var manufacturerIDParameter = manufacturerID.HasValue ?
                new ObjectParameter("ManufacturerID", manufacturerID) :
                new ObjectParameter("ManufacturerID", typeof(int));
    
            // locationIDs is one string, not a collection, so a caller with several locations must
            // build that string itself before the call.
            var locationIDsParameter = locationIDs != null ?
                new ObjectParameter("LocationIDs", locationIDs) :
                new ObjectParameter("LocationIDs", typeof(string));
    
            var workOrderDateFromParameter = workOrderDateFrom != null ?
                new ObjectParameter("WorkOrderDateFrom", workOrderDateFrom) :
                new ObjectParameter("WorkOrderDateFrom", typeof(string));
    
            var workOrderDateToParameter = workOrderDateTo != null ?
                new ObjectParameter("WorkOrderDateTo", workOrderDateTo) :
                new ObjectParameter("WorkOrderDateTo", typeof(string));
    
            // Five parameters go to spRPTAccessorizationLog, and the rows come back as
            // spRPTAccessorizationLog_Result.
            return base.ExecuteFunction<spRPTAccessorizationLog_Result>("spRPTAccessorizationLog", customerIDParameter, manufacturerIDParameter, locationIDsParameter, workOrderDateFromParameter, workOrderDateToParameter);
        }

        /// <summary>
        /// Takes the same five arguments as spRPTAccessorizationLog and builds its parameters the
        /// same way, but runs spRPTAccessorizationLogNoMarket and maps rows to its own result type.
        /// </summary>
        public ObjectResult<spRPTAccessorizationLogNoMarket_Result> spRPTAccessorizationLogNoMarket(Nullable<int> customerID, Nullable<int> manufacturerID, string locationIDs, string workOrderDateFrom, string workOrderDateTo)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            var manufacturerIDParameter = manufacturerID.HasValue ?
                new ObjectParameter("ManufacturerID", manufacturerID) :
                new ObjectParameter("ManufacturerID", typeof(int));
    
            var locationIDsParameter = locationIDs != null ?
                new ObjectParameter("LocationIDs", locationIDs) :
                new ObjectParameter("LocationIDs", typeof(string));
    
            // As in spRPTAccessorizationLog, the dates are strings and only a null is turned into
            // a database null; an empty string is passed as it is.
            var workOrderDateFromParameter = workOrderDateFrom != null ?
                new ObjectParameter("WorkOrderDateFrom", workOrderDateFrom) :
                new ObjectParameter("WorkOrderDateFrom", typeof(string));
    
            var workOrderDateToParameter = workOrderDateTo != null ?
                new ObjectParameter("WorkOrderDateTo", workOrderDateTo) :
                new ObjectParameter("WorkOrderDateTo", typeof(string));
    
            return base.ExecuteFunction<spRPTAccessorizationLogNoMarket_Result>("spRPTAccessorizationLogNoMarket", customerIDParameter, manufacturerIDParameter, locationIDsParameter, workOrderDateFromParameter, workOrderDateToParameter);
        }
    
        /// <summary>
        /// A null customerID is sent as a typed int parameter with a null value, and the rows come
        /// back as spMarketFetchByCustomerID_Result.
        /// </summary>
        public ObjectResult<spMarketFetchByCustomerID_Result> spMarketFetchByCustomerID(Nullable<int> customerID)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            return base.ExecuteFunction<spMarketFetchByCustomerID_Result>("spMarketFetchByCustomerID", customerIDParameter);
        }
    
        /// <summary>
        /// Passes both a user and a customer id, so the rows returned depend on both values; either
        /// one left null reaches the procedure as a database null.
        /// </summary>
        public ObjectResult<spLocationAccessorizationSelectByUserPrivilegeCustomer_Result> spLocationAccessorizationSelectByUserPrivilegeCustomer(Nullable<int> userID, Nullable<int> customerID)
        {
            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));
    
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            return base.ExecuteFunction<spLocationAccessorizationSelectByUserPrivilegeCustomer_Result>("spLocationAccessorizationSelectByUserPrivilegeCustomer", userIDParameter, customerIDParameter);
        }

        /// <summary>
        /// Builds the same three parameters as spRPTAccessorizationDetail_EF but calls
        /// spRPTAccessorizationDetail and returns its own result type.
        /// </summary>
        public ObjectResult<spRPTAccessorizationDetail_Result> spRPTAccessorizationDetail(Nullable<int> customerID, Nullable<int> manufacturerID, string locationIDs)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            var manufacturerIDParameter = manufacturerID.HasValue ?
                new ObjectParameter("ManufacturerID", manufacturerID) :
                new ObjectParameter("ManufacturerID", typeof(int));
    
            var locationIDsParameter = locationIDs != null ?
                new ObjectParameter("LocationIDs", locationIDs) :
                new ObjectParameter("LocationIDs", typeof(string));
    
            return base.ExecuteFunction<spRPTAccessorizationDetail_Result>("spRPTAccessorizationDetail", customerIDParameter, manufacturerIDParameter, locationIDsParameter);
        }
    
        /// <summary>
        /// Identical in its parameter handling to spRPTAccessorizationDetail; only the function
        /// import name and the row type spRPTAccessorizationDetail_EF_Result differ.
        /// </summary>
        public ObjectResult<spRPTAccessorizationDetail_EF_Result> spRPTAccessorizationDetail_EF(Nullable<int> customerID, Nullable<int> manufacturerID, string locationIDs)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            var manufacturerIDParameter = manufacturerID.HasValue ?
                new ObjectParameter("ManufacturerID", manufacturerID) :
                new ObjectParameter("ManufacturerID", typeof(int));
    
            var locationIDsParameter = locationIDs != null ?
                new ObjectParameter("LocationIDs", locationIDs) :
                new ObjectParameter("LocationIDs", typeof(string));
    
            return base.ExecuteFunction<spRPTAccessorizationDetail_EF_Result>("spRPTAccessorizationDetail_EF", customerIDParameter, manufacturerIDParameter, locationIDsParameter);
        }

        /// <summary>
        /// The same accessorization log query as spRPTAccessorizationLog, but the work order dates
        /// are typed as nullable DateTime and are sent as date parameters, not text.
        /// </summary>
        public ObjectResult<spRPTAccessorizationLog_EF_Result> spRPTAccessorizationLog_EF(Nullable<int> customerID, Nullable<int> manufacturerID, string locationIDs, Nullable<System.DateTime> workOrderDateFrom, Nullable<System.DateTime> workOrderDateTo)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            var manufacturerIDParameter = manufacturerID.HasValue ?
                new ObjectParameter("ManufacturerID", manufacturerID) :
                new ObjectParameter("ManufacturerID", typeof(int));
    
            var locationIDsParameter = locationIDs != null ?
                new ObjectParameter("LocationIDs", locationIDs) :
                new ObjectParameter("LocationIDs", typeof(string));
    
            // A null date becomes a parameter declared as System.DateTime with a null value; for
            // example, with workOrderDateFrom = null and workOrderDateTo = 2021-03-31 the
            // procedure gets a null start and a set end.
            var workOrderDateFromParameter = workOrderDateFrom.HasValue ?
                new ObjectParameter("WorkOrderDateFrom", workOrderDateFrom) :
                new ObjectParameter("WorkOrderDateFrom", typeof(System.DateTime));
    
            var workOrderDateToParameter = workOrderDateTo.HasValue ?
                new ObjectParameter("WorkOrderDateTo", workOrderDateTo) :
                new ObjectParameter("WorkOrderDateTo", typeof(System.DateTime));
    
            return base.ExecuteFunction<spRPTAccessorizationLog_EF_Result>("spRPTAccessorizationLog_EF", customerIDParameter, manufacturerIDParameter, locationIDsParameter, workOrderDateFromParameter, workOrderDateToParameter);
        }

        /// <summary>
        /// Looks up by a single VIN string; only a null VIN becomes a database null, and an empty
        /// string is sent unchanged.
        /// </summary>
        public ObjectResult<dbo_spGetVehicleRecordByVIN_Result> dbo_spGetVehicleRecordByVIN(string vIN)
        {
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
    
            return base.ExecuteFunction<dbo_spGetVehicleRecordByVIN_Result>("dbo_spGetVehicleRecordByVIN", vINParameter);
        }

        /// <summary>
        /// These parameter names start in lower case ("customerID", "rampCode"), unlike the
        /// "CustomerID" used by most other methods here, and must keep the spelling used by this
        /// function import.
        /// </summary>
        public ObjectResult<dbo_spGetCustomerLocationFromCustomerIDAndRampCode_Result> dbo_spGetCustomerLocationFromCustomerIDAndRampCode(Nullable<int> customerID, string rampCode)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("customerID", customerID) :
                new ObjectParameter("customerID", typeof(int));
    
            var rampCodeParameter = rampCode != null ?
                new ObjectParameter("rampCode", rampCode) :
                new ObjectParameter("rampCode", typeof(string));
    
            // Both parameters go to dbo_spGetCustomerLocationFromCustomerIDAndRampCode, and the
            // rows come back as dbo_spGetCustomerLocationFromCustomerIDAndRampCode_Result.
            return base.ExecuteFunction<dbo_spGetCustomerLocationFromCustomerIDAndRampCode_Result>("dbo_spGetCustomerLocationFromCustomerIDAndRampCode", customerIDParameter, rampCodeParameter);
        }

        /// <summary>
        /// The lookup key is passed as a string in the parameter "melsabexSPLC", with its case kept
        /// as mapped.
        /// </summary>
        public ObjectResult<dbo_spGetLocationByMelsabexSPLC_Result> dbo_spGetLocationByMelsabexSPLC(string melsabexSPLC)
        {
            var melsabexSPLCParameter = melsabexSPLC != null ?
                new ObjectParameter("melsabexSPLC", melsabexSPLC) :
                new ObjectParameter("melsabexSPLC", typeof(string));
    
            return base.ExecuteFunction<dbo_spGetLocationByMelsabexSPLC_Result>("dbo_spGetLocationByMelsabexSPLC", melsabexSPLCParameter);
        }

        /// <summary>
        /// Uses the parameter name "VehicleID", while dbo_spGetVehicleLocationByVehicleID uses
        /// "vehicleID"; each name belongs to its own function import and is not interchangeable.
        /// </summary>
        public ObjectResult<dbo_spGetVehicleRecordByVehicleID_Result> dbo_spGetVehicleRecordByVehicleID(Nullable<int> vehicleID)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));
    
            return base.ExecuteFunction<dbo_spGetVehicleRecordByVehicleID_Result>("dbo_spGetVehicleRecordByVehicleID", vehicleIDParameter);
        }

        /// <summary>
        /// A single location id is sent as "locationID", null becoming a typed database null.
        /// </summary>
        public ObjectResult<dbo_spGetLocationByID_Result> dbo_spGetLocationByID(Nullable<int> locationID)
        {
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("locationID", locationID) :
                new ObjectParameter("locationID", typeof(int));
    
            return base.ExecuteFunction<dbo_spGetLocationByID_Result>("dbo_spGetLocationByID", locationIDParameter);
        }

        /// <summary>
        /// Takes a vehicle id like dbo_spGetVehicleRecordByVehicleID but names its parameter
        /// "vehicleID" and returns dbo_spGetVehicleLocationByVehicleID_Result rows.
        /// </summary>
        public ObjectResult<dbo_spGetVehicleLocationByVehicleID_Result> dbo_spGetVehicleLocationByVehicleID(Nullable<int> vehicleID)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("vehicleID", vehicleID) :
                new ObjectParameter("vehicleID", typeof(int));
    
            return base.ExecuteFunction<dbo_spGetVehicleLocationByVehicleID_Result>("dbo_spGetVehicleLocationByVehicleID", vehicleIDParameter);
        }

        /// <summary>
        /// The id is sent under the name "mfgID", the same name
        /// dbo_spGetYearFromVINYearAndManufacturer uses for its manufacturer id.
        /// </summary>
        public ObjectResult<dbo_spGetManufacturerByID_Result> dbo_spGetManufacturerByID(Nullable<int> mfgID)
        {
            var mfgIDParameter = mfgID.HasValue ?
                new ObjectParameter("mfgID", mfgID) :
                new ObjectParameter("mfgID", typeof(int));
    
            return base.ExecuteFunction<dbo_spGetManufacturerByID_Result>("dbo_spGetManufacturerByID", mfgIDParameter);
        }

        /// <summary>
        /// The argument is sent under the name "vmID", with null becoming a typed int parameter
        /// with a null value.
        /// </summary>
        public ObjectResult<dbo_spGetVINModelByID_Result> dbo_spGetVINModelByID(Nullable<int> vmID)
        {
            var vmIDParameter = vmID.HasValue ?
                new ObjectParameter("vmID", vmID) :
                new ObjectParameter("vmID", typeof(int));
    
            return base.ExecuteFunction<dbo_spGetVINModelByID_Result>("dbo_spGetVINModelByID", vmIDParameter);
        }

        /// <summary>
        /// Sends one customer id and returns dbo_spGetCustomerRecord_Result rows.
        /// </summary>
        public ObjectResult<dbo_spGetCustomerRecord_Result> dbo_spGetCustomerRecord(Nullable<int> customerID)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("customerID", customerID) :
                new ObjectParameter("customerID", typeof(int));
    
            return base.ExecuteFunction<dbo_spGetCustomerRecord_Result>("dbo_spGetCustomerRecord", customerIDParameter);
        }

        /// <summary>
        /// Returns ObjectResult&lt;string&gt;, a sequence of plain strings rather than rows of a
        /// result type, so callers read the value they need from the sequence.
        /// </summary>
        public ObjectResult<string> dbo_spGetYearFromVINYearAndManufacturer(Nullable<int> mfgID, string vinYear)
        {
            var mfgIDParameter = mfgID.HasValue ?
                new ObjectParameter("mfgID", mfgID) :
                new ObjectParameter("mfgID", typeof(int));
    
            // vinYear is passed as a string, so any conversion of the year happens in the
            // procedure, not in this method.
            var vinYearParameter = vinYear != null ?
                new ObjectParameter("vinYear", vinYear) :
                new ObjectParameter("vinYear", typeof(string));
    
            return base.ExecuteFunction<string>("dbo_spGetYearFromVINYearAndManufacturer", mfgIDParameter, vinYearParameter);
        }
    
        /// <summary>
        /// Returns ObjectResult&lt;Nullable&lt;int&gt;&gt;, so the procedure's output is a sequence
        /// of scalar ints that may be null, not entity rows.
        /// </summary>
        public ObjectResult<Nullable<int>> spLoadCorrectionsUpdateCarrier(Nullable<int> loadID, Nullable<int> carrierID, Nullable<int> userID)
        {
            var loadIDParameter = loadID.HasValue ?
                new ObjectParameter("LoadID", loadID) :
                new ObjectParameter("LoadID", typeof(int));
    
            var carrierIDParameter = carrierID.HasValue ?
                new ObjectParameter("CarrierID", carrierID) :
                new ObjectParameter("CarrierID", typeof(int));
    
            // This parameter is named "userID" in lower case while the other two in this method
            // start with upper case; each string must match the function import.
            var userIDParameter = userID.HasValue ?
                new ObjectParameter("userID", userID) :
                new ObjectParameter("userID", typeof(int));
    
            // The load, carrier and user ids are passed in that order to
            // spLoadCorrectionsUpdateCarrier.
            return base.ExecuteFunction<Nullable<int>>("spLoadCorrectionsUpdateCarrier", loadIDParameter, carrierIDParameter, userIDParameter);
        }

        /// <summary>
        /// Takes seven filters mixing a VIN list string, a departure date range and several ids,
        /// all with lower-case parameter names; each one left null goes to the procedure as a
        /// database null.
        /// </summary>
        public ObjectResult<spLoadsFetchForSCACCorrections_Result> spLoadsFetchForSCACCorrections(string vinList, Nullable<System.DateTime> departureStart, Nullable<System.DateTime> departureEnd, Nullable<int> carrierID, Nullable<int> origin, Nullable<int> destination, Nullable<int> loadID)
        {
            var vinListParameter = vinList != null ?
                new ObjectParameter("vinList", vinList) :
                new ObjectParameter("vinList", typeof(string));
    
            var departureStartParameter = departureStart.HasValue ?
                new ObjectParameter("departureStart", departureStart) :
                new ObjectParameter("departureStart", typeof(System.DateTime));
    
            var departureEndParameter = departureEnd.HasValue ?
                new ObjectParameter("departureEnd", departureEnd) :
                new ObjectParameter("departureEnd", typeof(System.DateTime));
    
            var carrierIDParameter = carrierID.HasValue ?
                new ObjectParameter("carrierID", carrierID) :
                new ObjectParameter("carrierID", typeof(int));
    
            var originParameter = origin.HasValue ?
                new ObjectParameter("origin", origin) :
                new ObjectParameter("origin", typeof(int));
    
            var destinationParameter = destination.HasValue ?
                new ObjectParameter("destination", destination) :
                new ObjectParameter("destination", typeof(int));
    
            var loadIDParameter = loadID.HasValue ?
                new ObjectParameter("loadID", loadID) :
                new ObjectParameter("loadID", typeof(int));
    
            // All seven parameters are always passed, valued or null, so the procedure gets the
            // full parameter list on every call.
            return base.ExecuteFunction<spLoadsFetchForSCACCorrections_Result>("spLoadsFetchForSCACCorrections", vinListParameter, departureStartParameter, departureEndParameter, carrierIDParameter, originParameter, destinationParameter, loadIDParameter);
        }
    
        /// <summary>
        /// Sends a customer id and a user id, and returns rows of
        /// dbo_spGetManufacturerByCustomerID_Result.
        /// </summary>
        public ObjectResult<dbo_spGetManufacturerByCustomerID_Result> dbo_spGetManufacturerByCustomerID(Nullable<int> customerID, Nullable<int> userID)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));
    
            return base.ExecuteFunction<dbo_spGetManufacturerByCustomerID_Result>("dbo_spGetManufacturerByCustomerID", customerIDParameter, userIDParameter);
        }
    
        /// <summary>
        /// Runs spLoadSelect with one load id; a null id is still sent, as a typed int parameter
        /// with a null value.
        /// </summary>
        public ObjectResult<spLoadSelect_Result> spLoadSelect(Nullable<int> loadID)
        {
            var loadIDParameter = loadID.HasValue ?
                new ObjectParameter("LoadID", loadID) :
                new ObjectParameter("LoadID", typeof(int));
    
            return base.ExecuteFunction<spLoadSelect_Result>("spLoadSelect", loadIDParameter);
        }
    
        /// <summary>
        /// Pairs a vehicle id with a location id; both use upper-case names here, unlike the
        /// lower-case "locationID" in dbo_spGetCustomerLocationByCustomerIDAndLocationID.
        /// </summary>
        public ObjectResult<dbo_spVehicleArrivalAndFirstMoveEventSelect_Result> dbo_spVehicleArrivalAndFirstMoveEventSelect(Nullable<int> vehicleID, Nullable<int> locationID)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));
    
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            return base.ExecuteFunction<dbo_spVehicleArrivalAndFirstMoveEventSelect_Result>("dbo_spVehicleArrivalAndFirstMoveEventSelect", vehicleIDParameter, locationIDParameter);
        }

        /// <summary>
        /// Both parameters use lower-case names, "customerID" and "locationID", matching this
        /// function import rather than the upper-case names used elsewhere.
        /// </summary>
        public ObjectResult<dbo_spGetCustomerLocationByCustomerIDAndLocationID_Result> dbo_spGetCustomerLocationByCustomerIDAndLocationID(Nullable<int> customerID, Nullable<int> locationID)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("customerID", customerID) :
                new ObjectParameter("customerID", typeof(int));
    
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("locationID", locationID) :
                new ObjectParameter("locationID", typeof(int));
    
            // Returns the procedure's rows as
            // dbo_spGetCustomerLocationByCustomerIDAndLocationID_Result, enumerable only once like
            // every ObjectResult returned here.
            return base.ExecuteFunction<dbo_spGetCustomerLocationByCustomerIDAndLocationID_Result>("dbo_spGetCustomerLocationByCustomerIDAndLocationID", customerIDParameter, locationIDParameter);
        }
    }
}
