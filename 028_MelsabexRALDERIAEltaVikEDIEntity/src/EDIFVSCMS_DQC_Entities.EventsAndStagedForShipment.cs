/*
 * Exposes stored procedures on the database behind this object context as typed C# methods,
 * covering event rows, event-to-stage-table cross references, authorization request error messages
 * and staged-for-shipment stage rows. Every method follows one path: each argument becomes a named
 * ObjectParameter, holding its value when one is present or only its CLR type when it is null. The
 * full set of parameters then goes to the inherited ExecuteFunction together with the procedure
 * name. The methods keep no state of their own and none calls another, so they can be called in
 * any order on a context instance. Each returns an ObjectResult of either a nullable scalar or a
 * generated result type.
 */
using Melsabex.RALDERIA.EltaVik.EDI.Entity;
using System;
using System.Data.Objects;
using System.Data.Objects.DataClasses;

namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    public partial class EDIFVSCMS_DQC_Entities : BaseContext
    {
        /// <summary>
        /// Runs dqc_spLoadOutgatingStageUpdate with 22 arguments: the DqcID, the twenty stage
        /// fields it shares with dqc_spStagedForShipmentStageInsert, and LoadID. Each argument is
        /// wrapped as a parameter and passed on in the same order as the signature. The nullable
        /// int result is whatever single-column rows the procedure returns.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spLoadOutgatingStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string loadID)
        {
            // Every argument goes through the same pattern. A present value, such as dqcID = 42,
            // gives ObjectParameter("DqcID", 42). A null gives ObjectParameter("DqcID",
            // typeof(int)), which has no value, so the procedure receives a database null. The
            // type-only form is needed because a missing value cannot supply the parameter's type.
            var _dqcIDParameter = dqcID.HasValue ?
                new ObjectParameter("DqcID", dqcID) :
                new ObjectParameter("DqcID", typeof(int));
    
            var _stageIDParameter = stageID.HasValue ?
                new ObjectParameter("StageID", stageID) :
                new ObjectParameter("StageID", typeof(int));
    
            var _casperSourceIDParameter = casperSourceID.HasValue ?
                new ObjectParameter("CasperSourceID", casperSourceID) :
                new ObjectParameter("CasperSourceID", typeof(int));
    
            var _eventSourceIDParameter = eventSourceID.HasValue ?
                new ObjectParameter("EventSourceID", eventSourceID) :
                new ObjectParameter("EventSourceID", typeof(int));
    
            var _locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            // For DateTime arguments the null branch still declares System.DateTime, so a missing
            // WorkDate reaches the procedure as a typed null rather than a default date.
            var _workDateParameter = workDate.HasValue ?
                new ObjectParameter("WorkDate", workDate) :
                new ObjectParameter("WorkDate", typeof(System.DateTime));
    
            var _shiftParameter = shift.HasValue ?
                new ObjectParameter("Shift", shift) :
                new ObjectParameter("Shift", typeof(int));
    
            // The argument is spelled @operator because operator is a C# keyword, while the
            // parameter string stays "Operator". Strings are checked against null only. An empty
            // string "" is not null, so it is sent as an empty string and not as a database null.
            var _operatorParameter = @operator != null ?
                new ObjectParameter("Operator", @operator) :
                new ObjectParameter("Operator", typeof(string));
    
            var _eventDateParameter = eventDate.HasValue ?
                new ObjectParameter("EventDate", eventDate) :
                new ObjectParameter("EventDate", typeof(System.DateTime));
    
            // The time zone offset is a decimal, so a fractional offset such as 5.5 passes through
            // unchanged. A null offset becomes a typed decimal null.
            var _tZOffsetParameter = tZOffset.HasValue ?
                new ObjectParameter("TZOffset", tZOffset) :
                new ObjectParameter("TZOffset", typeof(decimal));
    
            var _eventTypeIDParameter = eventTypeID.HasValue ?
                new ObjectParameter("EventTypeID", eventTypeID) :
                new ObjectParameter("EventTypeID", typeof(int));
    
            var _authorizationRequestIDParameter = authorizationRequestID.HasValue ?
                new ObjectParameter("AuthorizationRequestID", authorizationRequestID) :
                new ObjectParameter("AuthorizationRequestID", typeof(int));
    
            var _correctedStageIDParameter = correctedStageID.HasValue ?
                new ObjectParameter("CorrectedStageID", correctedStageID) :
                new ObjectParameter("CorrectedStageID", typeof(int));
    
            var _dQCEventIDParameter = dQCEventID.HasValue ?
                new ObjectParameter("DQCEventID", dQCEventID) :
                new ObjectParameter("DQCEventID", typeof(int));
    
            var _dQCExplanationParameter = dQCExplanation != null ?
                new ObjectParameter("DQCExplanation", dQCExplanation) :
                new ObjectParameter("DQCExplanation", typeof(string));
    
            var _parentIDParameter = parentID.HasValue ?
                new ObjectParameter("ParentID", parentID) :
                new ObjectParameter("ParentID", typeof(int));
    
            var _authorizationIDParameter = authorizationID.HasValue ?
                new ObjectParameter("AuthorizationID", authorizationID) :
                new ObjectParameter("AuthorizationID", typeof(int));
    
            // For booleans, false and null are different. markForDelete = false has a value and
            // sends false, while markForDelete = null sends a database null. Callers who mean "not
            // set" must pass null rather than false.
            var _markForDeleteParameter = markForDelete.HasValue ?
                new ObjectParameter("MarkForDelete", markForDelete) :
                new ObjectParameter("MarkForDelete", typeof(bool));
    
            var _isModifiedParameter = isModified.HasValue ?
                new ObjectParameter("IsModified", isModified) :
                new ObjectParameter("IsModified", typeof(bool));
    
            var _reasonCategoryIDParameter = reasonCategoryID.HasValue ?
                new ObjectParameter("ReasonCategoryID", reasonCategoryID) :
                new ObjectParameter("ReasonCategoryID", typeof(int));
    
            // A reprocess count of 0 has a value, so the procedure receives 0 rather than null.
            var _dQCReprocessCountParameter = dQCReprocessCount.HasValue ?
                new ObjectParameter("DQCReprocessCount", dQCReprocessCount) :
                new ObjectParameter("DQCReprocessCount", typeof(int));
    
            // LoadID is the only argument here that dqc_spStagedForShipmentStageInsert does not
            // take. Like the other strings, only null becomes a database null.
            var _loadIDParameter = loadID != null ?
                new ObjectParameter("LoadID", loadID) :
                new ObjectParameter("LoadID", typeof(string));
    
            // The string names given to each ObjectParameter, not the local variable names, are
            // what tie each value to the stored procedure parameter in the model's function
            // import. The returned ObjectResult can be enumerated only once, so callers that need
            // the values twice must copy them first.
            return base.ExecuteFunction<Nullable<int>>("dqc_spLoadOutgatingStageUpdate", _dqcIDParameter, _stageIDParameter, _casperSourceIDParameter, _eventSourceIDParameter, _locationIDParameter, _workDateParameter, _shiftParameter, _operatorParameter, _eventDateParameter, _tZOffsetParameter, _eventTypeIDParameter, _authorizationRequestIDParameter, _correctedStageIDParameter, _dQCEventIDParameter, _dQCExplanationParameter, _parentIDParameter, _authorizationIDParameter, _markForDeleteParameter, _isModifiedParameter, _reasonCategoryIDParameter, _dQCReprocessCountParameter, _loadIDParameter);
        }
    
        /// <summary>
        /// Runs dqc_spEventUpdate. fdEventID picks the event, and the name, description and
        /// authorization web link are passed as given. A null string reaches the procedure as a
        /// database null rather than being skipped.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spEventUpdate(Nullable<int> fdEventID, string fdEventName, string fdEventDescription, string fdAuthorizationWebLink)
        {
            // A null fdEventID is still sent, as a typed int null, so the procedure receives no
            // event identifier.
            var _fdEventIDParameter = fdEventID.HasValue ?
                new ObjectParameter("fdEventID", fdEventID) :
                new ObjectParameter("fdEventID", typeof(int));
    
            var _fdEventNameParameter = fdEventName != null ?
                new ObjectParameter("fdEventName", fdEventName) :
                new ObjectParameter("fdEventName", typeof(string));
    
            var _fdEventDescriptionParameter = fdEventDescription != null ?
                new ObjectParameter("fdEventDescription", fdEventDescription) :
                new ObjectParameter("fdEventDescription", typeof(string));
    
            var _fdAuthorizationWebLinkParameter = fdAuthorizationWebLink != null ?
                new ObjectParameter("fdAuthorizationWebLink", fdAuthorizationWebLink) :
                new ObjectParameter("fdAuthorizationWebLink", typeof(string));
    
            // The four parameters go in signature order, and the procedure's nullable int output
            // is returned to the caller for enumeration.
            return base.ExecuteFunction<Nullable<int>>("dqc_spEventUpdate", _fdEventIDParameter, _fdEventNameParameter, _fdEventDescriptionParameter, _fdAuthorizationWebLinkParameter);
        }
    
        /// <summary>
        /// Runs dqc_spEventInsert with the same three text fields as dqc_spEventUpdate but no
        /// identifier. The result is read as a nullable decimal rather than an int, so callers must
        /// convert it before treating it as an int key.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spEventInsert(string fdEventName, string fdEventDescription, string fdAuthorizationWebLink)
        {
            // An empty name "" is passed as an empty string, and only null becomes a database
            // null.
            var _fdEventNameParameter = fdEventName != null ?
                new ObjectParameter("fdEventName", fdEventName) :
                new ObjectParameter("fdEventName", typeof(string));
    
            var _fdEventDescriptionParameter = fdEventDescription != null ?
                new ObjectParameter("fdEventDescription", fdEventDescription) :
                new ObjectParameter("fdEventDescription", typeof(string));
    
            var _fdAuthorizationWebLinkParameter = fdAuthorizationWebLink != null ?
                new ObjectParameter("fdAuthorizationWebLink", fdAuthorizationWebLink) :
                new ObjectParameter("fdAuthorizationWebLink", typeof(string));
    
            // The procedure name must match the function import exactly, because ExecuteFunction
            // finds the import by this string.
            return base.ExecuteFunction<Nullable<decimal>>("dqc_spEventInsert", _fdEventNameParameter, _fdEventDescriptionParameter, _fdAuthorizationWebLinkParameter);
        }
    
        /// <summary>
        /// Runs dqc_spEventLookupSelectAll with no parameters. Each row returned is materialized as
        /// a dqc_spEventLookupSelectAll_Result.
        /// </summary>
        public ObjectResult<dqc_spEventLookupSelectAll_Result> dqc_spEventLookupSelectAll()
        {
            return base.ExecuteFunction<dqc_spEventLookupSelectAll_Result>("dqc_spEventLookupSelectAll");
        }
    
        /// <summary>
        /// Runs dqc_spEventStageTableXrefSelectAll with no parameters, returning every row the
        /// procedure yields as dqc_spEventStageTableXrefSelectAll_Result objects.
        /// </summary>
        public ObjectResult<dqc_spEventStageTableXrefSelectAll_Result> dqc_spEventStageTableXrefSelectAll()
        {
            return base.ExecuteFunction<dqc_spEventStageTableXrefSelectAll_Result>("dqc_spEventStageTableXrefSelectAll");
        }
    
        /// <summary>
        /// Runs dqc_spEventStageTableXrefInsert. Both the numeric fdEventID and the text fdEvent
        /// are passed, and neither is derived from the other here, so the caller supplies both. The
        /// result is read as a nullable decimal.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spEventStageTableXrefInsert(Nullable<int> fdEventID, string fdEvent, string fdDQCStageTableName, string fdStageTableName, string fdConsolePage, string fdAuthorizationWebLink, string fdAlertTypeCode)
        {
            // A missing event ID is sent as a typed int null, not 0.
            var _fdEventIDParameter = fdEventID.HasValue ?
                new ObjectParameter("fdEventID", fdEventID) :
                new ObjectParameter("fdEventID", typeof(int));
    
            var _fdEventParameter = fdEvent != null ?
                new ObjectParameter("fdEvent", fdEvent) :
                new ObjectParameter("fdEvent", typeof(string));
    
            // Two table names are passed separately, fdDQCStageTableName and fdStageTableName, and
            // each one is null-checked on its own.
            var _fdDQCStageTableNameParameter = fdDQCStageTableName != null ?
                new ObjectParameter("fdDQCStageTableName", fdDQCStageTableName) :
                new ObjectParameter("fdDQCStageTableName", typeof(string));
    
            var _fdStageTableNameParameter = fdStageTableName != null ?
                new ObjectParameter("fdStageTableName", fdStageTableName) :
                new ObjectParameter("fdStageTableName", typeof(string));
    
            var _fdConsolePageParameter = fdConsolePage != null ?
                new ObjectParameter("fdConsolePage", fdConsolePage) :
                new ObjectParameter("fdConsolePage", typeof(string));
    
            var _fdAuthorizationWebLinkParameter = fdAuthorizationWebLink != null ?
                new ObjectParameter("fdAuthorizationWebLink", fdAuthorizationWebLink) :
                new ObjectParameter("fdAuthorizationWebLink", typeof(string));
    
            // fdAlertTypeCode is a string, so an empty code and a null code reach the procedure
            // differently.
            var _fdAlertTypeCodeParameter = fdAlertTypeCode != null ?
                new ObjectParameter("fdAlertTypeCode", fdAlertTypeCode) :
                new ObjectParameter("fdAlertTypeCode", typeof(string));
    
            return base.ExecuteFunction<Nullable<decimal>>("dqc_spEventStageTableXrefInsert", _fdEventIDParameter, _fdEventParameter, _fdDQCStageTableNameParameter, _fdStageTableNameParameter, _fdConsolePageParameter, _fdAuthorizationWebLinkParameter, _fdAlertTypeCodeParameter);
        }
    
        /// <summary>
        /// Runs dqc_spEventStageTableXrefUpdate with the same fields as the insert, plus
        /// fdEventStageTableXrefID as the first parameter to pick the row. Its result is a nullable
        /// int, where the insert's is a nullable decimal.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spEventStageTableXrefUpdate(Nullable<int> fdEventStageTableXrefID, Nullable<int> fdEventID, string fdEvent, string fdDQCStageTableName, string fdStageTableName, string fdConsolePage, string fdAuthorizationWebLink, string fdAlertTypeCode)
        {
            // If fdEventStageTableXrefID is null, the procedure receives a typed int null as the
            // row identifier.
            var _fdEventStageTableXrefIDParameter = fdEventStageTableXrefID.HasValue ?
                new ObjectParameter("fdEventStageTableXrefID", fdEventStageTableXrefID) :
                new ObjectParameter("fdEventStageTableXrefID", typeof(int));
    
            var _fdEventIDParameter = fdEventID.HasValue ?
                new ObjectParameter("fdEventID", fdEventID) :
                new ObjectParameter("fdEventID", typeof(int));
    
            var _fdEventParameter = fdEvent != null ?
                new ObjectParameter("fdEvent", fdEvent) :
                new ObjectParameter("fdEvent", typeof(string));
    
            var _fdDQCStageTableNameParameter = fdDQCStageTableName != null ?
                new ObjectParameter("fdDQCStageTableName", fdDQCStageTableName) :
                new ObjectParameter("fdDQCStageTableName", typeof(string));
    
            var _fdStageTableNameParameter = fdStageTableName != null ?
                new ObjectParameter("fdStageTableName", fdStageTableName) :
                new ObjectParameter("fdStageTableName", typeof(string));
    
            var _fdConsolePageParameter = fdConsolePage != null ?
                new ObjectParameter("fdConsolePage", fdConsolePage) :
                new ObjectParameter("fdConsolePage", typeof(string));
    
            var _fdAuthorizationWebLinkParameter = fdAuthorizationWebLink != null ?
                new ObjectParameter("fdAuthorizationWebLink", fdAuthorizationWebLink) :
                new ObjectParameter("fdAuthorizationWebLink", typeof(string));
    
            var _fdAlertTypeCodeParameter = fdAlertTypeCode != null ?
                new ObjectParameter("fdAlertTypeCode", fdAlertTypeCode) :
                new ObjectParameter("fdAlertTypeCode", typeof(string));
    
            // The parameter order follows the signature, with the cross-reference ID first and the
            // alert type code last.
            return base.ExecuteFunction<Nullable<int>>("dqc_spEventStageTableXrefUpdate", _fdEventStageTableXrefIDParameter, _fdEventIDParameter, _fdEventParameter, _fdDQCStageTableNameParameter, _fdStageTableNameParameter, _fdConsolePageParameter, _fdAuthorizationWebLinkParameter, _fdAlertTypeCodeParameter);
        }
    
        /// <summary>
        /// Runs spAuthorizationRequestUpdateErrorMessageByAuthorizationID, passing
        /// AuthorizationRequestID and ErrorMessage. A null message is sent as a database null, and
        /// an empty string is sent as-is. The result is a nullable decimal.
        /// </summary>
        public ObjectResult<Nullable<decimal>> spAuthorizationRequestUpdateErrorMessageByAuthorizationID(Nullable<int> authorizationRequestID, string errorMessage)
        {
            var _authorizationRequestIDParameter = authorizationRequestID.HasValue ?
                new ObjectParameter("AuthorizationRequestID", authorizationRequestID) :
                new ObjectParameter("AuthorizationRequestID", typeof(int));
    
            var _errorMessageParameter = errorMessage != null ?
                new ObjectParameter("ErrorMessage", errorMessage) :
                new ObjectParameter("ErrorMessage", typeof(string));
    
            return base.ExecuteFunction<Nullable<decimal>>("spAuthorizationRequestUpdateErrorMessageByAuthorizationID", _authorizationRequestIDParameter, _errorMessageParameter);
        }

        /// <summary>
        /// Runs dqc_spStagedForShipmentStageFetchByID for a single DqcID. A null ID is still sent,
        /// as a typed int null, rather than short-circuiting to an empty result.
        /// </summary>
        public ObjectResult<dqc_spStagedForShipmentStageFetchByID_Result> dqc_spStagedForShipmentStageFetchByID(Nullable<int> dqcID)
        {
            var _dqcIDParameter = dqcID.HasValue ?
                new ObjectParameter("DqcID", dqcID) :
                new ObjectParameter("DqcID", typeof(int));

            return base.ExecuteFunction<dqc_spStagedForShipmentStageFetchByID_Result>("dqc_spStagedForShipmentStageFetchByID", _dqcIDParameter);
        }

        /// <summary>
        /// Same shape as the fetch by ID, but it filters on AuthorizationRequestID and materializes
        /// dqc_spStagedForShipmentStageFetchByAuthorizationRequestID_Result rows.
        /// </summary>
        public ObjectResult<dqc_spStagedForShipmentStageFetchByAuthorizationRequestID_Result> dqc_spStagedForShipmentStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            var _authorizationRequestIDParameter = authorizationRequestID.HasValue ?
                new ObjectParameter("AuthorizationRequestID", authorizationRequestID) :
                new ObjectParameter("AuthorizationRequestID", typeof(int));

            return base.ExecuteFunction<dqc_spStagedForShipmentStageFetchByAuthorizationRequestID_Result>("dqc_spStagedForShipmentStageFetchByAuthorizationRequestID", _authorizationRequestIDParameter);
        }

        /// <summary>
        /// Fetches staged-for-shipment rows by AuthorizationID, which is a separate parameter from
        /// AuthorizationRequestID and must not be swapped with it.
        /// </summary>
        public ObjectResult<dqc_spStagedForShipmentStageFetchByAuthorizationID_Result> dqc_spStagedForShipmentStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            var _authorizationIDParameter = authorizationID.HasValue ?
                new ObjectParameter("AuthorizationID", authorizationID) :
                new ObjectParameter("AuthorizationID", typeof(int));

            return base.ExecuteFunction<dqc_spStagedForShipmentStageFetchByAuthorizationID_Result>("dqc_spStagedForShipmentStageFetchByAuthorizationID", _authorizationIDParameter);
        }

        /// <summary>
        /// Fetches staged-for-shipment rows by LocationID. Like the other fetches, it returns an
        /// ObjectResult that can be read once.
        /// </summary>
        public ObjectResult<dqc_spStagedForShipmentStageFetchByLocationID_Result> dqc_spStagedForShipmentStageFetchByLocationID(Nullable<int> locationID)
        {
            var _locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));

            return base.ExecuteFunction<dqc_spStagedForShipmentStageFetchByLocationID_Result>("dqc_spStagedForShipmentStageFetchByLocationID", _locationIDParameter);
        }

        /// <summary>
        /// Runs dqc_spStagedForShipmentStageInsert with 26 arguments. It takes the twenty stage
        /// fields shared with dqc_spLoadOutgatingStageUpdate, without that method's DqcID and
        /// LoadID, and adds VINToken, ParkZoneID, BayLocation, EDIComments, DestinationLocationID
        /// and CarrierID. The result is a nullable decimal.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spStagedForShipmentStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vINToken, Nullable<int> parkZoneID, string bayLocation, string eDIComments, Nullable<int> destinationLocationID, Nullable<int> carrierID)
        {
            var _stageIDParameter = stageID.HasValue ?
                new ObjectParameter("StageID", stageID) :
                new ObjectParameter("StageID", typeof(int));

            var _casperSourceIDParameter = casperSourceID.HasValue ?
                new ObjectParameter("CasperSourceID", casperSourceID) :
                new ObjectParameter("CasperSourceID", typeof(int));

            var _eventSourceIDParameter = eventSourceID.HasValue ?
                new ObjectParameter("EventSourceID", eventSourceID) :
                new ObjectParameter("EventSourceID", typeof(int));

            var _locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));

            var _workDateParameter = workDate.HasValue ?
                new ObjectParameter("WorkDate", workDate) :
                new ObjectParameter("WorkDate", typeof(System.DateTime));

            var _shiftParameter = shift.HasValue ?
                new ObjectParameter("Shift", shift) :
                new ObjectParameter("Shift", typeof(int));

            // The @operator argument maps to the "Operator" parameter, exactly as in the update
            // method.
            var _operatorParameter = @operator != null ?
                new ObjectParameter("Operator", @operator) :
                new ObjectParameter("Operator", typeof(string));

            var _eventDateParameter = eventDate.HasValue ?
                new ObjectParameter("EventDate", eventDate) :
                new ObjectParameter("EventDate", typeof(System.DateTime));

            // The local names here use different casing from the update method, such as
            // _tzOffsetParameter. Only the "TZOffset" string reaches the procedure, so the two
            // methods still bind the same parameter.
            var _tzOffsetParameter = tZOffset.HasValue ?
                new ObjectParameter("TZOffset", tZOffset) :
                new ObjectParameter("TZOffset", typeof(decimal));

            var _eventTypeIDParameter = eventTypeID.HasValue ?
                new ObjectParameter("EventTypeID", eventTypeID) :
                new ObjectParameter("EventTypeID", typeof(int));

            var _authorizationRequestIDParameter = authorizationRequestID.HasValue ?
                new ObjectParameter("AuthorizationRequestID", authorizationRequestID) :
                new ObjectParameter("AuthorizationRequestID", typeof(int));

            var _correctedStageIDParameter = correctedStageID.HasValue ?
                new ObjectParameter("CorrectedStageID", correctedStageID) :
                new ObjectParameter("CorrectedStageID", typeof(int));

            var _dqcEventIDParameter = dQCEventID.HasValue ?
                new ObjectParameter("DQCEventID", dQCEventID) :
                new ObjectParameter("DQCEventID", typeof(int));

            var _dqcExplanationParameter = dQCExplanation != null ?
                new ObjectParameter("DQCExplanation", dQCExplanation) :
                new ObjectParameter("DQCExplanation", typeof(string));

            var _parentIDParameter = parentID.HasValue ?
                new ObjectParameter("ParentID", parentID) :
                new ObjectParameter("ParentID", typeof(int));

            var _authorizationIDParameter = authorizationID.HasValue ?
                new ObjectParameter("AuthorizationID", authorizationID) :
                new ObjectParameter("AuthorizationID", typeof(int));

            // false and null stay distinct here too. Passing false records false, and only null
            // sends a database null.
            var _markForDeleteParameter = markForDelete.HasValue ?
                new ObjectParameter("MarkForDelete", markForDelete) :
                new ObjectParameter("MarkForDelete", typeof(bool));

            var _isModifiedParameter = isModified.HasValue ?
                new ObjectParameter("IsModified", isModified) :
                new ObjectParameter("IsModified", typeof(bool));

            var _reasonCategoryIDParameter = reasonCategoryID.HasValue ?
                new ObjectParameter("ReasonCategoryID", reasonCategoryID) :
                new ObjectParameter("ReasonCategoryID", typeof(int));

            var _dqcReprocessCountParameter = dQCReprocessCount.HasValue ?
                new ObjectParameter("DQCReprocessCount", dQCReprocessCount) :
                new ObjectParameter("DQCReprocessCount", typeof(int));

            // VINToken is passed as given. An empty token is sent as an empty string, and only
            // null becomes a database null.
            var _vinTokenParameter = vINToken != null ?
                new ObjectParameter("VINToken", vINToken) :
                new ObjectParameter("VINToken", typeof(string));

            var _parkZoneIDParameter = parkZoneID.HasValue ?
                new ObjectParameter("ParkZoneID", parkZoneID) :
                new ObjectParameter("ParkZoneID", typeof(int));

            var _bayLocationParameter = bayLocation != null ?
                new ObjectParameter("BayLocation", bayLocation) :
                new ObjectParameter("BayLocation", typeof(string));

            var _ediCommentsParameter = eDIComments != null ?
                new ObjectParameter("EDIComments", eDIComments) :
                new ObjectParameter("EDIComments", typeof(string));

            // DestinationLocationID is independent of LocationID. Each is null-checked and sent
            // under its own name.
            var _destinationLocationIDParameter = destinationLocationID.HasValue ?
                new ObjectParameter("DestinationLocationID", destinationLocationID) :
                new ObjectParameter("DestinationLocationID", typeof(int));

            var _carrierIDParameter = carrierID.HasValue ?
                new ObjectParameter("CarrierID", carrierID) :
                new ObjectParameter("CarrierID", typeof(int));

            // All 26 parameters go in signature order. Adding or removing a parameter means
            // changing both the signature and this argument list to match the procedure's function
            // import.
            return base.ExecuteFunction<Nullable<decimal>>("dqc_spStagedForShipmentStageInsert", _stageIDParameter, _casperSourceIDParameter, _eventSourceIDParameter, _locationIDParameter, _workDateParameter, _shiftParameter, _operatorParameter, _eventDateParameter, _tzOffsetParameter, _eventTypeIDParameter, _authorizationRequestIDParameter, _correctedStageIDParameter, _dqcEventIDParameter, _dqcExplanationParameter, _parentIDParameter, _authorizationIDParameter, _markForDeleteParameter, _isModifiedParameter, _reasonCategoryIDParameter, _dqcReprocessCountParameter, _vinTokenParameter, _parkZoneIDParameter, _bayLocationParameter, _ediCommentsParameter, _destinationLocationIDParameter, _carrierIDParameter);
        }
    }
}
