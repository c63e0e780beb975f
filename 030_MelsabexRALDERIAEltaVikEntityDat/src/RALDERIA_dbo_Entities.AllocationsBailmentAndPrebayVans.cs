/*
 * Exposes a set of database stored procedures as typed methods on the context. Each method builds
 * one ObjectParameter per argument and passes them, with the function import name, to the
 * inherited ExecuteFunction. A nullable or string argument that is null is still sent, as a
 * parameter that carries only its CLR type, so the procedure receives a database NULL and never a
 * missing parameter. Results come back as ObjectResult sequences of generated result types or of
 * nullable scalars. The methods share no state beyond the context itself and place no order on
 * their calls.
 */
using System;
using System.Data.Objects;
using Melsabex.RALDERIA.EltaVik.Entity;

namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    public partial class RALDERIA_dbo_Entities : BaseContext
    {
        /// <summary>
        /// Takes an optional manufacturer key and returns the rows of the matching function import.
        /// A null key is forwarded as a typed NULL, and the procedure decides what that selects.
        /// </summary>
        public ObjectResult<dbo_spProductionStatusSelectByManufacturer_Result> dbo_spProductionStatusSelectByManufacturer(Nullable<int> manufacturerID)
        {
            // With manufacturerID = 7 the parameter holds 7. With null, the constructor taking
            // typeof(int) creates a parameter whose value is null but whose type is still int, so
            // the provider can declare it as an integer.
            var manufacturerIDParameter = manufacturerID.HasValue ?
                new ObjectParameter("ManufacturerID", manufacturerID) :
                new ObjectParameter("ManufacturerID", typeof(int));

            // The string must match the function import name in the model, and "ManufacturerID"
            // must match the import's declared parameter. Renaming one side without the other
            // makes the call fail at run time.
            return base.ExecuteFunction<dbo_spProductionStatusSelectByManufacturer_Result>("dbo_spProductionStatusSelectByManufacturer", manufacturerIDParameter);
        }

        /// <summary>
        /// Passes five inputs straight through: a user, a customer, a free-text filter condition
        /// and a begin/end index pair. Nothing here checks their ranges, so negative indexes or a
        /// begin past the end reach the procedure as given.
        /// </summary>
        public ObjectResult<spLocationSelectByCustomerIDUserPrivilegeFilterConditionForFinder_Result> spLocationSelectByCustomerIDUserPrivilegeFilterConditionForFinder(Nullable<int> userID, Nullable<int> customerID, string filterCondition, Nullable<int> beginIndex, Nullable<int> endIndex)
        {
            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));

            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));

            // Strings are tested against null, not with HasValue. Only a null reference becomes a
            // typed NULL; any other string is sent exactly as supplied.
            var filterConditionParameter = filterCondition != null ?
                new ObjectParameter("FilterCondition", filterCondition) :
                new ObjectParameter("FilterCondition", typeof(string));

            // For example, beginIndex = 1 and endIndex = 50 are sent as 1 and 50. Whether that
            // window is inclusive or zero-based is decided by the procedure, not by this method.
            var beginIndexParameter = beginIndex.HasValue ?
                new ObjectParameter("BeginIndex", beginIndex) :
                new ObjectParameter("BeginIndex", typeof(int));

            var endIndexParameter = endIndex.HasValue ?
                new ObjectParameter("EndIndex", endIndex) :
                new ObjectParameter("EndIndex", typeof(int));

            // Each argument is identified by its ObjectParameter name, so all five names must stay
            // in step with the import definition whenever the procedure's signature changes.
            return base.ExecuteFunction<spLocationSelectByCustomerIDUserPrivilegeFilterConditionForFinder_Result>("spLocationSelectByCustomerIDUserPrivilegeFilterConditionForFinder", userIDParameter, customerIDParameter, filterConditionParameter, beginIndexParameter, endIndexParameter);
        }

        /// <summary>
        /// Returns a nullable decimal, not a generated row type. Each row's single scalar is
        /// materialized directly, so a database NULL arrives as a null element and not as an error.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dbo_spVehicleTransferInsert(Nullable<int> customerID, Nullable<int> vehicleID, Nullable<int> originID, Nullable<int> destinationID, Nullable<int> vehicleEventID, Nullable<System.DateTime> eventDate)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));

            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));

            var originIDParameter = originID.HasValue ?
                new ObjectParameter("OriginID", originID) :
                new ObjectParameter("OriginID", typeof(int));

            var destinationIDParameter = destinationID.HasValue ?
                new ObjectParameter("DestinationID", destinationID) :
                new ObjectParameter("DestinationID", typeof(int));

            var vehicleEventIDParameter = vehicleEventID.HasValue ?
                new ObjectParameter("VehicleEventID", vehicleEventID) :
                new ObjectParameter("VehicleEventID", typeof(int));

            // The null case uses typeof(System.DateTime), so the provider still declares a
            // date-time parameter. A supplied value is sent without any conversion of kind or
            // precision.
            var eventDateParameter = eventDate.HasValue ?
                new ObjectParameter("EventDate", eventDate) :
                new ObjectParameter("EventDate", typeof(System.DateTime));

            // The caller reads the procedure's scalar by enumerating the result. Like every
            // ObjectResult it can be enumerated only once, so a caller that needs the value twice
            // should copy it first, for example with ToList.
            return base.ExecuteFunction<Nullable<decimal>>("dbo_spVehicleTransferInsert", customerIDParameter, vehicleIDParameter, originIDParameter, destinationIDParameter, vehicleEventIDParameter, eventDateParameter);
        }

        /// <summary>
        /// Takes no arguments, so the call is just the import name. Rows come back in whatever
        /// order the procedure yields them.
        /// </summary>
        public ObjectResult<spRouteLocationFetchAllEF_Result> spRouteLocationFetchAllEF()
        {
            return base.ExecuteFunction<spRouteLocationFetchAllEF_Result>("spRouteLocationFetchAllEF");
        }

        /// <summary>
        /// Accepts five optional filters, and any subset may be null. Each null is forwarded as a
        /// typed NULL in its own position instead of being dropped, so the procedure always
        /// receives all five parameters.
        /// </summary>
        public ObjectResult<dbo_spAllocationSelect_Result> dbo_spAllocationSelect(Nullable<int> customerID, Nullable<int> manufacturerID, Nullable<int> locationID, Nullable<int> marketID, Nullable<int> carrierID)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));

            var manufacturerIDParameter = manufacturerID.HasValue ?
                new ObjectParameter("ManufacturerID", manufacturerID) :
                new ObjectParameter("ManufacturerID", typeof(int));

            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));

            var marketIDParameter = marketID.HasValue ?
                new ObjectParameter("MarketID", marketID) :
                new ObjectParameter("MarketID", typeof(int));

            var carrierIDParameter = carrierID.HasValue ?
                new ObjectParameter("CarrierID", carrierID) :
                new ObjectParameter("CarrierID", typeof(int));

            // The five parameters are passed in the method's own argument order. Adding a filter
            // means adding both a parameter here and one in the model's import.
            return base.ExecuteFunction<dbo_spAllocationSelect_Result>("dbo_spAllocationSelect", customerIDParameter, manufacturerIDParameter, locationIDParameter, marketIDParameter, carrierIDParameter);
        }

        /// <summary>
        /// Looks up rows by a single vehicle key. A null key is sent as a typed int NULL, and the
        /// rows the procedure returns are passed back unchanged.
        /// </summary>
        public ObjectResult<dbo_spAllocationSelectByVehicleID_Result> dbo_spAllocationSelectByVehicleID(Nullable<int> vehicleID)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));

            return base.ExecuteFunction<dbo_spAllocationSelectByVehicleID_Result>("dbo_spAllocationSelectByVehicleID", vehicleIDParameter);
        }

