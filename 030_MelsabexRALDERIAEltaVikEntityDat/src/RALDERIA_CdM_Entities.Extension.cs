/*
 * Wraps a fixed set of database function imports (route definitions, rail car key data, export
 * shipping documents and their overwrites, pedimento, vehicle price, shipping route and yard
 * activity lookups) as typed methods on a context derived from BaseContext. Every method takes the
 * same path: each argument becomes a named ObjectParameter, typed but valueless when the argument
 * is null, and all of them go to the inherited ExecuteFunction under a function import name
 * identical to the method's own name. The returned ObjectResult is handed straight back to the
 * caller. The three constructors share one rule: each passes the same container name to the base
 * and turns on lazy loading. No method keeps state of its own or requires another to be called
 * first.
 */
using System;
using System.Data.EntityClient;
using System.Data.Objects;
using Melsabex.RALDERIA.EltaVik.Entity;

namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    /// <summary>
    /// Context type whose members add nothing beyond parameter packaging; all connection and
    /// execution work comes from BaseContext, and the only setting changed here is lazy loading in
    /// the constructors.
    /// </summary>
    public class RALDERIA_CdM_Entities : BaseContext
    {
        /// <summary>
        /// Used only by the parameterless constructor as the first base argument. It holds the same
        /// text as ContainerName, so changing one without the other makes the default connection
        /// and the container name diverge.
        /// </summary>
        public const string ConnectionString = "RALDERIA_CdM_Entities";
        /// <summary>
        /// Passed to the base by all three constructors, so every instance of this class resolves
        /// function imports such as "cdm_spYardActivityReport" against this one container, whatever
        /// connection it was built with.
        /// </summary>
        public const string ContainerName = "RALDERIA_CdM_Entities";

        /// <summary>
        /// Default constructor: relies entirely on the ConnectionString constant, so callers need
        /// no configuration argument.
        /// </summary>
        public RALDERIA_CdM_Entities()
            : base(ConnectionString, ContainerName)
        {
            // Set after the base constructor has run. Each constructor repeats this line, so a new
            // constructor must also set it; otherwise entities it returns would not load their
            // navigation properties on first access.
            this.ContextOptions.LazyLoadingEnabled = true;
        }

        /// <summary>
        /// Lets the caller supply the first base argument in place of the ConnectionString
        /// constant, while the container name stays fixed; the value is forwarded unchanged to
        /// BaseContext.
        /// </summary>
        public RALDERIA_CdM_Entities(string connectionString)
            : base(connectionString, ContainerName)
        {
            // Same lazy-loading setting as the other constructors, so behaviour does not depend on
            // which constructor built the context.
            this.ContextOptions.LazyLoadingEnabled = true;
        }

        /// <summary>
        /// Initialize a new RALDERIA_CdM_Entities object using the given entity connection.
        /// </summary>
        public RALDERIA_CdM_Entities(EntityConnection connection)
            : base(connection, ContainerName)
        {
            // Repeated here because the connection-based base constructor is a separate path and
            // does not pass through the other constructors.
            this.ContextOptions.LazyLoadingEnabled = true;
        }

        #region Route Definition
        /// <summary>
        /// Sends fourteen route values to the insert function import and returns its result as a
        /// sequence of nullable decimals. Every argument may be null; none is checked here, so any
        /// required-field rule lives in the database procedure.
        /// </summary>
        public ObjectResult<Nullable<decimal>> cdm_spRouteDefinitionInsert(string routeCode, string kingRoute, string routeDescription, string originPortName, string destinationPortName, Nullable<int> marketID, string destinationCountryCode, string transportationType, string originPortCodeHaulawayNumber, string originPortCode, string destinationRegionName, Nullable<int> manufacturerID, Nullable<int> userID, Nullable<int> originCarrierID)
        {
            // Pattern used for every string argument in this class: a non-null value is sent
            // as-is, while null becomes a parameter that carries only the type string and no
            // value, so the procedure still receives "RouteCode", as a database null. An empty
            // string is not null and is sent as an empty value.
            var routeCodeParameter = routeCode != null ?
                new ObjectParameter("RouteCode", routeCode) :
                new ObjectParameter("RouteCode", typeof(string));

            var kingRouteParameter = kingRoute != null ?
                new ObjectParameter("KingRoute", kingRoute) :
                new ObjectParameter("KingRoute", typeof(string));

            var routeDescriptionParameter = routeDescription != null ?
                new ObjectParameter("RouteDescription", routeDescription) :
                new ObjectParameter("RouteDescription", typeof(string));

            var originPortNameParameter = originPortName != null ?
                new ObjectParameter("OriginPortName", originPortName) :
                new ObjectParameter("OriginPortName", typeof(string));

            var destinationPortNameParameter = destinationPortName != null ?
                new ObjectParameter("DestinationPortName", destinationPortName) :
                new ObjectParameter("DestinationPortName", typeof(string));

            // Pattern used for every nullable value-type argument: marketID = 7 is boxed as an int
            // 7 and sent under "MarketID"; marketID = null yields a parameter typed int with no
            // value. The typeof argument must match the underlying type, here int.
            var marketIDParameter = marketID.HasValue ?
                new ObjectParameter("MarketID", marketID) :
                new ObjectParameter("MarketID", typeof(int));

            var destinationCountryCodeParameter = destinationCountryCode != null ?
                new ObjectParameter("DestinationCountryCode", destinationCountryCode) :
                new ObjectParameter("DestinationCountryCode", typeof(string));

            var transportationTypeParameter = transportationType != null ?
                new ObjectParameter("TransportationType", transportationType) :
                new ObjectParameter("TransportationType", typeof(string));

            var originPortCodeHaulawayNumberParameter = originPortCodeHaulawayNumber != null ?
                new ObjectParameter("OriginPortCodeHaulawayNumber", originPortCodeHaulawayNumber) :
                new ObjectParameter("OriginPortCodeHaulawayNumber", typeof(string));

            var originPortCodeParameter = originPortCode != null ?
                new ObjectParameter("OriginPortCode", originPortCode) :
                new ObjectParameter("OriginPortCode", typeof(string));

            var destinationRegionNameParameter = destinationRegionName != null ?
                new ObjectParameter("DestinationRegionName", destinationRegionName) :
                new ObjectParameter("DestinationRegionName", typeof(string));

            // ManufacturerID, UserID and OriginCarrierID below follow the same HasValue rule, so a
            // caller omitting any of them sends a typed null, not a zero.
            var manufacturerIDParameter = manufacturerID.HasValue ?
                new ObjectParameter("ManufacturerID", manufacturerID) :
                new ObjectParameter("ManufacturerID", typeof(int));

            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));

            var originCarrierIDParameter = originCarrierID.HasValue ?
                new ObjectParameter("OriginCarrierID", originCarrierID) :
                new ObjectParameter("OriginCarrierID", typeof(int));

            // Parameters are listed in the same order as the method's arguments. The command runs
            // inside ExecuteFunction; the returned ObjectResult reads rows as it is enumerated and
            // can be enumerated only once, so callers that need the value twice should copy it
            // into a list first.
            return this.ExecuteFunction<Nullable<decimal>>("cdm_spRouteDefinitionInsert", routeCodeParameter, kingRouteParameter, routeDescriptionParameter, originPortNameParameter, destinationPortNameParameter, marketIDParameter, destinationCountryCodeParameter, transportationTypeParameter, originPortCodeHaulawayNumberParameter, originPortCodeParameter, destinationRegionNameParameter, manufacturerIDParameter, userIDParameter, originCarrierIDParameter);
        }
    #endregion

        #region Route Definition Select All
        /// <summary>
        /// Selects all Route Definitions
        /// </summary>
        public ObjectResult<cdm_spRouteDefinitionSelectAll_Result> cdm_spRouteDefinitionSelectAll()
        {
            // No arguments, so the function import is called with no parameters at all; each row
            // is materialized as cdm_spRouteDefinitionSelectAll_Result.
            return this.ExecuteFunction<cdm_spRouteDefinitionSelectAll_Result>("cdm_spRouteDefinitionSelectAll");
        }
        #endregion

    #region Select By ID
    /// <summary>
    /// Selects Route Definition by RouteCodeID
    /// </summary>
    public ObjectResult<cdm_spRouteDefinitionSelectByID_Result> cdm_spRouteDefinitionSelectByID(Nullable<int> routeCodeID)
    {
        // A null routeCodeID still sends a typed int parameter without a value; what the procedure
        // returns for that case is decided in the database, not here.
        var routeCodeIDParameter = routeCodeID.HasValue ?
            new ObjectParameter("RouteCodeID", routeCodeID) :
            new ObjectParameter("RouteCodeID", typeof(int));

        // Rows come back as cdm_spRouteDefinitionSelectByID_Result; an unmatched id simply yields
        // an empty sequence rather than an exception from this method.
        return this.ExecuteFunction<cdm_spRouteDefinitionSelectByID_Result>("cdm_spRouteDefinitionSelectByID", routeCodeIDParameter);
    }
    #endregion

    #region Deactivate
    /// <summary>
    /// Deactivates Route Definition
    /// </summary>
    public ObjectResult<Nullable<int>> cdm_spRouteDefinitionDeactivate(Nullable<int> routeCodeID, Nullable<int> userID, Nullable<System.DateTime> endEffectiveDate)
    {
        // The three arguments are independent: any of them may be null and each null is sent as a
        // typed database null.
        var routeCodeIDParameter = routeCodeID.HasValue ?
        new ObjectParameter("RouteCodeID", routeCodeID) :
        new ObjectParameter("RouteCodeID", typeof(int));

        var userIDParameter = userID.HasValue ?
            new ObjectParameter("UserID", userID) :
            new ObjectParameter("UserID", typeof(int));

        // Nullable dates use typeof(System.DateTime) for the null case, so endEffectiveDate = null
        // reaches the procedure as a null datetime, not as DateTime.MinValue.
        var endEffectiveDateParameter = endEffectiveDate.HasValue ?
            new ObjectParameter("EndEffectiveDate", endEffectiveDate) :
            new ObjectParameter("EndEffectiveDate", typeof(System.DateTime));

        // Result is a sequence of nullable ints taken from the function import's scalar result; a
        // null element means the procedure returned a database null.
        return this.ExecuteFunction<Nullable<int>>("cdm_spRouteDefinitionDeactivate", routeCodeIDParameter, userIDParameter, endEffectiveDateParameter);
    }
    #endregion

    #region Validate Key Data

    /// <summary>
    /// Takes a rail car string, an optional departure date range and an optional origin location,
    /// and returns the key-data rows. Nothing here checks that the start date is not later than the
    /// end date.
    /// </summary>
    public ObjectResult<cdm_spRailCarShipperValidateKeyData_Result> cdm_spRailCarShipperValidateKeyData(string railCar, Nullable<System.DateTime> departureDateRangeStart, Nullable<System.DateTime> departureDateRangeEnd, Nullable<int> originLocationID)
    {
        var railCarParameter = railCar != null ?
           new ObjectParameter("RailCar", railCar) :
           new ObjectParameter("RailCar", typeof(string));

        // The parameter names in this method begin with a lowercase letter
        // ("departureDateRangeStart", "originLocationID") while "RailCar" does not; each name is
        // passed exactly as written and has to match the function import's parameter.
        var departureDateRangeStartParameter = departureDateRangeStart.HasValue ?
            new ObjectParameter("departureDateRangeStart", departureDateRangeStart) :
            new ObjectParameter("departureDateRangeStart", typeof(System.DateTime));

        var departureDateRangeEndParameter = departureDateRangeEnd.HasValue ?
            new ObjectParameter("departureDateRangeEnd", departureDateRangeEnd) :
            new ObjectParameter("departureDateRangeEnd", typeof(System.DateTime));

        // originLocationID = null is sent as a typed int null, just like the date bounds, so any
        // of the three filters can be left open by the caller.
        var originLocationIDParameter = originLocationID.HasValue ?
            new ObjectParameter("originLocationID", originLocationID) :
            new ObjectParameter("originLocationID", typeof(int));

        // Rows map to cdm_spRailCarShipperValidateKeyData_Result; the four parameters are
        // forwarded in argument order.
        return this.ExecuteFunction<cdm_spRailCarShipperValidateKeyData_Result>("cdm_spRailCarShipperValidateKeyData", railCarParameter, departureDateRangeStartParameter, departureDateRangeEndParameter, originLocationIDParameter);
    }
    #endregion


    #region Export Shipping Documents Select By Load ID
    /// <summary>
    /// Reads export shipping document rows for one load id; a null loadID is sent as a typed null
    /// rather than rejected.
    /// </summary>
    public ObjectResult<cdm_spExportShippingDocumentsSelectByLoadID_Result> cdm_spExportShippingDocumentsSelectByLoadID(Nullable<int> loadID)
        {
            var loadIDParameter = loadID.HasValue ?
                new ObjectParameter("LoadID", loadID) :
                new ObjectParameter("LoadID", typeof(int));

            // The result type name matches the function import name with "_Result" appended, the
            // same convention used by every row-returning method in this class.
            return this.ExecuteFunction<cdm_spExportShippingDocumentsSelectByLoadID_Result>("cdm_spExportShippingDocumentsSelectByLoadID", loadIDParameter);
        }
    #endregion

    #region Export Shipping Documents Select By Shipper
    /// <summary>
    /// Looks documents up by shipper number string instead of by load id; the string is not trimmed
    /// or normalized, so "  123" and "123" are sent as different values.
    /// </summary>
    public ObjectResult<cdm_spExportShippingDocumentsSelectByShipperNumber_Result> cdm_spExportShippingDocumentsSelectByShipperNumber(string shipperNumber)
    {
        var shipperNumberParameter = shipperNumber != null ?
            new ObjectParameter("ShipperNumber", shipperNumber) :
            new ObjectParameter("ShipperNumber", typeof(string));

        // Returns rows of cdm_spExportShippingDocumentsSelectByShipperNumber_Result, possibly
        // none.
        return this.ExecuteFunction<cdm_spExportShippingDocumentsSelectByShipperNumber_Result>("cdm_spExportShippingDocumentsSelectByShipperNumber", shipperNumberParameter);
    }
    #endregion

    #region Export Shipping Documents Insert Default
    /// <summary>
    /// Calls the default-insert function for a load with an optional hold flag. The parameter names
    /// here are "loadID" and "onHold" in lowercase, unlike "LoadID" in the select above.
    /// </summary>
    public ObjectResult<Nullable<int>> cdm_spExportShippingDocumentInsertDefaultByLoadID(Nullable<int> loadID, Nullable<bool> onHold)
    {
        var loadIDParameter = loadID.HasValue ?
            new ObjectParameter("loadID", loadID) :
            new ObjectParameter("loadID", typeof(int));

        // Nullable bools follow the same rule: onHold = true or false is sent as that value,
        // onHold = null as a typed bool null, which is not the same as false.
        var onHoldParameter = onHold.HasValue ?
            new ObjectParameter("onHold", onHold) :
            new ObjectParameter("onHold", typeof(bool));

        // Result is a single-column sequence of nullable ints.
        return this.ExecuteFunction<Nullable<int>>("cdm_spExportShippingDocumentInsertDefaultByLoadID", loadIDParameter, onHoldParameter);
    }
    #endregion

    /// <summary>
    /// Updates an overwrite record identified by exportShippingDocumentOverwriteID with fifteen
    /// data values; it takes the same data fields, in the same order, as
    /// cdm_spExportShippingDocumentOverwriteInsert, which is keyed by vehicle instead.
    /// </summary>
    public ObjectResult<Nullable<int>> cdm_spExportShippingDocumentOverwriteUpdateByID(Nullable<int> exportShippingDocumentOverwriteID, string dealer, string haulAwayNumber, string pedimentoType, string pedimentoNumber, string transportType, string approvalInit, string rFC, string brokerCode, string destinationCountryCode, Nullable<int> userID, string sticker1, string sticker2, string sticker3, string sticker4, string sticker5)
        {
            // The record id is the only key; if it is null, a typed null id is sent and the
            // procedure decides what that means.
            var exportShippingDocumentOverwriteIDParameter = exportShippingDocumentOverwriteID.HasValue ?
                new ObjectParameter("ExportShippingDocumentOverwriteID", exportShippingDocumentOverwriteID) :
                new ObjectParameter("ExportShippingDocumentOverwriteID", typeof(int));

            // Every string field below passes null as a typed null, so a caller cannot tell the
            // procedure "leave unchanged" by omission unless the procedure itself treats null that
            // way.
            var dealerParameter = dealer != null ?
                new ObjectParameter("Dealer", dealer) :
                new ObjectParameter("Dealer", typeof(string));

            var haulAwayNumberParameter = haulAwayNumber != null ?
                new ObjectParameter("HaulAwayNumber", haulAwayNumber) :
                new ObjectParameter("HaulAwayNumber", typeof(string));

            var pedimentoTypeParameter = pedimentoType != null ?
                new ObjectParameter("PedimentoType", pedimentoType) :
                new ObjectParameter("PedimentoType", typeof(string));

            var pedimentoNumberParameter = pedimentoNumber != null ?
                new ObjectParameter("PedimentoNumber", pedimentoNumber) :
                new ObjectParameter("PedimentoNumber", typeof(string));

            var transportTypeParameter = transportType != null ?
                new ObjectParameter("TransportType", transportType) :
                new ObjectParameter("TransportType", typeof(string));

            var approvalInitParameter = approvalInit != null ?
                new ObjectParameter("ApprovalInit", approvalInit) :
                new ObjectParameter("ApprovalInit", typeof(string));

            var rFCParameter = rFC != null ?
                new ObjectParameter("RFC", rFC) :
                new ObjectParameter("RFC", typeof(string));

            var brokerCodeParameter = brokerCode != null ?
                new ObjectParameter("BrokerCode", brokerCode) :
                new ObjectParameter("BrokerCode", typeof(string));

            var destinationCountryCodeParameter = destinationCountryCode != null ?
                new ObjectParameter("DestinationCountryCode", destinationCountryCode) :
                new ObjectParameter("DestinationCountryCode", typeof(string));

            // UserID is the only other value-type argument in this method; all remaining fields
            // are strings.
            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));

            // The five sticker values are separate parameters "Sticker1" to "Sticker5"; there is
            // no collection form, so a sixth sticker would need a new argument and a matching
            // function import parameter.
            var sticker1Parameter = sticker1 != null ?
                new ObjectParameter("Sticker1", sticker1) :
                new ObjectParameter("Sticker1", typeof(string));

            var sticker2Parameter = sticker2 != null ?
                new ObjectParameter("Sticker2", sticker2) :
                new ObjectParameter("Sticker2", typeof(string));

            var sticker3Parameter = sticker3 != null ?
                new ObjectParameter("Sticker3", sticker3) :
                new ObjectParameter("Sticker3", typeof(string));

            var sticker4Parameter = sticker4 != null ?
                new ObjectParameter("Sticker4", sticker4) :
                new ObjectParameter("Sticker4", typeof(string));

            var sticker5Parameter = sticker5 != null ?
                new ObjectParameter("Sticker5", sticker5) :
                new ObjectParameter("Sticker5", typeof(string));

            // All sixteen parameters are forwarded in signature order; the nullable int result is
            // whatever scalar the procedure returns.
            return this.ExecuteFunction<Nullable<int>>("cdm_spExportShippingDocumentOverwriteUpdateByID", exportShippingDocumentOverwriteIDParameter, dealerParameter, haulAwayNumberParameter, pedimentoTypeParameter, pedimentoNumberParameter, transportTypeParameter, approvalInitParameter, rFCParameter, brokerCodeParameter, destinationCountryCodeParameter, userIDParameter, sticker1Parameter, sticker2Parameter, sticker3Parameter, sticker4Parameter, sticker5Parameter);
        }

        /// <summary>
        /// Single-parameter call for a load id, returning a nullable int sequence; the parameter
        /// name here is "LoadID", capitalized.
        /// </summary>
        public ObjectResult<Nullable<int>> cdm_spExportShippingDocumentsSendEDIByLoadID(Nullable<int> loadID)
        {
            var loadIDParameter = loadID.HasValue ?
                new ObjectParameter("LoadID", loadID) :
                new ObjectParameter("LoadID", typeof(int));

            return this.ExecuteFunction<Nullable<int>>("cdm_spExportShippingDocumentsSendEDIByLoadID", loadIDParameter);
        }

        /// <summary>
        /// Fetches the most recent overwrite row for a vehicle. The "most recent" selection happens
        /// entirely in the procedure; this method adds no ordering or limit.
        /// </summary>
        public ObjectResult<cdm_spExportShippingDocumentOverwriteSelectMostRecentByVehicleID_Result> cdm_spExportShippingDocumentOverwriteSelectMostRecentByVehicleID(Nullable<int> vehicleID)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));

            // Rows map to cdm_spExportShippingDocumentOverwriteSelectMostRecentByVehicleID_Result;
            // a vehicle with no overwrite gives an empty result.
            return this.ExecuteFunction<cdm_spExportShippingDocumentOverwriteSelectMostRecentByVehicleID_Result>("cdm_spExportShippingDocumentOverwriteSelectMostRecentByVehicleID", vehicleIDParameter);
        }

        /// <summary>
        /// Insert counterpart of the update-by-id method: the first argument is vehicleID instead
        /// of an overwrite id, and the other fifteen parameters have the same names and order.
        /// </summary>
        public ObjectResult<Nullable<int>> cdm_spExportShippingDocumentOverwriteInsert(Nullable<int> vehicleID, string dealer, string haulAwayNumber, string pedimentoType, string pedimentoNumber, string transportType, string approvalInit, string rFC, string brokerCode, string destinationCountryCode, Nullable<int> userID, string sticker1, string sticker2, string sticker3, string sticker4, string sticker5)
        {
            // A null vehicleID is still sent as a typed int null; the insert is not blocked here.
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));

            var dealerParameter = dealer != null ?
                new ObjectParameter("Dealer", dealer) :
                new ObjectParameter("Dealer", typeof(string));

            var haulAwayNumberParameter = haulAwayNumber != null ?
                new ObjectParameter("HaulAwayNumber", haulAwayNumber) :
                new ObjectParameter("HaulAwayNumber", typeof(string));

            var pedimentoTypeParameter = pedimentoType != null ?
                new ObjectParameter("PedimentoType", pedimentoType) :
                new ObjectParameter("PedimentoType", typeof(string));

            var pedimentoNumberParameter = pedimentoNumber != null ?
                new ObjectParameter("PedimentoNumber", pedimentoNumber) :
                new ObjectParameter("PedimentoNumber", typeof(string));

            var transportTypeParameter = transportType != null ?
                new ObjectParameter("TransportType", transportType) :
                new ObjectParameter("TransportType", typeof(string));

            var approvalInitParameter = approvalInit != null ?
                new ObjectParameter("ApprovalInit", approvalInit) :
                new ObjectParameter("ApprovalInit", typeof(string));

            var rFCParameter = rFC != null ?
                new ObjectParameter("RFC", rFC) :
                new ObjectParameter("RFC", typeof(string));

            var brokerCodeParameter = brokerCode != null ?
                new ObjectParameter("BrokerCode", brokerCode) :
                new ObjectParameter("BrokerCode", typeof(string));

            var destinationCountryCodeParameter = destinationCountryCode != null ?
                new ObjectParameter("DestinationCountryCode", destinationCountryCode) :
                new ObjectParameter("DestinationCountryCode", typeof(string));

            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));

            // Sticker parameters mirror those in the update method, so both methods must change
            // together if the function imports gain or lose a sticker field.
            var sticker1Parameter = sticker1 != null ?
                new ObjectParameter("Sticker1", sticker1) :
                new ObjectParameter("Sticker1", typeof(string));

            var sticker2Parameter = sticker2 != null ?
                new ObjectParameter("Sticker2", sticker2) :
                new ObjectParameter("Sticker2", typeof(string));

            var sticker3Parameter = sticker3 != null ?
                new ObjectParameter("Sticker3", sticker3) :
                new ObjectParameter("Sticker3", typeof(string));

            var sticker4Parameter = sticker4 != null ?
                new ObjectParameter("Sticker4", sticker4) :
                new ObjectParameter("Sticker4", typeof(string));

            var sticker5Parameter = sticker5 != null ?
                new ObjectParameter("Sticker5", sticker5) :
                new ObjectParameter("Sticker5", typeof(string));

            // The nullable int returned is the procedure's scalar result; this method does not
            // interpret it.
            return this.ExecuteFunction<Nullable<int>>("cdm_spExportShippingDocumentOverwriteInsert", vehicleIDParameter, dealerParameter, haulAwayNumberParameter, pedimentoTypeParameter, pedimentoNumberParameter, transportTypeParameter, approvalInitParameter, rFCParameter, brokerCodeParameter, destinationCountryCodeParameter, userIDParameter, sticker1Parameter, sticker2Parameter, sticker3Parameter, sticker4Parameter, sticker5Parameter);
        }

        /// <summary>
        /// Takes a vehicle id and an overwrite id and passes both to one function import; either
        /// may be null, each sent as a typed int null.
        /// </summary>
        public ObjectResult<Nullable<int>> cdm_spExportShippingDocumentUpdateOverwriteID(Nullable<int> vehicleID, Nullable<int> exportShippingDocumentOverwriteID)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));

            var exportShippingDocumentOverwriteIDParameter = exportShippingDocumentOverwriteID.HasValue ?
                new ObjectParameter("ExportShippingDocumentOverwriteID", exportShippingDocumentOverwriteID) :
                new ObjectParameter("ExportShippingDocumentOverwriteID", typeof(int));

            // Returns the scalar result of cdm_spExportShippingDocumentUpdateOverwriteID as a
            // nullable int sequence.
            return this.ExecuteFunction<Nullable<int>>("cdm_spExportShippingDocumentUpdateOverwriteID", vehicleIDParameter, exportShippingDocumentOverwriteIDParameter);
        }

        /// <summary>
        /// Same signature and parameter names ("loadID", "onHold") as the grouped default insert;
        /// only the function import name differs, so the two are easy to swap by mistake.
        /// </summary>
        public ObjectResult<Nullable<int>> cdm_spExportShippingDocumentInsertDefaultUngroupedByLoadID(Nullable<int> loadID, Nullable<bool> onHold)
        {
            var loadIDParameter = loadID.HasValue ?
                new ObjectParameter("loadID", loadID) :
                new ObjectParameter("loadID", typeof(int));

            var onHoldParameter = onHold.HasValue ?
                new ObjectParameter("onHold", onHold) :
                new ObjectParameter("onHold", typeof(bool));

            // Forwards to the ungrouped default-insert function import with the load and hold
            // parameters in that order.
            return this.ExecuteFunction<Nullable<int>>("cdm_spExportShippingDocumentInsertDefaultUngroupedByLoadID", loadIDParameter, onHoldParameter);
        }

        /// <summary>
        /// Group and ungroup update methods share this signature; the only difference between them
        /// is the function import name passed on.
        /// </summary>
        public ObjectResult<Nullable<int>> cdm_spExportShippingDocumentUpdateGroupByLoadID(Nullable<int> loadID, Nullable<bool> onHold)
        {
            var loadIDParameter = loadID.HasValue ?
                new ObjectParameter("loadID", loadID) :
                new ObjectParameter("loadID", typeof(int));

            var onHoldParameter = onHold.HasValue ?
                new ObjectParameter("onHold", onHold) :
                new ObjectParameter("onHold", typeof(bool));

            // Calls cdm_spExportShippingDocumentUpdateGroupByLoadID and returns its nullable int
            // result.
            return this.ExecuteFunction<Nullable<int>>("cdm_spExportShippingDocumentUpdateGroupByLoadID", loadIDParameter, onHoldParameter);
        }

        /// <summary>
        /// Mirrors the grouped update above, sending the same two lowercase-named parameters to the
        /// ungroup function import.
        /// </summary>
        public ObjectResult<Nullable<int>> cdm_spExportShippingDocumentUpdateUngroupByLoadID(Nullable<int> loadID, Nullable<bool> onHold)
        {
            var loadIDParameter = loadID.HasValue ?
                new ObjectParameter("loadID", loadID) :
                new ObjectParameter("loadID", typeof(int));

            var onHoldParameter = onHold.HasValue ?
                new ObjectParameter("onHold", onHold) :
                new ObjectParameter("onHold", typeof(bool));

            // Returns the ungroup procedure's scalar result unchanged.
            return this.ExecuteFunction<Nullable<int>>("cdm_spExportShippingDocumentUpdateUngroupByLoadID", loadIDParameter, onHoldParameter);
        }


        /// <summary>
        /// Looks up pedimento rows for a vehicle and a mode string. The argument and parameter are
        /// spelled "tranportMode" and "TranportMode"; the parameter name has to stay exactly as
        /// written to match the function import.
        /// </summary>
        public ObjectResult<spPedimentoSelectByVehicleID_Result> spPedimentoSelectByVehicleID(Nullable<int> vehicleID, string tranportMode)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));

            // A null mode string becomes a typed string null; an empty string is sent as an empty
            // value.
            var tranportModeParameter = tranportMode != null ?
                new ObjectParameter("TranportMode", tranportMode) :
                new ObjectParameter("TranportMode", typeof(string));

            // Rows map to spPedimentoSelectByVehicleID_Result; note this function import name has
            // no "cdm_" prefix, unlike most in this class.
            return this.ExecuteFunction<spPedimentoSelectByVehicleID_Result>("spPedimentoSelectByVehicleID", vehicleIDParameter, tranportModeParameter);
        }

        /// <summary>
        /// One-argument vehicle price lookup; a null vehicleID is sent as a typed null.
        /// </summary>
        public ObjectResult<spVehiclePriceSelectByVehicleID_Result> spVehiclePriceSelectByVehicleID(Nullable<int> vehicleID)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));

            // Returns spVehiclePriceSelectByVehicleID_Result rows; compare
            // cdm_spVehiclePriceSelectLatestByVehicleID further down, which is a separate function
            // import with its own result type.
            return this.ExecuteFunction<spVehiclePriceSelectByVehicleID_Result>("spVehiclePriceSelectByVehicleID", vehicleIDParameter);
        }

        /// <summary>
        /// Filters route definitions by vehicle id and transportation type string, both optional.
        /// </summary>
        public ObjectResult<spRouteDefinitionsFetchByVehicleIDByTransportType_Result> spRouteDefinitionsFetchByVehicleIDByTransportType(Nullable<int> vehicleID, string transportType)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));

            var transportTypeParameter = transportType != null ?
                new ObjectParameter("TransportType", transportType) :
                new ObjectParameter("TransportType", typeof(string));

            // Result rows map to spRouteDefinitionsFetchByVehicleIDByTransportType_Result.
            return this.ExecuteFunction<spRouteDefinitionsFetchByVehicleIDByTransportType_Result>("spRouteDefinitionsFetchByVehicleIDByTransportType", vehicleIDParameter, transportTypeParameter);
        }

        /// <summary>
        /// Takes a location id, a transportation mode id and a transportation type string; the same
        /// three parameters, in the same order, are used by
        /// cdm_spExportShippingDocumentSelectUnreleased.
        /// </summary>
        public ObjectResult<cdm_spExportShippingDocumentSelectMissing_Result> cdm_spExportShippingDocumentSelectMissing(Nullable<int> locationID, Nullable<int> transportationModeID, string transportationType)
        {
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));

            var transportationModeIDParameter = transportationModeID.HasValue ?
                new ObjectParameter("TransportationModeID", transportationModeID) :
                new ObjectParameter("TransportationModeID", typeof(int));

            var transportationTypeParameter = transportationType != null ?
                new ObjectParameter("TransportationType", transportationType) :
                new ObjectParameter("TransportationType", typeof(string));

            // Rows map to cdm_spExportShippingDocumentSelectMissing_Result; an empty sequence
            // means the procedure found no rows for these filters.
            return this.ExecuteFunction<cdm_spExportShippingDocumentSelectMissing_Result>("cdm_spExportShippingDocumentSelectMissing", locationIDParameter, transportationModeIDParameter, transportationTypeParameter);
        }

        /// <summary>
        /// Single vehicle id parameter; picking the latest price is done by the procedure, not by
        /// any ordering here.
        /// </summary>
        public ObjectResult<cdm_spVehiclePriceSelectLatestByVehicleID_Result> cdm_spVehiclePriceSelectLatestByVehicleID(Nullable<int> vehicleID)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));

            // Returns cdm_spVehiclePriceSelectLatestByVehicleID_Result rows as read.
            return this.ExecuteFunction<cdm_spVehiclePriceSelectLatestByVehicleID_Result>("cdm_spVehiclePriceSelectLatestByVehicleID", vehicleIDParameter);
        }

        /// <summary>
        /// Inserts one export shipping document from eleven values: ids for vehicle, price,
        /// pedimento, overwrite and route definition, two shipper number parts, three dates and an
        /// EDI hold flag. Ids for the price, pedimento, overwrite and route rows are typically
        /// taken from the lookup methods in this class before this call.
        /// </summary>
        public ObjectResult<Nullable<int>> cdm_spExportShippingDocumentInsert(Nullable<int> vehicleID, Nullable<int> vehiclePriceID, Nullable<int> pedimentoID, Nullable<System.DateTime> printDate, string shipperNumberPrefix, string shipperNumber, Nullable<int> exportShippingDocumentOverwriteID, Nullable<int> routeDefinitionID, Nullable<bool> eDIOnHold, Nullable<System.DateTime> eDIHoldReleaseDate, Nullable<System.DateTime> shippingDate)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));

            var vehiclePriceIDParameter = vehiclePriceID.HasValue ?
                new ObjectParameter("VehiclePriceID", vehiclePriceID) :
                new ObjectParameter("VehiclePriceID", typeof(int));

            var pedimentoIDParameter = pedimentoID.HasValue ?
                new ObjectParameter("PedimentoID", pedimentoID) :
                new ObjectParameter("PedimentoID", typeof(int));

            // PrintDate, EDIHoldReleaseDate and ShippingDate are each independent nullable
            // DateTimes; a null sends a typed null datetime.
            var printDateParameter = printDate.HasValue ?
                new ObjectParameter("PrintDate", printDate) :
                new ObjectParameter("PrintDate", typeof(System.DateTime));

            // The shipper number travels as two strings, prefix and number, the same split used by
            // the release and count methods below.
            var shipperNumberPrefixParameter = shipperNumberPrefix != null ?
                new ObjectParameter("ShipperNumberPrefix", shipperNumberPrefix) :
                new ObjectParameter("ShipperNumberPrefix", typeof(string));

            var shipperNumberParameter = shipperNumber != null ?
                new ObjectParameter("ShipperNumber", shipperNumber) :
                new ObjectParameter("ShipperNumber", typeof(string));

            var exportShippingDocumentOverwriteIDParameter = exportShippingDocumentOverwriteID.HasValue ?
                new ObjectParameter("ExportShippingDocumentOverwriteID", exportShippingDocumentOverwriteID) :
                new ObjectParameter("ExportShippingDocumentOverwriteID", typeof(int));

            var routeDefinitionIDParameter = routeDefinitionID.HasValue ?
                new ObjectParameter("RouteDefinitionID", routeDefinitionID) :
                new ObjectParameter("RouteDefinitionID", typeof(int));

            // eDIOnHold = null sends a typed bool null, distinct from false; the "EDIOnHold"
            // parameter name keeps its uppercase prefix.
            var eDIOnHoldParameter = eDIOnHold.HasValue ?
                new ObjectParameter("EDIOnHold", eDIOnHold) :
                new ObjectParameter("EDIOnHold", typeof(bool));

            var eDIHoldReleaseDateParameter = eDIHoldReleaseDate.HasValue ?
                new ObjectParameter("EDIHoldReleaseDate", eDIHoldReleaseDate) :
                new ObjectParameter("EDIHoldReleaseDate", typeof(System.DateTime));

            var shippingDateParameter = shippingDate.HasValue ?
                new ObjectParameter("ShippingDate", shippingDate) :
                new ObjectParameter("ShippingDate", typeof(System.DateTime));

            // Parameters go out in signature order; the nullable int returned is the procedure's
            // scalar result.
            return this.ExecuteFunction<Nullable<int>>("cdm_spExportShippingDocumentInsert", vehicleIDParameter, vehiclePriceIDParameter, pedimentoIDParameter, printDateParameter, shipperNumberPrefixParameter, shipperNumberParameter, exportShippingDocumentOverwriteIDParameter, routeDefinitionIDParameter, eDIOnHoldParameter, eDIHoldReleaseDateParameter, shippingDateParameter);
        }

        /// <summary>
        /// Filters pedimento rows by origin port code, destination country code, transportation
        /// type and plant id; three strings and one nullable int, each optional.
        /// </summary>
        public ObjectResult<cdm_spPedimentoSelectByRoute_Result> cdm_spPedimentoSelectByRoute(string originPortCode, string destinationCountryCode, string transportationType, Nullable<int> plantID)
        {
            var originPortCodeParameter = originPortCode != null ?
                new ObjectParameter("OriginPortCode", originPortCode) :
                new ObjectParameter("OriginPortCode", typeof(string));

            var destinationCountryCodeParameter = destinationCountryCode != null ?
                new ObjectParameter("DestinationCountryCode", destinationCountryCode) :
                new ObjectParameter("DestinationCountryCode", typeof(string));

            var transportationTypeParameter = transportationType != null ?
                new ObjectParameter("TransportationType", transportationType) :
                new ObjectParameter("TransportationType", typeof(string));

            var plantIDParameter = plantID.HasValue ?
                new ObjectParameter("PlantID", plantID) :
                new ObjectParameter("PlantID", typeof(int));

            // Rows map to cdm_spPedimentoSelectByRoute_Result.
            return this.ExecuteFunction<cdm_spPedimentoSelectByRoute_Result>("cdm_spPedimentoSelectByRoute", originPortCodeParameter, destinationCountryCodeParameter, transportationTypeParameter, plantIDParameter);
        }

        /// <summary>
        /// Asks the procedure for the next shipper number given a vehicle, location and customer;
        /// this method only forwards the three ids and does not reserve or cache anything.
        /// </summary>
        public ObjectResult<cdm_spExportShippingDocumentSelectNextShipperNumber_Result> cdm_spExportShippingDocumentSelectNextShipperNumber(Nullable<int> vehicleID, Nullable<int> locationID, Nullable<int> customerID)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));

            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));

            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));

            // Because no state is kept, two calls made before an insert can return the same row;
            // any uniqueness of shipper numbers has to come from the procedure or the caller.
            return this.ExecuteFunction<cdm_spExportShippingDocumentSelectNextShipperNumber_Result>("cdm_spExportShippingDocumentSelectNextShipperNumber", vehicleIDParameter, locationIDParameter, customerIDParameter);
        }

        /// <summary>
        /// Load-based shipper number lookup using the capitalized "LoadID" parameter name.
        /// </summary>
        public ObjectResult<cdm_spExportShippingDocumentSelectShipperNumberByLoadID_Result> cdm_spExportShippingDocumentSelectShipperNumberByLoadID(Nullable<int> loadID)
        {
            var loadIDParameter = loadID.HasValue ?
                new ObjectParameter("LoadID", loadID) :
                new ObjectParameter("LoadID", typeof(int));

            // Returns cdm_spExportShippingDocumentSelectShipperNumberByLoadID_Result rows.
            return this.ExecuteFunction<cdm_spExportShippingDocumentSelectShipperNumberByLoadID_Result>("cdm_spExportShippingDocumentSelectShipperNumberByLoadID", loadIDParameter);
        }

        /// <summary>
        /// Same three filters, names and order as cdm_spExportShippingDocumentSelectMissing, sent
        /// to a different function import.
        /// </summary>
        public ObjectResult<cdm_spExportShippingDocumentSelectUnreleased_Result> cdm_spExportShippingDocumentSelectUnreleased(Nullable<int> locationID, Nullable<int> transportationModeID, string transportationType)
        {
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));

            var transportationModeIDParameter = transportationModeID.HasValue ?
                new ObjectParameter("TransportationModeID", transportationModeID) :
                new ObjectParameter("TransportationModeID", typeof(int));

            var transportationTypeParameter = transportationType != null ?
                new ObjectParameter("TransportationType", transportationType) :
                new ObjectParameter("TransportationType", typeof(string));

            // Rows map to cdm_spExportShippingDocumentSelectUnreleased_Result.
            return this.ExecuteFunction<cdm_spExportShippingDocumentSelectUnreleased_Result>("cdm_spExportShippingDocumentSelectUnreleased", locationIDParameter, transportationModeIDParameter, transportationTypeParameter);
        }

        /// <summary>
        /// Identifies the documents by the prefix and number pair; either part may be null, each
        /// sent as a typed string null.
        /// </summary>
        public ObjectResult<Nullable<int>> cdm_spExportShippingDocumentReleaseEDIByShipper(string shipperNumberPrefix, string shipperNumber)
        {
            var shipperNumberPrefixParameter = shipperNumberPrefix != null ?
                new ObjectParameter("ShipperNumberPrefix", shipperNumberPrefix) :
                new ObjectParameter("ShipperNumberPrefix", typeof(string));

            var shipperNumberParameter = shipperNumber != null ?
                new ObjectParameter("ShipperNumber", shipperNumber) :
                new ObjectParameter("ShipperNumber", typeof(string));

            // Returns the release procedure's scalar result as a nullable int sequence.
            return this.ExecuteFunction<Nullable<int>>("cdm_spExportShippingDocumentReleaseEDIByShipper", shipperNumberPrefixParameter, shipperNumberParameter);
        }

        /// <summary>
        /// Same prefix and number parameters as the release call; the count comes back as the first
        /// element of the nullable int sequence.
        /// </summary>
        public ObjectResult<Nullable<int>> cdm_spExportShippingDocumentSelectShipperCount(string shipperNumberPrefix, string shipperNumber)
        {
            var shipperNumberPrefixParameter = shipperNumberPrefix != null ?
                new ObjectParameter("ShipperNumberPrefix", shipperNumberPrefix) :
                new ObjectParameter("ShipperNumberPrefix", typeof(string));

            var shipperNumberParameter = shipperNumber != null ?
                new ObjectParameter("ShipperNumber", shipperNumber) :
                new ObjectParameter("ShipperNumber", typeof(string));

            // A caller reading the count should handle both an empty sequence and a null element,
            // since this method passes the ObjectResult back untouched.
            return this.ExecuteFunction<Nullable<int>>("cdm_spExportShippingDocumentSelectShipperCount", shipperNumberPrefixParameter, shipperNumberParameter);
        }

        /// <summary>
        /// Customer-scoped location lookup with a single nullable int filter.
        /// </summary>
        public ObjectResult<cdm_spCustomerLocationSelectShippingDocumentLocations_Result> cdm_spCustomerLocationSelectShippingDocumentLocations(Nullable<int> customerID)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));

            // Rows map to cdm_spCustomerLocationSelectShippingDocumentLocations_Result.
            return this.ExecuteFunction<cdm_spCustomerLocationSelectShippingDocumentLocations_Result>("cdm_spCustomerLocationSelectShippingDocumentLocations", customerIDParameter);
        }

        /// <summary>
        /// Unlike the id-based missing query, this one filters by four strings: plant code, market
        /// code, transportation type and production status.
        /// </summary>
        public ObjectResult<cdm_spExportShippingDocumentSelectMissingNonLoad_Result> cdm_spExportShippingDocumentSelectMissingNonLoad(string plantCode, string marketCode, string transportationType, string productionStatus)
        {
            var plantCodeParameter = plantCode != null ?
                new ObjectParameter("PlantCode", plantCode) :
                new ObjectParameter("PlantCode", typeof(string));

            var marketCodeParameter = marketCode != null ?
                new ObjectParameter("MarketCode", marketCode) :
                new ObjectParameter("MarketCode", typeof(string));

            var transportationTypeParameter = transportationType != null ?
                new ObjectParameter("TransportationType", transportationType) :
                new ObjectParameter("TransportationType", typeof(string));

            var productionStatusParameter = productionStatus != null ?
                new ObjectParameter("ProductionStatus", productionStatus) :
                new ObjectParameter("ProductionStatus", typeof(string));

            // Rows map to cdm_spExportShippingDocumentSelectMissingNonLoad_Result; the four
            // parameters follow signature order.
            return this.ExecuteFunction<cdm_spExportShippingDocumentSelectMissingNonLoad_Result>("cdm_spExportShippingDocumentSelectMissingNonLoad", plantCodeParameter, marketCodeParameter, transportationTypeParameter, productionStatusParameter);
        }

        /// <summary>
        /// Looks up shipping route rows by vehicle id and a transportation mode string, both
        /// optional.
        /// </summary>
        public ObjectResult<cdm_spTalvedexShippingRouteSelect_Result> cdm_spTalvedexShippingRouteSelect(Nullable<int> vehicleID, string transportationMode)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));

            var transportationModeParameter = transportationMode != null ?
                new ObjectParameter("TransportationMode", transportationMode) :
                new ObjectParameter("TransportationMode", typeof(string));

            // Returns cdm_spTalvedexShippingRouteSelect_Result rows.
            return this.ExecuteFunction<cdm_spTalvedexShippingRouteSelect_Result>("cdm_spTalvedexShippingRouteSelect", vehicleIDParameter, transportationModeParameter);
        }

        /// <summary>
        /// Deletes by load id through the function import; nothing here asks for confirmation or
        /// checks the id, and a null id is sent as a typed null.
        /// </summary>
        public ObjectResult<Nullable<int>> cdm_spExportShippingDocumentDelete(Nullable<int> loadID)
        {
            var loadIDParameter = loadID.HasValue ?
                new ObjectParameter("LoadID", loadID) :
                new ObjectParameter("LoadID", typeof(int));

            // Returns the delete procedure's scalar result as a nullable int sequence.
            return this.ExecuteFunction<Nullable<int>>("cdm_spExportShippingDocumentDelete", loadIDParameter);
        }

        /// <summary>
        /// The bool argument is passed as "Action"; its meaning is defined by the procedure, and
        /// null is sent as a typed bool null rather than false.
        /// </summary>
        public ObjectResult<cdm_spVehiclePriceSelectRecord_Result> cdm_spVehiclePriceSelectRecord(Nullable<int> vehicleID, Nullable<bool> action)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));

            var actionParameter = action.HasValue ?
                new ObjectParameter("Action", action) :
                new ObjectParameter("Action", typeof(bool));

            // Rows map to cdm_spVehiclePriceSelectRecord_Result.
            return this.ExecuteFunction<cdm_spVehiclePriceSelectRecord_Result>("cdm_spVehiclePriceSelectRecord", vehicleIDParameter, actionParameter);
        }

        /// <summary>
        /// Same two parameters, names and null handling as the select-record method, sent to the
        /// update function import.
        /// </summary>
        public ObjectResult<Nullable<int>> cdm_spVehiclePriceUpdateRecord(Nullable<int> vehicleID, Nullable<bool> action)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));

            var actionParameter = action.HasValue ?
                new ObjectParameter("Action", action) :
                new ObjectParameter("Action", typeof(bool));

            // Returns the update procedure's nullable int result.
            return this.ExecuteFunction<Nullable<int>>("cdm_spVehiclePriceUpdateRecord", vehicleIDParameter, actionParameter);
        }

        /// <summary>
        /// Report call with no parameters; the whole row set is produced by the procedure.
        /// </summary>
        public ObjectResult<cdm_spYardActivityReport_Result> cdm_spYardActivityReport()
        {
            return this.ExecuteFunction<cdm_spYardActivityReport_Result>("cdm_spYardActivityReport");
        }

        /// <summary>
        /// Filters by location id and transportation mode id, each optional.
        /// </summary>
        public ObjectResult<cdm_spVehicleSelectAwaitingDepartureByOriginLocationID_Result> cdm_spVehicleSelectAwaitingDepartureByOriginLocationID(Nullable<int> locationID, Nullable<int> transportationModeID)
        {
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));

            var transportationModeIDParameter = transportationModeID.HasValue ?
                new ObjectParameter("TransportationModeID", transportationModeID) :
                new ObjectParameter("TransportationModeID", typeof(int));

            // Rows map to cdm_spVehicleSelectAwaitingDepartureByOriginLocationID_Result; like
            // every method here, the ObjectResult can be enumerated only once.
            return this.ExecuteFunction<cdm_spVehicleSelectAwaitingDepartureByOriginLocationID_Result>("cdm_spVehicleSelectAwaitingDepartureByOriginLocationID", locationIDParameter, transportationModeIDParameter);
        }

    }
}
