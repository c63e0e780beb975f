/*
 * Exposes a set of route stored procedures (route regions, skeleton types, secondary routes) as
 * typed methods on a context derived from BaseContext. Every method follows the same path: each
 * argument is wrapped in a named ObjectParameter, holding the value when present and a typed null
 * of its CLR type when absent, and the parameters are handed to ExecuteFunction under the function
 * import name. Query methods yield rows of generated result types. The insert, update, deactivate
 * and undo calls yield sequences of nullable decimal or int values. No state is kept between calls
 * beyond the base context, and each returned ObjectResult can be enumerated only once.
 */
namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using Melsabex.RALDERIA.EltaVik.Entity;

    /// <summary>
    /// Context for the route procedures (route regions, skeleton types, secondary routes).
    /// </summary>
    public class RALDERIA_route_Entities : BaseContext
    {
        /// <summary>
        /// The same name string is passed to both base constructor arguments. How BaseContext uses
        /// each of them is decided there, not here.
        /// </summary>
        public RALDERIA_route_Entities()
            : base("RALDERIA_route_Entities", "RALDERIA_route_Entities")
        {
            // With lazy loading on, navigation properties of entities tracked by this context are
            // fetched on first access. That only works while the context is still alive, so a
            // disposed context makes such access fail.
            ContextOptions.LazyLoadingEnabled = true;
        }

        /// <summary>
        /// Sends all three filters to the procedure. The destination parameter name is spelled
        /// "Destinationid", and it must match the function import's parameter name exactly, because
        /// parameters bind by name and a mismatch only fails at execution.
        /// </summary>
        public ObjectResult<route_spFetchRouteSkeletonsByCustomreIDOriginIDAndDestinationID_Result> route_spFetchRouteSkeletonsByCustomreIDOriginIDAndDestinationID(Nullable<int> customerID, Nullable<int> originID, Nullable<int> destinationid)
        {
            // Example: customerID 42 becomes ObjectParameter("CustomerID", 42). A null customerID
            // becomes a typed Int32 parameter with no value, so the procedure receives NULL rather
            // than 0.
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));

            var originIDParameter = originID.HasValue ?
                new ObjectParameter("OriginID", originID) :
                new ObjectParameter("OriginID", typeof(int));

            var destinationidParameter = destinationid.HasValue ?
                new ObjectParameter("Destinationid", destinationid) :
                new ObjectParameter("Destinationid", typeof(int));

            // The procedure runs when ExecuteFunction is called. The rows are read as the
            // ObjectResult is enumerated, and a second enumeration throws.
            return this.ExecuteFunction<route_spFetchRouteSkeletonsByCustomreIDOriginIDAndDestinationID_Result>("route_spFetchRouteSkeletonsByCustomreIDOriginIDAndDestinationID", customerIDParameter, originIDParameter, destinationidParameter);
        }

        /// <summary>
        /// The argument and parameter are spelled "SkeletonTypID", and that string is what the
        /// function import is matched against. Correcting the spelling here alone would break the
        /// binding.
        /// </summary>
        public ObjectResult<route_spRouteRegionFetchBySkeletonTypeID_Result> route_spRouteRegionFetchBySkeletonTypeID(Nullable<int> skeletonTypID)
        {
            var skeletonTypIDParameter = skeletonTypID.HasValue ?
                new ObjectParameter("SkeletonTypID", skeletonTypID) :
                new ObjectParameter("SkeletonTypID", typeof(int));

            return this.ExecuteFunction<route_spRouteRegionFetchBySkeletonTypeID_Result>("route_spRouteRegionFetchBySkeletonTypeID", skeletonTypIDParameter);
        }

        /// <summary>
        /// Takes a single customer filter. A null customer is passed as a typed null, so whether
        /// that means all customers or no rows is up to the procedure.
        /// </summary>
        public ObjectResult<route_spSkeletonTypesFetchByCustomerID_Result> route_spSkeletonTypesFetchByCustomerID(Nullable<int> customerID)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));

            return this.ExecuteFunction<route_spSkeletonTypesFetchByCustomerID_Result>("route_spSkeletonTypesFetchByCustomerID", customerIDParameter);
        }

        /// <summary>
        /// The VIN list travels as one string. This method neither splits nor validates it, so
        /// whatever text the caller builds is sent unchanged. The result is a sequence of nullable
        /// decimals read from the procedure's rows.
        /// </summary>
        public ObjectResult<Nullable<decimal>> route_spSecondaryVehicleRouteInsert(string vinList, Nullable<int> skeletonID)
        {
            // Only null turns into a typed string null. An empty string is not null, so it is sent
            // as an empty value, which the procedure may treat differently from NULL.
            var vinListParameter = vinList != null ?
                new ObjectParameter("VinList", vinList) :
                new ObjectParameter("VinList", typeof(string));

            var skeletonIDParameter = skeletonID.HasValue ?
                new ObjectParameter("SkeletonID", skeletonID) :
                new ObjectParameter("SkeletonID", typeof(int));

            return this.ExecuteFunction<Nullable<decimal>>("route_spSecondaryVehicleRouteInsert", vinListParameter, skeletonIDParameter);
        }

        /// <summary>
        /// Four independent filters. Any one of them may be null and is then sent as a typed Int32
        /// null, so callers can narrow by some filters and leave others open.
        /// </summary>
        public ObjectResult<route_spSecondaryRouteSelect_Result> route_spSecondaryRouteSelect(Nullable<int> customerID, Nullable<int> originID, Nullable<int> destinationID, Nullable<int> skeletonTypeID)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));

            var originIDParameter = originID.HasValue ?
                new ObjectParameter("OriginID", originID) :
                new ObjectParameter("OriginID", typeof(int));

            var destinationIDParameter = destinationID.HasValue ?
                new ObjectParameter("DestinationID", destinationID) :
                new ObjectParameter("DestinationID", typeof(int));

            var skeletonTypeIDParameter = skeletonTypeID.HasValue ?
                new ObjectParameter("SkeletonTypeID", skeletonTypeID) :
                new ObjectParameter("SkeletonTypeID", typeof(int));

            return this.ExecuteFunction<route_spSecondaryRouteSelect_Result>("route_spSecondaryRouteSelect", customerIDParameter, originIDParameter, destinationIDParameter, skeletonTypeIDParameter);
        }

        /// <summary>
        /// Passes only the vehicle ID. A null ID reaches the procedure as NULL.
        /// </summary>
        public ObjectResult<route_spSecondaryRouteVehicleValidate_Result> route_spSecondaryRouteVehicleValidate(Nullable<int> vehicleID)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));

            return this.ExecuteFunction<route_spSecondaryRouteVehicleValidate_Result>("route_spSecondaryRouteVehicleValidate", vehicleIDParameter);
        }

        /// <summary>
        /// Pairs a vehicle with a skeleton ID. Both go out as typed nulls when absent, never as
        /// zero.
        /// </summary>
        public ObjectResult<route_spSecondaryRouteVehicleValidateOriginDestination_Result> route_spSecondaryRouteVehicleValidateOriginDestination(Nullable<int> vehicleID, Nullable<int> skeletonID)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));

            var skeletonIDParameter = skeletonID.HasValue ?
                new ObjectParameter("SkeletonID", skeletonID) :
                new ObjectParameter("SkeletonID", typeof(int));

            return this.ExecuteFunction<route_spSecondaryRouteVehicleValidateOriginDestination_Result>("route_spSecondaryRouteVehicleValidateOriginDestination", vehicleIDParameter, skeletonIDParameter);
        }

        /// <summary>
        /// Reads the secondary-route rows for one vehicle. The result type is generated from the
        /// function import, so its shape changes only when the model changes.
        /// </summary>
        public ObjectResult<route_spSecondaryRouteVehicleSelect_Result> route_spSecondaryRouteVehicleSelect(Nullable<int> vehicleID)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));

            return this.ExecuteFunction<route_spSecondaryRouteVehicleSelect_Result>("route_spSecondaryRouteVehicleSelect", vehicleIDParameter);
        }

        /// <summary>
        /// Returns a sequence of nullable ints rather than void. The caller must enumerate it to
        /// read any value the procedure returns.
        /// </summary>
        public ObjectResult<Nullable<int>> route_spSecondaryRouteVehicleUndo(Nullable<int> vehicleID)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));

            return this.ExecuteFunction<Nullable<int>>("route_spSecondaryRouteVehicleUndo", vehicleIDParameter);
        }

        /// <summary>
        /// This parameter is named "CustomerId" with a lower-case d, unlike the "CustomerID" used
        /// elsewhere in this class. Each name has to match its own function import, so the two
        /// spellings cannot be unified here alone.
        /// </summary>
        public ObjectResult<route_spRouteRegionFetchAllByCustomerID_Result> route_spRouteRegionFetchAllByCustomerID(Nullable<int> customerId)
        {
            var customerIdParameter = customerId.HasValue ?
                new ObjectParameter("CustomerId", customerId) :
                new ObjectParameter("CustomerId", typeof(int));

            return this.ExecuteFunction<route_spRouteRegionFetchAllByCustomerID_Result>("route_spRouteRegionFetchAllByCustomerID", customerIdParameter);
        }

        /// <summary>
        /// Adds a route region filter to the origin and destination lookup. The parameter is again
        /// named "Destinationid".
        /// </summary>
        public ObjectResult<route_spRouteSkeletonFetchByRouteRegionOriginDestination_Result> route_spRouteSkeletonFetchByRouteRegionOriginDestination(Nullable<int> customerID, Nullable<int> routeRegionID, Nullable<int> originID, Nullable<int> destinationid)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));

            var routeRegionIDParameter = routeRegionID.HasValue ?
                new ObjectParameter("RouteRegionID", routeRegionID) :
                new ObjectParameter("RouteRegionID", typeof(int));

            var originIDParameter = originID.HasValue ?
                new ObjectParameter("OriginID", originID) :
                new ObjectParameter("OriginID", typeof(int));

            var destinationidParameter = destinationid.HasValue ?
                new ObjectParameter("Destinationid", destinationid) :
                new ObjectParameter("Destinationid", typeof(int));

            return this.ExecuteFunction<route_spRouteSkeletonFetchByRouteRegionOriginDestination_Result>("route_spRouteSkeletonFetchByRouteRegionOriginDestination", customerIDParameter, routeRegionIDParameter, originIDParameter, destinationidParameter);
        }

        /// <summary>
        /// The model-name group ID is passed between the region and the origin. Because binding is
        /// by name, that position does not matter, but each name string does.
        /// </summary>
        public ObjectResult<route_spRouteSkeletonFetchByRouteRegionOriginDestinationVINModelNameGroup_Result> route_spRouteSkeletonFetchByRouteRegionOriginDestinationVINModelNameGroup(Nullable<int> customerID, Nullable<int> routeRegionID, Nullable<int> vINModelNameGroupID, Nullable<int> originID, Nullable<int> destinationid)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));

            var routeRegionIDParameter = routeRegionID.HasValue ?
                new ObjectParameter("RouteRegionID", routeRegionID) :
                new ObjectParameter("RouteRegionID", typeof(int));

            var vINModelNameGroupIDParameter = vINModelNameGroupID.HasValue ?
                new ObjectParameter("VINModelNameGroupID", vINModelNameGroupID) :
                new ObjectParameter("VINModelNameGroupID", typeof(int));

            var originIDParameter = originID.HasValue ?
                new ObjectParameter("OriginID", originID) :
                new ObjectParameter("OriginID", typeof(int));

            var destinationidParameter = destinationid.HasValue ?
                new ObjectParameter("Destinationid", destinationid) :
                new ObjectParameter("Destinationid", typeof(int));

            return this.ExecuteFunction<route_spRouteSkeletonFetchByRouteRegionOriginDestinationVINModelNameGroup_Result>("route_spRouteSkeletonFetchByRouteRegionOriginDestinationVINModelNameGroup", customerIDParameter, routeRegionIDParameter, vINModelNameGroupIDParameter, originIDParameter, destinationidParameter);
        }

        /// <summary>
        /// Twelve arguments, each mapped one to one to a named parameter. Values are never
        /// defaulted here, so every absent argument is sent as a typed null of its own CLR type.
        /// The result is a sequence of nullable decimals.
        /// </summary>
        public ObjectResult<Nullable<decimal>> route_spRegionSkeletonInsert(Nullable<int> originLocationID, Nullable<int> destinationLocationID, Nullable<System.DateTime> beginEffectiveDate, Nullable<bool> calculatePlannedDeviations, Nullable<int> createdByUserID, Nullable<int> customerID, string routeCode, Nullable<int> skeletonTypeID, Nullable<int> totalEstimatedDays, Nullable<bool> isSecondaryRoute, Nullable<int> vINModelNameGroupID, Nullable<int> routeRegionID)
        {
            var originLocationIDParameter = originLocationID.HasValue ?
                new ObjectParameter("OriginLocationID", originLocationID) :
                new ObjectParameter("OriginLocationID", typeof(int));

            var destinationLocationIDParameter = destinationLocationID.HasValue ?
                new ObjectParameter("DestinationLocationID", destinationLocationID) :
                new ObjectParameter("DestinationLocationID", typeof(int));

            // A missing effective date becomes a typed DateTime null, not DateTime.MinValue.
            var beginEffectiveDateParameter = beginEffectiveDate.HasValue ?
                new ObjectParameter("BeginEffectiveDate", beginEffectiveDate) :
                new ObjectParameter("BeginEffectiveDate", typeof(System.DateTime));

            // A null flag stays NULL rather than becoming false. The same holds for
            // IsSecondaryRoute below.
            var calculatePlannedDeviationsParameter = calculatePlannedDeviations.HasValue ?
                new ObjectParameter("CalculatePlannedDeviations", calculatePlannedDeviations) :
                new ObjectParameter("CalculatePlannedDeviations", typeof(bool));

            var createdByUserIDParameter = createdByUserID.HasValue ?
                new ObjectParameter("CreatedByUserID", createdByUserID) :
                new ObjectParameter("CreatedByUserID", typeof(int));

            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));

            // The route code follows the string rule: only null is sent as a typed string null,
            // and an empty string goes through as given.
            var routeCodeParameter = routeCode != null ?
                new ObjectParameter("RouteCode", routeCode) :
                new ObjectParameter("RouteCode", typeof(string));

            var skeletonTypeIDParameter = skeletonTypeID.HasValue ?
                new ObjectParameter("SkeletonTypeID", skeletonTypeID) :
                new ObjectParameter("SkeletonTypeID", typeof(int));

            var totalEstimatedDaysParameter = totalEstimatedDays.HasValue ?
                new ObjectParameter("TotalEstimatedDays", totalEstimatedDays) :
                new ObjectParameter("TotalEstimatedDays", typeof(int));

            var isSecondaryRouteParameter = isSecondaryRoute.HasValue ?
                new ObjectParameter("IsSecondaryRoute", isSecondaryRoute) :
                new ObjectParameter("IsSecondaryRoute", typeof(bool));

            var vINModelNameGroupIDParameter = vINModelNameGroupID.HasValue ?
                new ObjectParameter("VINModelNameGroupID", vINModelNameGroupID) :
                new ObjectParameter("VINModelNameGroupID", typeof(int));

            var routeRegionIDParameter = routeRegionID.HasValue ?
                new ObjectParameter("RouteRegionID", routeRegionID) :
                new ObjectParameter("RouteRegionID", typeof(int));

            return this.ExecuteFunction<Nullable<decimal>>("route_spRegionSkeletonInsert", originLocationIDParameter, destinationLocationIDParameter, beginEffectiveDateParameter, calculatePlannedDeviationsParameter, createdByUserIDParameter, customerIDParameter, routeCodeParameter, skeletonTypeIDParameter, totalEstimatedDaysParameter, isSecondaryRouteParameter, vINModelNameGroupIDParameter, routeRegionIDParameter);
        }

        /// <summary>
        /// Looks up one route region by its ID. A null ID is sent as NULL, not skipped, so the call
        /// always reaches the database.
        /// </summary>
        public ObjectResult<route_spRouteRegionFetchByID_Result> route_spRouteRegionFetchByID(Nullable<int> iD)
        {
            var iDParameter = iD.HasValue ?
                new ObjectParameter("ID", iD) :
                new ObjectParameter("ID", typeof(int));

            return this.ExecuteFunction<route_spRouteRegionFetchByID_Result>("route_spRouteRegionFetchByID", iDParameter);
        }

        /// <summary>
        /// Name and description are sent as typed string nulls when null. The procedure's rows come
        /// back as nullable decimals.
        /// </summary>
        public ObjectResult<Nullable<decimal>> route_spRouteRegionInsert(string name, string description, Nullable<int> skeletonTypeID)
        {
            var nameParameter = name != null ?
                new ObjectParameter("Name", name) :
                new ObjectParameter("Name", typeof(string));

            var descriptionParameter = description != null ?
                new ObjectParameter("Description", description) :
                new ObjectParameter("Description", typeof(string));

            var skeletonTypeIDParameter = skeletonTypeID.HasValue ?
                new ObjectParameter("SkeletonTypeID", skeletonTypeID) :
                new ObjectParameter("SkeletonTypeID", typeof(int));

            return this.ExecuteFunction<Nullable<decimal>>("route_spRouteRegionInsert", nameParameter, descriptionParameter, skeletonTypeIDParameter);
        }

        /// <summary>
        /// Takes both the state row ID and the user who deactivates it. Either may be null and is
        /// passed through as NULL.
        /// </summary>
        public ObjectResult<Nullable<int>> route_spRouteRegionStateDeactivate(Nullable<int> routeRegionStateID, Nullable<int> deactivatedByUserID)
        {
            var routeRegionStateIDParameter = routeRegionStateID.HasValue ?
                new ObjectParameter("RouteRegionStateID", routeRegionStateID) :
                new ObjectParameter("RouteRegionStateID", typeof(int));

            var deactivatedByUserIDParameter = deactivatedByUserID.HasValue ?
                new ObjectParameter("DeactivatedByUserID", deactivatedByUserID) :
                new ObjectParameter("DeactivatedByUserID", typeof(int));

            return this.ExecuteFunction<Nullable<int>>("route_spRouteRegionStateDeactivate", routeRegionStateIDParameter, deactivatedByUserIDParameter);
        }

        /// <summary>
        /// The state text is sent as given. Only a null string becomes a typed null.
        /// </summary>
        public ObjectResult<Nullable<int>> route_spRouteRegionStateInsert(Nullable<int> routeRegionID, string stateText)
        {
            var routeRegionIDParameter = routeRegionID.HasValue ?
                new ObjectParameter("RouteRegionID", routeRegionID) :
                new ObjectParameter("RouteRegionID", typeof(int));

            var stateTextParameter = stateText != null ?
                new ObjectParameter("StateText", stateText) :
                new ObjectParameter("StateText", typeof(string));

            return this.ExecuteFunction<Nullable<int>>("route_spRouteRegionStateInsert", routeRegionIDParameter, stateTextParameter);
        }

        /// <summary>
        /// Returns the active states for one region. What counts as active is decided by the
        /// procedure, not by this method.
        /// </summary>
        public ObjectResult<route_spRouteRegionStateFetchActiveByRouteRegionID_Result> route_spRouteRegionStateFetchActiveByRouteRegionID(Nullable<int> routeRegionID)
        {
            var routeRegionIDParameter = routeRegionID.HasValue ?
                new ObjectParameter("RouteRegionID", routeRegionID) :
                new ObjectParameter("RouteRegionID", typeof(int));

            return this.ExecuteFunction<route_spRouteRegionStateFetchActiveByRouteRegionID_Result>("route_spRouteRegionStateFetchActiveByRouteRegionID", routeRegionIDParameter);
        }

        /// <summary>
        /// Another "CustomerId" spelling, matched to this function import's own parameter name.
        /// </summary>
        public ObjectResult<Nullable<int>> route_spSkeletonTypeInsert(Nullable<int> customerId, string skeletonTypeName)
        {
            var customerIdParameter = customerId.HasValue ?
                new ObjectParameter("CustomerId", customerId) :
                new ObjectParameter("CustomerId", typeof(int));

            var skeletonTypeNameParameter = skeletonTypeName != null ?
                new ObjectParameter("SkeletonTypeName", skeletonTypeName) :
                new ObjectParameter("SkeletonTypeName", typeof(string));

            return this.ExecuteFunction<Nullable<int>>("route_spSkeletonTypeInsert", customerIdParameter, skeletonTypeNameParameter);
        }

        /// <summary>
        /// Update takes the same fields as the region insert plus the ID. Null fields are sent as
        /// NULL rather than left out, so they are not ignored at the call site.
        /// </summary>
        public ObjectResult<Nullable<int>> route_spRouteRegionUpdate(Nullable<int> iD, string name, string description, Nullable<int> skeletonTypeID)
        {
            var iDParameter = iD.HasValue ?
                new ObjectParameter("ID", iD) :
                new ObjectParameter("ID", typeof(int));

            var nameParameter = name != null ?
                new ObjectParameter("Name", name) :
                new ObjectParameter("Name", typeof(string));

            var descriptionParameter = description != null ?
                new ObjectParameter("Description", description) :
                new ObjectParameter("Description", typeof(string));

            var skeletonTypeIDParameter = skeletonTypeID.HasValue ?
                new ObjectParameter("SkeletonTypeID", skeletonTypeID) :
                new ObjectParameter("SkeletonTypeID", typeof(int));

            return this.ExecuteFunction<Nullable<int>>("route_spRouteRegionUpdate", iDParameter, nameParameter, descriptionParameter, skeletonTypeIDParameter);
        }

        /// <summary>
        /// Takes no arguments, so ExecuteFunction is called with the function name alone.
        /// </summary>
        public ObjectResult<route_spTDMActiveRouteDealersSelect_Result> route_spTDMActiveRouteDealersSelect()
        {
            return this.ExecuteFunction<route_spTDMActiveRouteDealersSelect_Result>("route_spTDMActiveRouteDealersSelect");
        }
    }
}