/// <summary>
/// The VIN list travels as one string. This method does no splitting, trimming or validation, so
/// the separator and length limit are whatever the procedure accepts.
/// </summary>
public ObjectResult<dbo_spAllocationSelectByVINList_Result> dbo_spAllocationSelectByVINList(string vINList)
        {
            var vINListParameter = vINList != null ?
                new ObjectParameter("VINList", vINList) :
                new ObjectParameter("VINList", typeof(string));

            return base.ExecuteFunction<dbo_spAllocationSelectByVINList_Result>("dbo_spAllocationSelectByVINList", vINListParameter);
        }

/// <summary>
/// Takes no arguments and returns the import's rows as they come; there is no filtering on this
/// side.
/// </summary>
public ObjectResult<dbo_spLocationDealerManufacturerSelectAll_Result> dbo_spLocationDealerManufacturerSelectAll()
        {
            return base.ExecuteFunction<dbo_spLocationDealerManufacturerSelectAll_Result>("dbo_spLocationDealerManufacturerSelectAll");
        }

/// <summary>
/// Pairs a VIN string with a user key. Either may be null, and each null becomes its own typed
/// NULL.
/// </summary>
public ObjectResult<spLoadHistoryByUserID_Result> spLoadHistoryByUserID(string vIN, Nullable<int> userID)
        {
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));

            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));

            return base.ExecuteFunction<spLoadHistoryByUserID_Result>("spLoadHistoryByUserID", vINParameter, userIDParameter);
        }

        /// <summary>
        /// Sends a VIN, origin and destination location keys and an event date, and returns
        /// whatever rows the procedure reports. The method makes no decision itself: an empty
        /// sequence simply means the procedure returned no rows.
        /// </summary>
        public ObjectResult<dbo_spVehicleProofOfDeliveryFindDuplicateRecord_Result> dbo_spVehicleProofOfDeliveryFindDuplicateRecord(string vIN, Nullable<int> originLocationID, Nullable<int> destinationLocationID, Nullable<System.DateTime> eventDate)
        {
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));

            var originLocationIDParameter = originLocationID.HasValue ?
                new ObjectParameter("OriginLocationID", originLocationID) :
                new ObjectParameter("OriginLocationID", typeof(int));

            var destinationLocationIDParameter = destinationLocationID.HasValue ?
                new ObjectParameter("DestinationLocationID", destinationLocationID) :
                new ObjectParameter("DestinationLocationID", typeof(int));

            // The event date is passed as is, including any time-of-day part. Any date-only
            // comparison is up to the procedure, since nothing here truncates the value.
            var eventDateParameter = eventDate.HasValue ?
                new ObjectParameter("EventDate", eventDate) :
                new ObjectParameter("EventDate", typeof(System.DateTime));

            return base.ExecuteFunction<dbo_spVehicleProofOfDeliveryFindDuplicateRecord_Result>("dbo_spVehicleProofOfDeliveryFindDuplicateRecord", vINParameter, originLocationIDParameter, destinationLocationIDParameter, eventDateParameter);
        }

