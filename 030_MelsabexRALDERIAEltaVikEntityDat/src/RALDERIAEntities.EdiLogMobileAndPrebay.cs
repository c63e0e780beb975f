/*
 * Gives the combined RALDERIAEntities context one method per stored procedure for the edi, log,
 * mobile, prebay and railLoading schemas. Each method passes its arguments unchanged, in the same
 * order, to the same-named method on the matching per-schema member, such as
 * RALDERIA_edi_Entities_Instance or RALDERIA_prebay_Entities_Instance, and returns that member's
 * ObjectResult as is. This part adds no state, checks and exception handling of its own. An Entity
 * Framework ObjectResult can be enumerated only once and holds a data reader until it is fully
 * read or disposed. Callers that need the rows twice should copy them first, for example with
 * ToList.
 */
using System;
using System.Data.EntityClient;
using System.Data.SqlClient;
using Melsabex.RALDERIA.EltaVik.Entity;

namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    public partial class RALDERIAEntities : IDisposable
    {
        #region "edi"
        /// <summary>
        /// A null customerID is passed on unchanged; nothing here turns it into a default or
        /// throws. The update that follows is keyed by vehicleEventID, not by customerID. A caller
        /// that marks rows after fetching them must therefore take each row's vehicle event ID from
        /// the fetched data and make one update call per event.
        /// </summary>
        public System.Data.Objects.ObjectResult<edi_spVehicleEventStageForShipmentPaperingFetch_Result> edi_spVehicleEventStageForShipmentPaperingFetch(Nullable<int> customerID)
        {
            return RALDERIA_edi_Entities_Instance.edi_spVehicleEventStageForShipmentPaperingFetch(customerID);
        }
        /// <summary>
        /// Procedures typed ObjectResult&lt;Nullable&lt;int&gt;&gt; return a sequence of nullable
        /// ints rather than a plain int. Read the value with FirstOrDefault on the result. A single
        /// row holding 1 yields 1, and an empty sequence yields null rather than 0. Calling
        /// FirstOrDefault a second time on the same ObjectResult throws, because it can only be
        /// enumerated once.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> edi_spVehicleEventStageForShipmentPaperingUpdateEDIDateSent(Nullable<int> vehicleEventID)
        {
            return RALDERIA_edi_Entities_Instance.edi_spVehicleEventStageForShipmentPaperingUpdateEDIDateSent(vehicleEventID);
        }
        /// <summary>
        /// Takes the same claimID key as the three edi_sp926Stage update methods below, so one
        /// claim ID ties the detail fetch to the later date, acknowledgement or error update for
        /// that claim.
        /// </summary>
        public System.Data.Objects.ObjectResult<edi_sp926DetailFetchByClaimID_Result> edi_sp926DetailFetchByClaimID(Nullable<int> claimID)
        {
            return RALDERIA_edi_Entities_Instance.edi_sp926DetailFetchByClaimID(claimID);
        }
        /// <summary>
        /// Both 926 header fetches take only a customerID but return different result types. Rows
        /// from this one cannot be handled as edi_sp926HeaderFetchUnsent_Result rows, nor the
        /// reverse.
        /// </summary>
        public System.Data.Objects.ObjectResult<edi_sp926HeaderAckFetchUnsent_Result> edi_sp926HeaderAckFetchUnsent(Nullable<int> customerID)
        {
            return RALDERIA_edi_Entities_Instance.edi_sp926HeaderAckFetchUnsent(customerID);
        }
        /// <summary>
        /// Keep the "unsent" state in step after reading these rows: once a claim is handled, call
        /// edi_sp926StageDateUpdate, or edi_sp926StageErrorUpdate on failure, with that claim's ID.
        /// </summary>
        public System.Data.Objects.ObjectResult<edi_sp926HeaderFetchUnsent_Result> edi_sp926HeaderFetchUnsent(Nullable<int> customerID)
        {
            return RALDERIA_edi_Entities_Instance.edi_sp926HeaderFetchUnsent(customerID);
        }
        /// <summary>
        /// Counterpart of edi_sp926StageDateUpdate for the acknowledgement header fetch. Both take
        /// only a claimID, so calling the wrong one for a claim is not caught here.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> edi_sp926StageAckDateUpdate(Nullable<int> claimID)
        {
            return RALDERIA_edi_Entities_Instance.edi_sp926StageAckDateUpdate(claimID);
        }
        public System.Data.Objects.ObjectResult<Nullable<int>> edi_sp926StageDateUpdate(Nullable<int> claimID)
        {
            return RALDERIA_edi_Entities_Instance.edi_sp926StageDateUpdate(claimID);
        }
        /// <summary>
        /// errorMessage is forwarded as given. Null, empty or very long text is not checked or
        /// trimmed here, so any length limit is met only where the procedure stores it.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> edi_sp926StageErrorUpdate(Nullable<int> claimID, string errorMessage)
        {
            return RALDERIA_edi_Entities_Instance.edi_sp926StageErrorUpdate(claimID, errorMessage);
        }
        /// <summary>
        /// Both load fetches take just a loadID. A null loadID is passed through unchanged, and any
        /// rows come back typed per procedure.
        /// </summary>
        public System.Data.Objects.ObjectResult<edi_spLoadFetchOutgateVehicleEvents_Result> edi_spLoadFetchOutgateVehicleEvents(Nullable<int> loadID)
        {
            return RALDERIA_edi_Entities_Instance.edi_spLoadFetchOutgateVehicleEvents(loadID);
        }
        public System.Data.Objects.ObjectResult<edi_spLoadFetchPutVINonLoadVehicleEventsByLoadID_Result> edi_spLoadFetchPutVINonLoadVehicleEventsByLoadID(Nullable<int> loadID)
        {
            return RALDERIA_edi_Entities_Instance.edi_spLoadFetchPutVINonLoadVehicleEventsByLoadID(loadID);
        }

        #endregion

        #region "log"
        /// <summary>
        /// Every log method goes through RALDERIA_log_Entities_Instance. Except for the insert
        /// methods, they return lookup rows that supply the IDs the inserts below need.
        /// </summary>
        public System.Data.Objects.ObjectResult<spEntityEventFieldsFetchByEntityEventID_Result> log_spEntityEventFieldsFetchByEntityEventID(Nullable<int> entityEventID)
        {
            return RALDERIA_log_Entities_Instance.log_spEntityEventFieldsFetchByEntityEventID(entityEventID);
        }
        /// <summary>
        /// The eight arguments are positional and several share the type Nullable&lt;int&gt;.
        /// Swapping entityID and entityTypeID, or eventID and eventSourceID, still compiles and is
        /// sent unchanged. The int IDs can come from log_spEntityTypeIDFetchByEntityTypeCode and
        /// from the rows of log_spEventFetchByCode and log_spEventSourceFetchByCode. The returned
        /// Nullable&lt;int&gt; is read with FirstOrDefault.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> log_spEntityEventInsert(Nullable<int> entityID, Nullable<int> entityTypeID, Nullable<int> eventID, Nullable<int> eventSourceID, Nullable<int> eventSourceRecordID, Nullable<int> userID, Nullable<System.DateTime> eventDate, string eventSourceDetails)
        {
            return RALDERIA_log_Entities_Instance.log_spEntityEventInsert(entityID, entityTypeID, eventID, eventSourceID, eventSourceRecordID, userID, eventDate, eventSourceDetails);
        }
        /// <summary>
        /// Looks up by entityTypeCode string plus entityID, whereas the field lookups below need an
        /// entityTypeID. Code-keyed and ID-keyed calls therefore cannot share a key without
        /// log_spEntityTypeIDFetchByEntityTypeCode.
        /// </summary>
        public System.Data.Objects.ObjectResult<spEntityEventsFetchAllByEntityTypeCodeEntityID_Result> log_spEntityEventsFetchAllByEntityTypeCodeEntityID(string entityTypeCode, Nullable<int> entityID)
        {
            return RALDERIA_log_Entities_Instance.log_spEntityEventsFetchAllByEntityTypeCodeEntityID(entityTypeCode, entityID);
        }
        /// <summary>
        /// entityEventID is Nullable&lt;long&gt; while log_spEntityEventInsert yields
        /// Nullable&lt;int&gt;. The C# lifted conversion from int? to long? is implicit, so an
        /// insert result of 1234 can be passed straight in as 1234L, and null stays null.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> log_spEntityFieldChangeInsert(Nullable<int> entityFieldID, Nullable<long> entityEventID, string oldValue, string newValue)
        {
            return RALDERIA_log_Entities_Instance.log_spEntityFieldChangeInsert(entityFieldID, entityEventID, oldValue, newValue);
        }
        /// <summary>
        /// fieldName is passed as given, including its case and any whitespace. The entityTypeID
        /// usually comes from log_spEntityTypeIDFetchByEntityTypeCode.
        /// </summary>
        public System.Data.Objects.ObjectResult<spEntityFieldFetchByFieldNameEntityTypeID_Result> log_spEntityFieldFetchByFieldNameEntityTypeID(string fieldName, Nullable<int> entityTypeID)
        {
            return RALDERIA_log_Entities_Instance.log_spEntityFieldFetchByFieldNameEntityTypeID(fieldName, entityTypeID);
        }
        public System.Data.Objects.ObjectResult<spEntityFieldsFetchAllByEntityTypeIDWithEvents_Result> log_spEntityFieldsFetchAllByEntityTypeIDWithEvents(Nullable<int> entityTypeID)
        {
            return RALDERIA_log_Entities_Instance.log_spEntityFieldsFetchAllByEntityTypeIDWithEvents(entityTypeID);
        }
        /// <summary>
        /// Returns a sequence of Nullable&lt;int&gt;. An unknown code can give an empty sequence,
        /// so FirstOrDefault yields null. Passing that null to the ID-keyed methods forwards it
        /// unchanged.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> log_spEntityTypeIDFetchByEntityTypeCode(string entityTypeCode)
        {
            return RALDERIA_log_Entities_Instance.log_spEntityTypeIDFetchByEntityTypeCode(entityTypeCode);
        }
        /// <summary>
        /// The eventCode lookup and the eventSourceCode lookup below return result rows rather than
        /// a bare ID. The int passed as eventID or eventSourceID to log_spEntityEventInsert has to
        /// be read from those rows.
        /// </summary>
        public System.Data.Objects.ObjectResult<spEventFetchByCode_Result> log_spEventFetchByCode(string eventCode)
        {
            return RALDERIA_log_Entities_Instance.log_spEventFetchByCode(eventCode);
        }
        public System.Data.Objects.ObjectResult<spEventSourceFetchByCode_Result> log_spEventSourceFetchByCode(string eventSourceCode)
        {
            return RALDERIA_log_Entities_Instance.log_spEventSourceFetchByCode(eventSourceCode);
        }

        #endregion

        #region "mobile"

        #region mobile_spUserActivitySummaryLocationInsert

        /// <summary>
        /// Unlike most writes here, this insert yields Nullable&lt;decimal&gt; rather than
        /// Nullable&lt;int&gt;. A caller that wants an int needs an explicit cast: a value of 17M
        /// becomes (int?)17. A fractional or out-of-range value would be truncated or overflow,
        /// depending on how the cast is written.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<decimal>> mobile_spUserActivitySummaryLocationInsert(Nullable<int> userID, Nullable<int> locationID)
        {
            return RALDERIA_mobile_Entities_Instance.mobile_spUserActivitySummaryLocationInsert(userID, locationID);
        }

        #endregion

        #region mobile_spRPTUserActivitySummaryLocation

        /// <summary>
        /// startDate and endDate are both nullable and forwarded unchanged, as is their order. No
        /// check here ensures startDate is before endDate.
        /// </summary>
        public System.Data.Objects.ObjectResult<mobile_spRPTUserActivitySummaryLocation_Result> mobile_spRPTUserActivitySummaryLocation(Nullable<int> userID, Nullable<System.DateTime> startDate, Nullable<System.DateTime> endDate)
        {
            return RALDERIA_mobile_Entities_Instance.mobile_spRPTUserActivitySummaryLocation(userID, startDate, endDate);
        }

        #endregion

        #region "_UserActivitySummary"

        #region mobile_spUserActivitySummaryLocationDeleteByUserIDLocationID
        /// <summary>
        /// Paired with mobile_spUserActivitySummaryLocationInsert by the same userID and locationID
        /// pair. This delete returns Nullable&lt;int&gt;, while that insert returns
        /// Nullable&lt;decimal&gt;.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> mobile_spUserActivitySummaryLocationDeleteByUserIDLocationID(Nullable<int> userID, Nullable<int> locationID)
        {
            return RALDERIA_mobile_Entities_Instance.mobile_spUserActivitySummaryLocationDeleteByUserIDLocationID(userID, locationID);
        }
        #endregion

        #region mobile_spUserActivitySummaryUserLocations
        /// <summary>
        /// Takes only userID. A null userID is forwarded rather than rejected.
        /// </summary>
        public System.Data.Objects.ObjectResult<mobile_spUserActivitySummaryUserLocations_Result> mobile_spUserActivitySummaryUserLocations(Nullable<int> userID)
        {
            return RALDERIA_mobile_Entities_Instance.mobile_spUserActivitySummaryUserLocations(userID);
        }
        #endregion

        #endregion

        #region "_VINSearch"

        #region mobile_spVINDetailsFetchByVINToken
        /// <summary>
        /// The three VIN-token lookups take the same vINToken string. The string is not trimmed,
        /// upper-cased or checked for null or empty here, so callers must pass the same form to
        /// each of them.
        /// </summary>
        public System.Data.Objects.ObjectResult<mobile_spVINDetailsFetchByVINToken_Result> mobile_spVINDetailsFetchByVINToken(string vINToken)
        {
            return RALDERIA_mobile_Entities_Instance.mobile_spVINDetailsFetchByVINToken(vINToken);
        }
        #endregion

        #region mobile_spVINDetailsFetchEventsByVINToken
        /// <summary>
        /// Uses the same vINToken key as the details fetch above, so details and events for one
        /// vehicle can be fetched as separate calls with one token.
        /// </summary>
        public System.Data.Objects.ObjectResult<mobile_spVINDetailsFetchEventsByVINToken_Result> mobile_spVINDetailsFetchEventsByVINToken(string vINToken)
        {
            return RALDERIA_mobile_Entities_Instance.mobile_spVINDetailsFetchEventsByVINToken(vINToken);
        }
        #endregion

        #region mobile_spVINDetailsFetchWorkOrdersByVINToken
        /// <summary>
        /// The third lookup keyed by the same vINToken; its rows use their own result type.
        /// </summary>
        public System.Data.Objects.ObjectResult<mobile_spVINDetailsFetchWorkOrdersByVINToken_Result> mobile_spVINDetailsFetchWorkOrdersByVINToken(string vINToken)
        {
            return RALDERIA_mobile_Entities_Instance.mobile_spVINDetailsFetchWorkOrdersByVINToken(vINToken);
        }
        #endregion

        #endregion

        #region "_UserPreferredLocation"

        #region mobile_spUserPreferredLocationDeleteByUserIDLocationID
        /// <summary>
        /// The delete and insert for preferred locations take the same userID and locationID pair.
        /// Deleting then inserting the same pair goes through two separate calls, with no
        /// transaction opened here.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> mobile_spUserPreferredLocationDeleteByUserIDLocationID(Nullable<int> userID, Nullable<int> locationID)
        {
            return RALDERIA_mobile_Entities_Instance.mobile_spUserPreferredLocationDeleteByUserIDLocationID(userID, locationID);
        }
        #endregion

        #region mobile_spUserPreferredLocationInsert
        /// <summary>
        /// Returns Nullable&lt;decimal&gt; like the other mobile inserts; read it with
        /// FirstOrDefault and cast it if an int is needed.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<decimal>> mobile_spUserPreferredLocationInsert(Nullable<int> userID, Nullable<int> locationID)
        {
            return RALDERIA_mobile_Entities_Instance.mobile_spUserPreferredLocationInsert(userID, locationID);
        }
        #endregion

        #region mobile_spUserPreferredLocationsFetchByUserID
        /// <summary>
        /// Lists preferred locations for one userID; a null userID is forwarded unchanged.
        /// </summary>
        public System.Data.Objects.ObjectResult<mobile_spUserPreferredLocationsFetchByUserID_Result> mobile_spUserPreferredLocationsFetchByUserID(Nullable<int> userID)
        {
            return RALDERIA_mobile_Entities_Instance.mobile_spUserPreferredLocationsFetchByUserID(userID);
        }
        #endregion

        #endregion

        #region "MTGDashboard"

        #region mobile_spLoadSearch
        /// <summary>
        /// Any of loadID, vINToken and userID may be null, and each is forwarded as given, so which
        /// combination narrows the search is decided only by the procedure.
        /// </summary>
        public System.Data.Objects.ObjectResult<mobile_spLoadSearch_Result> mobile_spLoadSearch(Nullable<int> loadID, string vINToken, Nullable<int> userID)
        {
            return RALDERIA_mobile_Entities_Instance.mobile_spLoadSearch(loadID, vINToken, userID);
        }
        #endregion

        #region mobile_spRPTYardMorningReport
        /// <summary>
        /// The five arguments go through positionally. excludeOutgates is a Nullable&lt;bool&gt;,
        /// so null, true and false are three distinct inputs here and are forwarded without being
        /// collapsed to false.
        /// </summary>
        public System.Data.Objects.ObjectResult<mobile_spRPTYardMorningReport_Result> mobile_spRPTYardMorningReport(Nullable<int> locationID, Nullable<System.DateTime> reportDate, Nullable<int> userID, Nullable<int> manufacturerID, Nullable<bool> excludeOutgates)
        {
            return RALDERIA_mobile_Entities_Instance.mobile_spRPTYardMorningReport(locationID, reportDate, userID, manufacturerID, excludeOutgates);
        }
        #endregion

        #endregion

        #region "_VINDetailsPrebayEvents"

        /// <summary>
        /// Another lookup keyed by vINToken, so the same token form applies as for the other
        /// VIN-token calls.
        /// </summary>
        public System.Data.Objects.ObjectResult<mobile_spVINDetailsPrebayEventsByVINToken_Result> mobile_spVINDetailsPrebayEventsByVINToken(string vINToken)
        {
            return RALDERIA_mobile_Entities_Instance.mobile_spVINDetailsPrebayEventsByVINToken(vINToken);
        }
        #endregion

        #region "_FindVehicle"

        #region mobile_VIN_lookup

        /// <summary>
        /// The vIN parameter here is a full VIN string, unlike the vINToken used by the VIN-details
        /// calls. It is combined with an optional carrierID and forwarded unchanged.
        /// </summary>
        public System.Data.Objects.ObjectResult<mobile_spLoadVehicleFetchMostRecentByVINCarrierID_Result> mobile_spLoadVehicleFetchMostRecentByVINCarrierID(string vIN, Nullable<int> carrierID)
        {
            return RALDERIA_mobile_Entities_Instance.mobile_spLoadVehicleFetchMostRecentByVINCarrierID(vIN, carrierID);
        }

        #endregion

        #endregion

        #region "Driveaway Lite"

        #region mobile_spRPTDriveawayDashboard

        /// <summary>
        /// beginDate, endDate and userID are passed positionally. Note that the dates come first
        /// here, while the productivity dashboard below takes userID first.
        /// </summary>
        public System.Data.Objects.ObjectResult<mobile_spRPTDriveawayDashboard_Result> mobile_spRPTDriveawayDashboard(Nullable<System.DateTime> beginDate, Nullable<System.DateTime> endDate, Nullable<int> userID)
        {
            return RALDERIA_mobile_Entities_Instance.mobile_spRPTDriveawayDashboard(beginDate, endDate, userID);
        }
        #endregion

        #region mobile_spDriverProductivityDashboard

        /// <summary>
        /// The six arguments are positional; dateRangeStart and dateRangeEnd share a type and would
        /// compile if swapped. showAllDrivers is a nullable bool forwarded as given.
        /// </summary>
        public System.Data.Objects.ObjectResult<mobile_spDriverProductivityDashboard_Result> mobile_spDriverProductivityDashboard(Nullable<int> userID, Nullable<int> locationID, Nullable<System.DateTime> dateRangeStart, Nullable<System.DateTime> dateRangeEnd, Nullable<int> eventID, Nullable<bool> showAllDrivers)
        {
            return RALDERIA_mobile_Entities_Instance.mobile_spDriverProductivityDashboard(userID, locationID, dateRangeStart, dateRangeEnd, eventID, showAllDrivers);
        }
        #endregion

        #endregion

        #region "procedures for LANRERIA Audit"

        #region "_LANRERIAAudit"

        /// <summary>
        /// The only method here that takes no argument; it forwards a parameterless call.
        /// </summary>
        public System.Data.Objects.ObjectResult<mobile_spLANRERIAAuditFetchAllLocations_Result> mobile_spLANRERIAAuditFetchAllLocations()
        {
            return RALDERIA_mobile_Entities_Instance.mobile_spLANRERIAAuditFetchAllLocations();
        }

        #endregion

        #region "_LANRERIAAuditTypes"

        #region mobile_spLANRERIAAuditTypeQuestionsFetchAllByLocationID
        /// <summary>
        /// This method and mobile_spLANRERIAAuditTypesFetchByLocationID both key on locationID.
        /// Fetching both for one location gives its audit types and questions as two separate
        /// result sets.
        /// </summary>
        public System.Data.Objects.ObjectResult<mobile_spLANRERIAAuditTypeQuestionsFetchAllByLocationID_Result> mobile_spLANRERIAAuditTypeQuestionsFetchAllByLocationID(Nullable<int> locationID)
        {
            return RALDERIA_mobile_Entities_Instance.mobile_spLANRERIAAuditTypeQuestionsFetchAllByLocationID(locationID);
        }
        #endregion

        #region mobile_spLANRERIAAuditTypesFetchByLocationID
        /// <summary>
        /// Returns audit types for one locationID. The auditTypeID passed to
        /// mobile_spLANRERIAVehicleAuditHeaderInsert can be taken from these rows.
        /// </summary>
        public System.Data.Objects.ObjectResult<mobile_spLANRERIAAuditTypesFetchByLocationID_Result> mobile_spLANRERIAAuditTypesFetchByLocationID(Nullable<int> locationID)
        {
            return RALDERIA_mobile_Entities_Instance.mobile_spLANRERIAAuditTypesFetchByLocationID(locationID);
        }
        #endregion

        #endregion

        #region "_LANRERIAVehicleAuditDetails"

        #region mobile_spLANRERIAVehicleAuditDetailInsert
        /// <summary>
        /// Call this only after mobile_spLANRERIAVehicleAuditHeaderInsert, with one call per
        /// answered question. The header ID arrives there as Nullable&lt;decimal&gt; but is taken
        /// here as Nullable&lt;int&gt;, so the caller must cast it: a header result of 42M is
        /// passed as (int?)42.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<decimal>> mobile_spLANRERIAVehicleAuditDetailInsert(Nullable<int> lanreRiaVehicleAuditHeaderID, Nullable<int> questionID, string answer)
        {
            return RALDERIA_mobile_Entities_Instance.mobile_spLANRERIAVehicleAuditDetailInsert(lanreRiaVehicleAuditHeaderID, questionID, answer);
        }
        #endregion

        #endregion

        #region "_LANRERIAVehicleAuditHeaders"

        #region mobile_spLANRERIAVehicleAuditHeaderInsert
        /// <summary>
        /// The value returned here is the one passed as lanreRiaVehicleAuditHeaderID when inserting
        /// the answer rows.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<decimal>> mobile_spLANRERIAVehicleAuditHeaderInsert(Nullable<int> vehicleID, Nullable<int> locationID, Nullable<int> auditTypeID, Nullable<int> userID)
        {
            // Forwards vehicleID, locationID, auditTypeID and userID in that order; all four are
            // nullable ints and none is checked here. Read the result once with FirstOrDefault and
            // keep the value, because the ObjectResult cannot be enumerated again for the later
            // detail inserts.
            return RALDERIA_mobile_Entities_Instance.mobile_spLANRERIAVehicleAuditHeaderInsert(vehicleID, locationID, auditTypeID, userID);
        }

        #endregion

        #region mobile_spLANRERIAAuditFetchAllLocationsByUserID

        /// <summary>
        /// The per-user variant of mobile_spLANRERIAAuditFetchAllLocations; the only difference at
        /// this level is the userID argument.
        /// </summary>
        public System.Data.Objects.ObjectResult<mobile_spLANRERIAAuditFetchAllLocationsByUserID_Result> mobile_spLANRERIAAuditFetchAllLocationsByUserID(Nullable<int> userID)
        {
            return RALDERIA_mobile_Entities_Instance.mobile_spLANRERIAAuditFetchAllLocationsByUserID(userID);
        }

        #endregion

        #endregion

        #endregion

        #region "CdM Yard Monitor"

        #region mobile_spCdMYardMonitorByLocationAndTransportationModeID

        /// <summary>
        /// Both locationID and transportationModeID are nullable and forwarded as given.
        /// </summary>
        public System.Data.Objects.ObjectResult<mobile_spCdMYardMonitorByLocationAndTransportationModeID_Result> mobile_spCdMYardMonitorByLocationAndTransportationModeID(Nullable<int> locationID, Nullable<int> transportationModeID)
        {
            return RALDERIA_mobile_Entities_Instance.mobile_spCdMYardMonitorByLocationAndTransportationModeID(locationID, transportationModeID);
        }

        #endregion

        #region "_DriverLocationEvents"

        #region mobile_spDriverLocationEventsFetchByLocationID
        /// <summary>
        /// Keyed only by locationID; no user or date filter is passed through this method.
        /// </summary>
        public System.Data.Objects.ObjectResult<mobile_spDriverLocationEventsFetchByLocationID_Result> mobile_spDriverLocationEventsFetchByLocationID(Nullable<int> locationID)
        {
            return RALDERIA_mobile_Entities_Instance.mobile_spDriverLocationEventsFetchByLocationID(locationID);
        }
        #endregion

        #endregion

        #endregion

        #endregion

        #region "prebay"
        /// <summary>
        /// Every prebay method goes through RALDERIA_prebay_Entities_Instance. Rules, rule groups,
        /// park-zone rows and bays are addressed by separate integer IDs, so parameters of the same
        /// type are not interchangeable.
        /// </summary>
        public System.Data.Objects.ObjectResult<prebay_spPreBayRuleFetchByID_Result> prebay_spPreBayRuleFetchByID(Nullable<int> preBayRuleID)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spPreBayRuleFetchByID(preBayRuleID);
        }

        /// <summary>
        /// prebayRuleID here and preBayRuleID above differ only in letter case; both are the same
        /// kind of int rule key, forwarded unchanged.
        /// </summary>
        public System.Data.Objects.ObjectResult<prebay_spParkZoneRowFetchByPrebayRuleID_Result> prebay_spParkZoneRowFetchByPrebayRuleID(Nullable<int> prebayRuleID)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spParkZoneRowFetchByPrebayRuleID(prebayRuleID);
        }

        public System.Data.Objects.ObjectResult<prebay_spPreBayRuleFetchByLocationID_Result> prebay_spPreBayRuleFetchByLocationID(Nullable<int> locationID)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spPreBayRuleFetchByLocationID(locationID);
        }
        /// <summary>
        /// Fetches the rules inside one rule group. The group record itself comes from
        /// prebay_spPreBayRuleGroupFetchByID, and the group's rows come from
        /// prebay_spPrebayRuleGroupFetchRows.
        /// </summary>
        public System.Data.Objects.ObjectResult<prebay_spPreBayRuleFetchByPreBayRuleGroupID_Result> prebay_spPreBayRuleFetchByPreBayRuleGroupID(Nullable<int> preBayRuleGroupID)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spPreBayRuleFetchByPreBayRuleGroupID(preBayRuleGroupID);
        }
        public System.Data.Objects.ObjectResult<prebay_spPrebayRuleGroupFetchRows_Result> prebay_spPrebayRuleGroupFetchRows(Nullable<int> groupID)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spPrebayRuleGroupFetchRows(groupID);
        }
        /// <summary>
        /// Returns the rows that can still be given to a rule. Row IDs read from this result are
        /// what a caller joins into the rowIDList string for prebay_spPrebayRuleAddRows.
        /// </summary>
        public System.Data.Objects.ObjectResult<prebay_spParkZoneRowFetchAvailableToAssignByRuleID_Result> prebay_spParkZoneRowFetchAvailableToAssignByRuleID(Nullable<int> prebayRuleID)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spParkZoneRowFetchAvailableToAssignByRuleID(prebayRuleID);
        }
        public System.Data.Objects.ObjectResult<prebay_spPreBayRuleGroupFetchByID_Result> prebay_spPreBayRuleGroupFetchByID(Nullable<int> preBayRuleGroupID)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spPreBayRuleGroupFetchByID(preBayRuleGroupID);
        }
        /// <summary>
        /// rowIDList is a single string carrying several row IDs. Its format is not built or
        /// checked here, so the caller must produce the form the procedure expects. descBayPriority
        /// is a nullable bool forwarded as is.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> prebay_spPrebayRuleGroupAddRows(Nullable<int> groupID, string rowIDList, Nullable<bool> descBayPriority, Nullable<int> userID)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spPrebayRuleGroupAddRows(groupID, rowIDList, descBayPriority, userID);
        }
        /// <summary>
        /// Same argument shape as the group variant above, but keyed by ruleID. Calling this with a
        /// group ID would still compile, because both keys are Nullable&lt;int&gt;.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> prebay_spPrebayRuleAddRows(Nullable<int> ruleID, string rowIDList, Nullable<bool> descBayPriority, Nullable<int> userID)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spPrebayRuleAddRows(ruleID, rowIDList, descBayPriority, userID);
        }
        public System.Data.Objects.ObjectResult<prebay_spParkZoneRowBayFetch_Result> prebay_spParkZoneRowBayFetch(Nullable<int> parkZoneRowBayID)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spParkZoneRowBayFetch(parkZoneRowBayID);
        }
        /// <summary>
        /// The insert takes vehicleLocationID and parkZoneRowBayStatusID and returns
        /// Nullable&lt;decimal&gt;, so the new bay ID needs a cast before it can be used as the
        /// Nullable&lt;int&gt; parkZoneRowBayID in the fetch and update calls.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<decimal>> prebay_spParkZoneRowBayInsert(Nullable<int> parkZoneRowID, string bay, Nullable<int> vehicleLocationID, Nullable<int> order, Nullable<bool> active, Nullable<bool> blocked, string lotGroupName, Nullable<int> parkZoneRowBayStatusID)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spParkZoneRowBayInsert(parkZoneRowID, bay, vehicleLocationID, order, active, blocked, lotGroupName, parkZoneRowBayStatusID);
        }
        /// <summary>
        /// Unlike the insert, this update takes no vehicleLocationID and no parkZoneRowBayStatusID,
        /// so those values cannot be changed through it.
        /// prebay_spParkZoneRowBayBulkUpdateStatusAndVehicleLocationIDToEmpty is the method here
        /// that sets them.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> prebay_spParkZoneRowBayUpdate(Nullable<int> parkZoneRowBayID, Nullable<int> parkZoneRowID, string bay, Nullable<int> order, Nullable<bool> active, Nullable<bool> blocked, string lotGroupName)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spParkZoneRowBayUpdate(parkZoneRowBayID, parkZoneRowID, bay, order, active, blocked, lotGroupName);
        }
        public System.Data.Objects.ObjectResult<Nullable<int>> prebay_spParkZoneRowDelete(Nullable<int> parkZoneRowID)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spParkZoneRowDelete(parkZoneRowID);
        }
        public System.Data.Objects.ObjectResult<prebay_spParkZoneRowFetch_Result> prebay_spParkZoneRowFetch(Nullable<int> parkZoneRowID)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spParkZoneRowFetch(parkZoneRowID);
        }
        /// <summary>
        /// Insert and update for park-zone rows take the same eight values in the same order; the
        /// update adds parkZoneRowID in front. The insert returns Nullable&lt;decimal&gt; and the
        /// update returns Nullable&lt;int&gt;.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<decimal>> prebay_spParkZoneRowInsert(Nullable<int> parkZoneID, Nullable<int> parkZoneRowTypeID, Nullable<int> loadID, string row, Nullable<int> order, Nullable<bool> active, Nullable<bool> allowRuleFloat, Nullable<bool> allowMixedRuleFloat)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spParkZoneRowInsert(parkZoneID, parkZoneRowTypeID, loadID, row, order, active, allowRuleFloat, allowMixedRuleFloat);
        }
        public System.Data.Objects.ObjectResult<Nullable<int>> prebay_spParkZoneRowUpdate(Nullable<int> parkZoneRowID, Nullable<int> parkZoneID, Nullable<int> parkZoneRowTypeID, Nullable<int> loadID, string row, Nullable<int> order, Nullable<bool> active, Nullable<bool> allowRuleFloat, Nullable<bool> allowMixedRuleFloat)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spParkZoneRowUpdate(parkZoneRowID, parkZoneID, parkZoneRowTypeID, loadID, row, order, active, allowRuleFloat, allowMixedRuleFloat);
        }
        /// <summary>
        /// Group delete, rule delete and row delete each take one nullable int ID and return
        /// Nullable&lt;int&gt;. Nothing here confirms or cascades; whatever happens to dependent
        /// rows is left to the procedures.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> prebay_spPreBayRuleGroupDelete(Nullable<int> preBayRuleGroupID)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spPreBayRuleGroupDelete(preBayRuleGroupID);
        }
        /// <summary>
        /// Mirror of prebay_spPrebayRuleAddRows without descBayPriority. The same caller-built
        /// rowIDList string is forwarded unchanged.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> prebay_spPrebayRuleRemoveRows(Nullable<int> ruleID, string rowIDList, Nullable<int> userID)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spPrebayRuleRemoveRows(ruleID, rowIDList, userID);
        }
        /// <summary>
        /// Changes one row's priority within one rule. The priority value is passed through without
        /// any range or duplicate check here.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> prebay_spPrebayRuleUpdateRowPriority(Nullable<int> ruleID, Nullable<int> rowID, Nullable<int> priority, Nullable<int> userID)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spPrebayRuleUpdateRowPriority(ruleID, rowID, priority, userID);
        }
        /// <summary>
        /// Mirror of prebay_spPrebayRuleGroupAddRows for removal, with the same rowIDList caveat.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> prebay_spPrebayRuleGroupRemoveRows(Nullable<int> groupID, string rowIDList, Nullable<int> userID)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spPrebayRuleGroupRemoveRows(groupID, rowIDList, userID);
        }
        public System.Data.Objects.ObjectResult<Nullable<int>> prebay_spPrebayRuleDelete(Nullable<int> ruleID)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spPrebayRuleDelete(ruleID);
        }
        public System.Data.Objects.ObjectResult<prebay_spParkZoneRowBayFetchByParkZoneRowID_Result> prebay_spParkZoneRowBayFetchByParkZoneRowID(Nullable<int> parkZoneRowID)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spParkZoneRowBayFetchByParkZoneRowID(parkZoneRowID);
        }
        public System.Data.Objects.ObjectResult<prebay_spParkZoneRowFetchByParkZoneID_Result> prebay_spParkZoneRowFetchByParkZoneID(Nullable<int> parkZoneID)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spParkZoneRowFetchByParkZoneID(parkZoneID);
        }
        /// <summary>
        /// The bulk bay updates take a list string and a nullable bool. A null blocked or active
        /// flag is forwarded as null, not read as false.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> prebay_spParkZoneRowBayBulkUpdateBlockBays(string bayList, Nullable<bool> blocked)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spParkZoneRowBayBulkUpdateBlockBays(bayList, blocked);
        }
        public System.Data.Objects.ObjectResult<Nullable<int>> prebay_spParkZoneRowBayBulkUpdateActiveBays(string bayList, Nullable<bool> active)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spParkZoneRowBayBulkUpdateActiveBays(bayList, active);
        }
        /// <summary>
        /// Takes only an ID list string, with no flag. Its result, like the other bulk methods, is
        /// a Nullable&lt;int&gt; sequence read once.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> prebay_spParkZoneRowBayBulkUpdateStatusAndVehicleLocationIDToEmpty(string parkZoneRowBayIDList)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spParkZoneRowBayBulkUpdateStatusAndVehicleLocationIDToEmpty(parkZoneRowBayIDList);
        }
        /// <summary>
        /// Bulk delete keyed by the same parkZoneRowBayIDList string format as the method above.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> prebay_spParkZoneRowBayBulkDelete(string parkZoneRowBayIDList)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spParkZoneRowBayBulkDelete(parkZoneRowBayIDList);
        }
        public System.Data.Objects.ObjectResult<prebay_spParkZoneRowBayRuleChangeLogFetchByRowID_Result> prebay_spParkZoneRowBayRuleChangeLogFetchByRowID(Nullable<int> parkZoneRowID)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spParkZoneRowBayRuleChangeLogFetchByRowID(parkZoneRowID);
        }
        /// <summary>
        /// Four bay fetches that differ only in their key: location, park zone, row, or VIN string.
        /// Each returns its own result type, so their rows cannot be mixed in one typed list.
        /// </summary>
        public System.Data.Objects.ObjectResult<prebay_spParkZoneRowBayFetchByLocationID_Result> prebay_spParkZoneRowBayFetchByLocationID(Nullable<int> locationID)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spParkZoneRowBayFetchByLocationID(locationID);
        }
        public System.Data.Objects.ObjectResult<prebay_spParkZoneRowBayFetchByParkZoneID_Result> prebay_spParkZoneRowBayFetchByParkZoneID(Nullable<int> parkZoneID)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spParkZoneRowBayFetchByParkZoneID(parkZoneID);
        }
        public System.Data.Objects.ObjectResult<prebay_spParkZoneRowBayFetchByVIN_Result> prebay_spParkZoneRowBayFetchByVIN(string vIN)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spParkZoneRowBayFetchByVIN(vIN);
        }
        public System.Data.Objects.ObjectResult<prebay_spVisualizerConfigOptionFetchByLocationID_Result> prebay_spVisualizerConfigOptionFetchByLocationID(Nullable<int> locationID)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spVisualizerConfigOptionFetchByLocationID(locationID);
        }
        public System.Data.Objects.ObjectResult<prebay_spVisualizerConfigOptionFetchByUserID_Result> prebay_spVisualizerConfigOptionFetchByUserID(Nullable<int> userID)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spVisualizerConfigOptionFetchByUserID(userID);
        }
        /// <summary>
        /// Seven positional arguments, several of them nullable ints. Which of userID, locationID,
        /// customerID, rowPrefix and parkZoneID are filled decides the scope of the stored option,
        /// and that is not checked here. The new ID comes back as Nullable&lt;decimal&gt;.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<decimal>> prebay_spVisualizerConfigOptionInsert(string visualizerConfigOptionCode, string value, Nullable<int> userID, Nullable<int> locationID, Nullable<int> customerID, string rowPrefix, Nullable<int> parkZoneID)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spVisualizerConfigOptionInsert(visualizerConfigOptionCode, value, userID, locationID, customerID, rowPrefix, parkZoneID);
        }
        public System.Data.Objects.ObjectResult<prebay_spVisualizerLocationRowPrefixFetchByLocationID_Result> prebay_spVisualizerLocationRowPrefixFetchByLocationID(Nullable<int> locationID)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spVisualizerLocationRowPrefixFetchByLocationID(locationID);
        }
        public System.Data.Objects.ObjectResult<prebay_spParkZoneRowFetchByLocationID_Result> prebay_spParkZoneRowFetchByLocationID(Nullable<int> locationID)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spParkZoneRowFetchByLocationID(locationID);
        }
        /// <summary>
        /// byRowPrefix is a nullable bool forwarded unchanged; null, true and false reach the
        /// procedure as three different inputs.
        /// </summary>
        public System.Data.Objects.ObjectResult<prebay_spYardVisualizerMetricsSummary_Result> prebay_spYardVisualizerMetricsSummary(Nullable<int> locationID, Nullable<bool> byRowPrefix)
        {
            return RALDERIA_prebay_Entities_Instance.prebay_spYardVisualizerMetricsSummary(locationID, byRowPrefix);
        }
        #endregion

        #region "railLoading"
        /// <summary>
        /// Both railLoading methods go through RALDERIA_railLoading_Entities_Instance. This one is
        /// keyed by origin location and load customer IDs, both nullable.
        /// </summary>
        public System.Data.Objects.ObjectResult<railLoading_spFetchANSI404N1Data_Result> railLoading_spFetchANSI404N1Data(Nullable<int> originLocationID, Nullable<int> loadCustomerID)
        {
            return RALDERIA_railLoading_Entities_Instance.railLoading_spFetchANSI404N1Data(originLocationID, loadCustomerID);
        }
        /// <summary>
        /// The route codes are strings passed as given, with no trimming or case change.
        /// originCarrierID is optional and forwarded as null when absent.
        /// </summary>
        public System.Data.Objects.ObjectResult<railLoading_spRoutingDataFetch_Result> railLoading_spRoutingDataFetch(string originRouteCode, string destinationRouteCode, Nullable<int> originCarrierID)
        {
            return RALDERIA_railLoading_Entities_Instance.railLoading_spRoutingDataFetch(originRouteCode, destinationRouteCode, originCarrierID);
        }


        #endregion
    }
}
