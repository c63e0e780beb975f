/*
 * Maps a set of database stored procedures onto typed methods of a partial entity context, each
 * run through the inherited ExecuteFunction call. Every wrapper turns its arguments into
 * ObjectParameter objects the same way: an argument with a value is sent as that value, and a null
 * argument becomes a parameter that carries only its CLR type, so the procedure receives a
 * database null. The fetch wrappers return rows shaped as generated result types. The insert,
 * update and single-column wrappers return scalar results. No state is shared between calls beyond
 * the context itself, and the wrappers may be called in any order. Each returned ObjectResult can
 * be enumerated only once, so callers that need the rows twice must copy them first.
 */
namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using System.Data.Objects.DataClasses;
    using Melsabex.RALDERIA.EltaVik.EDI.Entity;
    
    public partial class EDIFVSCMS_DQC_Entities : BaseContext
    {
        /// <summary>
        /// Runs the arrival-inspection reason-summary procedure for one request authorization id
        /// and yields one result object per row it returns. Example: passing 42 sends RequestAuthID
        /// = 42, and passing null sends RequestAuthID as a typed null.
        /// </summary>
        public ObjectResult<dqc_spArrivalInspectionStageReasonSummaryFetchByRequestAuthID_Result> dqc_spArrivalInspectionStageReasonSummaryFetchByRequestAuthID(Nullable<int> requestAuthID)
        {
            // The typed-null branch is needed because an ObjectParameter built without a value
            // must still declare its type, Int32 here, so the command parameter can be created.
            // The name "RequestAuthID" must match the parameter name of the function import, or
            // the call fails at runtime.
            var requestAuthIDParameter = requestAuthID.HasValue ?
                new ObjectParameter("RequestAuthID", requestAuthID) :
                new ObjectParameter("RequestAuthID", typeof(int));
    
            // The string is the name of the function import that ExecuteFunction looks up in the
            // model. It must match the import exactly, and the generic type must match the
            // import's declared return shape.
            return this.ExecuteFunction<dqc_spArrivalInspectionStageReasonSummaryFetchByRequestAuthID_Result>("dqc_spArrivalInspectionStageReasonSummaryFetchByRequestAuthID", requestAuthIDParameter);
        }
    
        /// <summary>
        /// Fetches token-assign stage rows by authorization id. It builds its parameter the same
        /// way as the other single-id fetchers, so a null id reaches the procedure as a database
        /// null rather than being rejected here.
        /// </summary>
        public ObjectResult<dqc_spTokenAssignStageFetchByAuthorizationID_Result> dqc_spTokenAssignStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            var authorizationIDParameter = authorizationID.HasValue ?
                new ObjectParameter("AuthorizationID", authorizationID) :
                new ObjectParameter("AuthorizationID", typeof(int));
    
            return this.ExecuteFunction<dqc_spTokenAssignStageFetchByAuthorizationID_Result>("dqc_spTokenAssignStageFetchByAuthorizationID", authorizationIDParameter);
        }
    
        /// <summary>
        /// Same pattern as the authorization-id fetch, keyed on the authorization request id
        /// instead. The result type is separate, so its columns may differ from the other
        /// token-assign fetches.
        /// </summary>
        public ObjectResult<dqc_spTokenAssignStageFetchByAuthorizationRequestID_Result> dqc_spTokenAssignStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            var authorizationRequestIDParameter = authorizationRequestID.HasValue ?
                new ObjectParameter("AuthorizationRequestID", authorizationRequestID) :
                new ObjectParameter("AuthorizationRequestID", typeof(int));
    
            return this.ExecuteFunction<dqc_spTokenAssignStageFetchByAuthorizationRequestID_Result>("dqc_spTokenAssignStageFetchByAuthorizationRequestID", authorizationRequestIDParameter);
        }
    
        /// <summary>
        /// Fetches token-assign stage rows by their DqcID key, the same key that the update wrapper
        /// and the single-column update wrappers below take.
        /// </summary>
        public ObjectResult<dqc_spTokenAssignStageFetchByID_Result> dqc_spTokenAssignStageFetchByID(Nullable<int> dqcID)
        {
            var dqcIDParameter = dqcID.HasValue ?
                new ObjectParameter("DqcID", dqcID) :
                new ObjectParameter("DqcID", typeof(int));
    
            return this.ExecuteFunction<dqc_spTokenAssignStageFetchByID_Result>("dqc_spTokenAssignStageFetchByID", dqcIDParameter);
        }
    
        /// <summary>
        /// Fetches token-assign stage rows for one location id, with the same null handling as the
        /// other single-key fetchers.
        /// </summary>
        public ObjectResult<dqc_spTokenAssignStageFetchByLocationID_Result> dqc_spTokenAssignStageFetchByLocationID(Nullable<int> locationID)
        {
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            return this.ExecuteFunction<dqc_spTokenAssignStageFetchByLocationID_Result>("dqc_spTokenAssignStageFetchByLocationID", locationIDParameter);
        }
    
        /// <summary>
        /// Inserts a token-assign stage record by passing all twenty-two arguments to the insert
        /// procedure. No DqcID is passed in, unlike the update wrapper. The scalar the procedure
        /// selects is read as a nullable decimal, so callers read it from the first element of the
        /// result and convert it if they need an int key.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spTokenAssignStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, string token)
        {
            // Each value-type argument follows one rule: HasValue picks the value constructor, and
            // otherwise only the type is given. For example, stageID = 7 becomes StageID = 7, and
            // stageID = null becomes an Int32 parameter with no value.
            var stageIDParameter = stageID.HasValue ?
                new ObjectParameter("StageID", stageID) :
                new ObjectParameter("StageID", typeof(int));
    
            var casperSourceIDParameter = casperSourceID.HasValue ?
                new ObjectParameter("CasperSourceID", casperSourceID) :
                new ObjectParameter("CasperSourceID", typeof(int));
    
            var eventSourceIDParameter = eventSourceID.HasValue ?
                new ObjectParameter("EventSourceID", eventSourceID) :
                new ObjectParameter("EventSourceID", typeof(int));
    
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            // Date arguments declare System.DateTime as their null type. A value that is present
            // is passed through unchanged, including its Kind, and no time-zone conversion happens
            // here; the offset travels separately as TZOffset.
            var workDateParameter = workDate.HasValue ?
                new ObjectParameter("WorkDate", workDate) :
                new ObjectParameter("WorkDate", typeof(System.DateTime));
    
            var shiftParameter = shift.HasValue ?
                new ObjectParameter("Shift", shift) :
                new ObjectParameter("Shift", typeof(int));
    
            // Reference-type arguments are tested with != null instead of HasValue. An empty
            // string therefore counts as a value and is sent as an empty string, not as a null.
            // The same holds for DQCExplanation, VIN and Token.
            var operatorParameter = @operator != null ?
                new ObjectParameter("Operator", @operator) :
                new ObjectParameter("Operator", typeof(string));
    
            var eventDateParameter = eventDate.HasValue ?
                new ObjectParameter("EventDate", eventDate) :
                new ObjectParameter("EventDate", typeof(System.DateTime));
    
            // TZOffset is declared as decimal, so fractional offsets such as 5.5 can be passed.
            // Its null case is typed as decimal to keep the parameter type stable whether or not a
            // value is supplied.
            var tZOffsetParameter = tZOffset.HasValue ?
                new ObjectParameter("TZOffset", tZOffset) :
                new ObjectParameter("TZOffset", typeof(decimal));
    
            var eventTypeIDParameter = eventTypeID.HasValue ?
                new ObjectParameter("EventTypeID", eventTypeID) :
                new ObjectParameter("EventTypeID", typeof(int));
    
            var authorizationRequestIDParameter = authorizationRequestID.HasValue ?
                new ObjectParameter("AuthorizationRequestID", authorizationRequestID) :
                new ObjectParameter("AuthorizationRequestID", typeof(int));
    
            var correctedStageIDParameter = correctedStageID.HasValue ?
                new ObjectParameter("CorrectedStageID", correctedStageID) :
                new ObjectParameter("CorrectedStageID", typeof(int));
    
            var dQCEventIDParameter = dQCEventID.HasValue ?
                new ObjectParameter("DQCEventID", dQCEventID) :
                new ObjectParameter("DQCEventID", typeof(int));
    
            var dQCExplanationParameter = dQCExplanation != null ?
                new ObjectParameter("DQCExplanation", dQCExplanation) :
                new ObjectParameter("DQCExplanation", typeof(string));
    
            var parentIDParameter = parentID.HasValue ?
                new ObjectParameter("ParentID", parentID) :
                new ObjectParameter("ParentID", typeof(int));
    
            var authorizationIDParameter = authorizationID.HasValue ?
                new ObjectParameter("AuthorizationID", authorizationID) :
                new ObjectParameter("AuthorizationID", typeof(int));
    
            // Boolean flags use Nullable<bool>, so there are three states: true, false, and a
            // typed null when the caller gives no value. This wrapper does not turn a null flag
            // into false; it sends the null as is.
            var markForDeleteParameter = markForDelete.HasValue ?
                new ObjectParameter("MarkForDelete", markForDelete) :
                new ObjectParameter("MarkForDelete", typeof(bool));
    
            var isModifiedParameter = isModified.HasValue ?
                new ObjectParameter("IsModified", isModified) :
                new ObjectParameter("IsModified", typeof(bool));
    
            var reasonCategoryIDParameter = reasonCategoryID.HasValue ?
                new ObjectParameter("ReasonCategoryID", reasonCategoryID) :
                new ObjectParameter("ReasonCategoryID", typeof(int));
    
            // The reprocess count is passed as given. Nothing here checks it for negative values
            // or increments it, so any counting rule must be kept by the caller or by the
            // procedure.
            var dQCReprocessCountParameter = dQCReprocessCount.HasValue ?
                new ObjectParameter("DQCReprocessCount", dQCReprocessCount) :
                new ObjectParameter("DQCReprocessCount", typeof(int));
    
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
    
            var tokenParameter = token != null ?
                new ObjectParameter("Token", token) :
                new ObjectParameter("Token", typeof(string));
    
            // Runs the insert procedure with all twenty-two parameters. Adding or removing a
            // parameter means changing the method signature, building a new ObjectParameter, and
            // adding it to this argument list, all to match the function import.
            return this.ExecuteFunction<Nullable<decimal>>("dqc_spTokenAssignStageInsert", stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, eventTypeIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, vINParameter, tokenParameter);
        }
    
        /// <summary>
        /// Updates a token-assign stage record. It takes the same fields as the insert, in the same
        /// order, plus a leading DqcID that picks the row. The result is read as a nullable int,
        /// unlike the insert's decimal.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spTokenAssignStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, string token)
        {
            // DqcID is handled like every other argument, so a null id is sent as a database null
            // instead of being rejected here. Which rows are affected in that case depends on the
            // procedure.
            var dqcIDParameter = dqcID.HasValue ?
                new ObjectParameter("DqcID", dqcID) :
                new ObjectParameter("DqcID", typeof(int));
    
            var stageIDParameter = stageID.HasValue ?
                new ObjectParameter("StageID", stageID) :
                new ObjectParameter("StageID", typeof(int));
    
            var casperSourceIDParameter = casperSourceID.HasValue ?
                new ObjectParameter("CasperSourceID", casperSourceID) :
                new ObjectParameter("CasperSourceID", typeof(int));
    
            var eventSourceIDParameter = eventSourceID.HasValue ?
                new ObjectParameter("EventSourceID", eventSourceID) :
                new ObjectParameter("EventSourceID", typeof(int));
    
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            var workDateParameter = workDate.HasValue ?
                new ObjectParameter("WorkDate", workDate) :
                new ObjectParameter("WorkDate", typeof(System.DateTime));
    
            var shiftParameter = shift.HasValue ?
                new ObjectParameter("Shift", shift) :
                new ObjectParameter("Shift", typeof(int));
    
            var operatorParameter = @operator != null ?
                new ObjectParameter("Operator", @operator) :
                new ObjectParameter("Operator", typeof(string));
    
            var eventDateParameter = eventDate.HasValue ?
                new ObjectParameter("EventDate", eventDate) :
                new ObjectParameter("EventDate", typeof(System.DateTime));
    
            var tZOffsetParameter = tZOffset.HasValue ?
                new ObjectParameter("TZOffset", tZOffset) :
                new ObjectParameter("TZOffset", typeof(decimal));
    
            var eventTypeIDParameter = eventTypeID.HasValue ?
                new ObjectParameter("EventTypeID", eventTypeID) :
                new ObjectParameter("EventTypeID", typeof(int));
    
            var authorizationRequestIDParameter = authorizationRequestID.HasValue ?
                new ObjectParameter("AuthorizationRequestID", authorizationRequestID) :
                new ObjectParameter("AuthorizationRequestID", typeof(int));
    
            var correctedStageIDParameter = correctedStageID.HasValue ?
                new ObjectParameter("CorrectedStageID", correctedStageID) :
                new ObjectParameter("CorrectedStageID", typeof(int));
    
            var dQCEventIDParameter = dQCEventID.HasValue ?
                new ObjectParameter("DQCEventID", dQCEventID) :
                new ObjectParameter("DQCEventID", typeof(int));
    
            var dQCExplanationParameter = dQCExplanation != null ?
                new ObjectParameter("DQCExplanation", dQCExplanation) :
                new ObjectParameter("DQCExplanation", typeof(string));
    
            var parentIDParameter = parentID.HasValue ?
                new ObjectParameter("ParentID", parentID) :
                new ObjectParameter("ParentID", typeof(int));
    
            var authorizationIDParameter = authorizationID.HasValue ?
                new ObjectParameter("AuthorizationID", authorizationID) :
                new ObjectParameter("AuthorizationID", typeof(int));
    
            var markForDeleteParameter = markForDelete.HasValue ?
                new ObjectParameter("MarkForDelete", markForDelete) :
                new ObjectParameter("MarkForDelete", typeof(bool));
    
            var isModifiedParameter = isModified.HasValue ?
                new ObjectParameter("IsModified", isModified) :
                new ObjectParameter("IsModified", typeof(bool));
    
            var reasonCategoryIDParameter = reasonCategoryID.HasValue ?
                new ObjectParameter("ReasonCategoryID", reasonCategoryID) :
                new ObjectParameter("ReasonCategoryID", typeof(int));
    
            var dQCReprocessCountParameter = dQCReprocessCount.HasValue ?
                new ObjectParameter("DQCReprocessCount", dQCReprocessCount) :
                new ObjectParameter("DQCReprocessCount", typeof(int));
    
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
    
            var tokenParameter = token != null ?
                new ObjectParameter("Token", token) :
                new ObjectParameter("Token", typeof(string));
    
            // The update call sends DqcID first and then the fields in the insert's order. The
            // generated result type is Nullable<int>, so a procedure that selected a non-integer
            // column would fail when the result is read.
            return this.ExecuteFunction<Nullable<int>>("dqc_spTokenAssignStageUpdate", dqcIDParameter, stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, eventTypeIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, vINParameter, tokenParameter);
        }
    
        /// <summary>
        /// Updates the authorization id of the record named by DqcID through a procedure that also
        /// takes a DqcEvent string and an event source id. The four parameters are sent in the
        /// order they are declared.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spUpdateAuthorizationID(string dqcEvent, Nullable<int> dqcID, Nullable<int> authorizationID, Nullable<int> eventSourceID)
        {
            // DqcEvent is the only string argument here. A null is sent as a typed string null,
            // and an empty string is sent as an empty value.
            var dqcEventParameter = dqcEvent != null ?
                new ObjectParameter("DqcEvent", dqcEvent) :
                new ObjectParameter("DqcEvent", typeof(string));
    
            var dqcIDParameter = dqcID.HasValue ?
                new ObjectParameter("DqcID", dqcID) :
                new ObjectParameter("DqcID", typeof(int));
    
            var authorizationIDParameter = authorizationID.HasValue ?
                new ObjectParameter("AuthorizationID", authorizationID) :
                new ObjectParameter("AuthorizationID", typeof(int));
    
            var eventSourceIDParameter = eventSourceID.HasValue ?
                new ObjectParameter("EventSourceID", eventSourceID) :
                new ObjectParameter("EventSourceID", typeof(int));
    
            return this.ExecuteFunction<Nullable<int>>("dqc_spUpdateAuthorizationID", dqcEventParameter, dqcIDParameter, authorizationIDParameter, eventSourceIDParameter);
        }
    
        /// <summary>
        /// Updates the authorization request id of one record, again with DqcEvent first. It
        /// differs from the authorization-id update in having no event source parameter.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spUpdateAuthorizationRequestID(string dqcEvent, Nullable<int> dqcID, Nullable<int> authorizationRequestID)
        {
            var dqcEventParameter = dqcEvent != null ?
                new ObjectParameter("DqcEvent", dqcEvent) :
                new ObjectParameter("DqcEvent", typeof(string));
    
            var dqcIDParameter = dqcID.HasValue ?
                new ObjectParameter("DqcID", dqcID) :
                new ObjectParameter("DqcID", typeof(int));
    
            var authorizationRequestIDParameter = authorizationRequestID.HasValue ?
                new ObjectParameter("AuthorizationRequestID", authorizationRequestID) :
                new ObjectParameter("AuthorizationRequestID", typeof(int));
    
            return this.ExecuteFunction<Nullable<int>>("dqc_spUpdateAuthorizationRequestID", dqcEventParameter, dqcIDParameter, authorizationRequestIDParameter);
        }
    
        /// <summary>
        /// Sets the corrected stage id of the record named by DqcID. The argument order here puts
        /// the corrected stage id before the DqcID, unlike the other single-column updates, so
        /// positional callers must check which value goes where.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spUpdateCorrectedStageIDByID(string dqcEvent, Nullable<int> correctedStageID, Nullable<int> dqcID)
        {
            var dqcEventParameter = dqcEvent != null ?
                new ObjectParameter("DqcEvent", dqcEvent) :
                new ObjectParameter("DqcEvent", typeof(string));
    
            var correctedStageIDParameter = correctedStageID.HasValue ?
                new ObjectParameter("CorrectedStageID", correctedStageID) :
                new ObjectParameter("CorrectedStageID", typeof(int));
    
            var dqcIDParameter = dqcID.HasValue ?
                new ObjectParameter("DqcID", dqcID) :
                new ObjectParameter("DqcID", typeof(int));
    
            return this.ExecuteFunction<Nullable<int>>("dqc_spUpdateCorrectedStageIDByID", dqcEventParameter, correctedStageIDParameter, dqcIDParameter);
        }
    
        /// <summary>
        /// Sets or clears the MarkForDelete flag of one record. A null flag is sent as a typed
        /// boolean null rather than being turned into false.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spUpdateMarkForDelete(string dqcEvent, Nullable<int> dqcID, Nullable<bool> markForDelete)
        {
            var dqcEventParameter = dqcEvent != null ?
                new ObjectParameter("DqcEvent", dqcEvent) :
                new ObjectParameter("DqcEvent", typeof(string));
    
            var dqcIDParameter = dqcID.HasValue ?
                new ObjectParameter("DqcID", dqcID) :
                new ObjectParameter("DqcID", typeof(int));
    
            var markForDeleteParameter = markForDelete.HasValue ?
                new ObjectParameter("MarkForDelete", markForDelete) :
                new ObjectParameter("MarkForDelete", typeof(bool));
    
            // Each single-column update returns an ObjectResult of nullable ints, whatever scalar
            // the procedure selects. Callers must enumerate it, usually by taking the first
            // element, to read that value.
            return this.ExecuteFunction<Nullable<int>>("dqc_spUpdateMarkForDelete", dqcEventParameter, dqcIDParameter, markForDeleteParameter);
        }
    
        /// <summary>
        /// Fetches a reason summary for a request authorization id, narrowed by a DqcEvent string.
        /// The arrival-inspection summary wrapper above takes the id alone and returns a different
        /// result type.
        /// </summary>
        public ObjectResult<dqc_spReasonSummaryFetchByRequestAuthID_Result> dqc_spReasonSummaryFetchByRequestAuthID(string dqcEvent, Nullable<int> requestAuthID)
        {
            var dqcEventParameter = dqcEvent != null ?
                new ObjectParameter("DqcEvent", dqcEvent) :
                new ObjectParameter("DqcEvent", typeof(string));
    
            var requestAuthIDParameter = requestAuthID.HasValue ?
                new ObjectParameter("RequestAuthID", requestAuthID) :
                new ObjectParameter("RequestAuthID", typeof(int));
    
            return this.ExecuteFunction<dqc_spReasonSummaryFetchByRequestAuthID_Result>("dqc_spReasonSummaryFetchByRequestAuthID", dqcEventParameter, requestAuthIDParameter);
        }
    
        /// <summary>
        /// Looks up location ids for an authorization request id. It yields a sequence of nullable
        /// ints, which may be empty when no row matches, so callers taking the first element should
        /// allow for both the empty case and a null.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spLocationIDFetchByAuthRequestID(string dqcEvent, Nullable<int> authRequestID)
        {
            var dqcEventParameter = dqcEvent != null ?
                new ObjectParameter("DqcEvent", dqcEvent) :
                new ObjectParameter("DqcEvent", typeof(string));
    
            // The parameter is named AuthRequestID here, not AuthorizationRequestID as in the
            // other wrappers. The string must keep matching the function import's own name for it.
            var authRequestIDParameter = authRequestID.HasValue ?
                new ObjectParameter("AuthRequestID", authRequestID) :
                new ObjectParameter("AuthRequestID", typeof(int));
    
            return this.ExecuteFunction<Nullable<int>>("dqc_spLocationIDFetchByAuthRequestID", dqcEventParameter, authRequestIDParameter);
        }
    
        /// <summary>
        /// Runs a procedure that takes no parameters and returns the events listed for
        /// authorization email alerts. Because nothing is built beforehand, ExecuteFunction
        /// receives only the function name.
        /// </summary>
        public ObjectResult<dqc_spFetchListofEventsForAuthorizationEmailAlert_Result> dqc_spFetchListofEventsForAuthorizationEmailAlert()
        {
            return this.ExecuteFunction<dqc_spFetchListofEventsForAuthorizationEmailAlert_Result>("dqc_spFetchListofEventsForAuthorizationEmailAlert");
        }
    
        /// <summary>
        /// Yard-inspection counterpart of the token-assign fetch by authorization id. It uses the
        /// same parameter name but a yard-inspection result type.
        /// </summary>
        public ObjectResult<dqc_spYardInspectionStageFetchByAuthorizationID_Result> dqc_spYardInspectionStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            var authorizationIDParameter = authorizationID.HasValue ?
                new ObjectParameter("AuthorizationID", authorizationID) :
                new ObjectParameter("AuthorizationID", typeof(int));
    
            return this.ExecuteFunction<dqc_spYardInspectionStageFetchByAuthorizationID_Result>("dqc_spYardInspectionStageFetchByAuthorizationID", authorizationIDParameter);
        }
    
        /// <summary>
        /// Fetches yard-inspection stage rows by authorization request id, with a typed null sent
        /// when no id is given.
        /// </summary>
        public ObjectResult<dqc_spYardInspectionStageFetchByAuthorizationRequestID_Result> dqc_spYardInspectionStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            var authorizationRequestIDParameter = authorizationRequestID.HasValue ?
                new ObjectParameter("AuthorizationRequestID", authorizationRequestID) :
                new ObjectParameter("AuthorizationRequestID", typeof(int));
    
            return this.ExecuteFunction<dqc_spYardInspectionStageFetchByAuthorizationRequestID_Result>("dqc_spYardInspectionStageFetchByAuthorizationRequestID", authorizationRequestIDParameter);
        }
    
        /// <summary>
        /// Fetches yard-inspection stage rows by DqcID. The parameter name is the same as in the
        /// token-assign fetch by id, but the procedure and the result type differ.
        /// </summary>
        public ObjectResult<dqc_spYardInspectionStageFetchByID_Result> dqc_spYardInspectionStageFetchByID(Nullable<int> dqcID)
        {
            var dqcIDParameter = dqcID.HasValue ?
                new ObjectParameter("DqcID", dqcID) :
                new ObjectParameter("DqcID", typeof(int));
    
            return this.ExecuteFunction<dqc_spYardInspectionStageFetchByID_Result>("dqc_spYardInspectionStageFetchByID", dqcIDParameter);
        }
    
        /// <summary>
        /// Fetches yard-inspection stage rows for one location id. Like every wrapper here, it runs
        /// the procedure inside ExecuteFunction, and the rows it returns can be read only once.
        /// </summary>
        public ObjectResult<dqc_spYardInspectionStageFetchByLocationID_Result> dqc_spYardInspectionStageFetchByLocationID(Nullable<int> locationID)
        {
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            return this.ExecuteFunction<dqc_spYardInspectionStageFetchByLocationID_Result>("dqc_spYardInspectionStageFetchByLocationID", locationIDParameter);
        }
    }
}