/// <summary>
/// Both the customer key and the fleet key are optional. A null in either position is sent as a
/// typed int NULL.
/// </summary>
public ObjectResult<dbo_spCustomerFleetSelectByCustomerIDFleetID_Result> dbo_spCustomerFleetSelectByCustomerIDFleetID(Nullable<int> customerID, Nullable<int> fleetID)
{
var customerIDParameter = customerID.HasValue ?
new ObjectParameter("CustomerID", customerID) :
new ObjectParameter("CustomerID", typeof(int));


var fleetIDParameter = fleetID.HasValue ?
new ObjectParameter("FleetID", fleetID) :
new ObjectParameter("FleetID", typeof(int));


// The two parameters are named "CustomerID" and "FleetID", and those names must match the import
// for the values to bind.
return base.ExecuteFunction<dbo_spCustomerFleetSelectByCustomerIDFleetID_Result>("dbo_spCustomerFleetSelectByCustomerIDFleetID", customerIDParameter, fleetIDParameter);
}

/// <summary>
/// Takes no arguments; the whole result set comes from the procedure, with no filtering here.
/// </summary>
public ObjectResult<MB_spUCodeFromFVSServicesFetchActive_Result> MB_spUCodeFromFVSServicesFetchActive()
{
return base.ExecuteFunction<MB_spUCodeFromFVSServicesFetchActive_Result>("MB_spUCodeFromFVSServicesFetchActive");
}

