/*
 * Extends the RALDERIA_dbo_Entities context with typed wrappers that run stored procedures. The
 * procedures cover route code junction headers and details, load vehicle proof-of-delivery
 * updates, dealer manufacturer lookups, work order items, vehicle check calls, vehicle events and
 * customer city options. Every method follows the same path. Each nullable or reference argument
 * becomes an ObjectParameter that carries its value when present, or only its CLR type when
 * absent. The parameters then go to ExecuteFunction along with the procedure's import name. The
 * methods share no state beyond the context itself and impose no call order among themselves.
 */
namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using System.Data.Objects.DataClasses;
    using System.Data.SqlClient;
    using System.ComponentModel;
    using System.Xml.Serialization;
    using Melsabex.RALDERIA.EltaVik.Entity;
    
    public partial class RALDERIA_dbo_Entities : BaseContext
    {
        /// <summary>
        /// Inserts a junction detail that carries its header ID, customer, and origin and
        /// destination route codes, together with the junction number, location, carrier, code and
        /// description. The result is a sequence of nullable ints holding whatever scalar the
        /// procedure selects, so callers take its first element and must handle null.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<Nullable<int>> spRouteCodeJunctionDetailInsert(Nullable<int> routeCodeJunctionHeaderID, Nullable<int> customerID, string originRouteCode, string destinationRouteCode, Nullable<int> junctionNumber, Nullable<int> routeLocationID, Nullable<int> carrierID, string code, string description)
        {
            // A null argument still yields a parameter, typed as int with no value, so all nine
            // parameters always reach the procedure. For example, routeCodeJunctionHeaderID = null
            // gives ObjectParameter("RouteCodeJunctionHeaderID", typeof(int)), which arrives as a
            // database NULL rather than as a missing argument.
            var routeCodeJunctionHeaderIDParameter = routeCodeJunctionHeaderID.HasValue ?
                new ObjectParameter("RouteCodeJunctionHeaderID", routeCodeJunctionHeaderID) :
                new ObjectParameter("RouteCodeJunctionHeaderID", typeof(int));
    
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            // Strings are tested only with != null, so an empty string is sent as empty text and
            // is not turned into NULL. Passing "" and passing null can therefore lead to different
            // outcomes inside the procedure.
            var originRouteCodeParameter = originRouteCode != null ?
                new ObjectParameter("OriginRouteCode", originRouteCode) :
                new ObjectParameter("OriginRouteCode", typeof(string));
    
            var destinationRouteCodeParameter = destinationRouteCode != null ?
                new ObjectParameter("DestinationRouteCode", destinationRouteCode) :
                new ObjectParameter("DestinationRouteCode", typeof(string));
    
            var junctionNumberParameter = junctionNumber.HasValue ?
                new ObjectParameter("JunctionNumber", junctionNumber) :
                new ObjectParameter("JunctionNumber", typeof(int));
    
            var routeLocationIDParameter = routeLocationID.HasValue ?
                new ObjectParameter("RouteLocationID", routeLocationID) :
                new ObjectParameter("RouteLocationID", typeof(int));
    
            var carrierIDParameter = carrierID.HasValue ?
                new ObjectParameter("CarrierID", carrierID) :
                new ObjectParameter("CarrierID", typeof(int));
    
            var codeParameter = code != null ?
                new ObjectParameter("Code", code) :
                new ObjectParameter("Code", typeof(string));
    
            var descriptionParameter = description != null ?
                new ObjectParameter("Description", description) :
                new ObjectParameter("Description", typeof(string));
    
            // The first string must match the function import name, and each ObjectParameter name
            // must match a parameter the import declares. Renaming either side without the other
            // makes the call fail at run time instead of at compile time.
            return this.ExecuteFunction<Nullable<int>>("spRouteCodeJunctionDetailInsert", routeCodeJunctionHeaderIDParameter, customerIDParameter, originRouteCodeParameter, destinationRouteCodeParameter, junctionNumberParameter, routeLocationIDParameter, carrierIDParameter, codeParameter, descriptionParameter);
        }
    
        /// <summary>
        /// Updates a detail identified by routeCodeJunctionDetailID. Unlike the insert, it sends no
        /// header, customer or route codes, so those values are not passed to the procedure by this
        /// call.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<Nullable<int>> spRouteCodeJunctionDetailUpdate(Nullable<int> routeCodeJunctionDetailID, Nullable<int> junctionNumber, Nullable<int> routeLocationID, Nullable<int> carrierID, string code, string description)
        {
            // A null ID is forwarded as a typed NULL rather than rejected. Nothing in this method
            // checks that a row is actually identified before the procedure runs.
            var routeCodeJunctionDetailIDParameter = routeCodeJunctionDetailID.HasValue ?
                new ObjectParameter("RouteCodeJunctionDetailID", routeCodeJunctionDetailID) :
                new ObjectParameter("RouteCodeJunctionDetailID", typeof(int));
    
            var junctionNumberParameter = junctionNumber.HasValue ?
                new ObjectParameter("JunctionNumber", junctionNumber) :
                new ObjectParameter("JunctionNumber", typeof(int));
    
            var routeLocationIDParameter = routeLocationID.HasValue ?
                new ObjectParameter("RouteLocationID", routeLocationID) :
                new ObjectParameter("RouteLocationID", typeof(int));
    
            var carrierIDParameter = carrierID.HasValue ?
                new ObjectParameter("CarrierID", carrierID) :
                new ObjectParameter("CarrierID", typeof(int));
    
            var codeParameter = code != null ?
                new ObjectParameter("Code", code) :
                new ObjectParameter("Code", typeof(string));
    
            var descriptionParameter = description != null ?
                new ObjectParameter("Description", description) :
                new ObjectParameter("Description", typeof(string));
    
            // The ObjectResult is returned without being enumerated, and an ObjectResult can be
            // read only once. Callers who need the value twice should copy it first, for example
            // with FirstOrDefault or ToList.
            return this.ExecuteFunction<Nullable<int>>("spRouteCodeJunctionDetailUpdate", routeCodeJunctionDetailIDParameter, junctionNumberParameter, routeLocationIDParameter, carrierIDParameter, codeParameter, descriptionParameter);
        }
    
        /// <summary>
        /// Deletes by header ID alone. With routeCodeJunctionHeaderID = 7 the procedure receives
        /// RouteCodeJunctionHeaderID = 7, and with null it receives a typed int NULL.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<Nullable<int>> spRouteCodeJunctionHeaderDelete(Nullable<int> routeCodeJunctionHeaderID)
        {
            var routeCodeJunctionHeaderIDParameter = routeCodeJunctionHeaderID.HasValue ?
                new ObjectParameter("RouteCodeJunctionHeaderID", routeCodeJunctionHeaderID) :
                new ObjectParameter("RouteCodeJunctionHeaderID", typeof(int));
    
            // The procedure, not this wrapper, decides what the returned int means; the wrapper
            // only forwards it unchanged.
            return this.ExecuteFunction<Nullable<int>>("spRouteCodeJunctionHeaderDelete", routeCodeJunctionHeaderIDParameter);
        }
    
        /// <summary>
        /// Looks up headers by any mix of customer, route codes, origin carrier and header ID. Each
        /// criterion left null is sent as a typed NULL, and the procedure's handling of NULL
        /// decides whether that criterion acts as a wildcard.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<Nullable<int>> spRouteCodeJunctionHeaderFetchByCriteria(Nullable<int> customerID, string originRouteCode, string destinationRouteCode, Nullable<int> originCarrierID, Nullable<int> routeCodeJunctionHeaderID)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            var originRouteCodeParameter = originRouteCode != null ?
                new ObjectParameter("OriginRouteCode", originRouteCode) :
                new ObjectParameter("OriginRouteCode", typeof(string));
    
            var destinationRouteCodeParameter = destinationRouteCode != null ?
                new ObjectParameter("DestinationRouteCode", destinationRouteCode) :
                new ObjectParameter("DestinationRouteCode", typeof(string));
    
            var originCarrierIDParameter = originCarrierID.HasValue ?
                new ObjectParameter("OriginCarrierID", originCarrierID) :
                new ObjectParameter("OriginCarrierID", typeof(int));
    
            // The header ID is the last argument here but the first argument in the update and
            // delete calls. Callers passing arguments by position must watch the order when moving
            // between these methods.
            var routeCodeJunctionHeaderIDParameter = routeCodeJunctionHeaderID.HasValue ?
                new ObjectParameter("RouteCodeJunctionHeaderID", routeCodeJunctionHeaderID) :
                new ObjectParameter("RouteCodeJunctionHeaderID", typeof(int));
    
            // Returns nullable ints rather than a row type, so this fetch yields scalar values
            // only. spRouteCodeJunctionHeaderFetchByID is the call in this class that materializes
            // whole header rows.
            return this.ExecuteFunction<Nullable<int>>("spRouteCodeJunctionHeaderFetchByCriteria", customerIDParameter, originRouteCodeParameter, destinationRouteCodeParameter, originCarrierIDParameter, routeCodeJunctionHeaderIDParameter);
        }
    
        /// <summary>
        /// Creates a header from customer, origin and destination route codes and origin carrier.
        /// These four values line up with the first four criteria of the fetch-by-criteria call, so
        /// the same values can be passed to both.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<Nullable<int>> spRouteCodeJunctionHeaderInsert(Nullable<int> customerID, string originRouteCode, string destinationRouteCode, Nullable<int> originCarrierID)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            var originRouteCodeParameter = originRouteCode != null ?
                new ObjectParameter("OriginRouteCode", originRouteCode) :
                new ObjectParameter("OriginRouteCode", typeof(string));
    
            var destinationRouteCodeParameter = destinationRouteCode != null ?
                new ObjectParameter("DestinationRouteCode", destinationRouteCode) :
                new ObjectParameter("DestinationRouteCode", typeof(string));
    
            var originCarrierIDParameter = originCarrierID.HasValue ?
                new ObjectParameter("OriginCarrierID", originCarrierID) :
                new ObjectParameter("OriginCarrierID", typeof(int));
    
            // The scalar is read by enumerating the result, for example with FirstOrDefault().
            // That call yields null both when no row comes back and when the row holds NULL, and
            // the two cases cannot be told apart afterwards.
            return this.ExecuteFunction<Nullable<int>>("spRouteCodeJunctionHeaderInsert", customerIDParameter, originRouteCodeParameter, destinationRouteCodeParameter, originCarrierIDParameter);
        }
    
        /// <summary>
        /// Updates the header's key fields and its Active flag in one call. Every field is always
        /// sent, so passing null for one does not mean "leave unchanged" at this layer; the
        /// procedure receives an explicit NULL.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<Nullable<int>> spRouteCodeJunctionHeaderUpdate(Nullable<int> routeCodeJunctionHeaderID, Nullable<int> customerID, string originRouteCode, string destinationRouteCode, Nullable<int> originCarrierID, Nullable<bool> active)
        {
            var routeCodeJunctionHeaderIDParameter = routeCodeJunctionHeaderID.HasValue ?
                new ObjectParameter("RouteCodeJunctionHeaderID", routeCodeJunctionHeaderID) :
                new ObjectParameter("RouteCodeJunctionHeaderID", typeof(int));
    
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            var originRouteCodeParameter = originRouteCode != null ?
                new ObjectParameter("OriginRouteCode", originRouteCode) :
                new ObjectParameter("OriginRouteCode", typeof(string));
    
            var destinationRouteCodeParameter = destinationRouteCode != null ?
                new ObjectParameter("DestinationRouteCode", destinationRouteCode) :
                new ObjectParameter("DestinationRouteCode", typeof(string));
    
            var originCarrierIDParameter = originCarrierID.HasValue ?
                new ObjectParameter("OriginCarrierID", originCarrierID) :
                new ObjectParameter("OriginCarrierID", typeof(int));
    
            // Nullable<bool> maps to a typed bool parameter. Active = false sends false, while
            // active = null sends a typed NULL, which gives the procedure a distinct third state.
            var activeParameter = active.HasValue ?
                new ObjectParameter("Active", active) :
                new ObjectParameter("Active", typeof(bool));
    
            // All six parameters are passed in the order they were built, header ID first, and the
            // procedure's nullable int result is returned unread.
            return this.ExecuteFunction<Nullable<int>>("spRouteCodeJunctionHeaderUpdate", routeCodeJunctionHeaderIDParameter, customerIDParameter, originRouteCodeParameter, destinationRouteCodeParameter, originCarrierIDParameter, activeParameter);
        }
    
        /// <summary>
        /// Unlike the other header calls, this one returns
        /// spRouteCodeJunctionHeaderFetchByID_Result rows. The procedure's column names must match
        /// that type's properties, or materialization fails while the rows are read.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<spRouteCodeJunctionHeaderFetchByID_Result> spRouteCodeJunctionHeaderFetchByID(Nullable<int> routeCodeJunctionHeaderID)
        {
            var routeCodeJunctionHeaderIDParameter = routeCodeJunctionHeaderID.HasValue ?
                new ObjectParameter("RouteCodeJunctionHeaderID", routeCodeJunctionHeaderID) :
                new ObjectParameter("RouteCodeJunctionHeaderID", typeof(int));
    
            // A null header ID still runs the procedure, with a typed NULL. When no header
            // matches, the caller gets an ObjectResult with no rows, not a null reference.
            return this.ExecuteFunction<spRouteCodeJunctionHeaderFetchByID_Result>("spRouteCodeJunctionHeaderFetchByID", routeCodeJunctionHeaderIDParameter);
        }
    
        /// <summary>
        /// Updates the Proof of Delivery fields for a specific load vehicle.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<Nullable<int>> spLoadVehicleUpdatePOD(Nullable<int> loadVehicleID, Nullable<System.DateTime> pODDate, Nullable<System.DateTime> pODIssueDate, Nullable<int> pODVehicleEventID)
        {
            // Each POD field is optional at this layer. For example, pODDate = null sends a typed
            // DateTime NULL, so the procedure can receive an issue date without a POD date, or the
            // reverse.
            var loadVehicleIDParameter = loadVehicleID.HasValue ?
                new ObjectParameter("LoadVehicleID", loadVehicleID) :
                new ObjectParameter("LoadVehicleID", typeof(int));
    
            var pODDateParameter = pODDate.HasValue ?
                new ObjectParameter("PODDate", pODDate) :
                new ObjectParameter("PODDate", typeof(System.DateTime));
    
            var pODIssueDateParameter = pODIssueDate.HasValue ?
                new ObjectParameter("PODIssueDate", pODIssueDate) :
                new ObjectParameter("PODIssueDate", typeof(System.DateTime));
    
            // An ID taken from spVehicleEventInsert_EF arrives as a nullable decimal. It needs an
            // explicit conversion, such as (int)42m giving 42, before it fits this int parameter.
            var pODVehicleEventIDParameter = pODVehicleEventID.HasValue ?
                new ObjectParameter("PODVehicleEventID", pODVehicleEventID) :
                new ObjectParameter("PODVehicleEventID", typeof(int));
    
            // The scalar result is returned as nullable ints without being inspected, so any check
            // that a load vehicle was actually updated is left to the caller.
            return this.ExecuteFunction<Nullable<int>>("spLoadVehicleUpdatePOD", loadVehicleIDParameter, pODDateParameter, pODIssueDateParameter, pODVehicleEventIDParameter);
        }
    
        /// <summary>
        /// Fetches dealer manufacturer location rows for a manufacturer and a location type. Either
        /// ID becomes a typed int NULL when absent, and the rows materialize as
        /// spLocationDealerManufacturerFetchByManufacturer_Result.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<spLocationDealerManufacturerFetchByManufacturer_Result> spLocationDealerManufacturerFetchByManufacturer(Nullable<int> manufacturerID, Nullable<int> locationTypeID)
        {
            var manufacturerIDParameter = manufacturerID.HasValue ?
                new ObjectParameter("ManufacturerID", manufacturerID) :
                new ObjectParameter("ManufacturerID", typeof(int));
    
            var locationTypeIDParameter = locationTypeID.HasValue ?
                new ObjectParameter("LocationTypeID", locationTypeID) :
                new ObjectParameter("LocationTypeID", typeof(int));
    
            return this.ExecuteFunction<spLocationDealerManufacturerFetchByManufacturer_Result>("spLocationDealerManufacturerFetchByManufacturer", manufacturerIDParameter, locationTypeIDParameter);
        }
    
        /// <summary>
        /// The argument and its parameter name are spelled VechileID. The parameter name must stay
        /// exactly as the function import declares it, so changing the spelling here alone would
        /// break the call.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<Nullable<int>> spVehicleWorkOrderItemGetUncompletedItem(Nullable<int> vechileID, Nullable<int> locationID, Nullable<int> customerOptionID)
        {
            var vechileIDParameter = vechileID.HasValue ?
                new ObjectParameter("VechileID", vechileID) :
                new ObjectParameter("VechileID", typeof(int));
    
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            var customerOptionIDParameter = customerOptionID.HasValue ?
                new ObjectParameter("CustomerOptionID", customerOptionID) :
                new ObjectParameter("CustomerOptionID", typeof(int));
    
            // The three parameters reach the procedure in the order vehicle, location, customer
            // option. The result is a nullable int sequence whose first element is the value a
            // caller reads.
            return this.ExecuteFunction<Nullable<int>>("spVehicleWorkOrderItemGetUncompletedItem", vechileIDParameter, locationIDParameter, customerOptionIDParameter);
        }
    
        /// <summary>
        /// Records completion of one work order item with a QC name, QC date and comments. An empty
        /// qCName or comments string is sent as empty text; only null becomes NULL.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<Nullable<int>> spVehicleWorkOrderItemCompletebyVehicleWorkOrderItemID(Nullable<int> vehicleWorkOrderItemID, string qCName, Nullable<System.DateTime> qCDate, string comments)
        {
            var vehicleWorkOrderItemIDParameter = vehicleWorkOrderItemID.HasValue ?
                new ObjectParameter("VehicleWorkOrderItemID", vehicleWorkOrderItemID) :
                new ObjectParameter("VehicleWorkOrderItemID", typeof(int));
    
            var qCNameParameter = qCName != null ?
                new ObjectParameter("QCName", qCName) :
                new ObjectParameter("QCName", typeof(string));
    
            var qCDateParameter = qCDate.HasValue ?
                new ObjectParameter("QCDate", qCDate) :
                new ObjectParameter("QCDate", typeof(System.DateTime));
    
            var commentsParameter = comments != null ?
                new ObjectParameter("Comments", comments) :
                new ObjectParameter("Comments", typeof(string));
    
            // The QC date is passed through as given; this method neither defaults it to the
            // current time nor checks it.
            return this.ExecuteFunction<Nullable<int>>("spVehicleWorkOrderItemCompletebyVehicleWorkOrderItemID", vehicleWorkOrderItemIDParameter, qCNameParameter, qCDateParameter, commentsParameter);
        }
    
        /// <summary>
        /// This method names its result type with the full Melsabex.RALDERIA.EltaVik.Entity
        /// namespace and calls an import whose name begins with dbo_. Both the import name string
        /// and that result type must match the model exactly.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dbo_spGetFirstLoadVehicleByVehicleID_Result> dbo_spGetFirstLoadVehicleByVehicleID(Nullable<int> vehicleID)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));
    
            return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.dbo_spGetFirstLoadVehicleByVehicleID_Result>("dbo_spGetFirstLoadVehicleByVehicleID", vehicleIDParameter);
        }
    
        /// <summary>
        /// Fetches check call rows for one vehicle. A null vehicleID still runs the procedure with
        /// a typed int NULL instead of throwing here.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<spVehicleCheckCallFetchByVehicleID_Result> spVehicleCheckCallFetchByVehicleID(Nullable<int> vehicleID)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));
    
            return this.ExecuteFunction<spVehicleCheckCallFetchByVehicleID_Result>("spVehicleCheckCallFetchByVehicleID", vehicleIDParameter);
        }
    
        /// <summary>
        /// Add a Vehicle Check Call Note
        /// </summary>
        public global::System.Data.Objects.ObjectResult<Nullable<decimal>> spVehicleCheckCallInsert(Nullable<int> vehicleID, Nullable<System.DateTime> checkCallDate, string remarks, string exactLocationText, string currentCityName, Nullable<int> vehicleEventID, Nullable<System.DateTime> revisedETA)
        {
            // Inserts a check call and returns a nullable decimal, not the nullable int that the
            // route code calls return. Callers converting the value to an int must cast it, for
            // example (int)42m giving 42.
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));
    
            // The check call date and the revised ETA are independent. Either one may be null and
            // reaches the procedure as a typed DateTime NULL.
            var checkCallDateParameter = checkCallDate.HasValue ?
                new ObjectParameter("CheckCallDate", checkCallDate) :
                new ObjectParameter("CheckCallDate", typeof(System.DateTime));
    
            var remarksParameter = remarks != null ?
                new ObjectParameter("Remarks", remarks) :
                new ObjectParameter("Remarks", typeof(string));
    
            var exactLocationTextParameter = exactLocationText != null ?
                new ObjectParameter("ExactLocationText", exactLocationText) :
                new ObjectParameter("ExactLocationText", typeof(string));
    
            var currentCityNameParameter = currentCityName != null ?
                new ObjectParameter("CurrentCityName", currentCityName) :
                new ObjectParameter("CurrentCityName", typeof(string));
    
            var vehicleEventIDParameter = vehicleEventID.HasValue ?
                new ObjectParameter("VehicleEventID", vehicleEventID) :
                new ObjectParameter("VehicleEventID", typeof(int));
    
            var revisedETAParameter = revisedETA.HasValue ?
                new ObjectParameter("RevisedETA", revisedETA) :
                new ObjectParameter("RevisedETA", typeof(System.DateTime));
    
            // All seven parameters are always sent, including those that are NULL. The decimal is
            // only available once the caller enumerates the result.
            return this.ExecuteFunction<Nullable<decimal>>("spVehicleCheckCallInsert", vehicleIDParameter, checkCallDateParameter, remarksParameter, exactLocationTextParameter, currentCityNameParameter, vehicleEventIDParameter, revisedETAParameter);
        }
    
        /// <summary>
        /// Adds a row to the VehicleEvent table for tracking.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<Nullable<decimal>> spVehicleEventInsert_EF(Nullable<int> vehicleID, Nullable<int> eventID, Nullable<int> userID, Nullable<byte> shift, Nullable<System.DateTime> workDate, string @operator, string driver, Nullable<int> eventSourceRecordID, Nullable<System.DateTime> eventDate, Nullable<int> eventSourceID, string comment, Nullable<int> locationID, Nullable<System.DateTime> eDIDateSent, string latitude, string longitude)
        {
            // Fifteen arguments map one to one onto fifteen parameters. Each is sent even when
            // null, so the procedure always sees the full list, with every absent value arriving
            // as a typed NULL.
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));
    
            var eventIDParameter = eventID.HasValue ?
                new ObjectParameter("EventID", eventID) :
                new ObjectParameter("EventID", typeof(int));
    
            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));
    
            // Shift is a byte, so the C# type itself limits it to 0 through 255 before it reaches
            // the procedure.
            var shiftParameter = shift.HasValue ?
                new ObjectParameter("Shift", shift) :
                new ObjectParameter("Shift", typeof(byte));
    
            var workDateParameter = workDate.HasValue ?
                new ObjectParameter("WorkDate", workDate) :
                new ObjectParameter("WorkDate", typeof(System.DateTime));
    
            // The C# argument is written @operator because operator is a keyword, but the
            // parameter sent is still named Operator.
            var operatorParameter = @operator != null ?
                new ObjectParameter("Operator", @operator) :
                new ObjectParameter("Operator", typeof(string));
    
            var driverParameter = driver != null ?
                new ObjectParameter("Driver", driver) :
                new ObjectParameter("Driver", typeof(string));
    
            var eventSourceRecordIDParameter = eventSourceRecordID.HasValue ?
                new ObjectParameter("EventSourceRecordID", eventSourceRecordID) :
                new ObjectParameter("EventSourceRecordID", typeof(int));
    
            var eventDateParameter = eventDate.HasValue ?
                new ObjectParameter("EventDate", eventDate) :
                new ObjectParameter("EventDate", typeof(System.DateTime));
    
            var eventSourceIDParameter = eventSourceID.HasValue ?
                new ObjectParameter("EventSourceID", eventSourceID) :
                new ObjectParameter("EventSourceID", typeof(int));
    
            var commentParameter = comment != null ?
                new ObjectParameter("Comment", comment) :
                new ObjectParameter("Comment", typeof(string));
    
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            var eDIDateSentParameter = eDIDateSent.HasValue ?
                new ObjectParameter("EDIDateSent", eDIDateSent) :
                new ObjectParameter("EDIDateSent", typeof(System.DateTime));
    
            // Latitude and longitude travel as strings, exactly as the caller formatted them. For
            // example, "45.5" and "45,5" reach the procedure as different text.
            var latitudeParameter = latitude != null ?
                new ObjectParameter("Latitude", latitude) :
                new ObjectParameter("Latitude", typeof(string));
    
            var longitudeParameter = longitude != null ?
                new ObjectParameter("Longitude", longitude) :
                new ObjectParameter("Longitude", typeof(string));
    
            // Returns a nullable decimal sequence, like the check call insert, so the same
            // read-once and casting rules apply to its result.
            return this.ExecuteFunction<Nullable<decimal>>("spVehicleEventInsert_EF", vehicleIDParameter, eventIDParameter, userIDParameter, shiftParameter, workDateParameter, operatorParameter, driverParameter, eventSourceRecordIDParameter, eventDateParameter, eventSourceIDParameter, commentParameter, locationIDParameter, eDIDateSentParameter, latitudeParameter, longitudeParameter);
        }
    
        /// <summary>
        /// Fetch Customer City Options by CustomerID
        /// </summary>
        public global::System.Data.Objects.ObjectResult<spCustomerCityOptionFetchByCustomerID_Result> spCustomerCityOptionFetchByCustomerID(Nullable<int> customerID)
        {
            // This parameter is named customerID with a lower-case c, unlike CustomerID elsewhere.
            // It must match this import's declared name, so it cannot be aligned with the other
            // methods from here alone.
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("customerID", customerID) :
                new ObjectParameter("customerID", typeof(int));
    
            return this.ExecuteFunction<spCustomerCityOptionFetchByCustomerID_Result>("spCustomerCityOptionFetchByCustomerID", customerIDParameter);
        }
    
        /// <summary>
        /// Fetch Customer City Options by VehicleID
        /// </summary>
        public global::System.Data.Objects.ObjectResult<spCustomerCityOptionFetchByVehicleID_Result> spCustomerCityOptionFetchByVehicleID(Nullable<int> vehicleID)
        {
            // vehicleID here is likewise lower-case, unlike VehicleID in the other vehicle calls,
            // and it must keep the spelling that this import declares.
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("vehicleID", vehicleID) :
                new ObjectParameter("vehicleID", typeof(int));
    
            // The rows materialize as spCustomerCityOptionFetchByVehicleID_Result, a separate
            // result class from the customer ID variant, even though both fetch customer city
            // options.
            return this.ExecuteFunction<spCustomerCityOptionFetchByVehicleID_Result>("spCustomerCityOptionFetchByVehicleID", vehicleIDParameter);
        }
    }
}
