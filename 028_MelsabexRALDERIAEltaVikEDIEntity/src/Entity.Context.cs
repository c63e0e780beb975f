/*
 * Exposes three database stored procedures as typed methods on a partial Entity Framework object
 * context that derives from BaseContext. Each method turns every argument into a named
 * ObjectParameter, builds a typed null parameter instead when the argument is null, and passes the
 * whole set to ExecuteFunction under the procedure's function import name. The methods share no
 * state beyond the context itself, and none of them depends on another having run first. Each
 * returns an ObjectResult of single scalar values, nullable decimal for the two insert methods and
 * nullable int for the update method.
 */
namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    using System;
    
    public partial class EDIFVSCMS_DQC_Entities : BaseContext
    {
        /// <summary>
        /// Calls dqc_spYardInspectionStageInsert with 34 arguments, one ObjectParameter each, in
        /// the same order as the signature. Every argument is optional at the C# level: value types
        /// are Nullable and strings may be null. Whether the procedure accepts a null for a given
        /// column is decided in the database, not here. The returned ObjectResult yields whatever
        /// nullable decimal values the procedure selects, and like any ObjectResult it can be
        /// enumerated only once, so a caller that needs the value twice must copy it first, for
        /// example with ToList or FirstOrDefault.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<decimal>> dqc_spYardInspectionStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, Nullable<int> parkZoneID, string vinToken, Nullable<int> areaID, Nullable<int> areaSubID, Nullable<int> typeID, Nullable<int> typeSubID, Nullable<int> severityID, Nullable<int> severitySubID, Nullable<int> claimID, Nullable<int> causeID, string bayLocation, Nullable<int> statusID, string comments, Nullable<int> carrierID)
        {
            // Each argument uses this pattern: a present value becomes a parameter carrying that
            // value, and an absent one becomes a parameter that has only a name and a CLR type,
            // with a null Value. The value constructor takes its type from the value itself, so it
            // cannot describe a missing int; the typed form keeps the parameter's type known. For
            // example, stageID = 5 gives StageID = 5 of type int, while stageID = null gives
            // StageID of type int holding null.
            var stageIDParameter = stageID.HasValue ?
                new System.Data.Objects.ObjectParameter("StageID", stageID) :
                new System.Data.Objects.ObjectParameter("StageID", typeof(int));
    
            // The string given as the parameter name, here CasperSourceID, must match the
            // parameter name declared on the function import in the model, not the C# argument
            // name. Renaming only the C# argument is harmless, but changing this string without
            // changing the model breaks the call.
            var casperSourceIDParameter = casperSourceID.HasValue ?
                new System.Data.Objects.ObjectParameter("CasperSourceID", casperSourceID) :
                new System.Data.Objects.ObjectParameter("CasperSourceID", typeof(int));
    
            var eventSourceIDParameter = eventSourceID.HasValue ?
                new System.Data.Objects.ObjectParameter("EventSourceID", eventSourceID) :
                new System.Data.Objects.ObjectParameter("EventSourceID", typeof(int));
    
            var locationIDParameter = locationID.HasValue ?
                new System.Data.Objects.ObjectParameter("LocationID", locationID) :
                new System.Data.Objects.ObjectParameter("LocationID", typeof(int));
    
            // Date arguments use typeof(System.DateTime) for the null case so the parameter still
            // carries a date type when no value is given. A present value is passed unchanged,
            // with no time zone conversion; any offset travels separately in TZOffset.
            var workDateParameter = workDate.HasValue ?
                new System.Data.Objects.ObjectParameter("WorkDate", workDate) :
                new System.Data.Objects.ObjectParameter("WorkDate", typeof(System.DateTime));
    
            // Shift is an int, so a caller passing 0 sends the number 0 to the procedure, not a
            // null. Only an unset Nullable<int>, whose HasValue is false, produces the typed null
            // branch.
            var shiftParameter = shift.HasValue ?
                new System.Data.Objects.ObjectParameter("Shift", shift) :
                new System.Data.Objects.ObjectParameter("Shift", typeof(int));
    
            // Strings are tested against null rather than with HasValue, and only null takes the
            // typed-null branch. An empty string is a real value here: Operator = "" is sent as an
            // empty string, while Operator = null is sent as a null of type string. @operator is
            // written with the @ prefix because operator is a C# keyword.
            var operatorParameter = @operator != null ?
                new System.Data.Objects.ObjectParameter("Operator", @operator) :
                new System.Data.Objects.ObjectParameter("Operator", typeof(string));
    
            var eventDateParameter = eventDate.HasValue ?
                new System.Data.Objects.ObjectParameter("EventDate", eventDate) :
                new System.Data.Objects.ObjectParameter("EventDate", typeof(System.DateTime));
    
            // TZOffset is the only decimal argument, so its null case uses typeof(decimal). A
            // value such as -5.5m is passed exactly as given; the method does no rounding or range
            // check.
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
    
            // DQCExplanation follows the string rule: null becomes a typed null, and any other
            // string, including an empty one, is sent as given. No length is enforced here, so a
            // string longer than the procedure's parameter allows fails or is cut off in the
            // database, not in this method.
            var dQCExplanationParameter = dQCExplanation != null ?
                new System.Data.Objects.ObjectParameter("DQCExplanation", dQCExplanation) :
                new System.Data.Objects.ObjectParameter("DQCExplanation", typeof(string));
    
            var parentIDParameter = parentID.HasValue ?
                new System.Data.Objects.ObjectParameter("ParentID", parentID) :
                new System.Data.Objects.ObjectParameter("ParentID", typeof(int));
    
            var authorizationIDParameter = authorizationID.HasValue ?
                new System.Data.Objects.ObjectParameter("AuthorizationID", authorizationID) :
                new System.Data.Objects.ObjectParameter("AuthorizationID", typeof(int));
    
            // For the bool flags, false and null are different inputs. markForDelete = false sends
            // a false value, while markForDelete = null sends a null of type bool, which the
            // procedure may treat differently from false.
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
    
            var parkZoneIDParameter = parkZoneID.HasValue ?
                new System.Data.Objects.ObjectParameter("ParkZoneID", parkZoneID) :
                new System.Data.Objects.ObjectParameter("ParkZoneID", typeof(int));
    
            // VinToken is passed through as an opaque string, just as it is given; this method
            // does not inspect or format it.
            var vinTokenParameter = vinToken != null ?
                new System.Data.Objects.ObjectParameter("VinToken", vinToken) :
                new System.Data.Objects.ObjectParameter("VinToken", typeof(string));
    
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
    
            var claimIDParameter = claimID.HasValue ?
                new System.Data.Objects.ObjectParameter("ClaimID", claimID) :
                new System.Data.Objects.ObjectParameter("ClaimID", typeof(int));
    
            var causeIDParameter = causeID.HasValue ?
                new System.Data.Objects.ObjectParameter("CauseID", causeID) :
                new System.Data.Objects.ObjectParameter("CauseID", typeof(int));
    
            var bayLocationParameter = bayLocation != null ?
                new System.Data.Objects.ObjectParameter("BayLocation", bayLocation) :
                new System.Data.Objects.ObjectParameter("BayLocation", typeof(string));
    
            var statusIDParameter = statusID.HasValue ?
                new System.Data.Objects.ObjectParameter("StatusID", statusID) :
                new System.Data.Objects.ObjectParameter("StatusID", typeof(int));
    
            var commentsParameter = comments != null ?
                new System.Data.Objects.ObjectParameter("Comments", comments) :
                new System.Data.Objects.ObjectParameter("Comments", typeof(string));
    
            var carrierIDParameter = carrierID.HasValue ?
                new System.Data.Objects.ObjectParameter("CarrierID", carrierID) :
                new System.Data.Objects.ObjectParameter("CarrierID", typeof(int));
    
            // All parameters built above are handed to ExecuteFunction together with the function
            // import name. The ObjectResult is typed Nullable<decimal>, so every row the procedure
            // returns is read as one decimal that may be null. To add an argument to this call,
            // the parameter has to exist on the function import, gain a matching ObjectParameter
            // here and be added to this list; leaving it out of the list means it is never sent.
            return this.ExecuteFunction<Nullable<decimal>>("dqc_spYardInspectionStageInsert", stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, eventTypeIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, parkZoneIDParameter, vinTokenParameter, areaIDParameter, areaSubIDParameter, typeIDParameter, typeSubIDParameter, severityIDParameter, severitySubIDParameter, claimIDParameter, causeIDParameter, bayLocationParameter, statusIDParameter, commentsParameter, carrierIDParameter);
        }
    
        /// <summary>
        /// Calls dqc_spYardInspectionStageUpdate with the same 34 arguments as the yard inspection
        /// insert, in the same order, preceded by one extra dqcID argument, 35 in all. The result
        /// element type is Nullable&lt;int&gt; here, not decimal, so callers cannot reuse the
        /// insert's result handling unchanged. As with the insert, the returned ObjectResult can be
        /// enumerated only once.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> dqc_spYardInspectionStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, Nullable<int> parkZoneID, string vinToken, Nullable<int> areaID, Nullable<int> areaSubID, Nullable<int> typeID, Nullable<int> typeSubID, Nullable<int> severityID, Nullable<int> severitySubID, Nullable<int> claimID, Nullable<int> causeID, string bayLocation, Nullable<int> statusID, string comments, Nullable<int> carrierID)
        {
            // DqcID is the first parameter and the only one the insert method lacks. It follows
            // the same rule: null becomes a typed int null. The method itself does not require it
            // to be present, so a null is passed straight to the procedure.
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
    
            // The blocks from here on build the same parameters, with the same names and types, as
            // the yard inspection insert. A change to one of these procedures' shared parameters
            // usually needs the matching change in both methods.
            var workDateParameter = workDate.HasValue ?
                new System.Data.Objects.ObjectParameter("WorkDate", workDate) :
                new System.Data.Objects.ObjectParameter("WorkDate", typeof(System.DateTime));
    
            var shiftParameter = shift.HasValue ?
                new System.Data.Objects.ObjectParameter("Shift", shift) :
                new System.Data.Objects.ObjectParameter("Shift", typeof(int));
    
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
    
            var parkZoneIDParameter = parkZoneID.HasValue ?
                new System.Data.Objects.ObjectParameter("ParkZoneID", parkZoneID) :
                new System.Data.Objects.ObjectParameter("ParkZoneID", typeof(int));
    
            // VinToken sits after ParkZoneID in this method and in the yard inspection insert, but
            // before ParkZoneID in the correction insert. Code that copies argument lists between
            // these methods has to account for that difference.
            var vinTokenParameter = vinToken != null ?
                new System.Data.Objects.ObjectParameter("VinToken", vinToken) :
                new System.Data.Objects.ObjectParameter("VinToken", typeof(string));
    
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
    
            var claimIDParameter = claimID.HasValue ?
                new System.Data.Objects.ObjectParameter("ClaimID", claimID) :
                new System.Data.Objects.ObjectParameter("ClaimID", typeof(int));
    
            var causeIDParameter = causeID.HasValue ?
                new System.Data.Objects.ObjectParameter("CauseID", causeID) :
                new System.Data.Objects.ObjectParameter("CauseID", typeof(int));
    
            var bayLocationParameter = bayLocation != null ?
                new System.Data.Objects.ObjectParameter("BayLocation", bayLocation) :
                new System.Data.Objects.ObjectParameter("BayLocation", typeof(string));
    
            var statusIDParameter = statusID.HasValue ?
                new System.Data.Objects.ObjectParameter("StatusID", statusID) :
                new System.Data.Objects.ObjectParameter("StatusID", typeof(int));
    
            var commentsParameter = comments != null ?
                new System.Data.Objects.ObjectParameter("Comments", comments) :
                new System.Data.Objects.ObjectParameter("Comments", typeof(string));
    
            // CarrierID is the last parameter of both yard inspection methods; the correction
            // insert has no carrier argument at all.
            var carrierIDParameter = carrierID.HasValue ?
                new System.Data.Objects.ObjectParameter("CarrierID", carrierID) :
                new System.Data.Objects.ObjectParameter("CarrierID", typeof(int));
    
            // Same execution pattern as the insert, with DqcID first in the list, under the update
            // function import name, and the result read as nullable int values.
            return this.ExecuteFunction<Nullable<int>>("dqc_spYardInspectionStageUpdate", dqcIDParameter, stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, eventTypeIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, parkZoneIDParameter, vinTokenParameter, areaIDParameter, areaSubIDParameter, typeIDParameter, typeSubIDParameter, severityIDParameter, severitySubIDParameter, claimIDParameter, causeIDParameter, bayLocationParameter, statusIDParameter, commentsParameter, carrierIDParameter);
        }
    
        /// <summary>
        /// Calls dqc_spCorrectionStageInsert with 29 arguments. The first twenty, from stageID
        /// through dQCReprocessCount, match the yard inspection insert. After that come vinToken
        /// and parkZoneID in swapped order, then productionStatus, bayLocation, bay, row, statusID,
        /// comments and driver. There are no area, type, severity, claim, cause or carrier
        /// arguments. Like the yard inspection insert, it returns nullable decimal values in a
        /// single-use ObjectResult.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<decimal>> dqc_spCorrectionStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vinToken, Nullable<int> parkZoneID, string productionStatus, string bayLocation, string bay, string row, Nullable<int> statusID, string comments, string driver)
        {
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
    
            // VinToken comes before ParkZoneID here, the reverse of the yard inspection methods.
            // Because both parameters are built by name, the swap matters only to callers passing
            // positional arguments: passing them in the yard order would not compile, since one is
            // a string and the other an int.
            var vinTokenParameter = vinToken != null ?
                new System.Data.Objects.ObjectParameter("VinToken", vinToken) :
                new System.Data.Objects.ObjectParameter("VinToken", typeof(string));
    
            var parkZoneIDParameter = parkZoneID.HasValue ?
                new System.Data.Objects.ObjectParameter("ParkZoneID", parkZoneID) :
                new System.Data.Objects.ObjectParameter("ParkZoneID", typeof(int));
    
            // ProductionStatus, Bay, Row and Driver appear only in this method. All four are
            // strings, so each sends a typed string null when null and the given text otherwise,
            // with an empty string sent as empty rather than null.
            var productionStatusParameter = productionStatus != null ?
                new System.Data.Objects.ObjectParameter("ProductionStatus", productionStatus) :
                new System.Data.Objects.ObjectParameter("ProductionStatus", typeof(string));
    
            var bayLocationParameter = bayLocation != null ?
                new System.Data.Objects.ObjectParameter("BayLocation", bayLocation) :
                new System.Data.Objects.ObjectParameter("BayLocation", typeof(string));
    
            // Bay and Row are separate string parameters alongside BayLocation. The method does
            // not combine or check them against each other; all three are passed independently as
            // given.
            var bayParameter = bay != null ?
                new System.Data.Objects.ObjectParameter("Bay", bay) :
                new System.Data.Objects.ObjectParameter("Bay", typeof(string));
    
            var rowParameter = row != null ?
                new System.Data.Objects.ObjectParameter("Row", row) :
                new System.Data.Objects.ObjectParameter("Row", typeof(string));
    
            var statusIDParameter = statusID.HasValue ?
                new System.Data.Objects.ObjectParameter("StatusID", statusID) :
                new System.Data.Objects.ObjectParameter("StatusID", typeof(int));
    
            var commentsParameter = comments != null ?
                new System.Data.Objects.ObjectParameter("Comments", comments) :
                new System.Data.Objects.ObjectParameter("Comments", typeof(string));
    
            // Driver is the last parameter, and the ExecuteFunction call below ends with it to
            // match.
            var driverParameter = driver != null ?
                new System.Data.Objects.ObjectParameter("Driver", driver) :
                new System.Data.Objects.ObjectParameter("Driver", typeof(string));
    
            // Runs the correction procedure with the 29 parameters in signature order, including
            // the swapped VinToken and ParkZoneID. The result is read as nullable decimal values,
            // and the ObjectResult has to be enumerated to obtain them.
            return this.ExecuteFunction<Nullable<decimal>>("dqc_spCorrectionStageInsert", stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, eventTypeIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, vinTokenParameter, parkZoneIDParameter, productionStatusParameter, bayLocationParameter, bayParameter, rowParameter, statusIDParameter, commentsParameter, driverParameter);
        }
    }
}