/// <summary>
/// Sends a VIN list, one uCode value and the user and event source identifiers in a single call.
/// However many VINs the list holds, this costs one round trip, not one call per VIN.
/// </summary>
public ObjectResult<MB_spVehicleInventoryBulkUpdateUCodes_Result> MB_spVehicleInventoryBulkUpdateUCodes(string vINList, string uCode, Nullable<int> userID, Nullable<int> eventSourceID, Nullable<int> eventSourceRecordID)
{
var vINListParameter = vINList != null ?
new ObjectParameter("VINList", vINList) :
new ObjectParameter("VINList", typeof(string));


var uCodeParameter = uCode != null ?
new ObjectParameter("UCode", uCode) :
new ObjectParameter("UCode", typeof(string));


var userIDParameter = userID.HasValue ?
new ObjectParameter("UserID", userID) :
new ObjectParameter("UserID", typeof(int));


var eventSourceIDParameter = eventSourceID.HasValue ?
new ObjectParameter("EventSourceID", eventSourceID) :
new ObjectParameter("EventSourceID", typeof(int));


var eventSourceRecordIDParameter = eventSourceRecordID.HasValue ?
new ObjectParameter("EventSourceRecordID", eventSourceRecordID) :
new ObjectParameter("EventSourceRecordID", typeof(int));


// The result is a sequence of generated rows, not an affected-row count. Nothing here checks how
// many VINs were changed.
return base.ExecuteFunction<MB_spVehicleInventoryBulkUpdateUCodes_Result>("MB_spVehicleInventoryBulkUpdateUCodes", vINListParameter, uCodeParameter, userIDParameter, eventSourceIDParameter, eventSourceRecordIDParameter);
}

/// <summary>
/// Takes no arguments and returns the import's rows directly.
/// </summary>
public ObjectResult<spDriveawayOriginRegionsFetch_Result> spDriveawayOriginRegionsFetch()
{
return base.ExecuteFunction<spDriveawayOriginRegionsFetch_Result>("spDriveawayOriginRegionsFetch");
}

/// <summary>
/// Takes a single optional customer key; null is forwarded as a typed int NULL.
/// </summary>
public ObjectResult<spManualASNUploadCustomerDefaultHoldFetchByCustomerID_Result> spManualASNUploadCustomerDefaultHoldFetchByCustomerID(Nullable<int> customerID)
{
var customerIDParameter = customerID.HasValue ?
new ObjectParameter("CustomerID", customerID) :
new ObjectParameter("CustomerID", typeof(int));


return base.ExecuteFunction<spManualASNUploadCustomerDefaultHoldFetchByCustomerID_Result>("spManualASNUploadCustomerDefaultHoldFetchByCustomerID", customerIDParameter);
}

