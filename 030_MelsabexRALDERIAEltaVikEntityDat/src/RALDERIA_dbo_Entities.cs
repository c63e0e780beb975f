/*
 * Exposes database stored procedures as typed methods on the RALDERIA_dbo_Entities context,
 * covering drive-away corrections and updates, drive-away reports, load lookup, customer fleets,
 * location lookup combos and announcements. Each method turns every argument into a named
 * ObjectParameter: a parameter carrying the value when one is supplied, otherwise a parameter that
 * has only a CLR type, so the procedure receives a typed NULL. It then calls ExecuteFunction with
 * the procedure's name and those parameters and returns the ObjectResult unchanged. The methods
 * share no state beyond the context itself and can be called in any order. Each returned
 * ObjectResult can be enumerated only once.
 */
namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    #region Contexts
    
    using System;
    using System.Data.Objects;
    using System.Data.Objects.DataClasses;
    using Melsabex.RALDERIA.EltaVik.Entity;
    
    public partial class RALDERIA_dbo_Entities : BaseContext
    {
        /// <summary>
        /// Builds 18 parameters, one per argument, and passes them in declaration order to the
        /// correction-log insert procedure. The result is a sequence of nullable decimals, so a
        /// caller that wants a single value must read the first element and handle both an empty
        /// sequence and a null element. No argument is checked here. A missing value reaches the
        /// procedure as NULL, so the procedure alone decides which fields are required.
        /// </summary>
        public ObjectResult<Nullable<decimal>> spDriveAwayCorrectionsLogInsert(string action, Nullable<int> vehicleEventID, Nullable<int> driveAwayID, Nullable<int> vehicleID, Nullable<int> originalVehicleEventID, Nullable<int> originalEventID, Nullable<int> originalCarrierID, Nullable<int> originalOriginLocationID, Nullable<int> originalDestinationLocationID, Nullable<System.DateTime> originalCreateDate, string originalExceptionCode, string originalExceptionAuthorization, string originalChargeToCode, string originalCustomNumber, string originalPlateNumber, string comment, Nullable<int> driveAwayCorrectionReasonID, Nullable<int> originalScannerProfileID)
        {
            // The null check decides between sending a value and sending a typed NULL. An empty
            // string is not null, so "" is passed as an empty string rather than as NULL, and the
            // procedure can tell the two apart.
            var actionParameter = action != null ?
                new ObjectParameter("Action", action) :
                new ObjectParameter("Action", typeof(string));
    
            // For example, vehicleEventID = 42 gives a VehicleEventID parameter holding 42.
            // vehicleEventID = null gives a VehicleEventID parameter typed as int with no value,
            // which the database sees as NULL. The same rule applies to each nullable id below.
            var vehicleEventIDParameter = vehicleEventID.HasValue ?
                new ObjectParameter("VehicleEventID", vehicleEventID) :
                new ObjectParameter("VehicleEventID", typeof(int));
    
            var driveAwayIDParameter = driveAwayID.HasValue ?
                new ObjectParameter("DriveAwayID", driveAwayID) :
                new ObjectParameter("DriveAwayID", typeof(int));
    
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));
    
            var originalVehicleEventIDParameter = originalVehicleEventID.HasValue ?
                new ObjectParameter("OriginalVehicleEventID", originalVehicleEventID) :
                new ObjectParameter("OriginalVehicleEventID", typeof(int));
    
            var originalEventIDParameter = originalEventID.HasValue ?
                new ObjectParameter("OriginalEventID", originalEventID) :
                new ObjectParameter("OriginalEventID", typeof(int));
    
            var originalCarrierIDParameter = originalCarrierID.HasValue ?
                new ObjectParameter("OriginalCarrierID", originalCarrierID) :
                new ObjectParameter("OriginalCarrierID", typeof(int));
    
            var originalOriginLocationIDParameter = originalOriginLocationID.HasValue ?
                new ObjectParameter("OriginalOriginLocationID", originalOriginLocationID) :
                new ObjectParameter("OriginalOriginLocationID", typeof(int));
    
            var originalDestinationLocationIDParameter = originalDestinationLocationID.HasValue ?
                new ObjectParameter("OriginalDestinationLocationID", originalDestinationLocationID) :
                new ObjectParameter("OriginalDestinationLocationID", typeof(int));
    
            // The DateTime type on the empty branch keeps the parameter's type known even without
            // a value, so a missing date is sent as a datetime NULL rather than an untyped one.
            var originalCreateDateParameter = originalCreateDate.HasValue ?
                new ObjectParameter("OriginalCreateDate", originalCreateDate) :
                new ObjectParameter("OriginalCreateDate", typeof(System.DateTime));
    
            var originalExceptionCodeParameter = originalExceptionCode != null ?
                new ObjectParameter("OriginalExceptionCode", originalExceptionCode) :
                new ObjectParameter("OriginalExceptionCode", typeof(string));
    
            var originalExceptionAuthorizationParameter = originalExceptionAuthorization != null ?
                new ObjectParameter("OriginalExceptionAuthorization", originalExceptionAuthorization) :
                new ObjectParameter("OriginalExceptionAuthorization", typeof(string));
    
            var originalChargeToCodeParameter = originalChargeToCode != null ?
                new ObjectParameter("OriginalChargeToCode", originalChargeToCode) :
                new ObjectParameter("OriginalChargeToCode", typeof(string));
    
            var originalCustomNumberParameter = originalCustomNumber != null ?
                new ObjectParameter("OriginalCustomNumber", originalCustomNumber) :
                new ObjectParameter("OriginalCustomNumber", typeof(string));
    
            var originalPlateNumberParameter = originalPlateNumber != null ?
                new ObjectParameter("OriginalPlateNumber", originalPlateNumber) :
                new ObjectParameter("OriginalPlateNumber", typeof(string));
    
            var commentParameter = comment != null ?
                new ObjectParameter("Comment", comment) :
                new ObjectParameter("Comment", typeof(string));
    
            var driveAwayCorrectionReasonIDParameter = driveAwayCorrectionReasonID.HasValue ?
                new ObjectParameter("DriveAwayCorrectionReasonID", driveAwayCorrectionReasonID) :
                new ObjectParameter("DriveAwayCorrectionReasonID", typeof(int));
    
            // The name string "OriginalScannerProfileID" must match the procedure parameter's name
            // as the model defines it, because ExecuteFunction binds parameters by these names.
            // Renaming a string here without changing the procedure breaks the call, while
            // renaming the C# argument does not.
            var originalScannerProfileIDParameter = originalScannerProfileID.HasValue ?
                new ObjectParameter("OriginalScannerProfileID", originalScannerProfileID) :
                new ObjectParameter("OriginalScannerProfileID", typeof(int));
    
            // The first argument names the function to run, and the remaining arguments are the 18
            // parameters built above. Execution happens through this context's ExecuteFunction, so
            // any database error surfaces from this call or from enumerating its result.
            return this.ExecuteFunction<Nullable<decimal>>("spDriveAwayCorrectionsLogInsert", actionParameter, vehicleEventIDParameter, driveAwayIDParameter, vehicleIDParameter, originalVehicleEventIDParameter, originalEventIDParameter, originalCarrierIDParameter, originalOriginLocationIDParameter, originalDestinationLocationIDParameter, originalCreateDateParameter, originalExceptionCodeParameter, originalExceptionAuthorizationParameter, originalChargeToCodeParameter, originalCustomNumberParameter, originalPlateNumberParameter, commentParameter, driveAwayCorrectionReasonIDParameter, originalScannerProfileIDParameter);
        }
    
        /// <summary>
        /// Wraps the drive-away delete procedure with a single id. A null driveAwayID is not
        /// rejected here and is sent as an int-typed NULL. The nullable int results are whatever
        /// the procedure selects, and the caller reads them from the single-use ObjectResult.
        /// </summary>
        public ObjectResult<Nullable<int>> spDriveAwayDeleteByID(Nullable<int> driveAwayID)
        {
            var driveAwayIDParameter = driveAwayID.HasValue ?
                new ObjectParameter("DriveAwayID", driveAwayID) :
                new ObjectParameter("DriveAwayID", typeof(int));
    
            return this.ExecuteFunction<Nullable<int>>("spDriveAwayDeleteByID", driveAwayIDParameter);
        }
    
        /// <summary>
        /// Sends five ids to the origin and destination update procedure. Any combination of them
        /// may be null, and each null becomes its own typed NULL parameter. So a caller can pass
        /// null for a field, but this method cannot tell "leave unchanged" from "set to null"; only
        /// the procedure gives that meaning.
        /// </summary>
        public ObjectResult<Nullable<int>> spDriveAwayUpdateOriginAndDestination(Nullable<int> driveAwayID, Nullable<int> carrierID, Nullable<int> originLocationID, Nullable<int> destinationLocationID, Nullable<int> scannerProfileID)
        {
            var driveAwayIDParameter = driveAwayID.HasValue ?
                new ObjectParameter("DriveAwayID", driveAwayID) :
                new ObjectParameter("DriveAwayID", typeof(int));
    
            var carrierIDParameter = carrierID.HasValue ?
                new ObjectParameter("CarrierID", carrierID) :
                new ObjectParameter("CarrierID", typeof(int));
    
            var originLocationIDParameter = originLocationID.HasValue ?
                new ObjectParameter("OriginLocationID", originLocationID) :
                new ObjectParameter("OriginLocationID", typeof(int));
    
            var destinationLocationIDParameter = destinationLocationID.HasValue ?
                new ObjectParameter("DestinationLocationID", destinationLocationID) :
                new ObjectParameter("DestinationLocationID", typeof(int));
    
            var scannerProfileIDParameter = scannerProfileID.HasValue ?
                new ObjectParameter("ScannerProfileID", scannerProfileID) :
                new ObjectParameter("ScannerProfileID", typeof(int));
    
            // The parameters follow the method's argument order, from DriveAwayID through
            // ScannerProfileID. The result is a sequence of nullable ints returned exactly as the
            // procedure yields them.
            return this.ExecuteFunction<Nullable<int>>("spDriveAwayUpdateOriginAndDestination", driveAwayIDParameter, carrierIDParameter, originLocationIDParameter, destinationLocationIDParameter, scannerProfileIDParameter);
        }
    
        /// <summary>
        /// Returns rows materialized as spDriveAwayFetchByID_Result, so the procedure's result
        /// columns must match that type's mapping. A missing id is sent as NULL and is not treated
        /// as an error here. An id with no matching row yields an empty result, not null.
        /// </summary>
        public ObjectResult<spDriveAwayFetchByID_Result> spDriveAwayFetchByID(Nullable<int> driveAwayID)
        {
            var driveAwayIDParameter = driveAwayID.HasValue ?
                new ObjectParameter("DriveAwayID", driveAwayID) :
                new ObjectParameter("DriveAwayID", typeof(int));
    
            return this.ExecuteFunction<spDriveAwayFetchByID_Result>("spDriveAwayFetchByID", driveAwayIDParameter);
        }
    
        /// <summary>
        /// Takes no arguments, so ExecuteFunction is called with the procedure name alone. Each row
        /// comes back as a spDriveawayFetchDistinctCarrier_Result, and the whole set is read once
        /// through the returned ObjectResult.
        /// </summary>
        public ObjectResult<spDriveawayFetchDistinctCarrier_Result> spDriveawayFetchDistinctCarrier()
        {
            return this.ExecuteFunction<spDriveawayFetchDistinctCarrier_Result>("spDriveawayFetchDistinctCarrier");
        }
    
        /// <summary>
        /// Runs the drive-away date-range report with eight optional filters. The dates are passed
        /// through unchanged. A begin date later than the end date is not detected here, and a null
        /// date becomes a datetime NULL, so how open ranges behave depends on the procedure.
        /// </summary>
        public ObjectResult<dbo_spRPTDriveawayByDateRange_Result> dbo_spRPTDriveawayByDateRange(Nullable<System.DateTime> beginDate, Nullable<System.DateTime> endDate, Nullable<int> userID, Nullable<int> carrierID, Nullable<int> originLocationID, Nullable<int> destinationLocationID, Nullable<int> eventID, Nullable<int> regionID)
        {
            // For example, beginDate = 2 Jan and endDate = null produce a BeginDate holding that
            // date and an EndDate that is a typed NULL. Both are always sent, so the procedure
            // always receives all eight parameters.
            var beginDateParameter = beginDate.HasValue ?
                new ObjectParameter("BeginDate", beginDate) :
                new ObjectParameter("BeginDate", typeof(System.DateTime));
    
            var endDateParameter = endDate.HasValue ?
                new ObjectParameter("EndDate", endDate) :
                new ObjectParameter("EndDate", typeof(System.DateTime));
    
            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));
    
            var carrierIDParameter = carrierID.HasValue ?
                new ObjectParameter("CarrierID", carrierID) :
                new ObjectParameter("CarrierID", typeof(int));
    
            var originLocationIDParameter = originLocationID.HasValue ?
                new ObjectParameter("OriginLocationID", originLocationID) :
                new ObjectParameter("OriginLocationID", typeof(int));
    
            var destinationLocationIDParameter = destinationLocationID.HasValue ?
                new ObjectParameter("DestinationLocationID", destinationLocationID) :
                new ObjectParameter("DestinationLocationID", typeof(int));
    
            var eventIDParameter = eventID.HasValue ?
                new ObjectParameter("EventID", eventID) :
                new ObjectParameter("EventID", typeof(int));
    
            var regionIDParameter = regionID.HasValue ?
                new ObjectParameter("RegionID", regionID) :
                new ObjectParameter("RegionID", typeof(int));
    
            // The function name here carries the dbo_ prefix, unlike the sp-prefixed drive-away
            // calls above. It must be spelled exactly as the model's function import, or the call
            // fails at run time and not at compile time.
            return this.ExecuteFunction<dbo_spRPTDriveawayByDateRange_Result>("dbo_spRPTDriveawayByDateRange", beginDateParameter, endDateParameter, userIDParameter, carrierIDParameter, originLocationIDParameter, destinationLocationIDParameter, eventIDParameter, regionIDParameter);
        }
    
        /// <summary>
        /// Looks up load ids by a transportation name and a departure date. The result is a
        /// sequence of nullable ints, so zero, one or several ids may come back, and a caller
        /// taking a single id must decide how to handle the empty and multiple cases.
        /// </summary>
        public ObjectResult<Nullable<int>> spLoadFetchLoadIDByTransportationName1DepartureDate(string transportationName1, Nullable<System.DateTime> departureDate)
        {
            // An empty transportationName1 is sent as "", not as NULL; only a null reference
            // produces the typed NULL string parameter.
            var transportationName1Parameter = transportationName1 != null ?
                new ObjectParameter("TransportationName1", transportationName1) :
                new ObjectParameter("TransportationName1", typeof(string));
    
            var departureDateParameter = departureDate.HasValue ?
                new ObjectParameter("DepartureDate", departureDate) :
                new ObjectParameter("DepartureDate", typeof(System.DateTime));
    
            return this.ExecuteFunction<Nullable<int>>("spLoadFetchLoadIDByTransportationName1DepartureDate", transportationName1Parameter, departureDateParameter);
        }
    
        /// <summary>
        /// Inserts a customer-fleet link and returns nullable decimals from the procedure. Active
        /// and dateDisabled are independent arguments, so nothing here keeps them consistent. For
        /// example, active = true with a dateDisabled value is sent exactly as given.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dbo_spCustomerFleetInsert(Nullable<int> customerID, Nullable<int> fleetID, Nullable<bool> active, Nullable<System.DateTime> dateDisabled)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            var fleetIDParameter = fleetID.HasValue ?
                new ObjectParameter("FleetID", fleetID) :
                new ObjectParameter("FleetID", typeof(int));
    
            // A bool? with no value becomes a NULL typed as bool, which differs from passing
            // false. Callers must pass false explicitly if they mean inactive.
            var activeParameter = active.HasValue ?
                new ObjectParameter("Active", active) :
                new ObjectParameter("Active", typeof(bool));
    
            var dateDisabledParameter = dateDisabled.HasValue ?
                new ObjectParameter("DateDisabled", dateDisabled) :
                new ObjectParameter("DateDisabled", typeof(System.DateTime));
    
            return this.ExecuteFunction<Nullable<decimal>>("dbo_spCustomerFleetInsert", customerIDParameter, fleetIDParameter, activeParameter, dateDisabledParameter);
        }
    
        /// <summary>
        /// Updates an existing customer-fleet row identified by customerFleetID. It uses the same
        /// active and dateDisabled handling as the insert above, and neither value is checked
        /// against the other. A null id is sent as NULL, not rejected.
        /// </summary>
        public ObjectResult<Nullable<int>> dbo_spCustomerFleetUpdate(Nullable<int> customerFleetID, Nullable<bool> active, Nullable<System.DateTime> dateDisabled)
        {
            var customerFleetIDParameter = customerFleetID.HasValue ?
                new ObjectParameter("CustomerFleetID", customerFleetID) :
                new ObjectParameter("CustomerFleetID", typeof(int));
    
            var activeParameter = active.HasValue ?
                new ObjectParameter("Active", active) :
                new ObjectParameter("Active", typeof(bool));
    
            var dateDisabledParameter = dateDisabled.HasValue ?
                new ObjectParameter("DateDisabled", dateDisabled) :
                new ObjectParameter("DateDisabled", typeof(System.DateTime));
    
            return this.ExecuteFunction<Nullable<int>>("dbo_spCustomerFleetUpdate", customerFleetIDParameter, activeParameter, dateDisabledParameter);
        }
    
        /// <summary>
        /// Takes no parameters. It returns rows typed as dbo_spFleetFetchAvailable_Result, and
        /// which fleets count as available is decided entirely by the procedure.
        /// </summary>
        public ObjectResult<dbo_spFleetFetchAvailable_Result> dbo_spFleetFetchAvailable()
        {
            return this.ExecuteFunction<dbo_spFleetFetchAvailable_Result>("dbo_spFleetFetchAvailable");
        }
    
        /// <summary>
        /// Sends both customerID and userID. Either may be null, in which case that filter arrives
        /// at the procedure as NULL. The rows map to dbo_spFleetGetByCustomerIDAndUserID_Result.
        /// </summary>
        public ObjectResult<dbo_spFleetGetByCustomerIDAndUserID_Result> dbo_spFleetGetByCustomerIDAndUserID(Nullable<int> customerID, Nullable<int> userID)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));
    
            return this.ExecuteFunction<dbo_spFleetGetByCustomerIDAndUserID_Result>("dbo_spFleetGetByCustomerIDAndUserID", customerIDParameter, userIDParameter);
        }
    
        /// <summary>
        /// Inserts a fleet from a description and a privilege id. As with the other insert
        /// wrappers, the nullable decimal sequence is returned unread, so the caller extracts and
        /// converts any returned value itself.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dbo_spFleetInsert(string description, Nullable<int> privilegeID)
        {
            var descriptionParameter = description != null ?
                new ObjectParameter("Description", description) :
                new ObjectParameter("Description", typeof(string));
    
            var privilegeIDParameter = privilegeID.HasValue ?
                new ObjectParameter("PrivilegeID", privilegeID) :
                new ObjectParameter("PrivilegeID", typeof(int));
    
            return this.ExecuteFunction<Nullable<decimal>>("dbo_spFleetInsert", descriptionParameter, privilegeIDParameter);
        }
    
        /// <summary>
        /// Feeds a location lookup combo with a user, customer, dealer flag, text filter and an
        /// index window. A null filter is sent as NULL while "" is sent as an empty string, and the
        /// procedure may treat the two differently.
        /// </summary>
        public ObjectResult<spLocationByCustomerLookupComboItemsByFilter_Result> spLocationByCustomerLookupComboItemsByFilter(Nullable<int> userID, Nullable<int> customerID, Nullable<bool> showDealers, string filter, Nullable<int> startIndex, Nullable<int> endIndex)
        {
            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));
    
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            var showDealersParameter = showDealers.HasValue ?
                new ObjectParameter("ShowDealers", showDealers) :
                new ObjectParameter("ShowDealers", typeof(bool));
    
            var filterParameter = filter != null ?
                new ObjectParameter("Filter", filter) :
                new ObjectParameter("Filter", typeof(string));
    
            // The start and end indexes are passed through unchanged. Nothing here checks that
            // startIndex is not greater than endIndex or that either is non-negative. For example,
            // startIndex = 0 and endIndex = 49 reach the procedure as exactly those two numbers.
            var startIndexParameter = startIndex.HasValue ?
                new ObjectParameter("StartIndex", startIndex) :
                new ObjectParameter("StartIndex", typeof(int));
    
            var endIndexParameter = endIndex.HasValue ?
                new ObjectParameter("EndIndex", endIndex) :
                new ObjectParameter("EndIndex", typeof(int));
    
            return this.ExecuteFunction<spLocationByCustomerLookupComboItemsByFilter_Result>("spLocationByCustomerLookupComboItemsByFilter", userIDParameter, customerIDParameter, showDealersParameter, filterParameter, startIndexParameter, endIndexParameter);
        }
    
        /// <summary>
        /// Fetches announcements for editing by a single user id. A null id becomes an int-typed
        /// NULL, and the rows map to spAnnouncementEditFetchByUserPermissions_Result.
        /// </summary>
        public ObjectResult<spAnnouncementEditFetchByUserPermissions_Result> spAnnouncementEditFetchByUserPermissions(Nullable<int> userID)
        {
            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));
    
            return this.ExecuteFunction<spAnnouncementEditFetchByUserPermissions_Result>("spAnnouncementEditFetchByUserPermissions", userIDParameter);
        }
    
        /// <summary>
        /// Adds an admin privilege name alongside the user id. The name is sent as given, with no
        /// trimming or case change, so it must match whatever the procedure compares it against.
        /// </summary>
        public ObjectResult<spAnnouncementEditFetchForAdmin_Result> spAnnouncementEditFetchForAdmin(Nullable<int> userID, string adminPrivilegeName)
        {
            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));
    
            var adminPrivilegeNameParameter = adminPrivilegeName != null ?
                new ObjectParameter("AdminPrivilegeName", adminPrivilegeName) :
                new ObjectParameter("AdminPrivilegeName", typeof(string));
    
            return this.ExecuteFunction<spAnnouncementEditFetchForAdmin_Result>("spAnnouncementEditFetchForAdmin", userIDParameter, adminPrivilegeNameParameter);
        }
    
        /// <summary>
        /// Same shape as the edit fetch above but calls a different procedure and result type. The
        /// two are not interchangeable, because each result type must match its own procedure's
        /// columns.
        /// </summary>
        public ObjectResult<spAnnouncementFetchByUserPermissions_Result> spAnnouncementFetchByUserPermissions(Nullable<int> userID)
        {
            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));
    
            return this.ExecuteFunction<spAnnouncementFetchByUserPermissions_Result>("spAnnouncementFetchByUserPermissions", userIDParameter);
        }
    
        /// <summary>
        /// Inserts an announcement from six arguments. audienceGroupList is a single string, so any
        /// list format is left to the caller and the procedure; no parsing or validation happens
        /// here. allowFlagging null is sent as a bool NULL, not false.
        /// </summary>
        public ObjectResult<Nullable<int>> spAnnouncementInsert(string headline, string body, Nullable<int> authorUserID, Nullable<System.DateTime> expirationDate, string audienceGroupList, Nullable<bool> allowFlagging)
        {
            var headlineParameter = headline != null ?
                new ObjectParameter("Headline", headline) :
                new ObjectParameter("Headline", typeof(string));
    
            var bodyParameter = body != null ?
                new ObjectParameter("Body", body) :
                new ObjectParameter("Body", typeof(string));
    
            var authorUserIDParameter = authorUserID.HasValue ?
                new ObjectParameter("AuthorUserID", authorUserID) :
                new ObjectParameter("AuthorUserID", typeof(int));
    
            var expirationDateParameter = expirationDate.HasValue ?
                new ObjectParameter("ExpirationDate", expirationDate) :
                new ObjectParameter("ExpirationDate", typeof(System.DateTime));
    
            // The audience list passes through as one parameter value. For example, a caller's
            // list text reaches the procedure as that exact string, and a null list arrives as
            // NULL.
            var audienceGroupListParameter = audienceGroupList != null ?
                new ObjectParameter("AudienceGroupList", audienceGroupList) :
                new ObjectParameter("AudienceGroupList", typeof(string));
    
            var allowFlaggingParameter = allowFlagging.HasValue ?
                new ObjectParameter("AllowFlagging", allowFlagging) :
                new ObjectParameter("AllowFlagging", typeof(bool));
    
            // Returns nullable ints from the insert procedure. A caller wanting a new announcement
            // id must read it from this single-use result.
            return this.ExecuteFunction<Nullable<int>>("spAnnouncementInsert", headlineParameter, bodyParameter, authorUserIDParameter, expirationDateParameter, audienceGroupListParameter, allowFlaggingParameter);
        }
    
        /// <summary>
        /// Updates headline, body, expiry and reactivation fields of one announcement. A null
        /// headline or body is sent as NULL, not skipped, so whether null means "keep" or "clear"
        /// is decided by the procedure.
        /// </summary>
        public ObjectResult<Nullable<int>> spAnnouncementUpdate(Nullable<int> announcementID, string headline, string body, Nullable<System.DateTime> expirationDate, Nullable<int> expiredByUserID, Nullable<bool> allowReactivate)
        {
            var announcementIDParameter = announcementID.HasValue ?
                new ObjectParameter("AnnouncementID", announcementID) :
                new ObjectParameter("AnnouncementID", typeof(int));
    
            var headlineParameter = headline != null ?
                new ObjectParameter("Headline", headline) :
                new ObjectParameter("Headline", typeof(string));
    
            var bodyParameter = body != null ?
                new ObjectParameter("Body", body) :
                new ObjectParameter("Body", typeof(string));
    
            var expirationDateParameter = expirationDate.HasValue ?
                new ObjectParameter("ExpirationDate", expirationDate) :
                new ObjectParameter("ExpirationDate", typeof(System.DateTime));
    
            var expiredByUserIDParameter = expiredByUserID.HasValue ?
                new ObjectParameter("ExpiredByUserID", expiredByUserID) :
                new ObjectParameter("ExpiredByUserID", typeof(int));
    
            var allowReactivateParameter = allowReactivate.HasValue ?
                new ObjectParameter("AllowReactivate", allowReactivate) :
                new ObjectParameter("AllowReactivate", typeof(bool));
    
            return this.ExecuteFunction<Nullable<int>>("spAnnouncementUpdate", announcementIDParameter, headlineParameter, bodyParameter, expirationDateParameter, expiredByUserIDParameter, allowReactivateParameter);
        }
    
        /// <summary>
        /// Changes only the expiry-related fields. It sends the announcement id, the expiring user,
        /// the date and the reactivation flag in that order. A null expirationDate is sent as a
        /// datetime NULL.
        /// </summary>
        public ObjectResult<Nullable<int>> spAnnouncementUpdateExpirationDate(Nullable<int> announcementID, Nullable<int> expiredByUserID, Nullable<System.DateTime> expirationDate, Nullable<bool> allowReactivate)
        {
            var announcementIDParameter = announcementID.HasValue ?
                new ObjectParameter("AnnouncementID", announcementID) :
                new ObjectParameter("AnnouncementID", typeof(int));
    
            var expiredByUserIDParameter = expiredByUserID.HasValue ?
                new ObjectParameter("ExpiredByUserID", expiredByUserID) :
                new ObjectParameter("ExpiredByUserID", typeof(int));
    
            var expirationDateParameter = expirationDate.HasValue ?
                new ObjectParameter("ExpirationDate", expirationDate) :
                new ObjectParameter("ExpirationDate", typeof(System.DateTime));
    
            var allowReactivateParameter = allowReactivate.HasValue ?
                new ObjectParameter("AllowReactivate", allowReactivate) :
                new ObjectParameter("AllowReactivate", typeof(bool));
    
            return this.ExecuteFunction<Nullable<int>>("spAnnouncementUpdateExpirationDate", announcementIDParameter, expiredByUserIDParameter, expirationDateParameter, allowReactivateParameter);
        }
    
        /// <summary>
        /// Fetches announcements for viewing by user id. It uses a separate procedure and result
        /// type from the edit fetch, and the two must not be mixed up when mapping results.
        /// </summary>
        public ObjectResult<spAnnouncementViewFetchByUserPermissions_Result> spAnnouncementViewFetchByUserPermissions(Nullable<int> userID)
        {
            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));
    
            return this.ExecuteFunction<spAnnouncementViewFetchByUserPermissions_Result>("spAnnouncementViewFetchByUserPermissions", userIDParameter);
        }
    
        /// <summary>
        /// Deletes an announcement and records the deleting user. Both ids are optional at this
        /// layer and become typed NULLs when absent. The nullable int results are returned as the
        /// procedure supplies them.
        /// </summary>
        public ObjectResult<Nullable<int>> spAnnouncementDelete(Nullable<int> announcementID, Nullable<int> deletedByUserID)
        {
            var announcementIDParameter = announcementID.HasValue ?
                new ObjectParameter("AnnouncementID", announcementID) :
                new ObjectParameter("AnnouncementID", typeof(int));
    
            var deletedByUserIDParameter = deletedByUserID.HasValue ?
                new ObjectParameter("DeletedByUserID", deletedByUserID) :
                new ObjectParameter("DeletedByUserID", typeof(int));
    
            return this.ExecuteFunction<Nullable<int>>("spAnnouncementDelete", announcementIDParameter, deletedByUserIDParameter);
        }
    }
    
    #endregion
}
