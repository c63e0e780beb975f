#pragma warning disable 1591

namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    using System;
    using Melsabex.RALDERIA.EltaVik.EDI.Entity;
    
    public partial class EDIFVSCMS_DQC_Entities : BaseContext
    {
        /// <summary>
        /// Calls dqc_spRepuveStageUpdate with 25 parameters and yields one nullable int per row of
        /// the result set the procedure returns; a NULL column comes back as null. The ObjectResult
        /// can be enumerated only once, so a caller that needs the value twice should copy it
        /// first, for example with FirstOrDefault or ToList. Adding or removing an argument here
        /// means changing both the parameter list and the ExecuteFunction call, and the model's
        /// function import must also declare the parameter.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> dqc_spRepuveStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, string tID, string fCI, Nullable<int> statusID)
        {
            // With dqcID = 42 the first branch builds a parameter named DqcID with value 42. With
            // dqcID = null the second branch uses the type-only constructor, which leaves Value
            // null and the parameter typed as int, so the procedure receives a NULL int. The typed
            // form is needed because a null value alone carries no type for the parameter.
            var dqcIDParameter = dqcID.HasValue ?
                new System.Data.Objects.ObjectParameter("DqcID", dqcID) :
                new System.Data.Objects.ObjectParameter("DqcID", typeof(int));
    
            // The quoted name, not the C# variable name, binds the value to the procedure's
            // parameter in the model. Renaming the C# argument is harmless, but editing the string
            // breaks the binding.
            var stageIDParameter = stageID.HasValue ?
                new System.Data.Objects.ObjectParameter("StageID", stageID) :
                new System.Data.Objects.ObjectParameter("StageID", typeof(int));
    
            var casperSourceIDParameter = casperSourceID.HasValue ?
                new System.Data.Objects.ObjectParameter("CasperSourceID", casperSourceID) :
                new System.Data.Objects.ObjectParameter("CasperSourceID", typeof(int));
    
            var eventSourceIDParameter = eventSourceID.HasValue ?
                new System.Data.Objects.ObjectParameter("EventSourceID", eventSourceID) :
                new System.Data.Objects.ObjectParameter("EventSourceID", typeof(int));
    
            var locationIDParameter = locationID.HasValue ?
                new System.Data.Objects.ObjectParameter("LocationID", locationID) :
                new System.Data.Objects.ObjectParameter("LocationID", typeof(int));
    
            // Date arguments follow the same rule, with System.DateTime as the declared type when
            // no value is given. A supplied date is passed as is, with no conversion of its Kind
            // or time zone.
            var workDateParameter = workDate.HasValue ?
                new System.Data.Objects.ObjectParameter("WorkDate", workDate) :
                new System.Data.Objects.ObjectParameter("WorkDate", typeof(System.DateTime));
    
            var shiftParameter = shift.HasValue ?
                new System.Data.Objects.ObjectParameter("Shift", shift) :
                new System.Data.Objects.ObjectParameter("Shift", typeof(int));
    
            // For strings the test is a null reference, not HasValue. An empty string is a real
            // value and is sent as an empty string, not as NULL. @operator is the verbatim form
            // needed because operator is a C# keyword, while the parameter itself is named
            // Operator.
            var operatorParameter = @operator != null ?
                new System.Data.Objects.ObjectParameter("Operator", @operator) :
                new System.Data.Objects.ObjectParameter("Operator", typeof(string));
    
            var eventDateParameter = eventDate.HasValue ?
                new System.Data.Objects.ObjectParameter("EventDate", eventDate) :
                new System.Data.Objects.ObjectParameter("EventDate", typeof(System.DateTime));
    
            // TZOffset is the one decimal parameter. When it is missing, the parameter is typed as
            // decimal so the NULL it carries keeps a numeric type.
            var tZOffsetParameter = tZOffset.HasValue ?
                new System.Data.Objects.ObjectParameter("TZOffset", tZOffset) :
                new System.Data.Objects.ObjectParameter("TZOffset", typeof(decimal));
    
            var eventTypeIDParameter = eventTypeID.HasValue ?
                new System.Data.Objects.ObjectParameter("EventTypeID", eventTypeID) :
                new System.Data.Objects.ObjectParameter("EventTypeID", typeof(int));
    
            var authorizationRequestIDParameter = authorizationRequestID.HasValue ?
                new System.Data.Objects.ObjectParameter("AuthorizationRequestID", authorizationRequestID) :
                new System.Data.Objects.ObjectParameter("AuthorizationRequestID", typeof(int));
    
            var correctedStageIDParameter = correctedStageID.HasValue ?
                new System.Data.Objects.ObjectParameter("CorrectedStageID", correctedStageID) :
                new System.Data.Objects.ObjectParameter("CorrectedStageID", typeof(int));
    
            var dQCEventIDParameter = dQCEventID.HasValue ?
                new System.Data.Objects.ObjectParameter("DQCEventID", dQCEventID) :
                new System.Data.Objects.ObjectParameter("DQCEventID", typeof(int));
    
            var dQCExplanationParameter = dQCExplanation != null ?
                new System.Data.Objects.ObjectParameter("DQCExplanation", dQCExplanation) :
                new System.Data.Objects.ObjectParameter("DQCExplanation", typeof(string));
    
            var parentIDParameter = parentID.HasValue ?
                new System.Data.Objects.ObjectParameter("ParentID", parentID) :
                new System.Data.Objects.ObjectParameter("ParentID", typeof(int));
    
            var authorizationIDParameter = authorizationID.HasValue ?
                new System.Data.Objects.ObjectParameter("AuthorizationID", authorizationID) :
                new System.Data.Objects.ObjectParameter("AuthorizationID", typeof(int));
    
            // The nullable booleans keep three states: true, false, and null, which reaches the
            // procedure as a NULL bit rather than false.
            var markForDeleteParameter = markForDelete.HasValue ?
                new System.Data.Objects.ObjectParameter("MarkForDelete", markForDelete) :
                new System.Data.Objects.ObjectParameter("MarkForDelete", typeof(bool));
    
            var isModifiedParameter = isModified.HasValue ?
                new System.Data.Objects.ObjectParameter("IsModified", isModified) :
                new System.Data.Objects.ObjectParameter("IsModified", typeof(bool));
    
            var reasonCategoryIDParameter = reasonCategoryID.HasValue ?
                new System.Data.Objects.ObjectParameter("ReasonCategoryID", reasonCategoryID) :
                new System.Data.Objects.ObjectParameter("ReasonCategoryID", typeof(int));
    
            var dQCReprocessCountParameter = dQCReprocessCount.HasValue ?
                new System.Data.Objects.ObjectParameter("DQCReprocessCount", dQCReprocessCount) :
                new System.Data.Objects.ObjectParameter("DQCReprocessCount", typeof(int));
    
            // VIN, TID and FCI are passed through unchanged. No trimming, length check or format
            // check happens in this method.
            var vINParameter = vIN != null ?
                new System.Data.Objects.ObjectParameter("VIN", vIN) :
                new System.Data.Objects.ObjectParameter("VIN", typeof(string));
    
            var tIDParameter = tID != null ?
                new System.Data.Objects.ObjectParameter("TID", tID) :
                new System.Data.Objects.ObjectParameter("TID", typeof(string));
    
            var fCIParameter = fCI != null ?
                new System.Data.Objects.ObjectParameter("FCI", fCI) :
                new System.Data.Objects.ObjectParameter("FCI", typeof(string));
    
            // StatusID is the last parameter of the Repuve call. In the arrival-inspection update
            // it instead sits after VinToken, which shows that the two methods do not share one
            // parameter order past their common prefix.
            var statusIDParameter = statusID.HasValue ?
                new System.Data.Objects.ObjectParameter("StatusID", statusID) :
                new System.Data.Objects.ObjectParameter("StatusID", typeof(int));
    
            // The procedure name string must match the function import name in the model, and each
            // parameter is bound by its name. Any exception the database or the mapping raises
            // propagates to the caller unchanged.
            return this.ExecuteFunction<Nullable<int>>("dqc_spRepuveStageUpdate", dqcIDParameter, stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, eventTypeIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, vINParameter, tIDParameter, fCIParameter, statusIDParameter);
        }
    
        /// <summary>
        /// Returns the rows of dqc_spArrivalInspectionStageFetchByAuthorizationID as
        /// dqc_spArrivalInspectionStageFetchByAuthorizationID_Result objects. A null
        /// authorizationID is sent as a NULL int, and what that matches is decided by the
        /// procedure.
        /// </summary>
        public System.Data.Objects.ObjectResult<dqc_spArrivalInspectionStageFetchByAuthorizationID_Result> dqc_spArrivalInspectionStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            var authorizationIDParameter = authorizationID.HasValue ?
                new System.Data.Objects.ObjectParameter("AuthorizationID", authorizationID) :
                new System.Data.Objects.ObjectParameter("AuthorizationID", typeof(int));
    
            // The result is a single-pass sequence. If no row matches, enumeration simply yields
            // nothing; there is no null return and no exception.
            return this.ExecuteFunction<dqc_spArrivalInspectionStageFetchByAuthorizationID_Result>("dqc_spArrivalInspectionStageFetchByAuthorizationID", authorizationIDParameter);
        }
    
        /// <summary>
        /// Same pattern as the lookup by authorization ID, but keyed on AuthorizationRequestID and
        /// typed to its own result class. Because of this, the two lookups cannot be used
        /// interchangeably even when their columns happen to agree.
        /// </summary>
        public System.Data.Objects.ObjectResult<dqc_spArrivalInspectionStageFetchByAuthorizationRequestID_Result> dqc_spArrivalInspectionStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            var authorizationRequestIDParameter = authorizationRequestID.HasValue ?
                new System.Data.Objects.ObjectParameter("AuthorizationRequestID", authorizationRequestID) :
                new System.Data.Objects.ObjectParameter("AuthorizationRequestID", typeof(int));
    
            // As with the other fetches, rows are read from the database while the result is being
            // enumerated, so the context must stay open until the caller has finished iterating.
            return this.ExecuteFunction<dqc_spArrivalInspectionStageFetchByAuthorizationRequestID_Result>("dqc_spArrivalInspectionStageFetchByAuthorizationRequestID", authorizationRequestIDParameter);
        }
    
        /// <summary>
        /// Fetches arrival-inspection stage rows for one LocationID. Passing null sends a NULL int
        /// instead of skipping the filter in C#.
        /// </summary>
        public System.Data.Objects.ObjectResult<dqc_spArrivalInspectionStageFetchByLocationID_Result> dqc_spArrivalInspectionStageFetchByLocationID(Nullable<int> locationID)
        {
            var locationIDParameter = locationID.HasValue ?
                new System.Data.Objects.ObjectParameter("LocationID", locationID) :
                new System.Data.Objects.ObjectParameter("LocationID", typeof(int));
    
            // The generic argument fixes how each row is materialized. If the result class
            // changes, its properties must still line up with the columns the procedure returns.
            return this.ExecuteFunction<dqc_spArrivalInspectionStageFetchByLocationID_Result>("dqc_spArrivalInspectionStageFetchByLocationID", locationIDParameter);
        }
    
        /// <summary>
        /// Calls dqc_spArrivalInspectionStageUpdate with 34 parameters and, like the Repuve update,
        /// yields nullable ints from the procedure's result set. The first 21 arguments match the
        /// Repuve update exactly; the next 13 add park zone, VIN token, status, comments, carrier,
        /// and the area, type, severity, claim and cause codes. Because many arguments share the
        /// same int type, swapping two of them at a call site still compiles, so calls should be
        /// checked by parameter name.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> dqc_spArrivalInspectionStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, Nullable<int> parkZoneID, string vinToken, Nullable<int> statusID, string comments, Nullable<int> carrierID, Nullable<int> areaID, Nullable<int> areaSubID, Nullable<int> typeID, Nullable<int> typeSubID, Nullable<int> severityID, Nullable<int> severitySubID, Nullable<int> claimID, Nullable<int> causeID)
        {
            // The shared prefix from DqcID through DQCReprocessCount uses the same parameter names
            // and null handling as in the Repuve update. A change to one of these parameters
            // usually has to be made in both methods.
            var dqcIDParameter = dqcID.HasValue ?
                new System.Data.Objects.ObjectParameter("DqcID", dqcID) :
                new System.Data.Objects.ObjectParameter("DqcID", typeof(int));
    
            var stageIDParameter = stageID.HasValue ?
                new System.Data.Objects.ObjectParameter("StageID", stageID) :
                new System.Data.Objects.ObjectParameter("StageID", typeof(int));
    
            var casperSourceIDParameter = casperSourceID.HasValue ?
                new System.Data.Objects.ObjectParameter("CasperSourceID", casperSourceID) :
                new System.Data.Objects.ObjectParameter("CasperSourceID", typeof(int));
    
            var eventSourceIDParameter = eventSourceID.HasValue ?
                new System.Data.Objects.ObjectParameter("EventSourceID", eventSourceID) :
                new System.Data.Objects.ObjectParameter("EventSourceID", typeof(int));
    
            var locationIDParameter = locationID.HasValue ?
                new System.Data.Objects.ObjectParameter("LocationID", locationID) :
                new System.Data.Objects.ObjectParameter("LocationID", typeof(int));
    
            var workDateParameter = workDate.HasValue ?
                new System.Data.Objects.ObjectParameter("WorkDate", workDate) :
                new System.Data.Objects.ObjectParameter("WorkDate", typeof(System.DateTime));
    
            var shiftParameter = shift.HasValue ?
                new System.Data.Objects.ObjectParameter("Shift", shift) :
                new System.Data.Objects.ObjectParameter("Shift", typeof(int));
    
            // Operator is a nullable string here too, so it is sent as NULL only for a null
            // reference.
            var operatorParameter = @operator != null ?
                new System.Data.Objects.ObjectParameter("Operator", @operator) :
                new System.Data.Objects.ObjectParameter("Operator", typeof(string));
    
            var eventDateParameter = eventDate.HasValue ?
                new System.Data.Objects.ObjectParameter("EventDate", eventDate) :
                new System.Data.Objects.ObjectParameter("EventDate", typeof(System.DateTime));
    
            var tZOffsetParameter = tZOffset.HasValue ?
                new System.Data.Objects.ObjectParameter("TZOffset", tZOffset) :
                new System.Data.Objects.ObjectParameter("TZOffset", typeof(decimal));
    
            var eventTypeIDParameter = eventTypeID.HasValue ?
                new System.Data.Objects.ObjectParameter("EventTypeID", eventTypeID) :
                new System.Data.Objects.ObjectParameter("EventTypeID", typeof(int));
    
            var authorizationRequestIDParameter = authorizationRequestID.HasValue ?
                new System.Data.Objects.ObjectParameter("AuthorizationRequestID", authorizationRequestID) :
                new System.Data.Objects.ObjectParameter("AuthorizationRequestID", typeof(int));
    
            var correctedStageIDParameter = correctedStageID.HasValue ?
                new System.Data.Objects.ObjectParameter("CorrectedStageID", correctedStageID) :
                new System.Data.Objects.ObjectParameter("CorrectedStageID", typeof(int));
    
            var dQCEventIDParameter = dQCEventID.HasValue ?
                new System.Data.Objects.ObjectParameter("DQCEventID", dQCEventID) :
                new System.Data.Objects.ObjectParameter("DQCEventID", typeof(int));
    
            var dQCExplanationParameter = dQCExplanation != null ?
                new System.Data.Objects.ObjectParameter("DQCExplanation", dQCExplanation) :
                new System.Data.Objects.ObjectParameter("DQCExplanation", typeof(string));
    
            var parentIDParameter = parentID.HasValue ?
                new System.Data.Objects.ObjectParameter("ParentID", parentID) :
                new System.Data.Objects.ObjectParameter("ParentID", typeof(int));
    
            var authorizationIDParameter = authorizationID.HasValue ?
                new System.Data.Objects.ObjectParameter("AuthorizationID", authorizationID) :
                new System.Data.Objects.ObjectParameter("AuthorizationID", typeof(int));
    
            var markForDeleteParameter = markForDelete.HasValue ?
                new System.Data.Objects.ObjectParameter("MarkForDelete", markForDelete) :
                new System.Data.Objects.ObjectParameter("MarkForDelete", typeof(bool));
    
            var isModifiedParameter = isModified.HasValue ?
                new System.Data.Objects.ObjectParameter("IsModified", isModified) :
                new System.Data.Objects.ObjectParameter("IsModified", typeof(bool));
    
            var reasonCategoryIDParameter = reasonCategoryID.HasValue ?
                new System.Data.Objects.ObjectParameter("ReasonCategoryID", reasonCategoryID) :
                new System.Data.Objects.ObjectParameter("ReasonCategoryID", typeof(int));
    
            var dQCReprocessCountParameter = dQCReprocessCount.HasValue ?
                new System.Data.Objects.ObjectParameter("DQCReprocessCount", dQCReprocessCount) :
                new System.Data.Objects.ObjectParameter("DQCReprocessCount", typeof(int));
    
            // ParkZoneID opens the parameters that appear only in this update. Each one follows
            // the same HasValue rule, so leaving an argument null sends NULL rather than omitting
            // the parameter.
            var parkZoneIDParameter = parkZoneID.HasValue ?
                new System.Data.Objects.ObjectParameter("ParkZoneID", parkZoneID) :
                new System.Data.Objects.ObjectParameter("ParkZoneID", typeof(int));
    
            // VinToken takes the place of the separate VIN, TID and FCI strings of the Repuve
            // update. Only a null reference becomes NULL.
            var vinTokenParameter = vinToken != null ?
                new System.Data.Objects.ObjectParameter("VinToken", vinToken) :
                new System.Data.Objects.ObjectParameter("VinToken", typeof(string));
    
            var statusIDParameter = statusID.HasValue ?
                new System.Data.Objects.ObjectParameter("StatusID", statusID) :
                new System.Data.Objects.ObjectParameter("StatusID", typeof(int));
    
            // Comments is passed with no length limit applied here, so any truncation or rejection
            // of long text happens in the database.
            var commentsParameter = comments != null ?
                new System.Data.Objects.ObjectParameter("Comments", comments) :
                new System.Data.Objects.ObjectParameter("Comments", typeof(string));
    
            var carrierIDParameter = carrierID.HasValue ?
                new System.Data.Objects.ObjectParameter("CarrierID", carrierID) :
                new System.Data.Objects.ObjectParameter("CarrierID", typeof(int));
    
            // The Area, Type and Severity codes each come as an ID and a SubID pair. The pairs are
            // passed independently, and nothing here checks that a SubID belongs to its ID.
            var areaIDParameter = areaID.HasValue ?
                new System.Data.Objects.ObjectParameter("AreaID", areaID) :
                new System.Data.Objects.ObjectParameter("AreaID", typeof(int));
    
            var areaSubIDParameter = areaSubID.HasValue ?
                new System.Data.Objects.ObjectParameter("AreaSubID", areaSubID) :
                new System.Data.Objects.ObjectParameter("AreaSubID", typeof(int));
    
            var typeIDParameter = typeID.HasValue ?
                new System.Data.Objects.ObjectParameter("TypeID", typeID) :
                new System.Data.Objects.ObjectParameter("TypeID", typeof(int));
    
            var typeSubIDParameter = typeSubID.HasValue ?
                new System.Data.Objects.ObjectParameter("TypeSubID", typeSubID) :
                new System.Data.Objects.ObjectParameter("TypeSubID", typeof(int));
    
            var severityIDParameter = severityID.HasValue ?
                new System.Data.Objects.ObjectParameter("SeverityID", severityID) :
                new System.Data.Objects.ObjectParameter("SeverityID", typeof(int));
    
            var severitySubIDParameter = severitySubID.HasValue ?
                new System.Data.Objects.ObjectParameter("SeveritySubID", severitySubID) :
                new System.Data.Objects.ObjectParameter("SeveritySubID", typeof(int));
    
            // ClaimID and CauseID are independent nullable ints with no consistency check between
            // them at this level.
            var claimIDParameter = claimID.HasValue ?
                new System.Data.Objects.ObjectParameter("ClaimID", claimID) :
                new System.Data.Objects.ObjectParameter("ClaimID", typeof(int));
    
            var causeIDParameter = causeID.HasValue ?
                new System.Data.Objects.ObjectParameter("CauseID", causeID) :
                new System.Data.Objects.ObjectParameter("CauseID", typeof(int));
    
            // The argument order in this call follows the declaration order of the parameters.
            // Binding is by name, so the order matters for reading the call, not for which value
            // reaches which procedure parameter.
            return this.ExecuteFunction<Nullable<int>>("dqc_spArrivalInspectionStageUpdate", dqcIDParameter, stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, eventTypeIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, parkZoneIDParameter, vinTokenParameter, statusIDParameter, commentsParameter, carrierIDParameter, areaIDParameter, areaSubIDParameter, typeIDParameter, typeSubIDParameter, severityIDParameter, severitySubIDParameter, claimIDParameter, causeIDParameter);
        }
    
        /// <summary>
        /// Fetches papered-stage rows for an AuthorizationID into
        /// dqc_spPaperedStageFetchByAuthorizationID_Result objects, following the same
        /// single-parameter pattern as the arrival-inspection lookups.
        /// </summary>
        public System.Data.Objects.ObjectResult<dqc_spPaperedStageFetchByAuthorizationID_Result> dqc_spPaperedStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            var authorizationIDParameter = authorizationID.HasValue ?
                new System.Data.Objects.ObjectParameter("AuthorizationID", authorizationID) :
                new System.Data.Objects.ObjectParameter("AuthorizationID", typeof(int));
    
            // The procedure runs when ExecuteFunction is called, and its rows are materialized one
            // by one during enumeration.
            return this.ExecuteFunction<dqc_spPaperedStageFetchByAuthorizationID_Result>("dqc_spPaperedStageFetchByAuthorizationID", authorizationIDParameter);
        }
    
        /// <summary>
        /// Papered-stage lookup keyed on AuthorizationRequestID. A null key reaches the procedure
        /// as a NULL int.
        /// </summary>
        public System.Data.Objects.ObjectResult<dqc_spPaperedStageFetchByAuthorizationRequestID_Result> dqc_spPaperedStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            var authorizationRequestIDParameter = authorizationRequestID.HasValue ?
                new System.Data.Objects.ObjectParameter("AuthorizationRequestID", authorizationRequestID) :
                new System.Data.Objects.ObjectParameter("AuthorizationRequestID", typeof(int));
    
            return this.ExecuteFunction<dqc_spPaperedStageFetchByAuthorizationRequestID_Result>("dqc_spPaperedStageFetchByAuthorizationRequestID", authorizationRequestIDParameter);
        }
    
        /// <summary>
        /// The only fetch keyed on DqcID, so it looks up a single DQC record instead of a group by
        /// authorization or location. It still returns a sequence, which yields nothing when no row
        /// matches.
        /// </summary>
        public System.Data.Objects.ObjectResult<dqc_spPaperedStageFetchByID_Result> dqc_spPaperedStageFetchByID(Nullable<int> dqcID)
        {
            // The parameter is named DqcID, the same name the update methods use for their first
            // argument.
            var dqcIDParameter = dqcID.HasValue ?
                new System.Data.Objects.ObjectParameter("DqcID", dqcID) :
                new System.Data.Objects.ObjectParameter("DqcID", typeof(int));
    
            // Callers that expect one row should take the first element, since this method neither
            // enforces nor checks uniqueness.
            return this.ExecuteFunction<dqc_spPaperedStageFetchByID_Result>("dqc_spPaperedStageFetchByID", dqcIDParameter);
        }
    
        /// <summary>
        /// Fetches papered-stage rows for one LocationID. This is the last of the wrappers, and it
        /// uses the same null-to-typed-parameter rule as every method above.
        /// </summary>
        public System.Data.Objects.ObjectResult<dqc_spPaperedStageFetchByLocationID_Result> dqc_spPaperedStageFetchByLocationID(Nullable<int> locationID)
        {
            var locationIDParameter = locationID.HasValue ?
                new System.Data.Objects.ObjectParameter("LocationID", locationID) :
                new System.Data.Objects.ObjectParameter("LocationID", typeof(int));
    
            // Returns the ObjectResult directly without buffering it, so it can be enumerated only
            // once.
            return this.ExecuteFunction<dqc_spPaperedStageFetchByLocationID_Result>("dqc_spPaperedStageFetchByLocationID", locationIDParameter);
        }
    }
}

#pragma warning restore 1591