/// <summary>
/// Takes five filters of three kinds: two strings, two date bounds and a nullable bool. For paid,
/// null and false reach the procedure as different values, because null is sent as a typed bool
/// NULL.
/// </summary>
public ObjectResult<MB_spVehicleBailmentPoolAgingFetch_Result> MB_spVehicleBailmentPoolAgingFetch(string vINList, string agingRange, Nullable<System.DateTime> arrivalStartDate, Nullable<System.DateTime> arrivalEndDate, Nullable<bool> paid)
{
var vINListParameter = vINList != null ?
new ObjectParameter("VINList", vINList) :
new ObjectParameter("VINList", typeof(string));


var agingRangeParameter = agingRange != null ?
new ObjectParameter("AgingRange", agingRange) :
new ObjectParameter("AgingRange", typeof(string));


// The start and end dates are passed separately. Nothing checks that the start comes before the
// end, so a reversed pair is sent as given.
var arrivalStartDateParameter = arrivalStartDate.HasValue ?
new ObjectParameter("ArrivalStartDate", arrivalStartDate) :
new ObjectParameter("ArrivalStartDate", typeof(System.DateTime));


var arrivalEndDateParameter = arrivalEndDate.HasValue ?
new ObjectParameter("ArrivalEndDate", arrivalEndDate) :
new ObjectParameter("ArrivalEndDate", typeof(System.DateTime));


var paidParameter = paid.HasValue ?
new ObjectParameter("Paid", paid) :
new ObjectParameter("Paid", typeof(bool));


return base.ExecuteFunction<MB_spVehicleBailmentPoolAgingFetch_Result>("MB_spVehicleBailmentPoolAgingFetch", vINListParameter, agingRangeParameter, arrivalStartDateParameter, arrivalEndDateParameter, paidParameter);
}

/// <summary>
/// Returns a nullable int scalar. All three inputs are optional at this level, so even a null
/// record key reaches the database as a typed NULL instead of being rejected here.
/// </summary>
public ObjectResult<Nullable<int>> MB_spVehicleBailmentPoolAgingMarkPaid(Nullable<int> bailmentRecordID, string ageRange, Nullable<int> paidByUserId)
{
var bailmentRecordIDParameter = bailmentRecordID.HasValue ?
new ObjectParameter("BailmentRecordID", bailmentRecordID) :
new ObjectParameter("BailmentRecordID", typeof(int));


var ageRangeParameter = ageRange != null ?
new ObjectParameter("AgeRange", ageRange) :
new ObjectParameter("AgeRange", typeof(string));


var paidByUserIdParameter = paidByUserId.HasValue ?
new ObjectParameter("PaidByUserId", paidByUserId) :
new ObjectParameter("PaidByUserId", typeof(int));


// As with the other scalar results, the value is read by enumerating the ObjectResult once. A
// caller that ignores the result never reads what the procedure returned.
return base.ExecuteFunction<Nullable<int>>("MB_spVehicleBailmentPoolAgingMarkPaid", bailmentRecordIDParameter, ageRangeParameter, paidByUserIdParameter);
}

/// <summary>
/// Returns a nullable bool, so each element can be true, false or null, and a caller must handle
/// all three outcomes.
/// </summary>
public ObjectResult<Nullable<bool>> MB_spValidateStagedCarrierForUcode(Nullable<int> vehicleID, Nullable<int> stagedCurrentLocationID, Nullable<int> carrierID)
{
var vehicleIDParameter = vehicleID.HasValue ?
new ObjectParameter("VehicleID", vehicleID) :
new ObjectParameter("VehicleID", typeof(int));


var stagedCurrentLocationIDParameter = stagedCurrentLocationID.HasValue ?
new ObjectParameter("StagedCurrentLocationID", stagedCurrentLocationID) :
new ObjectParameter("StagedCurrentLocationID", typeof(int));


var carrierIDParameter = carrierID.HasValue ?
new ObjectParameter("CarrierID", carrierID) :
new ObjectParameter("CarrierID", typeof(int));


// The arguments are sent under the names VehicleID, StagedCurrentLocationID and CarrierID, in that
// order.
return base.ExecuteFunction<Nullable<bool>>("MB_spValidateStagedCarrierForUcode", vehicleIDParameter, stagedCurrentLocationIDParameter, carrierIDParameter);
}

