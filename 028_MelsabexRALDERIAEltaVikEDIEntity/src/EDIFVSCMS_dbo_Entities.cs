/*
 * Exposes a set of database stored procedures as typed C# methods on a context derived from
 * BaseContext. Each method turns its arguments into named ObjectParameter objects and passes the
 * procedure name plus those parameters to the inherited ExecuteFunction. That call returns an
 * ObjectResult of a result type, a nullable scalar or a string. When an argument is null, the
 * method sends a parameter that carries only a CLR type and no value. The three constructors
 * differ only in how the connection is found, and each one turns lazy loading on. The methods
 * write no fields; any shared state lives in the base context.
 */
using System;
using Melsabex.RALDERIA.EltaVik.EDI.Entity;

namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    /// <summary>
    /// No Metadata Documentation available.
    /// </summary>
    public class EDIFVSCMS_dbo_Entities : BaseContext
    {
        /// <summary>
        /// Holds the same text that the constructors pass as a literal to the base class. Changing
        /// this constant alone does not change the name the parameterless constructor uses.
        /// </summary>
        public const string ConnectionString = "EDIFVSCMS_dbo_Entities";
        /// <summary>
        /// Matches the container name every constructor passes to the base. Each function name
        /// given to ExecuteFunction is looked up within this container, so the two must stay in
        /// step with the model.
        /// </summary>
        public const string ContainerName = "EDIFVSCMS_dbo_Entities";

        #region Constructors

        /// <summary>
        /// Initializes a new EDIFVSCMS_dbo_Entities object using the 'EDIFVSCMS_dbo_Entities' connection string.
        /// </summary>
        public EDIFVSCMS_dbo_Entities() : base("EDIFVSCMS_dbo_Entities", "EDIFVSCMS_dbo_Entities")
        {
            // With lazy loading on, navigation properties of entities materialized through this
            // instance are fetched when first read. Each of the three constructors repeats this
            // setting, so the behaviour is the same whichever one is used.
            ContextOptions.LazyLoadingEnabled = true;
        }
        
        /// <summary>
        /// Initialize a new EDIFVSCMS_dbo_Entities object.
        /// </summary>
        public EDIFVSCMS_dbo_Entities(string connectionString) : base(connectionString, "EDIFVSCMS_dbo_Entities")
        {
            // The caller supplies its own connection string, and the container name stays fixed.
            // Lazy loading is switched on here as well, so a caller-supplied connection behaves
            // the same as the default one.
            ContextOptions.LazyLoadingEnabled = true;
        }

        /// <summary>
        /// Initialize a new EDIFVSCMS_dbo_Entities object.
        /// </summary>
        public EDIFVSCMS_dbo_Entities(System.Data.EntityClient.EntityConnection connection) : base(connection, "EDIFVSCMS_dbo_Entities")
        {
            // This overload wraps an EntityConnection that already exists. Lazy loading is set
            // after the base constructor has run, because ContextOptions belongs to the base
            // context.
            ContextOptions.LazyLoadingEnabled = true;
        }

        #endregion
        #region Function Imports
    
        /// <summary>
        /// Reports activity for one user over a date range. Each nullable argument is mapped to a
        /// named parameter before the call. The name strings, such as "UserID", must match the
        /// parameter names of the function import, not the C# argument names.
        /// </summary>
        public System.Data.Objects.ObjectResult<spRPTCasperRawActivitySummary_Result> spRPTCasperRawActivitySummary(global::System.Nullable<int> userID, global::System.Nullable<global::System.DateTime> dateStart, global::System.Nullable<global::System.DateTime> dateEnd)
        {
            // For example, userID = 5 becomes ObjectParameter("UserID", 5). A null userID becomes
            // ObjectParameter("UserID", typeof(int)), whose Value is left unset, so the procedure
            // receives a database null of type int instead of the call failing.
            var userIDParameter = userID.HasValue ? new System.Data.Objects.ObjectParameter("UserID", userID) : new System.Data.Objects.ObjectParameter("UserID", typeof(int));
            var dateStartParameter = dateStart.HasValue ? new System.Data.Objects.ObjectParameter("DateStart", dateStart) : new System.Data.Objects.ObjectParameter("DateStart", typeof(global::System.DateTime));
            var dateEndParameter = dateEnd.HasValue ? new System.Data.Objects.ObjectParameter("DateEnd", dateEnd) : new System.Data.Objects.ObjectParameter("DateEnd", typeof(global::System.DateTime));
    
            // ExecuteFunction runs the store command when it is called. The returned ObjectResult
            // can be enumerated only once, so a caller that needs the rows twice should copy them
            // into a list first.
            return this.ExecuteFunction<spRPTCasperRawActivitySummary_Result>("spRPTCasperRawActivitySummary", userIDParameter, dateStartParameter, dateEndParameter);
        }
    
        /// <summary>
        /// Takes the same three arguments as the activity summary and maps them the same way, but
        /// targets a different procedure and returns rows of its own result type.
        /// </summary>
        public System.Data.Objects.ObjectResult<spRPTCasperRawDeviceSummary_Result> spRPTCasperRawDeviceSummary(global::System.Nullable<int> userID, global::System.Nullable<global::System.DateTime> dateStart, global::System.Nullable<global::System.DateTime> dateEnd)
        {
            var userIDParameter = userID.HasValue ? new System.Data.Objects.ObjectParameter("UserID", userID) : new System.Data.Objects.ObjectParameter("UserID", typeof(int));
            var dateStartParameter = dateStart.HasValue ? new System.Data.Objects.ObjectParameter("DateStart", dateStart) : new System.Data.Objects.ObjectParameter("DateStart", typeof(global::System.DateTime));
            var dateEndParameter = dateEnd.HasValue ? new System.Data.Objects.ObjectParameter("DateEnd", dateEnd) : new System.Data.Objects.ObjectParameter("DateEnd", typeof(global::System.DateTime));
    
            // The parameters are passed in the same order they were built. The name strings, not
            // this order, tie each value to its procedure parameter.
            return this.ExecuteFunction<spRPTCasperRawDeviceSummary_Result>("spRPTCasperRawDeviceSummary", userIDParameter, dateStartParameter, dateEndParameter);
        }
    
        /// <summary>
        /// Returns a sequence of nullable ints keyed by a location code and a customer. A string
        /// argument is tested against null, while value types are tested with HasValue.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> spLocationAliasFetchLocationIDbyLocationCode(string locationCode, global::System.Nullable<int> customerID)
        {
            // A null locationCode becomes a typed string parameter with no value. Any non-null
            // string, whatever its content, is sent exactly as given, with no trimming or case
            // change in this method.
            var locationCodeParameter = locationCode != null ?
                new System.Data.Objects.ObjectParameter("LocationCode", locationCode) :
                new System.Data.Objects.ObjectParameter("LocationCode", typeof(string));
    
            var customerIDParameter = customerID.HasValue ?
                new System.Data.Objects.ObjectParameter("CustomerID", customerID) :
                new System.Data.Objects.ObjectParameter("CustomerID", typeof(int));
    
            // The result element is Nullable<int>, so each returned row can carry a database null.
            // Callers reading the first element have to check HasValue.
            return this.ExecuteFunction<Nullable<int>>("spLocationAliasFetchLocationIDbyLocationCode", locationCodeParameter, customerIDParameter);
        }
    
        /// <summary>
        /// Takes six optional filters, and each one is sent as a typed null when it is absent. For
        /// example, carrierID = null and damagesOnly = true give CarrierID with no value and
        /// DamagesOnly = true.
        /// </summary>
        public System.Data.Objects.ObjectResult<spDamagePreventionRoutingMatrixSelectEDIPartnerID_Result> spDamagePreventionRoutingMatrixSelectEDIPartnerID(global::System.Nullable<int> locationID, global::System.Nullable<int> carrierID, global::System.Nullable<int> surveyTypeID, global::System.Nullable<int> companyID, global::System.Nullable<bool> damagesOnly, global::System.Nullable<int> agencyID)
        {
            var locationIDParameter = locationID.HasValue ? new System.Data.Objects.ObjectParameter("LocationID", locationID) : new System.Data.Objects.ObjectParameter("LocationID", typeof(int));
            var carrierIDParameter = carrierID.HasValue ? new System.Data.Objects.ObjectParameter("CarrierID", carrierID) : new System.Data.Objects.ObjectParameter("CarrierID", typeof(int));
            var surveyTypeIDParameter = surveyTypeID.HasValue ? new System.Data.Objects.ObjectParameter("SurveyTypeID", surveyTypeID) : new System.Data.Objects.ObjectParameter("SurveyTypeID", typeof(int));
            var companyIDParameter = companyID.HasValue ? new System.Data.Objects.ObjectParameter("CompanyID", companyID) : new System.Data.Objects.ObjectParameter("CompanyID", typeof(int));
            // The bool parameter follows the same rule as the ints. A null damagesOnly is sent as
            // a typed bool parameter with no value, not as false, so the procedure can tell "not
            // given" apart from false.
            var damagesOnlyParameter = damagesOnly.HasValue ? new System.Data.Objects.ObjectParameter("DamagesOnly", damagesOnly) : new System.Data.Objects.ObjectParameter("DamagesOnly", typeof(bool));
            var agencyIDParameter = agencyID.HasValue ? new System.Data.Objects.ObjectParameter("AgencyID", agencyID) : new System.Data.Objects.ObjectParameter("AgencyID", typeof(int));
    
            // The six parameters are forwarded in declaration order, and the rows come back as
            // spDamagePreventionRoutingMatrixSelectEDIPartnerID_Result.
            return this.ExecuteFunction<spDamagePreventionRoutingMatrixSelectEDIPartnerID_Result>("spDamagePreventionRoutingMatrixSelectEDIPartnerID", locationIDParameter, carrierIDParameter, surveyTypeIDParameter, companyIDParameter, damagesOnlyParameter, agencyIDParameter);
        }
    
        /// <summary>
        /// Takes a single carrier filter and returns a sequence of nullable ints. Whether the count
        /// is positive is left to the caller to read from the result.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> spEDIExportCarrierReleaseRecordCountByCarrierID(global::System.Nullable<int> carrierID)
        {
            var carrierIDParameter = carrierID.HasValue ?
                new System.Data.Objects.ObjectParameter("CarrierID", carrierID) :
                new System.Data.Objects.ObjectParameter("CarrierID", typeof(int));
    
            // No element is read here. The caller must enumerate the result, once, to obtain the
            // value.
            return this.ExecuteFunction<Nullable<int>>("spEDIExportCarrierReleaseRecordCountByCarrierID", carrierIDParameter);
        }
    
        /// <summary>
        /// Takes both a carrier and a batch identifier. Either one may be null, and a null is
        /// passed through as a typed database null instead of being rejected.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> spEDIExportCarrierReleaseUpdateBatchIDByCarrierID(global::System.Nullable<int> carrierID, global::System.Nullable<int> eDIBatchID)
        {
            var carrierIDParameter = carrierID.HasValue ?
                new System.Data.Objects.ObjectParameter("CarrierID", carrierID) :
                new System.Data.Objects.ObjectParameter("CarrierID", typeof(int));
    
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIBatchID", eDIBatchID) :
                new System.Data.Objects.ObjectParameter("EDIBatchID", typeof(int));
    
            // CarrierID is sent before EDIBatchID. The ObjectResult is returned without being
            // enumerated, so whatever the procedure selects stays unread until the caller
            // enumerates it.
            return this.ExecuteFunction<Nullable<int>>("spEDIExportCarrierReleaseUpdateBatchIDByCarrierID", carrierIDParameter, eDIBatchIDParameter);
        }
    
        /// <summary>
        /// Looks up rows by an error number and a table name. The procedure name itself carries a
        /// dbo_ prefix, and it must match the function import exactly.
        /// </summary>
        public System.Data.Objects.ObjectResult<dbo_spGetDealerErrorMsgDataEF_Result> dbo_spGetDealerErrorMsgDataEF(global::System.Nullable<int> errorNumber, string tableName)
        {
            var errorNumberParameter = errorNumber.HasValue ?
                new System.Data.Objects.ObjectParameter("ErrorNumber", errorNumber) :
                new System.Data.Objects.ObjectParameter("ErrorNumber", typeof(int));
    
            // A null tableName becomes a typed string parameter, so the procedure receives a
            // database null instead of the call throwing.
            var tableNameParameter = tableName != null ?
                new System.Data.Objects.ObjectParameter("TableName", tableName) :
                new System.Data.Objects.ObjectParameter("TableName", typeof(string));
    
            return this.ExecuteFunction<dbo_spGetDealerErrorMsgDataEF_Result>("dbo_spGetDealerErrorMsgDataEF", errorNumberParameter, tableNameParameter);
        }
    
        /// <summary>
        /// Takes eleven arguments for one staging row. All of them are strings except
        /// importBatchID. No validation, length check or conversion happens here, so bad values
        /// surface only as database errors when ExecuteFunction runs.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<decimal>> dbo_spEDIExportTalvedex540StageInsertData_EF(string sCAC, string yard, string railHead, global::System.Nullable<int> importBatchID, string vIN, string departureDate, string routeCode, string routeCode2, string invoiceNumber, string rate, string vON)
        {
            var sCACParameter = sCAC != null ?
                new System.Data.Objects.ObjectParameter("SCAC", sCAC) :
                new System.Data.Objects.ObjectParameter("SCAC", typeof(string));
    
            var yardParameter = yard != null ?
                new System.Data.Objects.ObjectParameter("Yard", yard) :
                new System.Data.Objects.ObjectParameter("Yard", typeof(string));
    
            var railHeadParameter = railHead != null ?
                new System.Data.Objects.ObjectParameter("RailHead", railHead) :
                new System.Data.Objects.ObjectParameter("RailHead", typeof(string));
    
            var importBatchIDParameter = importBatchID.HasValue ?
                new System.Data.Objects.ObjectParameter("ImportBatchID", importBatchID) :
                new System.Data.Objects.ObjectParameter("ImportBatchID", typeof(int));
    
            var vINParameter = vIN != null ?
                new System.Data.Objects.ObjectParameter("VIN", vIN) :
                new System.Data.Objects.ObjectParameter("VIN", typeof(string));
    
            // departureDate is passed as a string, not a DateTime. Any date formatting therefore
            // has to be done by the caller before this call.
            var departureDateParameter = departureDate != null ?
                new System.Data.Objects.ObjectParameter("DepartureDate", departureDate) :
                new System.Data.Objects.ObjectParameter("DepartureDate", typeof(string));
    
            var routeCodeParameter = routeCode != null ?
                new System.Data.Objects.ObjectParameter("RouteCode", routeCode) :
                new System.Data.Objects.ObjectParameter("RouteCode", typeof(string));
    
            var routeCode2Parameter = routeCode2 != null ?
                new System.Data.Objects.ObjectParameter("RouteCode2", routeCode2) :
                new System.Data.Objects.ObjectParameter("RouteCode2", typeof(string));
    
            var invoiceNumberParameter = invoiceNumber != null ?
                new System.Data.Objects.ObjectParameter("InvoiceNumber", invoiceNumber) :
                new System.Data.Objects.ObjectParameter("InvoiceNumber", typeof(string));
    
            // rate is likewise sent as text. A numeric value must be formatted by the caller, and
            // the database decides how the text is interpreted.
            var rateParameter = rate != null ?
                new System.Data.Objects.ObjectParameter("Rate", rate) :
                new System.Data.Objects.ObjectParameter("Rate", typeof(string));
    
            var vONParameter = vON != null ?
                new System.Data.Objects.ObjectParameter("VON", vON) :
                new System.Data.Objects.ObjectParameter("VON", typeof(string));
    
            // The eleven parameters are sent in this order and the result elements are
            // Nullable<decimal>. For example, a caller would read the first element of the
            // enumerated result to obtain the returned value.
            return this.ExecuteFunction<Nullable<decimal>>("dbo_spEDIExportTalvedex540StageInsertData_EF", sCACParameter, yardParameter, railHeadParameter, importBatchIDParameter, vINParameter, departureDateParameter, routeCodeParameter, routeCode2Parameter, invoiceNumberParameter, rateParameter, vONParameter);
        }
    
        /// <summary>
        /// Takes location and carrier filters and returns rows of the route-details result type.
        /// Null filters are sent as typed nulls.
        /// </summary>
        public System.Data.Objects.ObjectResult<dbo_spDamagePreventionRoutingMatrixSelectRouteDetails_Result> dbo_spDamagePreventionRoutingMatrixSelectRouteDetails(global::System.Nullable<int> locationID, global::System.Nullable<int> carrierID)
        {
            var locationIDParameter = locationID.HasValue ?
                new System.Data.Objects.ObjectParameter("LocationID", locationID) :
                new System.Data.Objects.ObjectParameter("LocationID", typeof(int));
    
            var carrierIDParameter = carrierID.HasValue ?
                new System.Data.Objects.ObjectParameter("CarrierID", carrierID) :
                new System.Data.Objects.ObjectParameter("CarrierID", typeof(int));
    
            return this.ExecuteFunction<dbo_spDamagePreventionRoutingMatrixSelectRouteDetails_Result>("dbo_spDamagePreventionRoutingMatrixSelectRouteDetails", locationIDParameter, carrierIDParameter);
        }
    
        /// <summary>
        /// Takes seven optional filters. Six are value types checked with HasValue, and description
        /// is a string checked against null.
        /// </summary>
        public System.Data.Objects.ObjectResult<dbo_spDamagePreventionRoutingMatrixSelectRoutes_Result> dbo_spDamagePreventionRoutingMatrixSelectRoutes(global::System.Nullable<int> siteID, global::System.Nullable<int> companyID, global::System.Nullable<int> carrierID, global::System.Nullable<int> eDIPartnerID, global::System.Nullable<int> surveyTypeID, global::System.Nullable<bool> damages, string description)
        {
            var siteIDParameter = siteID.HasValue ?
                new System.Data.Objects.ObjectParameter("SiteID", siteID) :
                new System.Data.Objects.ObjectParameter("SiteID", typeof(int));
    
            var companyIDParameter = companyID.HasValue ?
                new System.Data.Objects.ObjectParameter("CompanyID", companyID) :
                new System.Data.Objects.ObjectParameter("CompanyID", typeof(int));
    
            var carrierIDParameter = carrierID.HasValue ?
                new System.Data.Objects.ObjectParameter("CarrierID", carrierID) :
                new System.Data.Objects.ObjectParameter("CarrierID", typeof(int));
    
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new System.Data.Objects.ObjectParameter("EDIPartnerID", typeof(int));
    
            var surveyTypeIDParameter = surveyTypeID.HasValue ?
                new System.Data.Objects.ObjectParameter("SurveyTypeID", surveyTypeID) :
                new System.Data.Objects.ObjectParameter("SurveyTypeID", typeof(int));
    
            // As with the other bool arguments, a null damages value is sent as a typed bool with
            // no value, so it stays distinct from false.
            var damagesParameter = damages.HasValue ?
                new System.Data.Objects.ObjectParameter("Damages", damages) :
                new System.Data.Objects.ObjectParameter("Damages", typeof(bool));
    
            var descriptionParameter = description != null ?
                new System.Data.Objects.ObjectParameter("Description", description) :
                new System.Data.Objects.ObjectParameter("Description", typeof(string));
    
            // The order here follows the C# argument list: site, company, carrier, partner, survey
            // type, damages, description.
            return this.ExecuteFunction<dbo_spDamagePreventionRoutingMatrixSelectRoutes_Result>("dbo_spDamagePreventionRoutingMatrixSelectRoutes", siteIDParameter, companyIDParameter, carrierIDParameter, eDIPartnerIDParameter, surveyTypeIDParameter, damagesParameter, descriptionParameter);
        }
    
        /// <summary>
        /// Stages one yard-arrival record from eight arguments. The event date travels as a
        /// DateTime, unlike the string dates in the Talvedex540 insert.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> dbo_spEDIExportYardArrivalManufacturerStageInsert_EF(global::System.Nullable<int> locationID, global::System.Nullable<int> manufacturerID, global::System.Nullable<int> vehicleEventID, string wholeVIN, global::System.Nullable<global::System.DateTime> eventDate, string railCar, string transportationType, string carrierCode)
        {
            var locationIDParameter = locationID.HasValue ?
                new System.Data.Objects.ObjectParameter("LocationID", locationID) :
                new System.Data.Objects.ObjectParameter("LocationID", typeof(int));
    
            var manufacturerIDParameter = manufacturerID.HasValue ?
                new System.Data.Objects.ObjectParameter("ManufacturerID", manufacturerID) :
                new System.Data.Objects.ObjectParameter("ManufacturerID", typeof(int));
    
            var vehicleEventIDParameter = vehicleEventID.HasValue ?
                new System.Data.Objects.ObjectParameter("VehicleEventID", vehicleEventID) :
                new System.Data.Objects.ObjectParameter("VehicleEventID", typeof(int));
    
            var wholeVINParameter = wholeVIN != null ?
                new System.Data.Objects.ObjectParameter("WholeVIN", wholeVIN) :
                new System.Data.Objects.ObjectParameter("WholeVIN", typeof(string));
    
            // A null eventDate is sent as a typed DateTime parameter with no value, so the
            // database receives a null and not DateTime.MinValue.
            var eventDateParameter = eventDate.HasValue ?
                new System.Data.Objects.ObjectParameter("EventDate", eventDate) :
                new System.Data.Objects.ObjectParameter("EventDate", typeof(global::System.DateTime));
    
            var railCarParameter = railCar != null ?
                new System.Data.Objects.ObjectParameter("RailCar", railCar) :
                new System.Data.Objects.ObjectParameter("RailCar", typeof(string));
    
            var transportationTypeParameter = transportationType != null ?
                new System.Data.Objects.ObjectParameter("TransportationType", transportationType) :
                new System.Data.Objects.ObjectParameter("TransportationType", typeof(string));
    
            var carrierCodeParameter = carrierCode != null ?
                new System.Data.Objects.ObjectParameter("CarrierCode", carrierCode) :
                new System.Data.Objects.ObjectParameter("CarrierCode", typeof(string));
    
            // Returns nullable ints, and the caller reads any value the procedure selects from the
            // enumerated result.
            return this.ExecuteFunction<Nullable<int>>("dbo_spEDIExportYardArrivalManufacturerStageInsert_EF", locationIDParameter, manufacturerIDParameter, vehicleEventIDParameter, wholeVINParameter, eventDateParameter, railCarParameter, transportationTypeParameter, carrierCodeParameter);
        }
    
        /// <summary>
        /// Takes fifteen arguments, the longest parameter list in this context. Ints are checked
        /// with HasValue and strings against null, following the same rule as everywhere else.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> spEDIExportYardDepartureManufacturerStageInsert_EF(global::System.Nullable<int> locationID, global::System.Nullable<int> manufacturerID, global::System.Nullable<int> vehicleEventID, string wholeVIN, global::System.Nullable<global::System.DateTime> eventDate, global::System.Nullable<int> transportationModeID, string sCAC, string dealerCode, global::System.Nullable<int> groupNumber, string loadNumber, string transportationType, string rowNumber, string railCarType, string wayBill, string bOL)
        {
            var locationIDParameter = locationID.HasValue ?
                new System.Data.Objects.ObjectParameter("LocationID", locationID) :
                new System.Data.Objects.ObjectParameter("LocationID", typeof(int));
    
            var manufacturerIDParameter = manufacturerID.HasValue ?
                new System.Data.Objects.ObjectParameter("ManufacturerID", manufacturerID) :
                new System.Data.Objects.ObjectParameter("ManufacturerID", typeof(int));
    
            var vehicleEventIDParameter = vehicleEventID.HasValue ?
                new System.Data.Objects.ObjectParameter("VehicleEventID", vehicleEventID) :
                new System.Data.Objects.ObjectParameter("VehicleEventID", typeof(int));
    
            var wholeVINParameter = wholeVIN != null ?
                new System.Data.Objects.ObjectParameter("WholeVIN", wholeVIN) :
                new System.Data.Objects.ObjectParameter("WholeVIN", typeof(string));
    
            var eventDateParameter = eventDate.HasValue ?
                new System.Data.Objects.ObjectParameter("EventDate", eventDate) :
                new System.Data.Objects.ObjectParameter("EventDate", typeof(global::System.DateTime));
    
            // transportationModeID is an int identifier. The separate transportationType argument
            // below is sent as free text, so both can be given together.
            var transportationModeIDParameter = transportationModeID.HasValue ?
                new System.Data.Objects.ObjectParameter("TransportationModeID", transportationModeID) :
                new System.Data.Objects.ObjectParameter("TransportationModeID", typeof(int));
    
            var sCACParameter = sCAC != null ?
                new System.Data.Objects.ObjectParameter("SCAC", sCAC) :
                new System.Data.Objects.ObjectParameter("SCAC", typeof(string));
    
            var dealerCodeParameter = dealerCode != null ?
                new System.Data.Objects.ObjectParameter("DealerCode", dealerCode) :
                new System.Data.Objects.ObjectParameter("DealerCode", typeof(string));
    
            var groupNumberParameter = groupNumber.HasValue ?
                new System.Data.Objects.ObjectParameter("GroupNumber", groupNumber) :
                new System.Data.Objects.ObjectParameter("GroupNumber", typeof(int));
    
            var loadNumberParameter = loadNumber != null ?
                new System.Data.Objects.ObjectParameter("LoadNumber", loadNumber) :
                new System.Data.Objects.ObjectParameter("LoadNumber", typeof(string));
    
            var transportationTypeParameter = transportationType != null ?
                new System.Data.Objects.ObjectParameter("TransportationType", transportationType) :
                new System.Data.Objects.ObjectParameter("TransportationType", typeof(string));
    
            var rowNumberParameter = rowNumber != null ?
                new System.Data.Objects.ObjectParameter("RowNumber", rowNumber) :
                new System.Data.Objects.ObjectParameter("RowNumber", typeof(string));
    
            var railCarTypeParameter = railCarType != null ?
                new System.Data.Objects.ObjectParameter("RailCarType", railCarType) :
                new System.Data.Objects.ObjectParameter("RailCarType", typeof(string));
    
            var wayBillParameter = wayBill != null ?
                new System.Data.Objects.ObjectParameter("WayBill", wayBill) :
                new System.Data.Objects.ObjectParameter("WayBill", typeof(string));
    
            var bOLParameter = bOL != null ?
                new System.Data.Objects.ObjectParameter("BOL", bOL) :
                new System.Data.Objects.ObjectParameter("BOL", typeof(string));
    
            // Note that this function name has no dbo_ prefix even though the matching arrival
            // method's name does. Each literal must match its own function import.
            return this.ExecuteFunction<Nullable<int>>("spEDIExportYardDepartureManufacturerStageInsert_EF", locationIDParameter, manufacturerIDParameter, vehicleEventIDParameter, wholeVINParameter, eventDateParameter, transportationModeIDParameter, sCACParameter, dealerCodeParameter, groupNumberParameter, loadNumberParameter, transportationTypeParameter, rowNumberParameter, railCarTypeParameter, wayBillParameter, bOLParameter);
        }
    
        /// <summary>
        /// Takes a location code and a customer identifier and returns nullable ints. The code is
        /// passed as a string parameter named "SPLC".
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> dbo_spGetNonDealerLocationFromLocationAliasBySPLCEF(string sPLC, global::System.Nullable<int> customerID)
        {
            var sPLCParameter = sPLC != null ?
                new System.Data.Objects.ObjectParameter("SPLC", sPLC) :
                new System.Data.Objects.ObjectParameter("SPLC", typeof(string));
    
            var customerIDParameter = customerID.HasValue ?
                new System.Data.Objects.ObjectParameter("CustomerID", customerID) :
                new System.Data.Objects.ObjectParameter("CustomerID", typeof(int));
    
            return this.ExecuteFunction<Nullable<int>>("dbo_spGetNonDealerLocationFromLocationAliasBySPLCEF", sPLCParameter, customerIDParameter);
        }
    
        /// <summary>
        /// Takes one VIN and returns a sequence of strings. The ACESG10 lookups that follow share
        /// this shape and differ only in the procedure they call.
        /// </summary>
        public System.Data.Objects.ObjectResult<string> spEDIImportACESG10StageFetchCurrentAllocationNumber(string vIN)
        {
            var vINParameter = vIN != null ?
                new System.Data.Objects.ObjectParameter("VIN", vIN) :
                new System.Data.Objects.ObjectParameter("VIN", typeof(string));
    
            // The string element type means each returned row's single column is read as text. A
            // row holding a database null yields a null string element.
            return this.ExecuteFunction<string>("spEDIImportACESG10StageFetchCurrentAllocationNumber", vINParameter);
        }
    
        /// <summary>
        /// Has the same signature as the method above but calls a separately named procedure.
        /// Callers must choose the name that matches the allocation value they need.
        /// </summary>
        public System.Data.Objects.ObjectResult<string> spEDIImportACESG10StageAllocationNumberFetchByVIN(string vIN)
        {
            var vINParameter = vIN != null ?
                new System.Data.Objects.ObjectParameter("VIN", vIN) :
                new System.Data.Objects.ObjectParameter("VIN", typeof(string));
    
            return this.ExecuteFunction<string>("spEDIImportACESG10StageAllocationNumberFetchByVIN", vINParameter);
        }
    
        /// <summary>
        /// Takes a VIN and returns strings read from a single column of the procedure's result.
        /// </summary>
        public System.Data.Objects.ObjectResult<string> spEDIImportACESG10StageFetchSCACByVIN(string vIN)
        {
            var vINParameter = vIN != null ?
                new System.Data.Objects.ObjectParameter("VIN", vIN) :
                new System.Data.Objects.ObjectParameter("VIN", typeof(string));
    
            return this.ExecuteFunction<string>("spEDIImportACESG10StageFetchSCACByVIN", vINParameter);
        }
    
        /// <summary>
        /// This is the last of the four VIN-keyed string lookups. A null vIN is still sent, as a
        /// typed string null.
        /// </summary>
        public System.Data.Objects.ObjectResult<string> spEDIImportACESG10StageFetchShipToDealerByVIN(string vIN)
        {
            var vINParameter = vIN != null ?
                new System.Data.Objects.ObjectParameter("VIN", vIN) :
                new System.Data.Objects.ObjectParameter("VIN", typeof(string));
    
            return this.ExecuteFunction<string>("spEDIImportACESG10StageFetchShipToDealerByVIN", vINParameter);
        }
    
        /// <summary>
        /// Takes nine arguments for a new routing-matrix row. Note that this parameter is named
        /// "SurveyType", while the select and update methods use "SurveyTypeID".
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<decimal>> spDamagePreventionRoutingMatrixInsert(global::System.Nullable<int> locationID, global::System.Nullable<int> carrierID, global::System.Nullable<int> companyID, global::System.Nullable<int> agencyID, global::System.Nullable<int> eDIPartnerID, global::System.Nullable<bool> damagesOnly, global::System.Nullable<int> surveyType, string description, global::System.Nullable<int> createdByUserID)
        {
            var locationIDParameter = locationID.HasValue ?
                new System.Data.Objects.ObjectParameter("LocationID", locationID) :
                new System.Data.Objects.ObjectParameter("LocationID", typeof(int));
    
            var carrierIDParameter = carrierID.HasValue ?
                new System.Data.Objects.ObjectParameter("CarrierID", carrierID) :
                new System.Data.Objects.ObjectParameter("CarrierID", typeof(int));
    
            var companyIDParameter = companyID.HasValue ?
                new System.Data.Objects.ObjectParameter("CompanyID", companyID) :
                new System.Data.Objects.ObjectParameter("CompanyID", typeof(int));
    
            var agencyIDParameter = agencyID.HasValue ?
                new System.Data.Objects.ObjectParameter("AgencyID", agencyID) :
                new System.Data.Objects.ObjectParameter("AgencyID", typeof(int));
    
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new System.Data.Objects.ObjectParameter("EDIPartnerID", typeof(int));
    
            var damagesOnlyParameter = damagesOnly.HasValue ?
                new System.Data.Objects.ObjectParameter("DamagesOnly", damagesOnly) :
                new System.Data.Objects.ObjectParameter("DamagesOnly", typeof(bool));
    
            var surveyTypeParameter = surveyType.HasValue ?
                new System.Data.Objects.ObjectParameter("SurveyType", surveyType) :
                new System.Data.Objects.ObjectParameter("SurveyType", typeof(int));
    
            var descriptionParameter = description != null ?
                new System.Data.Objects.ObjectParameter("Description", description) :
                new System.Data.Objects.ObjectParameter("Description", typeof(string));
    
            var createdByUserIDParameter = createdByUserID.HasValue ?
                new System.Data.Objects.ObjectParameter("CreatedByUserID", createdByUserID) :
                new System.Data.Objects.ObjectParameter("CreatedByUserID", typeof(int));
    
            // The result element is Nullable<decimal>, unlike the int results returned by the
            // update method below.
            return this.ExecuteFunction<Nullable<decimal>>("spDamagePreventionRoutingMatrixInsert", locationIDParameter, carrierIDParameter, companyIDParameter, agencyIDParameter, eDIPartnerIDParameter, damagesOnlyParameter, surveyTypeParameter, descriptionParameter, createdByUserIDParameter);
        }
    
        /// <summary>
        /// Takes the row identifier first and then the fields to change, including the active flag
        /// and the user recorded as deactivating it.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> spDamagePreventionRoutingMatrixUpdate(global::System.Nullable<int> damagePreventionRoutingMatrixID, global::System.Nullable<int> surveyTypeID, global::System.Nullable<int> companyID, global::System.Nullable<bool> damagesOnly, global::System.Nullable<bool> active, string description, global::System.Nullable<int> deactivatedByUserID, global::System.Nullable<int> carrierID)
        {
            var damagePreventionRoutingMatrixIDParameter = damagePreventionRoutingMatrixID.HasValue ?
                new System.Data.Objects.ObjectParameter("DamagePreventionRoutingMatrixID", damagePreventionRoutingMatrixID) :
                new System.Data.Objects.ObjectParameter("DamagePreventionRoutingMatrixID", typeof(int));
    
            var surveyTypeIDParameter = surveyTypeID.HasValue ?
                new System.Data.Objects.ObjectParameter("SurveyTypeID", surveyTypeID) :
                new System.Data.Objects.ObjectParameter("SurveyTypeID", typeof(int));
    
            var companyIDParameter = companyID.HasValue ?
                new System.Data.Objects.ObjectParameter("CompanyID", companyID) :
                new System.Data.Objects.ObjectParameter("CompanyID", typeof(int));
    
            var damagesOnlyParameter = damagesOnly.HasValue ?
                new System.Data.Objects.ObjectParameter("DamagesOnly", damagesOnly) :
                new System.Data.Objects.ObjectParameter("DamagesOnly", typeof(bool));
    
            // A null active is sent as a typed bool null, not as false. Passing false sends a real
            // value to the procedure.
            var activeParameter = active.HasValue ?
                new System.Data.Objects.ObjectParameter("Active", active) :
                new System.Data.Objects.ObjectParameter("Active", typeof(bool));
    
            var descriptionParameter = description != null ?
                new System.Data.Objects.ObjectParameter("Description", description) :
                new System.Data.Objects.ObjectParameter("Description", typeof(string));
    
            var deactivatedByUserIDParameter = deactivatedByUserID.HasValue ?
                new System.Data.Objects.ObjectParameter("DeactivatedByUserID", deactivatedByUserID) :
                new System.Data.Objects.ObjectParameter("DeactivatedByUserID", typeof(int));
    
            var carrierIDParameter = carrierID.HasValue ?
                new System.Data.Objects.ObjectParameter("CarrierID", carrierID) :
                new System.Data.Objects.ObjectParameter("CarrierID", typeof(int));
    
            // The eight parameters are forwarded in declaration order, and the result is a
            // sequence of nullable ints.
            return this.ExecuteFunction<Nullable<int>>("spDamagePreventionRoutingMatrixUpdate", damagePreventionRoutingMatrixIDParameter, surveyTypeIDParameter, companyIDParameter, damagesOnlyParameter, activeParameter, descriptionParameter, deactivatedByUserIDParameter, carrierIDParameter);
        }
    
        /// <summary>
        /// Takes only the staging row identifier. A null identifier is still forwarded as a typed
        /// int null rather than rejected here.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> spEDIImportACESG51StageArchive(global::System.Nullable<int> eDIImportACESG51StageID)
        {
            var eDIImportACESG51StageIDParameter = eDIImportACESG51StageID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIImportACESG51StageID", eDIImportACESG51StageID) :
                new System.Data.Objects.ObjectParameter("EDIImportACESG51StageID", typeof(int));
    
            return this.ExecuteFunction<Nullable<int>>("spEDIImportACESG51StageArchive", eDIImportACESG51StageIDParameter);
        }
    
        /// <summary>
        /// Takes twelve arguments for one damage-staging record, mixing identifiers, free-text
        /// damage codes and an entry date.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> dbo_spEDIExportBelviriaDamageStage(string wholeVIN, global::System.Nullable<int> vINHeaderID, global::System.Nullable<int> iDMDamageID, string dmgArea, string dmgType, string dmgSeverity, global::System.Nullable<int> fVSLocationID, global::System.Nullable<int> iDMLocationID, string orderNumber, global::System.Nullable<global::System.DateTime> entryDate, string customerLocationCode, global::System.Nullable<int> locationTypeID)
        {
            var wholeVINParameter = wholeVIN != null ?
                new System.Data.Objects.ObjectParameter("WholeVIN", wholeVIN) :
                new System.Data.Objects.ObjectParameter("WholeVIN", typeof(string));
    
            var vINHeaderIDParameter = vINHeaderID.HasValue ?
                new System.Data.Objects.ObjectParameter("VINHeaderID", vINHeaderID) :
                new System.Data.Objects.ObjectParameter("VINHeaderID", typeof(int));
    
            var iDMDamageIDParameter = iDMDamageID.HasValue ?
                new System.Data.Objects.ObjectParameter("IDMDamageID", iDMDamageID) :
                new System.Data.Objects.ObjectParameter("IDMDamageID", typeof(int));
    
            var dmgAreaParameter = dmgArea != null ?
                new System.Data.Objects.ObjectParameter("DmgArea", dmgArea) :
                new System.Data.Objects.ObjectParameter("DmgArea", typeof(string));
    
            var dmgTypeParameter = dmgType != null ?
                new System.Data.Objects.ObjectParameter("DmgType", dmgType) :
                new System.Data.Objects.ObjectParameter("DmgType", typeof(string));
    
            var dmgSeverityParameter = dmgSeverity != null ?
                new System.Data.Objects.ObjectParameter("DmgSeverity", dmgSeverity) :
                new System.Data.Objects.ObjectParameter("DmgSeverity", typeof(string));
    
            var fVSLocationIDParameter = fVSLocationID.HasValue ?
                new System.Data.Objects.ObjectParameter("FVSLocationID", fVSLocationID) :
                new System.Data.Objects.ObjectParameter("FVSLocationID", typeof(int));
    
            var iDMLocationIDParameter = iDMLocationID.HasValue ?
                new System.Data.Objects.ObjectParameter("IDMLocationID", iDMLocationID) :
                new System.Data.Objects.ObjectParameter("IDMLocationID", typeof(int));
    
            var orderNumberParameter = orderNumber != null ?
                new System.Data.Objects.ObjectParameter("OrderNumber", orderNumber) :
                new System.Data.Objects.ObjectParameter("OrderNumber", typeof(string));
    
            var entryDateParameter = entryDate.HasValue ?
                new System.Data.Objects.ObjectParameter("EntryDate", entryDate) :
                new System.Data.Objects.ObjectParameter("EntryDate", typeof(global::System.DateTime));
    
            var customerLocationCodeParameter = customerLocationCode != null ?
                new System.Data.Objects.ObjectParameter("CustomerLocationCode", customerLocationCode) :
                new System.Data.Objects.ObjectParameter("CustomerLocationCode", typeof(string));
    
            var locationTypeIDParameter = locationTypeID.HasValue ?
                new System.Data.Objects.ObjectParameter("LocationTypeID", locationTypeID) :
                new System.Data.Objects.ObjectParameter("LocationTypeID", typeof(int));
    
            // Parameter names such as "IDMDamageID" and "FVSLocationID" must match the procedure's
            // parameter names exactly. Renaming the C# arguments is harmless, but renaming these
            // literals breaks the call.
            return this.ExecuteFunction<Nullable<int>>("dbo_spEDIExportBelviriaDamageStage", wholeVINParameter, vINHeaderIDParameter, iDMDamageIDParameter, dmgAreaParameter, dmgTypeParameter, dmgSeverityParameter, fVSLocationIDParameter, iDMLocationIDParameter, orderNumberParameter, entryDateParameter, customerLocationCodeParameter, locationTypeIDParameter);
        }
    
        /// <summary>
        /// Searches by location, carrier and partner, any of which may be null, and returns rows of
        /// the find result type.
        /// </summary>
        public System.Data.Objects.ObjectResult<dbo_spDamagePreventionRoutingMatrixFind_Result> dbo_spDamagePreventionRoutingMatrixFind(global::System.Nullable<int> locationID, global::System.Nullable<int> carrierID, global::System.Nullable<int> eDIPartnerID)
        {
            var locationIDParameter = locationID.HasValue ?
                new System.Data.Objects.ObjectParameter("LocationID", locationID) :
                new System.Data.Objects.ObjectParameter("LocationID", typeof(int));
    
            var carrierIDParameter = carrierID.HasValue ?
                new System.Data.Objects.ObjectParameter("CarrierID", carrierID) :
                new System.Data.Objects.ObjectParameter("CarrierID", typeof(int));
    
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new System.Data.Objects.ObjectParameter("EDIPartnerID", typeof(int));
    
            return this.ExecuteFunction<dbo_spDamagePreventionRoutingMatrixFind_Result>("dbo_spDamagePreventionRoutingMatrixFind", locationIDParameter, carrierIDParameter, eDIPartnerIDParameter);
        }
    
        /// <summary>
        /// Takes one import batch identifier and returns nullable ints that the caller reads by
        /// enumerating the result.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> dbo_spEDIExportTalvedex540StageSelectUnbatchedCountByImportBatchID(global::System.Nullable<int> eDIImportBatchID)
        {
            var eDIImportBatchIDParameter = eDIImportBatchID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIImportBatchID", eDIImportBatchID) :
                new System.Data.Objects.ObjectParameter("EDIImportBatchID", typeof(int));
    
            return this.ExecuteFunction<Nullable<int>>("dbo_spEDIExportTalvedex540StageSelectUnbatchedCountByImportBatchID", eDIImportBatchIDParameter);
        }
    
        /// <summary>
        /// This is the only method here that takes no arguments, so no parameters are built.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> dbo_spEDIExportTalvedex540StageSelectUniqueImportBatches()
        {
            // ExecuteFunction is called with the function name alone. Each returned element is a
            // nullable int, one per row of the procedure's result.
            return this.ExecuteFunction<Nullable<int>>("dbo_spEDIExportTalvedex540StageSelectUniqueImportBatches");
        }
    
        /// <summary>
        /// Takes an import batch and a new batch identifier, sent in that order under the names
        /// "EDIImportBatchID" and "EDIBatchID".
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> dbo_spEDIExportTalvedex540StageUpdateUnbatchedByImportBatchID(global::System.Nullable<int> eDIImportBatchID, global::System.Nullable<int> eDIBatchID)
        {
            var eDIImportBatchIDParameter = eDIImportBatchID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIImportBatchID", eDIImportBatchID) :
                new System.Data.Objects.ObjectParameter("EDIImportBatchID", typeof(int));
    
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIBatchID", eDIBatchID) :
                new System.Data.Objects.ObjectParameter("EDIBatchID", typeof(int));
    
            // Returns the ObjectResult without enumerating it. Callers that ignore the result
            // still run the command, because ExecuteFunction executes it when called.
            return this.ExecuteFunction<Nullable<int>>("dbo_spEDIExportTalvedex540StageUpdateUnbatchedByImportBatchID", eDIImportBatchIDParameter, eDIBatchIDParameter);
        }
    
        /// <summary>
        /// Fetches the routing-matrix row for one identifier. A null identifier is sent as a typed
        /// int null.
        /// </summary>
        public System.Data.Objects.ObjectResult<spDamagePreventionRoutingMatrixSelectByID_Result> spDamagePreventionRoutingMatrixSelectByID(global::System.Nullable<int> damagePreventionRoutingMatrixID)
        {
            var damagePreventionRoutingMatrixIDParameter = damagePreventionRoutingMatrixID.HasValue ?
                new System.Data.Objects.ObjectParameter("DamagePreventionRoutingMatrixID", damagePreventionRoutingMatrixID) :
                new System.Data.Objects.ObjectParameter("DamagePreventionRoutingMatrixID", typeof(int));
    
            // The rows come back as spDamagePreventionRoutingMatrixSelectByID_Result, and like
            // every result here they can be enumerated only once.
            return this.ExecuteFunction<spDamagePreventionRoutingMatrixSelectByID_Result>("spDamagePreventionRoutingMatrixSelectByID", damagePreventionRoutingMatrixIDParameter);
        }

        #endregion
    }
}
