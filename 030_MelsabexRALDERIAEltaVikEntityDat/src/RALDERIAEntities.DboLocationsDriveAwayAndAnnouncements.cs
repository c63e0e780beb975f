/*
 * Wraps a set of stored-procedure calls as public methods on RALDERIAEntities. Each method passes
 * its arguments, unchanged and in the same order, to the member of the same name on
 * RALDERIA_dbo_Entities_Instance, and returns that member's ObjectResult as it is. The methods are
 * named for transit and dwell estimates, locations, customers, fleets, vehicles, drive-aways and
 * their corrections, announcements and prebay monitoring. No method checks, converts or defaults
 * an argument, keeps its own state or needs another call first, so null values and empty strings
 * reach the callee as given. An ObjectResult can be enumerated only once, so a caller that needs
 * the rows twice must copy them first, for example with ToList.
 */
using System;
using System.Data.Objects;
using Melsabex.RALDERIA.EltaVik.Entity;

namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    public partial class RALDERIAEntities : IDisposable
    {

           
        /// <summary>
        /// The fifteen arguments are forwarded by position, and eight of them are Int32?, so
        /// reordering parameters here without matching the callee would compile and silently swap
        /// IDs. The three decimal day values are sent separately, and nothing here checks that
        /// daysEstimatedTransit matches the other two: for example, 2.5 and 1.5 with 5 all reach
        /// the callee as given.
        /// </summary>
        public ObjectResult<Nullable<int>> spEstimatedTransitTimeUpdateByID(Int32? iD, Int32? customerID, Int32? transportationModeID, Int32? originID, Int32? destinationID, String borderCrossingLocation, decimal? daysFromOriginToBorder, decimal? daysFromBorderToDestination, decimal? daysEstimatedTransit, Int32? userID, DateTime? endEffectiveDate, Int32? endEffectiveDateUserID, DateTime? modifyDate, Int32? modifiedLastByUserID, String comment)
        {
                return RALDERIA_dbo_Entities_Instance.spEstimatedTransitTimeUpdateByID(iD, customerID, transportationModeID, originID, destinationID, borderCrossingLocation, daysFromOriginToBorder, daysFromBorderToDestination, daysEstimatedTransit, userID, endEffectiveDate, endEffectiveDateUserID, modifyDate, modifiedLastByUserID, comment);
            
        }

            
        /// <summary>
        /// customerIDList is one String rather than a collection, so the caller builds the list
        /// text; null or "" is forwarded as is.
        /// </summary>
        public ObjectResult<spEstimatedTransitTimeFetchAllByCustomerList_Result> spEstimatedTransitTimeFetchAllByCustomerList(String customerIDList)
        {
                return RALDERIA_dbo_Entities_Instance.spEstimatedTransitTimeFetchAllByCustomerList(customerIDList);
            
        }

            
        /// <summary>
        /// The separator travels as delimiter, so customerIDList must be built with that same
        /// separator. For example, "3,7,12" goes with ",", and the pair reaches the callee
        /// together.
        /// </summary>
        public ObjectResult<spLocationFinderResultsByUserIDCustomerIDs_Result> spLocationFinderResultsByUserIDCustomerIDs(Int32? userID, String customerIDList, bool? showActiveOnly, bool? showDealers, String delimiter)
        {
                return RALDERIA_dbo_Entities_Instance.spLocationFinderResultsByUserIDCustomerIDs(userID, customerIDList, showActiveOnly, showDealers, delimiter);
            
        }

            
        /// <summary>
        /// Yields rows typed spCustomerLocationsFetchByLocationID_Result for one locationID; a null
        /// ID is forwarded, not rejected.
        /// </summary>
        public ObjectResult<spCustomerLocationsFetchByLocationID_Result> spCustomerLocationsFetchByLocationID(Int32? locationID)
        {
                return RALDERIA_dbo_Entities_Instance.spCustomerLocationsFetchByLocationID(locationID);
            
        }

            
        /// <summary>
        /// The three arguments go in the order locationID, userID, showInactive; locationID and
        /// userID are both Int32?, so swapping them still compiles.
        /// </summary>
        public ObjectResult<spLocationSelectByIDUserID_Result> spLocationSelectByIDUserID(Int32? locationID, Int32? userID, bool? showInactive)
        {
                return RALDERIA_dbo_Entities_Instance.spLocationSelectByIDUserID(locationID, userID, showInactive);
            
        }

            
        /// <summary>
        /// Takes no arguments and caches nothing, so each call returns a new ObjectResult from the
        /// callee.
        /// </summary>
        public ObjectResult<spLocationTypeGetLocationType_Result> spLocationTypeGetLocationType()
        {
                return RALDERIA_dbo_Entities_Instance.spLocationTypeGetLocationType();
            
        }

            
        /// <summary>
        /// Each call runs the callee again; callers that reuse the country list must keep their own
        /// copy.
        /// </summary>
        public ObjectResult<spCountryLookupSelectAll_Result> spCountryLookupSelectAll()
        {
                return RALDERIA_dbo_Entities_Instance.spCountryLookupSelectAll();
            
        }

            
        /// <summary>
        /// Like the other parameterless lookups, this returns a single-use ObjectResult.
        /// </summary>
        public ObjectResult<spTimeZoneLookupSelectAll_Result> spTimeZoneLookupSelectAll()
        {
                return RALDERIA_dbo_Entities_Instance.spTimeZoneLookupSelectAll();
            
        }

            
        /// <summary>
        /// The key, locationID, is the seventeenth of thirty-two arguments rather than the first.
        /// country (String) and countryID are forwarded independently, with no check that they
        /// agree. longitude comes before latitude, and both are decimal?, so a swapped pair would
        /// compile.
        /// </summary>
        public ObjectResult<Nullable<int>> spLocationUpdate(String locationName, String description, Int32? regionID, Int32? capacity, String melsabexRampCode, String melsabexSPLC, String melsabexLocationCodeShortCut, String melsabexLocationCode, String address, String city, String state, String zipCode, String country, Int32? locationTypeID, bool? active, bool? sendEDI, Int32? locationID, bool? melsabexSite, String phone, String fax, String contact, Int32? pDTDestinationApplicationID, Int32? timeZoneID, String address2, bool? usePrebay, Int32? countryID, bool? excludeArrivalInspection, decimal? longitude, decimal? latitude, Int32? privilegeID, Int32? iDMLocationID, bool? railLoadingLocation)
        {
                return RALDERIA_dbo_Entities_Instance.spLocationUpdate(locationName, description, regionID, capacity, melsabexRampCode, melsabexSPLC, melsabexLocationCodeShortCut, melsabexLocationCode, address, city, state, zipCode, country, locationTypeID, active, sendEDI, locationID, melsabexSite, phone, fax, contact, pDTDestinationApplicationID, timeZoneID, address2, usePrebay, countryID, excludeArrivalInspection, longitude, latitude, privilegeID, iDMLocationID, railLoadingLocation);
            
        }

            
        /// <summary>
        /// Both IDs are Int32? and sent in the order customerID, locationID.
        /// </summary>
        public ObjectResult<spEstimatedLocationDwellTimesFetchByCustomerIDLocationID_Result> spEstimatedLocationDwellTimesFetchByCustomerIDLocationID(Int32? customerID, Int32? locationID)
        {
                return RALDERIA_dbo_Entities_Instance.spEstimatedLocationDwellTimesFetchByCustomerIDLocationID(customerID, locationID);
            
        }

            
        /// <summary>
        /// A parameterless call; its ObjectResult can be read once.
        /// </summary>
        public ObjectResult<spManufacturerModelFetchAll_Result> spManufacturerModelFetchAll()
        {
                return RALDERIA_dbo_Entities_Instance.spManufacturerModelFetchAll();
            
        }

            
        /// <summary>
        /// The element type is decimal?, not the Nullable&lt;int&gt; of the update methods, so a
        /// caller turning the value into an int must cast it and handle null.
        /// </summary>
        public ObjectResult<decimal?> spEstimatedLocationDwellTimeInsert(Int32? customerID, Int32? locationID, Int32? manufacturerModelID, decimal? daysEstimatedDwell, Int32? dwellTypeID, Int32? userID, DateTime? endEffectiveDate, Int32? endEffectiveDateUserID, DateTime? modifyDate, Int32? modifiedLastByUserID, String comment)
        {
                return RALDERIA_dbo_Entities_Instance.spEstimatedLocationDwellTimeInsert(customerID, locationID, manufacturerModelID, daysEstimatedDwell, dwellTypeID, userID, endEffectiveDate, endEffectiveDateUserID, modifyDate, modifiedLastByUserID, comment);
            
        }

            
        /// <summary>
        /// This update takes the row's estimatedLocationDwellTimeID first and has no userID, unlike
        /// the insert above; both have eleven arguments, but they are not in the same positions.
        /// </summary>
        public ObjectResult<Nullable<int>> spEstimatedLocationDwellTimeUpdateByID(Int32? estimatedLocationDwellTimeID, Int32? customerID, Int32? locationID, Int32? manufacturerModelID, decimal? daysEstimatedDwell, Int32? dwellTypeID, DateTime? endEffectiveDate, Int32? endEffectiveDateUserID, DateTime? modifyDate, Int32? modifiedLastByUserID, String comment)
        {
                return RALDERIA_dbo_Entities_Instance.spEstimatedLocationDwellTimeUpdateByID(estimatedLocationDwellTimeID, customerID, locationID, manufacturerModelID, daysEstimatedDwell, dwellTypeID, endEffectiveDate, endEffectiveDateUserID, modifyDate, modifiedLastByUserID, comment);
            
        }

            
        /// <summary>
        /// Takes the same three arguments, in the same order, as spLocationSelectAll, but returns a
        /// different row type.
        /// </summary>
        public ObjectResult<spLocationLookupComboSelectAll_Result> spLocationLookupComboSelectAll(Int32? userID, bool? showDealers, bool? showInactive)
        {
                return RALDERIA_dbo_Entities_Instance.spLocationLookupComboSelectAll(userID, showDealers, showInactive);
            
        }

            
        /// <summary>
        /// Fetches dwell-time rows by the ID that spEstimatedLocationDwellTimeUpdateByID also
        /// takes.
        /// </summary>
        public ObjectResult<spEstimatedLocationDwellTimesFetchByID_Result> spEstimatedLocationDwellTimesFetchByID(Int32? estimatedLocationDwellTimeID)
        {
                return RALDERIA_dbo_Entities_Instance.spEstimatedLocationDwellTimesFetchByID(estimatedLocationDwellTimeID);
            
        }

            
        /// <summary>
        /// userID, showDealers and showInactive are forwarded unchanged; any filtering by them
        /// happens in the callee.
        /// </summary>
        public ObjectResult<spLocationSelectAll_Result> spLocationSelectAll(Int32? userID, bool? showDealers, bool? showInactive)
        {
                return RALDERIA_dbo_Entities_Instance.spLocationSelectAll(userID, showDealers, showInactive);
            
        }

            
        /// <summary>
        /// createUserId and endUserId keep their own casing and position; the ten arguments go on
        /// in the declared order.
        /// </summary>
        public ObjectResult<Nullable<int>> spCustomerUpdateByCustomerID(Int32? customerID, String customerName, String description, bool? active, Int32? privilegeID, String acuityCustomerNumber, String customerCode, Int32? createUserId, DateTime? endEffectiveDate, Int32? endUserId)
        {
                return RALDERIA_dbo_Entities_Instance.spCustomerUpdateByCustomerID(customerID, customerName, description, active, privilegeID, acuityCustomerNumber, customerCode, createUserId, endEffectiveDate, endUserId);
            
        }

            
        /// <summary>
        /// customerID comes before carrierID; both are Int32?.
        /// </summary>
        public ObjectResult<spCustomerCarrierFetchByCustomerIDCarrierID_Result> spCustomerCarrierFetchByCustomerIDCarrierID(Int32? customerID, Int32? carrierID)
        {
                return RALDERIA_dbo_Entities_Instance.spCustomerCarrierFetchByCustomerIDCarrierID(customerID, carrierID);
            
        }

            
        /// <summary>
        /// Runs with no arguments and returns every row the callee yields.
        /// </summary>
        public ObjectResult<spCustomerSelectAll_Result> spCustomerSelectAll()
        {
                return RALDERIA_dbo_Entities_Instance.spCustomerSelectAll();
            
        }

            
        /// <summary>
        /// eventSource is a String passed through without trimming or case change.
        /// </summary>
        public ObjectResult<spEventSourceSelectByEventSource_Result> spEventSourceSelectByEventSource(String eventSource)
        {
                return RALDERIA_dbo_Entities_Instance.spEventSourceSelectByEventSource(eventSource);
            
        }

            
        /// <summary>
        /// A parameterless lookup; reading its result twice needs a copy.
        /// </summary>
        public ObjectResult<spStatusSelectActive_Result> spStatusSelectActive()
        {
                return RALDERIA_dbo_Entities_Instance.spStatusSelectActive();
            
        }

            
        /// <summary>
        /// Looks up one combo item by locationID; it pairs with the filtered query below, which
        /// returns pages of the same kind of items.
        /// </summary>
        public ObjectResult<spLocationLookupComboItemByValue_Result> spLocationLookupComboItemByValue(Int32? locationID)
        {
                return RALDERIA_dbo_Entities_Instance.spLocationLookupComboItemByValue(locationID);
            
        }

            
        /// <summary>
        /// startIndex and endIndex are forwarded unchecked: negative or reversed bounds such as 50
        /// and 10 reach the callee, which decides whether the range is inclusive.
        /// </summary>
        public ObjectResult<spLocationLookupComboItemsByFilter_Result> spLocationLookupComboItemsByFilter(Int32? userID, bool? showDealers, bool? showInactive, String filter, Int32? startIndex, Int32? endIndex)
        {
                return RALDERIA_dbo_Entities_Instance.spLocationLookupComboItemsByFilter(userID, showDealers, showInactive, filter, startIndex, endIndex);
            
        }

            
        /// <summary>
        /// No arguments; each call returns a new single-use result.
        /// </summary>
        public ObjectResult<spCustomerOptionActionSelect_Result> spCustomerOptionActionSelect()
        {
                return RALDERIA_dbo_Entities_Instance.spCustomerOptionActionSelect();
            
        }

            
        /// <summary>
        /// After the two dates come six String ID lists that differ only by name. Passing, say,
        /// country IDs in a transportation-mode slot compiles, and the mistake shows only in the
        /// results.
        /// </summary>
        public ObjectResult<spEstimatedDealerDelivery_Result> spEstimatedDealerDelivery(DateTime? rangeStart, DateTime? rangeEnd, String customerIds, String countryIdsToDestination, String transportationModeIdsToDestination, String countryIdsDealer, String transportationModeIdsToDealer, String locationTypeIdsToDestination)
        {
                return RALDERIA_dbo_Entities_Instance.spEstimatedDealerDelivery(rangeStart, rangeEnd, customerIds, countryIdsToDestination, transportationModeIdsToDestination, countryIdsDealer, transportationModeIdsToDealer, locationTypeIdsToDestination);
            
        }

            
        /// <summary>
        /// The VIN argument is forwarded exactly as given, with no length or format check here.
        /// </summary>
        public ObjectResult<spVinDetailSelectByVINNumber_Result> spVinDetailSelectByVINNumber(String vINNumber)
        {
                return RALDERIA_dbo_Entities_Instance.spVinDetailSelectByVINNumber(vINNumber);
            
        }

            
        /// <summary>
        /// Takes the VIN as wholeVin; the sibling VIN methods name it vINNumber or vIN, but all
        /// three are plain Strings.
        /// </summary>
        public ObjectResult<spVehicleHoldCodeFetchHistoryByVIN_Result> spVehicleHoldCodeFetchHistoryByVIN(String wholeVin)
        {
                return RALDERIA_dbo_Entities_Instance.spVehicleHoldCodeFetchHistoryByVIN(wholeVin);
            
        }

            
        /// <summary>
        /// Returns allocation rows for the vIN string as given.
        /// </summary>
        public ObjectResult<spAllocationSelectByVIN_Result> spAllocationSelectByVIN(String vIN)
        {
                return RALDERIA_dbo_Entities_Instance.spAllocationSelectByVIN(vIN);
            
        }

            
        /// <summary>
        /// Yields Nullable&lt;int&gt;, the type that spVehicleEventHistorybyVehicleID and
        /// spDriveawayEventsFetchByVehicleID take, so a value can be passed straight on once read.
        /// An empty sequence or a null element must be handled first.
        /// </summary>
        public ObjectResult<Nullable<int>> spVehicleIDByWholeVIN(String wholeVin)
        {
                return RALDERIA_dbo_Entities_Instance.spVehicleIDByWholeVIN(wholeVin);
            
        }

            
        /// <summary>
        /// vehicleID is often a value read from spVehicleIDByWholeVIN.
        /// </summary>
        public ObjectResult<spVehicleEventHistorybyVehicleID_Result> spVehicleEventHistorybyVehicleID(Int32? vehicleID)
        {
                return RALDERIA_dbo_Entities_Instance.spVehicleEventHistorybyVehicleID(vehicleID);
            
        }

            
        /// <summary>
        /// userID comes before customerID here, the reverse of dbo_spFleetGetByCustomerIDAndUserID.
        /// </summary>
        public ObjectResult<spManufacturerSelectByCustomerIDUserPrivilege_Result> spManufacturerSelectByCustomerIDUserPrivilege(Int32? userID, Int32? customerID)
        {
                return RALDERIA_dbo_Entities_Instance.spManufacturerSelectByCustomerIDUserPrivilege(userID, customerID);
            
        }

            
        /// <summary>
        /// A single location key in, next-destination rows out.
        /// </summary>
        public ObjectResult<spNextDestinationLocationSelectByLocationID_Result> spNextDestinationLocationSelectByLocationID(Int32? locationID)
        {
                return RALDERIA_dbo_Entities_Instance.spNextDestinationLocationSelectByLocationID(locationID);
            
        }

            
        /// <summary>
        /// Like the other inserts that return decimal?, this yields decimal? rather than
        /// Nullable&lt;int&gt;.
        /// </summary>
        public ObjectResult<decimal?> spVehicleNextDestinationLocationInsert(Int32? vehicleEventID, Int32? vehicleID, Int32? destinationLocationID, Int32? carrierID)
        {
                return RALDERIA_dbo_Entities_Instance.spVehicleNextDestinationLocationInsert(vehicleEventID, vehicleID, destinationLocationID, carrierID);
            
        }

            
        /// <summary>
        /// Matches on the transportation name and departure date;
        /// spLoadFetchLoadIDByTransportationName1DepartureDate takes the same pair but returns only
        /// Nullable&lt;int&gt;.
        /// </summary>
        public ObjectResult<spLoadRailSelectByTransportationName1DepartureDate_Result> spLoadRailSelectByTransportationName1DepartureDate(String transportationName1, DateTime? departureDate)
        {
                return RALDERIA_dbo_Entities_Instance.spLoadRailSelectByTransportationName1DepartureDate(transportationName1, departureDate);
            
        }

            
        /// <summary>
        /// signature is handed on as the same byte[] reference. casperSoruceID keeps its name as
        /// declared, and its position among the eleven arguments must match the callee.
        /// </summary>
        public ObjectResult<Nullable<int>> spVehicleProofOfDeliveryInsert(Int32? vehicleID, Int32? vehicleEventID, byte[] signature, String recipientName, Int32? locationID, Int32? destinationLocationID, Int32? carrierID, DateTime? scanDate, Int32? originLocationID, Int32? casperSoruceID, String emailAddress)
        {
                return RALDERIA_dbo_Entities_Instance.spVehicleProofOfDeliveryInsert(vehicleID, vehicleEventID, signature, recipientName, locationID, destinationLocationID, carrierID, scanDate, originLocationID, casperSoruceID, emailAddress);
            
        }

            
        /// <summary>
        /// A parameterless select whose rows can be enumerated once.
        /// </summary>
        public ObjectResult<spEDIExport510Select_Result> spEDIExport510Select()
        {
                return RALDERIA_dbo_Entities_Instance.spEDIExport510Select();
            
        }

            
        /// <summary>
        /// Takes a single transaction ID; the result is a Nullable&lt;int&gt; sequence.
        /// </summary>
        public ObjectResult<Nullable<int>> spAccountingTransportationTransactionExportDateUpdateByID(Int32? accountingTransportationTransactionID)
        {
                return RALDERIA_dbo_Entities_Instance.spAccountingTransportationTransactionExportDateUpdateByID(accountingTransportationTransactionID);
            
        }

            
        /// <summary>
        /// Returns drive-away destinations with no filter argument.
        /// </summary>
        public ObjectResult<spDriveawayDestinationsFetch_Result> spDriveawayDestinationsFetch()
        {
                return RALDERIA_dbo_Entities_Instance.spDriveawayDestinationsFetch();
            
        }

            
        /// <summary>
        /// Accepts the Nullable&lt;int&gt; vehicle ID form produced by spVehicleIDByWholeVIN.
        /// </summary>
        public ObjectResult<spDriveawayEventsFetchByVehicleID_Result> spDriveawayEventsFetchByVehicleID(Int32? vehicleID)
        {
                return RALDERIA_dbo_Entities_Instance.spDriveawayEventsFetchByVehicleID(vehicleID);
            
        }

            
        /// <summary>
        /// The eight arguments include three event or vehicle IDs and two location IDs, all Int32?,
        /// so their order must match the callee exactly.
        /// </summary>
        public ObjectResult<Nullable<int>> spDriveawayInsert(Int32? vehicleID, Int32? vehicleEventID, Int32? eventID, Int32? carrierID, Int32? originLocationID, Int32? destinationLocationID, String plateNumber, Int32? scannerProfileID)
        {
                return RALDERIA_dbo_Entities_Instance.spDriveawayInsert(vehicleID, vehicleEventID, eventID, carrierID, originLocationID, destinationLocationID, plateNumber, scannerProfileID);
            
        }

            
        /// <summary>
        /// The parameterless counterpart to spDriveawayDestinationsFetch, for origins.
        /// </summary>
        public ObjectResult<spDriveawayOriginsFetch_Result> spDriveawayOriginsFetch()
        {
                return RALDERIA_dbo_Entities_Instance.spDriveawayOriginsFetch();
            
        }

            
        /// <summary>
        /// Returns a Nullable&lt;int&gt; sequence for one location; a caller must read it and
        /// handle null.
        /// </summary>
        public ObjectResult<Nullable<int>> spPrivilegeIDFetchByLocationID(Int32? locationID)
        {
                return RALDERIA_dbo_Entities_Instance.spPrivilegeIDFetchByLocationID(locationID);
            
        }

            
        /// <summary>
        /// Fleets for a single customer, without the userID that
        /// dbo_spFleetGetByCustomerIDAndUserID also takes.
        /// </summary>
        public ObjectResult<spFleetGetByCustomerID_Result> spFleetGetByCustomerID(Int32? customerID)
        {
                return RALDERIA_dbo_Entities_Instance.spFleetGetByCustomerID(customerID);
            
        }

            
        /// <summary>
        /// No arguments; the full fleet set comes back as a single-use result.
        /// </summary>
        public ObjectResult<spFleetFetchAll_Result> spFleetFetchAll()
        {
                return RALDERIA_dbo_Entities_Instance.spFleetFetchAll();
            
        }

            
        /// <summary>
        /// vINList is one String holding several VINs; how they are separated is decided by the
        /// callee.
        /// </summary>
        public ObjectResult<spDriveawayEventsFetchByVINList_Result> spDriveawayEventsFetchByVINList(String vINList, Int32? originLocationID, Int32? destinationLocationID, DateTime? eventDate)
        {
                return RALDERIA_dbo_Entities_Instance.spDriveawayEventsFetchByVINList(vINList, originLocationID, destinationLocationID, eventDate);
            
        }

            
        /// <summary>
        /// The eighteen arguments pair the current IDs with original values, then add comment, a
        /// reason ID and originalScannerProfileID. Reason IDs are the rows that
        /// spDriveAwayCorrectionReasonFetchAll returns.
        /// </summary>
        public ObjectResult<decimal?> spDriveAwayCorrectionsLogInsert(String action, Int32? vehicleEventID, Int32? driveAwayID, Int32? vehicleID, Int32? originalVehicleEventID, Int32? originalEventID, Int32? originalCarrierID, Int32? originalOriginLocationID, Int32? originalDestinationLocationID, DateTime? originalCreateDate, String originalExceptionCode, String originalExceptionAuthorization, String originalChargeToCode, String originalCustomNumber, String originalPlateNumber, String comment, Int32? driveAwayCorrectionReasonID, Int32? originalScannerProfileID)
        {
                return RALDERIA_dbo_Entities_Instance.spDriveAwayCorrectionsLogInsert(action, vehicleEventID, driveAwayID, vehicleID, originalVehicleEventID, originalEventID, originalCarrierID, originalOriginLocationID, originalDestinationLocationID, originalCreateDate, originalExceptionCode, originalExceptionAuthorization, originalChargeToCode, originalCustomNumber, originalPlateNumber, comment, driveAwayCorrectionReasonID, originalScannerProfileID);
            
        }

            
        /// <summary>
        /// Takes only driveAwayID; the result is a Nullable&lt;int&gt; sequence.
        /// </summary>
        public ObjectResult<Nullable<int>> spDriveAwayDeleteByID(Int32? driveAwayID)
        {
                return RALDERIA_dbo_Entities_Instance.spDriveAwayDeleteByID(driveAwayID);
            
        }

            
        /// <summary>
        /// The order is driveAwayID, carrierID, origin, destination, scannerProfileID; all five are
        /// Int32?.
        /// </summary>
        public ObjectResult<Nullable<int>> spDriveAwayUpdateOriginAndDestination(Int32? driveAwayID, Int32? carrierID, Int32? originLocationID, Int32? destinationLocationID, Int32? scannerProfileID)
        {
                return RALDERIA_dbo_Entities_Instance.spDriveAwayUpdateOriginAndDestination(driveAwayID, carrierID, originLocationID, destinationLocationID, scannerProfileID);
            
        }

            
        /// <summary>
        /// Fetches the row for the driveAwayID that the update and delete methods also take.
        /// </summary>
        public ObjectResult<spDriveAwayFetchByID_Result> spDriveAwayFetchByID(Int32? driveAwayID)
        {
                return RALDERIA_dbo_Entities_Instance.spDriveAwayFetchByID(driveAwayID);
            
        }

            
        /// <summary>
        /// No arguments; the result is a distinct carrier list.
        /// </summary>
        public ObjectResult<spDriveawayFetchDistinctCarrier_Result> spDriveawayFetchDistinctCarrier()
        {
                return RALDERIA_dbo_Entities_Instance.spDriveawayFetchDistinctCarrier();
            
        }

            
        /// <summary>
        /// The two dates come first, then six Int32? filters; null in any of them is forwarded
        /// rather than replaced.
        /// </summary>
        public ObjectResult<dbo_spRPTDriveawayByDateRange_Result> dbo_spRPTDriveawayByDateRange(DateTime? beginDate, DateTime? endDate, Int32? userID, Int32? carrierID, Int32? originLocationID, Int32? destinationLocationID, Int32? eventID, Int32? regionID)
        {
                return RALDERIA_dbo_Entities_Instance.dbo_spRPTDriveawayByDateRange(beginDate, endDate, userID, carrierID, originLocationID, destinationLocationID, eventID, regionID);
            
        }

            
        /// <summary>
        /// Returns only a Nullable&lt;int&gt; sequence for the same pair of inputs that
        /// spLoadRailSelectByTransportationName1DepartureDate takes.
        /// </summary>
        public ObjectResult<Nullable<int>> spLoadFetchLoadIDByTransportationName1DepartureDate(String transportationName1, DateTime? departureDate)
        {
                return RALDERIA_dbo_Entities_Instance.spLoadFetchLoadIDByTransportationName1DepartureDate(transportationName1, departureDate);
            
        }

            
        /// <summary>
        /// The element type is decimal?, like the other inserts here.
        /// </summary>
        public ObjectResult<decimal?> dbo_spCustomerFleetInsert(Int32? customerID, Int32? fleetID, bool? active, DateTime? dateDisabled)
        {
                return RALDERIA_dbo_Entities_Instance.dbo_spCustomerFleetInsert(customerID, fleetID, active, dateDisabled);
            
        }

            
        /// <summary>
        /// Changes active and dateDisabled for a customerFleetID; both values are forwarded even
        /// when null.
        /// </summary>
        public ObjectResult<Nullable<int>> dbo_spCustomerFleetUpdate(Int32? customerFleetID, bool? active, DateTime? dateDisabled)
        {
                return RALDERIA_dbo_Entities_Instance.dbo_spCustomerFleetUpdate(customerFleetID, active, dateDisabled);
            
        }

            
        /// <summary>
        /// A parameterless lookup of available fleets.
        /// </summary>
        public ObjectResult<dbo_spFleetFetchAvailable_Result> dbo_spFleetFetchAvailable()
        {
                return RALDERIA_dbo_Entities_Instance.dbo_spFleetFetchAvailable();
            
        }

            
        /// <summary>
        /// customerID comes before userID, the opposite of
        /// spManufacturerSelectByCustomerIDUserPrivilege.
        /// </summary>
        public ObjectResult<dbo_spFleetGetByCustomerIDAndUserID_Result> dbo_spFleetGetByCustomerIDAndUserID(Int32? customerID, Int32? userID)
        {
                return RALDERIA_dbo_Entities_Instance.dbo_spFleetGetByCustomerIDAndUserID(customerID, userID);
            
        }

            
        /// <summary>
        /// Yields decimal?; description and privilegeID are forwarded unchanged.
        /// </summary>
        public ObjectResult<decimal?> dbo_spFleetInsert(String description, Int32? privilegeID)
        {
                return RALDERIA_dbo_Entities_Instance.dbo_spFleetInsert(description, privilegeID);
            
        }

            
        /// <summary>
        /// Uses the same paging pair as spLocationLookupComboItemsByFilter, with customerID added
        /// and no showInactive.
        /// </summary>
        public ObjectResult<spLocationByCustomerLookupComboItemsByFilter_Result> spLocationByCustomerLookupComboItemsByFilter(Int32? userID, Int32? customerID, bool? showDealers, String filter, Int32? startIndex, Int32? endIndex)
        {
                return RALDERIA_dbo_Entities_Instance.spLocationByCustomerLookupComboItemsByFilter(userID, customerID, showDealers, filter, startIndex, endIndex);
            
        }

            
        /// <summary>
        /// One of three announcement fetches that take only userID, each with its own row type.
        /// </summary>
        public ObjectResult<spAnnouncementEditFetchByUserPermissions_Result> spAnnouncementEditFetchByUserPermissions(Int32? userID)
        {
                return RALDERIA_dbo_Entities_Instance.spAnnouncementEditFetchByUserPermissions(userID);
            
        }

            
        /// <summary>
        /// adminPrivilegeName is a String passed through; nothing here checks it against any list.
        /// </summary>
        public ObjectResult<spAnnouncementEditFetchForAdmin_Result> spAnnouncementEditFetchForAdmin(Int32? userID, String adminPrivilegeName)
        {
                return RALDERIA_dbo_Entities_Instance.spAnnouncementEditFetchForAdmin(userID, adminPrivilegeName);
            
        }

            
        /// <summary>
        /// The rows come back typed spAnnouncementFetchByUserPermissions_Result.
        /// </summary>
        public ObjectResult<spAnnouncementFetchByUserPermissions_Result> spAnnouncementFetchByUserPermissions(Int32? userID)
        {
                return RALDERIA_dbo_Entities_Instance.spAnnouncementFetchByUserPermissions(userID);
            
        }

            
        /// <summary>
        /// audienceGroupList is one String holding the groups; its format is left to the callee.
        /// </summary>
        public ObjectResult<Nullable<int>> spAnnouncementInsert(String headline, String body, Int32? authorUserID, DateTime? expirationDate, String audienceGroupList, bool? allowFlagging)
        {
                return RALDERIA_dbo_Entities_Instance.spAnnouncementInsert(headline, body, authorUserID, expirationDate, audienceGroupList, allowFlagging);
            
        }

            
        /// <summary>
        /// The update takes expiredByUserID and allowReactivate, which
        /// spAnnouncementUpdateExpirationDate also takes, but in a different order.
        /// </summary>
        public ObjectResult<Nullable<int>> spAnnouncementUpdate(Int32? announcementID, String headline, String body, DateTime? expirationDate, Int32? expiredByUserID, bool? allowReactivate)
        {
                return RALDERIA_dbo_Entities_Instance.spAnnouncementUpdate(announcementID, headline, body, expirationDate, expiredByUserID, allowReactivate);
            
        }

            
        /// <summary>
        /// The order here is announcementID, expiredByUserID, expirationDate, allowReactivate.
        /// </summary>
        public ObjectResult<Nullable<int>> spAnnouncementUpdateExpirationDate(Int32? announcementID, Int32? expiredByUserID, DateTime? expirationDate, bool? allowReactivate)
        {
                return RALDERIA_dbo_Entities_Instance.spAnnouncementUpdateExpirationDate(announcementID, expiredByUserID, expirationDate, allowReactivate);
            
        }

            
        /// <summary>
        /// Returns the view rows for one userID.
        /// </summary>
        public ObjectResult<spAnnouncementViewFetchByUserPermissions_Result> spAnnouncementViewFetchByUserPermissions(Int32? userID)
        {
                return RALDERIA_dbo_Entities_Instance.spAnnouncementViewFetchByUserPermissions(userID);
            
        }

            
        /// <summary>
        /// Forwards the announcement ID along with deletedByUserID.
        /// </summary>
        public ObjectResult<Nullable<int>> spAnnouncementDelete(Int32? announcementID, Int32? deletedByUserID)
        {
                return RALDERIA_dbo_Entities_Instance.spAnnouncementDelete(announcementID, deletedByUserID);
            
        }

            
        /// <summary>
        /// showInactive is forwarded as given, null included.
        /// </summary>
        public ObjectResult<spDriveAwayCorrectionReasonFetchAll_Result> spDriveAwayCorrectionReasonFetchAll(bool? showInactive)
        {
                return RALDERIA_dbo_Entities_Instance.spDriveAwayCorrectionReasonFetchAll(showInactive);
            
        }

            
        /// <summary>
        /// Each spPrebayMonitor_ method takes only locationID and returns its own row type, so a
        /// monitor screen calls them one by one for the same location.
        /// </summary>
        public ObjectResult<spPrebayMonitor_BaysReserved_Result> spPrebayMonitor_BaysReserved(Int32? locationID)
        {
                return RALDERIA_dbo_Entities_Instance.spPrebayMonitor_BaysReserved(locationID);
            
        }

            
        /// <summary>
        /// Takes the same locationID as the other monitor queries.
        /// </summary>
        public ObjectResult<spPrebayMonitor_DuplicateBayPriorities_Result> spPrebayMonitor_DuplicateBayPriorities(Int32? locationID)
        {
                return RALDERIA_dbo_Entities_Instance.spPrebayMonitor_DuplicateBayPriorities(locationID);
            
        }

            
        /// <summary>
        /// A single-use result for one location.
        /// </summary>
        public ObjectResult<spPrebayMonitor_FullLoadLines_Result> spPrebayMonitor_FullLoadLines(Int32? locationID)
        {
                return RALDERIA_dbo_Entities_Instance.spPrebayMonitor_FullLoadLines(locationID);
            
        }

            
        /// <summary>
        /// Forwards locationID; null is not replaced.
        /// </summary>
        public ObjectResult<spPrebayMonitor_RulesLowOnBays_Result> spPrebayMonitor_RulesLowOnBays(Int32? locationID)
        {
                return RALDERIA_dbo_Entities_Instance.spPrebayMonitor_RulesLowOnBays(locationID);
            
        }

            
        /// <summary>
        /// The summary query for the same locationID.
        /// </summary>
        public ObjectResult<spPrebayMonitor_Summary_Result> spPrebayMonitor_Summary(Int32? locationID)
        {
                return RALDERIA_dbo_Entities_Instance.spPrebayMonitor_Summary(locationID);
            
        }

            
        /// <summary>
        /// Returns monitor rows typed spPrebayMonitor_UnitsNotTrackedByPrebay_Result.
        /// </summary>
        public ObjectResult<spPrebayMonitor_UnitsNotTrackedByPrebay_Result> spPrebayMonitor_UnitsNotTrackedByPrebay(Int32? locationID)
        {
                return RALDERIA_dbo_Entities_Instance.spPrebayMonitor_UnitsNotTrackedByPrebay(locationID);
            
        }

            
        /// <summary>
        /// Chart rows come back in whatever order the callee produces; nothing here sorts them.
        /// </summary>
        public ObjectResult<spPrebayMonitor_ChartPrebaysByHour_Result> spPrebayMonitor_ChartPrebaysByHour(Int32? locationID)
        {
                return RALDERIA_dbo_Entities_Instance.spPrebayMonitor_ChartPrebaysByHour(locationID);
            
        }

            
        /// <summary>
        /// Although the callee's name ends in OriginLocationID, the argument is passed as
        /// locationID, like the other monitor calls.
        /// </summary>
        public ObjectResult<spPrebayMonitor_LoadSelectAwaitingDepartureByOriginLocationID_Result> spPrebayMonitor_LoadSelectAwaitingDepartureByOriginLocationID(Int32? locationID)
        {
                return RALDERIA_dbo_Entities_Instance.spPrebayMonitor_LoadSelectAwaitingDepartureByOriginLocationID(locationID);
            
        }

    
    }
}