/// <summary>
/// Looks up rows by one VIN string; only null is turned into a typed NULL.
/// </summary>
public ObjectResult<spVehicleYardAccessoryCheckByVIN_Result> spVehicleYardAccessoryCheckByVIN(string vIN)
{
var vINParameter = vIN != null ?
new ObjectParameter("VIN", vIN) :
new ObjectParameter("VIN", typeof(string));


return base.ExecuteFunction<spVehicleYardAccessoryCheckByVIN_Result>("spVehicleYardAccessoryCheckByVIN", vINParameter);
}

/// <summary>
/// Both the location key and the watch start time are optional, and each null is sent as a typed
/// NULL of its own CLR type.
/// </summary>
public ObjectResult<spPrebayLogFetchForDashboard_Result> spPrebayLogFetchForDashboard(Nullable<int> locationID, Nullable<System.DateTime> watchStart)
{
var locationIDParameter = locationID.HasValue ?
new ObjectParameter("LocationID", locationID) :
new ObjectParameter("LocationID", typeof(int));


var watchStartParameter = watchStart.HasValue ?
new ObjectParameter("WatchStart", watchStart) :
new ObjectParameter("WatchStart", typeof(System.DateTime));


return base.ExecuteFunction<spPrebayLogFetchForDashboard_Result>("spPrebayLogFetchForDashboard", locationIDParameter, watchStartParameter);
}

/// <summary>
/// Latitude and longitude are strings, not numbers, so this method does no parsing, range check or
/// culture formatting. A value like "41.5" is sent exactly as the caller formatted it.
/// </summary>
public ObjectResult<Nullable<int>> spPrebayVanPickupDriver(Nullable<int> vanPickupID, Nullable<System.DateTime> pickupTime, string latitude, string longitude)
{
var vanPickupIDParameter = vanPickupID.HasValue ?
new ObjectParameter("VanPickupID", vanPickupID) :
new ObjectParameter("VanPickupID", typeof(int));


var pickupTimeParameter = pickupTime.HasValue ?
new ObjectParameter("PickupTime", pickupTime) :
new ObjectParameter("PickupTime", typeof(System.DateTime));


var latitudeParameter = latitude != null ?
new ObjectParameter("Latitude", latitude) :
new ObjectParameter("Latitude", typeof(string));


var longitudeParameter = longitude != null ?
new ObjectParameter("Longitude", longitude) :
new ObjectParameter("Longitude", typeof(string));


return base.ExecuteFunction<Nullable<int>>("spPrebayVanPickupDriver", vanPickupIDParameter, pickupTimeParameter, latitudeParameter, longitudeParameter);
}

/// <summary>
/// Takes a trip start time and a separate shoot watch start time. Both are nullable and are sent
/// independently of each other.
/// </summary>
public ObjectResult<Nullable<int>> spPrebayVanStartTrip(Nullable<int> locationID, Nullable<System.DateTime> tripStartTime, Nullable<System.DateTime> shootWatchStartTime, string latitude, string longitude)
{
var locationIDParameter = locationID.HasValue ?
new ObjectParameter("LocationID", locationID) :
new ObjectParameter("LocationID", typeof(int));


var tripStartTimeParameter = tripStartTime.HasValue ?
new ObjectParameter("TripStartTime", tripStartTime) :
new ObjectParameter("TripStartTime", typeof(System.DateTime));


var shootWatchStartTimeParameter = shootWatchStartTime.HasValue ?
new ObjectParameter("ShootWatchStartTime", shootWatchStartTime) :
new ObjectParameter("ShootWatchStartTime", typeof(System.DateTime));


var latitudeParameter = latitude != null ?
new ObjectParameter("Latitude", latitude) :
new ObjectParameter("Latitude", typeof(string));


var longitudeParameter = longitude != null ?
new ObjectParameter("Longitude", longitude) :
new ObjectParameter("Longitude", typeof(string));


// Returns a nullable int scalar, read by enumerating the ObjectResult once.
return base.ExecuteFunction<Nullable<int>>("spPrebayVanStartTrip", locationIDParameter, tripStartTimeParameter, shootWatchStartTimeParameter, latitudeParameter, longitudeParameter);
}

