/*
 * Exposes several database stored procedures for dqc stage records as typed methods on the entity
 * context. Every method turns each nullable argument into a named ObjectParameter, using a typed
 * null parameter when the argument has no value. It then passes all of them to ExecuteFunction
 * under the procedure's name. There is one update for yard-inspection stages, four single-filter
 * fetches, and an insert and update pair for production-hold stages. No state is kept between
 * calls: every call builds its parameters afresh and returns the ObjectResult that ExecuteFunction
 * produces.
 */
namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel {
    using System;
    using System.Data.Objects;
    using System.Data.Objects.DataClasses;
    
    public partial class EDIFVSCMS_DQC_Entities : BaseContext
    {
        /// <summary>
        /// Sends one yard-inspection stage record to dqc_spYardInspection96IStageUpdate. The dqc ID
        /// comes first, then the stage fields shared with the production-hold methods, then
        /// vinToken, the area, type, severity, damage claim type and cause IDs, and comments. Any
        /// of the 31 arguments may be null, and all 31 are still handed to the procedure, so it
        /// receives the full parameter set on every call. It returns an ObjectResult of nullable
        /// ints whose meaning is set by the procedure.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spYardInspection96IStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vinToken, Nullable<int> areaID, Nullable<int> areaSubID, Nullable<int> typeID, Nullable<int> typeSubID, Nullable<int> severityID, Nullable<int> severitySubID, Nullable<int> damageClaimTypeID, Nullable<int> causeID, string comments)
        {
            // With a value, the parameter carries it. With null, the (name, Type) constructor
            // builds a parameter that has no value but is still typed int, so a typed null is sent
            // instead of the parameter being left out. For example, dqcID = 42 sends 42 and dqcID
            // = null sends a null int.
            var dqcIDParameter = dqcID.HasValue ?
                new ObjectParameter("DqcID", dqcID) :
                new ObjectParameter("DqcID", typeof(int));
    
            // The quoted string, not the C# argument name, is the name this value is sent under.
            // Casing differences such as stageID versus "StageID" therefore come from the string
            // alone.
            var stageIDParameter = stageID.HasValue ?
                new ObjectParameter("StageID", stageID) :
                new ObjectParameter("StageID", typeof(int));
    
            // Every remaining argument follows the same HasValue test. Replacing the typeof
            // fallback with a plain null value would leave the parameter without a type to map.
            var casperSourceIDParameter = casperSourceID.HasValue ?
                new ObjectParameter("CasperSourceID", casperSourceID) :
                new ObjectParameter("CasperSourceID", typeof(int));
    
            var eventSourceIDParameter = eventSourceID.HasValue ?
                new ObjectParameter("EventSourceID", eventSourceID) :
                new ObjectParameter("EventSourceID", typeof(int));
    
            // A null location ID is sent as a null int rather than zero. Callers that mean a real
            // location must pass its ID.
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            // The work date is passed through as a System.DateTime with no conversion here. Any
            // adjustment by time zone is not applied in this method.
            var workDateParameter = workDate.HasValue ?
                new ObjectParameter("WorkDate", workDate) :
                new ObjectParameter("WorkDate", typeof(System.DateTime));
    
            // The shift number is sent unchanged. No range check is made, so out-of-range values
            // are passed on exactly as given.
            var shiftParameter = shift.HasValue ?
                new ObjectParameter("Shift", shift) :
                new ObjectParameter("Shift", typeof(int));
    
            // Strings are tested against null, not emptiness. An empty operator name is sent as an
            // empty string, and only a null reference becomes a typed null string. The @ prefix
            // lets the C# keyword operator serve as the argument name.
            var operatorParameter = @operator != null ?
                new ObjectParameter("Operator", @operator) :
                new ObjectParameter("Operator", typeof(string));
    
            // The event date is a separate value from the work date, and each can be null on its
            // own.
            var eventDateParameter = eventDate.HasValue ?
                new ObjectParameter("EventDate", eventDate) :
                new ObjectParameter("EventDate", typeof(System.DateTime));
    
            // The offset is typed decimal, so a fractional offset such as 5.5 keeps its fraction.
            // A null offset is sent as a null decimal.
            var tZOffsetParameter = tZOffset.HasValue ?
                new ObjectParameter("TZOffset", tZOffset) :
                new ObjectParameter("TZOffset", typeof(decimal));
    
            var eventTypeIDParameter = eventTypeID.HasValue ?
                new ObjectParameter("EventTypeID", eventTypeID) :
                new ObjectParameter("EventTypeID", typeof(int));
    
            var authorizationRequestIDParameter = authorizationRequestID.HasValue ?
                new ObjectParameter("AuthorizationRequestID", authorizationRequestID) :
                new ObjectParameter("AuthorizationRequestID", typeof(int));
    
            // A null corrected stage ID is sent as a typed null. Nothing here checks it against
            // stageID.
            var correctedStageIDParameter = correctedStageID.HasValue ?
                new ObjectParameter("CorrectedStageID", correctedStageID) :
                new ObjectParameter("CorrectedStageID", typeof(int));
    
            var dQCEventIDParameter = dQCEventID.HasValue ?
                new ObjectParameter("DQCEventID", dQCEventID) :
                new ObjectParameter("DQCEventID", typeof(int));
    
            // As with the operator, an empty explanation is passed as an empty string and only
            // null becomes a typed null string.
            var dQCExplanationParameter = dQCExplanation != null ?
                new ObjectParameter("DQCExplanation", dQCExplanation) :
                new ObjectParameter("DQCExplanation", typeof(string));
    
            var parentIDParameter = parentID.HasValue ?
                new ObjectParameter("ParentID", parentID) :
                new ObjectParameter("ParentID", typeof(int));
    
            var authorizationIDParameter = authorizationID.HasValue ?
                new ObjectParameter("AuthorizationID", authorizationID) :
                new ObjectParameter("AuthorizationID", typeof(int));
    
            // A null flag is not turned into false. The procedure receives a null bool, so callers
            // that mean false must pass false explicitly.
            var markForDeleteParameter = markForDelete.HasValue ?
                new ObjectParameter("MarkForDelete", markForDelete) :
                new ObjectParameter("MarkForDelete", typeof(bool));
    
            var isModifiedParameter = isModified.HasValue ?
                new ObjectParameter("IsModified", isModified) :
                new ObjectParameter("IsModified", typeof(bool));
    
            var reasonCategoryIDParameter = reasonCategoryID.HasValue ?
                new ObjectParameter("ReasonCategoryID", reasonCategoryID) :
                new ObjectParameter("ReasonCategoryID", typeof(int));
    
            // The reprocess count is sent as given. It is not incremented or validated here, so
            // zero and negative values pass through unchanged.
            var dQCReprocessCountParameter = dQCReprocessCount.HasValue ?
                new ObjectParameter("DQCReprocessCount", dQCReprocessCount) :
                new ObjectParameter("DQCReprocessCount", typeof(int));
    
            // This stage sends its vehicle identifier under the name VinToken, while the
            // production-hold methods send VIN. The two are different parameter names and are not
            // interchangeable.
            var vinTokenParameter = vinToken != null ?
                new ObjectParameter("VinToken", vinToken) :
                new ObjectParameter("VinToken", typeof(string));
    
            // The area, type, severity, damage claim type and cause values below appear only in
            // this yard-inspection procedure. Each ID and its Sub ID travel as two separate
            // nullable ints.
            var areaIDParameter = areaID.HasValue ?
                new ObjectParameter("AreaID", areaID) :
                new ObjectParameter("AreaID", typeof(int));
    
            var areaSubIDParameter = areaSubID.HasValue ?
                new ObjectParameter("AreaSubID", areaSubID) :
                new ObjectParameter("AreaSubID", typeof(int));
    
            var typeIDParameter = typeID.HasValue ?
                new ObjectParameter("TypeID", typeID) :
                new ObjectParameter("TypeID", typeof(int));
    
            var typeSubIDParameter = typeSubID.HasValue ?
                new ObjectParameter("TypeSubID", typeSubID) :
                new ObjectParameter("TypeSubID", typeof(int));
    
            var severityIDParameter = severityID.HasValue ?
                new ObjectParameter("SeverityID", severityID) :
                new ObjectParameter("SeverityID", typeof(int));
    
            var severitySubIDParameter = severitySubID.HasValue ?
                new ObjectParameter("SeveritySubID", severitySubID) :
                new ObjectParameter("SeveritySubID", typeof(int));
    
            var damageClaimTypeIDParameter = damageClaimTypeID.HasValue ?
                new ObjectParameter("DamageClaimTypeID", damageClaimTypeID) :
                new ObjectParameter("DamageClaimTypeID", typeof(int));
    
            var causeIDParameter = causeID.HasValue ?
                new ObjectParameter("CauseID", causeID) :
                new ObjectParameter("CauseID", typeof(int));
    
            // Comments are free text. An empty string is passed as-is and only null becomes a
            // typed null string.
            var commentsParameter = comments != null ?
                new ObjectParameter("Comments", comments) :
                new ObjectParameter("Comments", typeof(string));
    
            // ExecuteFunction receives the procedure name and all 31 parameters. The ObjectResult
            // it returns can be enumerated only once, so callers that need the values twice should
            // copy them first, for example with ToList.
            return this.ExecuteFunction<Nullable<int>>("dqc_spYardInspection96IStageUpdate", dqcIDParameter, stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, eventTypeIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, vinTokenParameter, areaIDParameter, areaSubIDParameter, typeIDParameter, typeSubIDParameter, severityIDParameter, severitySubIDParameter, damageClaimTypeIDParameter, causeIDParameter, commentsParameter);
        }
    
        /// <summary>
        /// Runs the fetch-by-authorization procedure with a single optional filter and maps each
        /// returned row onto the matching _Result type. A null authorizationID is still sent, as a
        /// null int, and the procedure decides which rows that matches.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spVehicleProductionHoldStageFetchByAuthorizationID_Result> dqc_spVehicleProductionHoldStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            var authorizationIDParameter = authorizationID.HasValue ?
                new ObjectParameter("AuthorizationID", authorizationID) :
                new ObjectParameter("AuthorizationID", typeof(int));
    
            // Rows become _Result objects as the ObjectResult is read. A procedure that returns no
            // rows gives an empty sequence.
            return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spVehicleProductionHoldStageFetchByAuthorizationID_Result>("dqc_spVehicleProductionHoldStageFetchByAuthorizationID", authorizationIDParameter);
        }
    
        /// <summary>
        /// Same one-parameter pattern as the authorization fetch, but the filter is the
        /// authorization request ID and rows map onto the request-specific _Result type.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spVehicleProductionHoldStageFetchByAuthorizationRequestID_Result> dqc_spVehicleProductionHoldStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            var authorizationRequestIDParameter = authorizationRequestID.HasValue ?
                new ObjectParameter("AuthorizationRequestID", authorizationRequestID) :
                new ObjectParameter("AuthorizationRequestID", typeof(int));
    
            return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spVehicleProductionHoldStageFetchByAuthorizationRequestID_Result>("dqc_spVehicleProductionHoldStageFetchByAuthorizationRequestID", authorizationRequestIDParameter);
        }
    
        /// <summary>
        /// Looks up production-hold stage rows by dqc ID, the same key both update methods take as
        /// their first argument. A null ID is sent as a typed null int.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spVehicleProductionHoldStageFetchByID_Result> dqc_spVehicleProductionHoldStageFetchByID(Nullable<int> dqcID)
        {
            var dqcIDParameter = dqcID.HasValue ?
                new ObjectParameter("DqcID", dqcID) :
                new ObjectParameter("DqcID", typeof(int));
    
            return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spVehicleProductionHoldStageFetchByID_Result>("dqc_spVehicleProductionHoldStageFetchByID", dqcIDParameter);
        }
    
        /// <summary>
        /// Fetches production-hold stage rows for one location. As with the other fetches, the one
        /// filter value is optional and is sent as a null int when missing.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spVehicleProductionHoldStageFetchByLocationID_Result> dqc_spVehicleProductionHoldStageFetchByLocationID(Nullable<int> locationID)
        {
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spVehicleProductionHoldStageFetchByLocationID_Result>("dqc_spVehicleProductionHoldStageFetchByLocationID", locationIDParameter);
        }
    
        /// <summary>
        /// Creates a production-hold stage record through dqc_spVehicleProductionHoldStageInsert.
        /// It takes the same 20 shared stage fields as the updates but no dqc ID, followed by VIN,
        /// hold code, hold status, rework company and release authorization name. Its output
        /// arrives as nullable decimals, unlike the nullable ints the two update methods return.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spVehicleProductionHoldStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, Nullable<int> productionHoldCodeID, Nullable<int> productionHoldStatusID, Nullable<int> reworkCompanyID, string releaseAuthorizationName)
        {
            // The insert starts at the stage ID because it takes no dqc ID. Every parameter still
            // gets a typed null when its argument is missing.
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
    
            // Only a null operator becomes a typed null string. An empty string is sent unchanged.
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
    
            // As in the yard-inspection update, a missing delete flag stays a null bool and is not
            // defaulted to false.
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
    
            // Production-hold methods send the vehicle identifier as VIN, not VinToken. An empty
            // string is passed through and only null becomes a typed null string.
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
    
            // The hold code and hold status are two separate nullable ints. Either may be sent
            // alone or both may be null.
            var productionHoldCodeIDParameter = productionHoldCodeID.HasValue ?
                new ObjectParameter("ProductionHoldCodeID", productionHoldCodeID) :
                new ObjectParameter("ProductionHoldCodeID", typeof(int));
    
            var productionHoldStatusIDParameter = productionHoldStatusID.HasValue ?
                new ObjectParameter("ProductionHoldStatusID", productionHoldStatusID) :
                new ObjectParameter("ProductionHoldStatusID", typeof(int));
    
            // A null rework company ID is sent as a null int rather than being omitted.
            var reworkCompanyIDParameter = reworkCompanyID.HasValue ?
                new ObjectParameter("ReworkCompanyID", reworkCompanyID) :
                new ObjectParameter("ReworkCompanyID", typeof(int));
    
            // The release authorization name follows the same string rule: null gives a typed null
            // and any other string, empty included, is sent as given.
            var releaseAuthorizationNameParameter = releaseAuthorizationName != null ?
                new ObjectParameter("ReleaseAuthorizationName", releaseAuthorizationName) :
                new ObjectParameter("ReleaseAuthorizationName", typeof(string));
    
            // All 25 insert parameters go to the procedure on every call. The one-pass
            // ObjectResult yields nullable decimals, so read it once and copy the values if they
            // are needed again.
            return this.ExecuteFunction<Nullable<decimal>>("dqc_spVehicleProductionHoldStageInsert", stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, eventTypeIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, vINParameter, productionHoldCodeIDParameter, productionHoldStatusIDParameter, reworkCompanyIDParameter, releaseAuthorizationNameParameter);
        }
    
        /// <summary>
        /// Updates a production-hold stage record through dqc_spVehicleProductionHoldStageUpdate.
        /// It mirrors the insert argument for argument and adds dqcID at the front, giving 26
        /// values. It returns nullable ints rather than the insert's nullable decimals.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spVehicleProductionHoldStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, Nullable<int> productionHoldCodeID, Nullable<int> productionHoldStatusID, Nullable<int> reworkCompanyID, string releaseAuthorizationName)
        {
            // The dqc ID heads the parameter list, as in the yard-inspection update. A null ID is
            // still sent as a typed null int.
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
    
            // The operator name follows the string rule used throughout: only a null reference
            // becomes a typed null.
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
    
            // A null delete flag reaches the procedure as a null bool, not as false.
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
    
            // VIN is sent under the same name the insert uses, so both production-hold procedures
            // get the identifier under one parameter name.
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
    
            var productionHoldCodeIDParameter = productionHoldCodeID.HasValue ?
                new ObjectParameter("ProductionHoldCodeID", productionHoldCodeID) :
                new ObjectParameter("ProductionHoldCodeID", typeof(int));
    
            var productionHoldStatusIDParameter = productionHoldStatusID.HasValue ?
                new ObjectParameter("ProductionHoldStatusID", productionHoldStatusID) :
                new ObjectParameter("ProductionHoldStatusID", typeof(int));
    
            // A missing rework company ID becomes a typed null int, exactly as in the insert.
            var reworkCompanyIDParameter = reworkCompanyID.HasValue ?
                new ObjectParameter("ReworkCompanyID", reworkCompanyID) :
                new ObjectParameter("ReworkCompanyID", typeof(int));
    
            var releaseAuthorizationNameParameter = releaseAuthorizationName != null ?
                new ObjectParameter("ReleaseAuthorizationName", releaseAuthorizationName) :
                new ObjectParameter("ReleaseAuthorizationName", typeof(string));
    
            // The dqc ID and all 25 insert-equivalent parameters are passed. The returned
            // ObjectResult of nullable ints can be enumerated only once.
            return this.ExecuteFunction<Nullable<int>>("dqc_spVehicleProductionHoldStageUpdate", dqcIDParameter, stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, eventTypeIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, vINParameter, productionHoldCodeIDParameter, productionHoldStatusIDParameter, reworkCompanyIDParameter, releaseAuthorizationNameParameter);
        }
    }
}
