/*
 * Wraps stored-procedure function imports behind typed C# methods on a context derived from
 * BaseContext. Each method turns its arguments into one ObjectParameter apiece, in the order the
 * method declares them. A missing argument becomes a parameter that has a type but no value. The
 * method then hands all of them to ExecuteFunction under the import's name and returns the typed
 * ObjectResult. The methods share no state beyond the context itself, and every constructor turns
 * on lazy loading before any of them can run.
 */
namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using System.Data.Objects.DataClasses;
    using Melsabex.RALDERIA.EltaVik.Entity;
    
    /// <summary>
    /// The context's only own work is fixing the container name, enabling lazy loading and mapping
    /// each procedure's arguments; connection handling and function execution come from
    /// BaseContext.
    /// </summary>
    public class RALDERIA_dorvilor_Entities : BaseContext
    {
        /// <summary>
        /// The constructors below pass the literal string rather than this constant, so changing
        /// the value here alone does not change what they bind to.
        /// </summary>
        public const string ConnectionString = "RALDERIA_dorvilor_Entities";
        /// <summary>
        /// The constructors also pass the container name as a literal, so this constant and the one
        /// above must be kept in step with them by hand.
        /// </summary>
        public const string ContainerName = "RALDERIA_dorvilor_Entities";
    
        /// <summary>
        /// The same name goes to BaseContext both as the connection-string argument and as the
        /// container name, so a configured entry of that name has to exist for the default
        /// constructor to work.
        /// </summary>
        public RALDERIA_dorvilor_Entities()
            : base("RALDERIA_dorvilor_Entities", "RALDERIA_dorvilor_Entities")
        {
            // This is set in each constructor, so every instance loads navigation properties on
            // first access whichever overload built it; that access needs the context still open.
            ContextOptions.LazyLoadingEnabled = true;
        }
    
        /// <summary>
        /// The caller supplies the connection, but the container name stays fixed, so the supplied
        /// string must describe a model that contains this container.
        /// </summary>
        public RALDERIA_dorvilor_Entities(string connectionString)
            : base(connectionString, "RALDERIA_dorvilor_Entities")
        {
            ContextOptions.LazyLoadingEnabled = true;
        }
    
        /// <summary>
        /// Same as above, but starting from an already built EntityConnection.
        /// </summary>
        public RALDERIA_dorvilor_Entities(System.Data.EntityClient.EntityConnection connection)
            : base(connection, "RALDERIA_dorvilor_Entities")
        {
            ContextOptions.LazyLoadingEnabled = true;
        }
    
        /// <summary>
        /// Takes ten optional filters and returns the rows of the POD status report import. Every
        /// argument reaches the procedure, and a null one arrives as a database NULL rather than
        /// being left out. For example, manufacturerID = null becomes
        /// ObjectParameter("manufacturerID", typeof(int)) with no value, while manufacturerID = 7
        /// becomes a parameter whose value is 7.
        /// </summary>
        public ObjectResult<dorvilor_spRPTPODStatus_Result> dorvilor_spRPTPODStatus(Nullable<System.DateTime> startRange, Nullable<System.DateTime> endRange, Nullable<int> manufacturerID, Nullable<int> podStatusCode, Nullable<int> shipToLocationID, string invoiceNumber, Nullable<int> carrierID, Nullable<System.DateTime> systemStart, Nullable<System.DateTime> systemEnd, string vinList)
        {
            // The typeof overload is needed for the null case because a parameter with no value
            // still needs a declared type for ExecuteFunction to pass it on.
            var startRangeParameter = startRange.HasValue 
                ? new ObjectParameter("startRange", startRange) 
                : new ObjectParameter("startRange", typeof(System.DateTime));
    
            var endRangeParameter = endRange.HasValue 
                ? new ObjectParameter("endRange", endRange) 
                : new ObjectParameter("endRange", typeof(System.DateTime));
    
            var manufacturerIDParameter = manufacturerID.HasValue 
                ? new ObjectParameter("manufacturerID", manufacturerID) 
                : new ObjectParameter("manufacturerID", typeof(int));
    
            var podStatusCodeParameter = podStatusCode.HasValue 
                ? new ObjectParameter("podStatusCode", podStatusCode) 
                : new ObjectParameter("podStatusCode", typeof(int));
    
            var shipToLocationIDParameter = shipToLocationID.HasValue 
                ? new ObjectParameter("shipToLocationID", shipToLocationID) 
                : new ObjectParameter("shipToLocationID", typeof(int));
    
            // Strings are reference types, so the test is != null instead of HasValue; any
            // non-null string, whatever its content, is sent as a value.
            var invoiceNumberParameter = invoiceNumber != null 
                ? new ObjectParameter("invoiceNumber", invoiceNumber) 
                : new ObjectParameter("invoiceNumber", typeof(string));
    
            var carrierIDParameter = carrierID.HasValue 
                ? new ObjectParameter("carrierID", carrierID) 
                : new ObjectParameter("carrierID", typeof(int));
    
            var systemStartParameter = systemStart.HasValue 
                ? new ObjectParameter("systemStart", systemStart) 
                : new ObjectParameter("systemStart", typeof(System.DateTime));
    
            var systemEndParameter = systemEnd.HasValue 
                ? new ObjectParameter("systemEnd", systemEnd) 
                : new ObjectParameter("systemEnd", typeof(System.DateTime));
    
            // The VIN list travels as one string, so its separator and format are whatever the
            // procedure parses, and this code neither checks nor splits it.
            var vinListParameter = vinList != null 
                ? new ObjectParameter("vinList", vinList) 
                : new ObjectParameter("vinList", typeof(string));
    
            // The ten parameters are bound by the names given above, so each name must match a
            // parameter of the import, and the ObjectResult that comes back can be enumerated only
            // once.
            return base.ExecuteFunction<dorvilor_spRPTPODStatus_Result>("dorvilor_spRPTPODStatus", startRangeParameter, endRangeParameter, manufacturerIDParameter, podStatusCodeParameter, shipToLocationIDParameter, invoiceNumberParameter, carrierIDParameter, systemStartParameter, systemEndParameter, vinListParameter);
        }
    
        /// <summary>
        /// Seven optional filters for the manual ASN selection; the result rows are materialised as
        /// dorvilor_spManualASNSelectForWagonYardBayPlan_Result.
        /// </summary>
        public ObjectResult<dorvilor_spManualASNSelectForWagonYardBayPlan_Result> dorvilor_spManualASNSelectForWagonYardBayPlan(Nullable<System.DateTime> startRange, Nullable<System.DateTime> endRange, Nullable<bool> onlyNotAssigned, Nullable<int> loadPlanID, Nullable<int> customerID, Nullable<int> locationID, string manufacturerIDList)
        {
            // This import spells the name "StartRange" with a capital letter, unlike "startRange"
            // in dorvilor_spRPTPODStatus; each method uses the spelling of its own import, so the
            // names are not interchangeable.
            var startRangeParameter = startRange.HasValue 
                ? new ObjectParameter("StartRange", startRange) 
                : new ObjectParameter("StartRange", typeof(System.DateTime));
    
            var endRangeParameter = endRange.HasValue 
                ? new ObjectParameter("EndRange", endRange) 
                : new ObjectParameter("EndRange", typeof(System.DateTime));
    
            // A null onlyNotAssigned sends a typed NULL bool, which is a different input from
            // false.
            var onlyNotAssignedParameter = onlyNotAssigned.HasValue 
                ? new ObjectParameter("onlyNotAssigned", onlyNotAssigned) 
                : new ObjectParameter("onlyNotAssigned", typeof(bool));
    
            var loadPlanIDParameter = loadPlanID.HasValue 
                ? new ObjectParameter("loadPlanID", loadPlanID) 
                : new ObjectParameter("loadPlanID", typeof(int));
    
            var customerIDParameter = customerID.HasValue 
                ? new ObjectParameter("CustomerID", customerID) 
                : new ObjectParameter("CustomerID", typeof(int));
    
            var locationIDParameter = locationID.HasValue 
                ? new ObjectParameter("LocationID", locationID) 
                : new ObjectParameter("LocationID", typeof(int));
    
            // The manufacturer IDs travel as a single string rather than a collection, and
            // building it is left to the caller.
            var manufacturerIDListParameter = manufacturerIDList != null 
                ? new ObjectParameter("ManufacturerIDList", manufacturerIDList) 
                : new ObjectParameter("ManufacturerIDList", typeof(string));
    
            return base.ExecuteFunction<dorvilor_spManualASNSelectForWagonYardBayPlan_Result>("dorvilor_spManualASNSelectForWagonYardBayPlan", startRangeParameter, endRangeParameter, onlyNotAssignedParameter, loadPlanIDParameter, customerIDParameter, locationIDParameter, manufacturerIDListParameter);
        }
    
        /// <summary>
        /// Two optional keys, customer and location, with the same null-to-typed-NULL mapping as
        /// the other wrappers.
        /// </summary>
        public ObjectResult<dorvilor_spWagonYardBayPlanFetchOpenPlans_Result> dorvilor_spWagonYardBayPlanFetchOpenPlans(Nullable<int> customerID, Nullable<int> locationID)
        {
            var customerIDParameter = customerID.HasValue 
                ? new ObjectParameter("CustomerID", customerID) 
                : new ObjectParameter("CustomerID", typeof(int));
    
            var locationIDParameter = locationID.HasValue 
                ? new ObjectParameter("LocationID", locationID) 
                : new ObjectParameter("LocationID", typeof(int));
    
            return base.ExecuteFunction<dorvilor_spWagonYardBayPlanFetchOpenPlans_Result>("dorvilor_spWagonYardBayPlanFetchOpenPlans", customerIDParameter, locationIDParameter);
        }
    
        /// <summary>
        /// The import returns a single scalar column that is materialised as decimal?, so callers
        /// must enumerate the result to read it and must handle a null element and any conversion
        /// to int themselves.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dorvilor_spWagonYardBayPlanInsert(Nullable<int> customerID, Nullable<int> locationID, Nullable<int> createdByUserID)
        {
            var customerIDParameter = customerID.HasValue 
                ? new ObjectParameter("CustomerID", customerID) 
                : new ObjectParameter("CustomerID", typeof(int));
    
            var locationIDParameter = locationID.HasValue 
                ? new ObjectParameter("LocationID", locationID) 
                : new ObjectParameter("LocationID", typeof(int));
    
            // The user ID is forwarded as given; nothing here checks it against the customer or
            // location.
            var createdByUserIDParameter = createdByUserID.HasValue 
                ? new ObjectParameter("CreatedByUserID", createdByUserID) 
                : new ObjectParameter("CreatedByUserID", typeof(int));
    
            return base.ExecuteFunction<Nullable<decimal>>("dorvilor_spWagonYardBayPlanInsert", customerIDParameter, locationIDParameter, createdByUserIDParameter);
        }
    
        /// <summary>
        /// Returns the import's single int? column; the method only forwards both IDs and does not
        /// interpret what comes back.
        /// </summary>
        public ObjectResult<Nullable<int>> dorvilor_spWagonYardBayPlanLockById(Nullable<int> wagonYardBayPlanID, Nullable<int> lockedByUserID)
        {
            var wagonYardBayPlanIDParameter = wagonYardBayPlanID.HasValue 
                ? new ObjectParameter("WagonYardBayPlanID", wagonYardBayPlanID) 
                : new ObjectParameter("WagonYardBayPlanID", typeof(int));
    
            var lockedByUserIDParameter = lockedByUserID.HasValue 
                ? new ObjectParameter("LockedByUserID", lockedByUserID) 
                : new ObjectParameter("LockedByUserID", typeof(int));
    
            return base.ExecuteFunction<Nullable<int>>("dorvilor_spWagonYardBayPlanLockById", wagonYardBayPlanIDParameter, lockedByUserIDParameter);
        }
    
        /// <summary>
        /// The vehicle IDs for one plan go out as one string in a single call, so the list format
        /// is set by the procedure, not here.
        /// </summary>
        public ObjectResult<Nullable<int>> dorvilor_spWagonYardBayPlanVehicleBulkInsert(Nullable<int> wagonYardBayPlanID, string vehicleIDList)
        {
            var wagonYardBayPlanIDParameter = wagonYardBayPlanID.HasValue 
                ? new ObjectParameter("WagonYardBayPlanID", wagonYardBayPlanID) 
                : new ObjectParameter("WagonYardBayPlanID", typeof(int));
    
            var vehicleIDListParameter = vehicleIDList != null 
                ? new ObjectParameter("VehicleIDList", vehicleIDList) 
                : new ObjectParameter("VehicleIDList", typeof(string));
    
            return base.ExecuteFunction<Nullable<int>>("dorvilor_spWagonYardBayPlanVehicleBulkInsert", wagonYardBayPlanIDParameter, vehicleIDListParameter);
        }
    
        /// <summary>
        /// The parameter name here is "wagonPlanID" in camel case, while the next method uses
        /// "PlanID"; each string follows its own import.
        /// </summary>
        public ObjectResult<dorvilor_spWagonYardPlanFetchDetailsForSheetByPlanID_Result> dorvilor_spWagonYardPlanFetchDetailsForSheetByPlanID(Nullable<int> wagonPlanID)
        {
            var wagonPlanIDParameter = wagonPlanID.HasValue 
                ? new ObjectParameter("wagonPlanID", wagonPlanID) 
                : new ObjectParameter("wagonPlanID", typeof(int));
    
            return base.ExecuteFunction<dorvilor_spWagonYardPlanFetchDetailsForSheetByPlanID_Result>("dorvilor_spWagonYardPlanFetchDetailsForSheetByPlanID", wagonPlanIDParameter);
        }
    
        /// <summary>
        /// One optional plan ID; a null sends a typed NULL int, and what the procedure returns for
        /// that is decided in the database.
        /// </summary>
        public ObjectResult<dorvilor_spWagonYardPlanFetchByID_Result> dorvilor_spWagonYardPlanFetchByID(Nullable<int> planID)
        {
            var planIDParameter = planID.HasValue 
                ? new ObjectParameter("PlanID", planID) 
                : new ObjectParameter("PlanID", typeof(int));
    
            return base.ExecuteFunction<dorvilor_spWagonYardPlanFetchByID_Result>("dorvilor_spWagonYardPlanFetchByID", planIDParameter);
        }
    
        /// <summary>
        /// The largest wrapper, with fourteen arguments. Each is mapped independently, so a caller
        /// can send any mix of values and NULLs, for example only VIN and PlanID with the other
        /// twelve sent as typed NULLs.
        /// </summary>
        public ObjectResult<Nullable<int>> dorvilor_spWagonYardBayPlanVehicleUpdateByVIN(string vIN, Nullable<int> planID, string prefDeck, Nullable<int> deckHt, Nullable<int> wagonNumber, string deckLetter, Nullable<int> deckHt2, Nullable<int> parkOrderOrigin, string parkOrderBayOrig, Nullable<int> parkOrderDest, string parkORderBayDest, Nullable<int> length, Nullable<int> width, Nullable<int> height)
        {
            var vINParameter = vIN != null 
                ? new ObjectParameter("VIN", vIN) 
                : new ObjectParameter("VIN", typeof(string));
    
            var planIDParameter = planID.HasValue 
                ? new ObjectParameter("PlanID", planID) 
                : new ObjectParameter("PlanID", typeof(int));
    
            var prefDeckParameter = prefDeck != null 
                ? new ObjectParameter("PrefDeck", prefDeck) 
                : new ObjectParameter("PrefDeck", typeof(string));
    
            var deckHtParameter = deckHt.HasValue 
                ? new ObjectParameter("DeckHt", deckHt) 
                : new ObjectParameter("DeckHt", typeof(int));
    
            var wagonNumberParameter = wagonNumber.HasValue 
                ? new ObjectParameter("WagonNumber", wagonNumber) 
                : new ObjectParameter("WagonNumber", typeof(int));
    
            var deckLetterParameter = deckLetter != null 
                ? new ObjectParameter("DeckLetter", deckLetter) 
                : new ObjectParameter("DeckLetter", typeof(string));
    
            var deckHt2Parameter = deckHt2.HasValue 
                ? new ObjectParameter("DeckHt2", deckHt2) 
                : new ObjectParameter("DeckHt2", typeof(int));
    
            var parkOrderOriginParameter = parkOrderOrigin.HasValue 
                ? new ObjectParameter("ParkOrderOrigin", parkOrderOrigin) 
                : new ObjectParameter("ParkOrderOrigin", typeof(int));
    
            var parkOrderBayOrigParameter = parkOrderBayOrig != null 
                ? new ObjectParameter("ParkOrderBayOrig", parkOrderBayOrig) 
                : new ObjectParameter("ParkOrderBayOrig", typeof(string));
    
            var parkOrderDestParameter = parkOrderDest.HasValue 
                ? new ObjectParameter("ParkOrderDest", parkOrderDest) 
                : new ObjectParameter("ParkOrderDest", typeof(int));
    
            // This name is passed exactly as written, capitals included, and binding goes by this
            // string, so changing its casing changes the name the import receives.
            var parkORderBayDestParameter = parkORderBayDest != null 
                ? new ObjectParameter("ParkORderBayDest", parkORderBayDest) 
                : new ObjectParameter("ParkORderBayDest", typeof(string));
    
            // Length, width and height are sent as plain ints; this code applies no unit or range
            // check to them.
            var lengthParameter = length.HasValue 
                ? new ObjectParameter("Length", length) 
                : new ObjectParameter("Length", typeof(int));
    
            var widthParameter = width.HasValue 
                ? new ObjectParameter("Width", width) 
                : new ObjectParameter("Width", typeof(int));
    
            var heightParameter = height.HasValue 
                ? new ObjectParameter("Height", height) 
                : new ObjectParameter("Height", typeof(int));
    
            // The argument list follows the declaration order above; because binding is by name,
            // the names are what must stay aligned with the import.
            return base.ExecuteFunction<Nullable<int>>("dorvilor_spWagonYardBayPlanVehicleUpdateByVIN", vINParameter, planIDParameter, prefDeckParameter, deckHtParameter, wagonNumberParameter, deckLetterParameter, deckHt2Parameter, parkOrderOriginParameter, parkOrderBayOrigParameter, parkOrderDestParameter, parkORderBayDestParameter, lengthParameter, widthParameter, heightParameter);
        }
    
        /// <summary>
        /// The method name carries the dorvilor_ prefix, but the result type
        /// spPODStatusReport_Result does not. Both are kept as mapped.
        /// </summary>
        public ObjectResult<spPODStatusReport_Result> dorvilor_spPODStatusReport(Nullable<int> rakeID, Nullable<System.DateTime> startDepartureDate, Nullable<System.DateTime> endDeparturelDate, Nullable<System.DateTime> systemStart, Nullable<System.DateTime> systemEnd, string vinList)
        {
            // RakeID is the only key filter for this report; the other five arguments are date
            // bounds and the VIN list.
            var rakeIDParameter = rakeID.HasValue 
                ? new ObjectParameter("RakeID", rakeID) 
                : new ObjectParameter("RakeID", typeof(int));
    
            var startDepartureDateParameter = startDepartureDate.HasValue 
                ? new ObjectParameter("StartDepartureDate", startDepartureDate) 
                : new ObjectParameter("StartDepartureDate", typeof(System.DateTime));
    
            // The string "EndDeparturelDate" is kept exactly as spelled, because it is the name
            // the parameter is bound by.
            var endDeparturelDateParameter = endDeparturelDate.HasValue 
                ? new ObjectParameter("EndDeparturelDate", endDeparturelDate) 
                : new ObjectParameter("EndDeparturelDate", typeof(System.DateTime));
    
            // SystemStart and SystemEnd are capitalised here, while dorvilor_spRPTPODStatus uses
            // "systemStart" and "systemEnd". The two methods bind to different imports.
            var systemStartParameter = systemStart.HasValue 
                ? new ObjectParameter("SystemStart", systemStart) 
                : new ObjectParameter("SystemStart", typeof(System.DateTime));
    
            var systemEndParameter = systemEnd.HasValue 
                ? new ObjectParameter("SystemEnd", systemEnd) 
                : new ObjectParameter("SystemEnd", typeof(System.DateTime));
    
            // The name here is "VinList", not the "vinList" that dorvilor_spRPTPODStatus sends,
            // again following this method's own import.
            var vinListParameter = vinList != null 
                ? new ObjectParameter("VinList", vinList) 
                : new ObjectParameter("VinList", typeof(string));
    
            return base.ExecuteFunction<spPODStatusReport_Result>("dorvilor_spPODStatusReport", rakeIDParameter, startDepartureDateParameter, endDeparturelDateParameter, systemStartParameter, systemEndParameter, vinListParameter);
        }
    
        /// <summary>
        /// Five optional filters, carrier, customer, location and a departure date window, each
        /// sent as a value or a typed NULL.
        /// </summary>
        public ObjectResult<dorvilor_spTransportationJobOrderDetailsFetchByCarrierLocationCustomerDepartureRange_Result> dorvilor_spTransportationJobOrderDetailsFetchByCarrierLocationCustomerDepartureRange(Nullable<int> carrierID, Nullable<int> customerID, Nullable<int> locationID, Nullable<System.DateTime> departureRangeStart, Nullable<System.DateTime> departureRangeEnd)
        {
            var carrierIDParameter = carrierID.HasValue 
                ? new ObjectParameter("CarrierID", carrierID) 
                : new ObjectParameter("CarrierID", typeof(int));
    
            var customerIDParameter = customerID.HasValue 
                ? new ObjectParameter("CustomerID", customerID) 
                : new ObjectParameter("CustomerID", typeof(int));
    
            var locationIDParameter = locationID.HasValue 
                ? new ObjectParameter("LocationID", locationID) 
                : new ObjectParameter("LocationID", typeof(int));
    
            // The window bounds are independent, so either one can be null while the other carries
            // a date; how a half-open window is treated is up to the procedure.
            var departureRangeStartParameter = departureRangeStart.HasValue 
                ? new ObjectParameter("DepartureRangeStart", departureRangeStart) 
                : new ObjectParameter("DepartureRangeStart", typeof(System.DateTime));
    
            var departureRangeEndParameter = departureRangeEnd.HasValue 
                ? new ObjectParameter("DepartureRangeEnd", departureRangeEnd) 
                : new ObjectParameter("DepartureRangeEnd", typeof(System.DateTime));
    
            // The import name and the result type share the same long name, so renaming either one
            // means updating this string and the generic argument together.
            return base.ExecuteFunction<dorvilor_spTransportationJobOrderDetailsFetchByCarrierLocationCustomerDepartureRange_Result>("dorvilor_spTransportationJobOrderDetailsFetchByCarrierLocationCustomerDepartureRange", carrierIDParameter, customerIDParameter, locationIDParameter, departureRangeStartParameter, departureRangeEndParameter);
        }
    }
}