/// <summary>
/// The parameter order differs from spPrebayVanStartTrip: here shootWatchStartTime comes before
/// stopTripTime. A caller passing positional arguments must not copy the start call's order,
/// because the two DateTime arguments would swap without any compile error.
/// </summary>
public ObjectResult<Nullable<int>> spPrebayVanStopTrip(Nullable<int> locationID, Nullable<System.DateTime> shootWatchStartTime, Nullable<System.DateTime> stopTripTime, string latitude, string longitude)
{
var locationIDParameter = locationID.HasValue ?
new ObjectParameter("LocationID", locationID) :
new ObjectParameter("LocationID", typeof(int));


var shootWatchStartTimeParameter = shootWatchStartTime.HasValue ?
new ObjectParameter("ShootWatchStartTime", shootWatchStartTime) :
new ObjectParameter("ShootWatchStartTime", typeof(System.DateTime));


var stopTripTimeParameter = stopTripTime.HasValue ?
new ObjectParameter("StopTripTime", stopTripTime) :
new ObjectParameter("StopTripTime", typeof(System.DateTime));


var latitudeParameter = latitude != null ?
new ObjectParameter("Latitude", latitude) :
new ObjectParameter("Latitude", typeof(string));


var longitudeParameter = longitude != null ?
new ObjectParameter("Longitude", longitude) :
new ObjectParameter("Longitude", typeof(string));


// Binding is by ObjectParameter name, so the database side sees the right names even though the
// method's argument order differs from the start call.
return base.ExecuteFunction<Nullable<int>>("spPrebayVanStopTrip", locationIDParameter, shootWatchStartTimeParameter, stopTripTimeParameter, latitudeParameter, longitudeParameter);
}

/// <summary>
/// Uses the same LocationID and ShootWatchStartTime parameter names as the start and stop methods,
/// and returns generated metric rows.
/// </summary>
public ObjectResult<spPrebayVanGetTripMetrics_Result> spPrebayVanGetTripMetrics(Nullable<int> locationID, Nullable<System.DateTime> shootWatchStartTime)
{
var locationIDParameter = locationID.HasValue ?
new ObjectParameter("LocationID", locationID) :
new ObjectParameter("LocationID", typeof(int));


var shootWatchStartTimeParameter = shootWatchStartTime.HasValue ?
new ObjectParameter("ShootWatchStartTime", shootWatchStartTime) :
new ObjectParameter("ShootWatchStartTime", typeof(System.DateTime));


return base.ExecuteFunction<spPrebayVanGetTripMetrics_Result>("spPrebayVanGetTripMetrics", locationIDParameter, shootWatchStartTimeParameter);
}

/// <summary>
/// Looks up rows by both a vehicle key and a location key. Either may be null and is then sent as a
/// typed int NULL.
/// </summary>
public ObjectResult<dbo_spVehicleWorkOrderItemSelectOpenByVehicleIDLocationID_Result> dbo_spVehicleWorkOrderItemSelectOpenByVehicleIDLocationID(Nullable<int> vehicleID, Nullable<int> locationID)
{
var vehicleIDParameter = vehicleID.HasValue ?
new ObjectParameter("VehicleID", vehicleID) :
new ObjectParameter("VehicleID", typeof(int));


var locationIDParameter = locationID.HasValue ?
new ObjectParameter("LocationID", locationID) :
new ObjectParameter("LocationID", typeof(int));


// Returns the procedure's rows unchanged. Like every result here, they can be enumerated only
// once.
return base.ExecuteFunction<dbo_spVehicleWorkOrderItemSelectOpenByVehicleIDLocationID_Result>("dbo_spVehicleWorkOrderItemSelectOpenByVehicleIDLocationID", vehicleIDParameter, locationIDParameter);
}
    }
}
