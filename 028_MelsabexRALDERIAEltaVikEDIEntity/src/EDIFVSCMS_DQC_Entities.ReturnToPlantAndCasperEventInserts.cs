/*
 * Exposes four database stored procedures as typed methods on a partial context class built on
 * BaseContext: two stage inserts, one stage update and one fetch by location and company. Each
 * method turns every argument into a named ObjectParameter. The parameter carries the value when
 * one is present and only the CLR type when the argument is null. All parameters then go to the
 * inherited ExecuteFunction under the procedure's name. The methods share no fields and need no
 * call order among themselves; their only shared state is the context instance they run on.
 */
namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using Melsabex.RALDERIA.EltaVik.EDI.Entity;
    
    public partial class EDIFVSCMS_DQC_Entities : BaseContext
    {
        /// <summary>
        /// Calls dqc_spReturnToPlantStageInsert with 21 parameters and returns its rows as nullable
        /// decimals. Every argument is optional at the C# level. A null int, date, decimal, bool or
        /// string becomes a typed parameter with no value, so the procedure receives NULL for it
        /// rather than the call failing here. Most arguments are adjacent Nullable&lt;int&gt;
        /// values, so swapping two of them at a call site still compiles. Named arguments at call
        /// sites avoid that mix-up.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spReturnToPlantStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN)
        {
            // With a value, for example stageID = 42, this gives a StageID parameter holding 42.
            // With null it gives StageID typed as int with no value, which reaches the procedure
            // as NULL. The typeof form is used because a null value alone carries no type for the
            // parameter to be described with. The same two-way choice repeats for every argument
            // below.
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
    
            // A supplied workDate is passed with its time part intact, since nothing here
            // truncates it. A null one yields a DateTime-typed parameter without a value.
            var workDateParameter = workDate.HasValue ?
                new ObjectParameter("WorkDate", workDate) :
                new ObjectParameter("WorkDate", typeof(System.DateTime));
    
            var shiftParameter = shift.HasValue ?
                new ObjectParameter("Shift", shift) :
                new ObjectParameter("Shift", typeof(int));
    
            // The @ prefix is needed because operator is a C# keyword. Strings are tested against
            // null rather than with HasValue, so an empty string is sent as an empty string, not
            // as NULL.
            var operatorParameter = @operator != null ?
                new ObjectParameter("Operator", @operator) :
                new ObjectParameter("Operator", typeof(string));
    
            var eventDateParameter = eventDate.HasValue ?
                new ObjectParameter("EventDate", eventDate) :
                new ObjectParameter("EventDate", typeof(System.DateTime));
    
            // TZOffset is typed decimal. A fractional offset such as 5.5 reaches ExecuteFunction
            // unchanged, and a null still produces a decimal-typed parameter.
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
    
            // Booleans follow the same rule. False is a value and is sent as false; only null
            // becomes a typed parameter with no value.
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
    
            // The first argument names the function import in the model, and each ObjectParameter
            // name has to correspond to one of its parameters. The returned ObjectResult can be
            // enumerated only once, so a caller needing the value twice must copy it first, for
            // example with FirstOrDefault or ToList.
            return this.ExecuteFunction<Nullable<decimal>>("dqc_spReturnToPlantStageInsert", stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, eventTypeIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, vINParameter);
        }
    
        /// <summary>
        /// Calls dqc_spReturnToPlantStageUpdate with the same 21 values as the insert above plus a
        /// leading dqcID, 22 parameters in all. It returns nullable ints rather than decimals.
        /// After dqcID the argument order matches the insert, so a caller can forward the same
        /// values to either method, adding only dqcID here.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spReturnToPlantStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN)
        {
            // dqcID is the only argument the insert lacks. Like the rest it is optional in C#: a
            // null becomes a DqcID parameter typed int with no value, and what the procedure does
            // with that is decided in the database.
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
    
            // Same keyword escape and null-only check as in the insert, so "" goes through as an
            // empty string.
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
    
            // As in the insert, false and true are values here, and only a null flag is sent as
            // NULL.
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
    
            // The result element type here is Nullable<int>, unlike the Nullable<decimal> of both
            // inserts, so code reading the insert and update results cannot share one element
            // type. The result can still be enumerated only once.
            return this.ExecuteFunction<Nullable<int>>("dqc_spReturnToPlantStageUpdate", dqcIDParameter, stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, eventTypeIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, vINParameter);
        }
    
        /// <summary>
        /// Runs dqc_spPDTStageFetchByLocationIDAndCompanyID and maps each returned row to
        /// dqc_spPDTStageFetchByLocationIDAndCompanyID_Result. Either filter may be null, in which
        /// case NULL is passed for it. How a NULL filter narrows the rows is decided inside the
        /// procedure, not here.
        /// </summary>
        public ObjectResult<dqc_spPDTStageFetchByLocationIDAndCompanyID_Result> dqc_spPDTStageFetchByLocationIDAndCompanyID(Nullable<int> locationID, Nullable<int> companyID)
        {
            // For example, locationID = 7 and companyID = null give a LocationID parameter holding
            // 7 and a CompanyID parameter typed int with no value.
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            var companyIDParameter = companyID.HasValue ?
                new ObjectParameter("CompanyID", companyID) :
                new ObjectParameter("CompanyID", typeof(int));
    
            // Rows are read from the returned ObjectResult as it is enumerated, and only once. A
            // caller that filters or counts the rows more than once needs to materialize them
            // first, for instance with ToList.
            return this.ExecuteFunction<dqc_spPDTStageFetchByLocationIDAndCompanyID_Result>("dqc_spPDTStageFetchByLocationIDAndCompanyID", locationIDParameter, companyIDParameter);
        }
    
        /// <summary>
        /// Calls dqc_spCasperGenericVehicleEventStageInsert with 28 parameters and returns nullable
        /// decimals, like the return-to-plant insert. It shares many argument names with that
        /// method, such as StageID, LocationID, VIN and the DQC and authorization fields, but not
        /// their order. VIN is fourth here and last there, and the date, operator, shift and
        /// location arguments come in a different sequence. Code that feeds both methods from one
        /// source must map each argument by name, not by position.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spCasperGenericVehicleEventStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, string vIN, Nullable<int> casperEventTypeID, Nullable<int> carrierID, Nullable<System.DateTime> eventDate, string @operator, Nullable<int> shift, Nullable<decimal> tZOffset, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> userID, Nullable<int> statusID, Nullable<int> parkZoneID, string bayLocation, string comment, Nullable<int> dQCReprocessCount, string driver, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID)
        {
            var stageIDParameter = stageID.HasValue ?
                new ObjectParameter("StageID", stageID) :
                new ObjectParameter("StageID", typeof(int));
    
            var casperSourceIDParameter = casperSourceID.HasValue ?
                new ObjectParameter("CasperSourceID", casperSourceID) :
                new ObjectParameter("CasperSourceID", typeof(int));
    
            var eventSourceIDParameter = eventSourceID.HasValue ?
                new ObjectParameter("EventSourceID", eventSourceID) :
                new ObjectParameter("EventSourceID", typeof(int));
    
            // VIN is a string, so only null becomes NULL; an empty VIN is sent as an empty string.
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
    
            // CasperEventTypeID and CarrierID have no counterpart in the return-to-plant insert,
            // which takes EventTypeID instead.
            var casperEventTypeIDParameter = casperEventTypeID.HasValue ?
                new ObjectParameter("CasperEventTypeID", casperEventTypeID) :
                new ObjectParameter("CasperEventTypeID", typeof(int));
    
            var carrierIDParameter = carrierID.HasValue ?
                new ObjectParameter("CarrierID", carrierID) :
                new ObjectParameter("CarrierID", typeof(int));
    
            var eventDateParameter = eventDate.HasValue ?
                new ObjectParameter("EventDate", eventDate) :
                new ObjectParameter("EventDate", typeof(System.DateTime));
    
            var operatorParameter = @operator != null ?
                new ObjectParameter("Operator", @operator) :
                new ObjectParameter("Operator", typeof(string));
    
            var shiftParameter = shift.HasValue ?
                new ObjectParameter("Shift", shift) :
                new ObjectParameter("Shift", typeof(int));
    
            var tZOffsetParameter = tZOffset.HasValue ?
                new ObjectParameter("TZOffset", tZOffset) :
                new ObjectParameter("TZOffset", typeof(decimal));
    
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            var workDateParameter = workDate.HasValue ?
                new ObjectParameter("WorkDate", workDate) :
                new ObjectParameter("WorkDate", typeof(System.DateTime));
    
            // UserID, StatusID and ParkZoneID are also specific to this procedure. Each follows
            // the same rule: a value is passed as given, and null becomes an int-typed parameter
            // with no value.
            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));
    
            var statusIDParameter = statusID.HasValue ?
                new ObjectParameter("StatusID", statusID) :
                new ObjectParameter("StatusID", typeof(int));
    
            var parkZoneIDParameter = parkZoneID.HasValue ?
                new ObjectParameter("ParkZoneID", parkZoneID) :
                new ObjectParameter("ParkZoneID", typeof(int));
    
            // BayLocation, Comment and the Driver field below are free-text arguments that this
            // procedure adds over the return-to-plant insert. Each is passed through exactly as
            // given, including empty or whitespace strings.
            var bayLocationParameter = bayLocation != null ?
                new ObjectParameter("BayLocation", bayLocation) :
                new ObjectParameter("BayLocation", typeof(string));
    
            var commentParameter = comment != null ?
                new ObjectParameter("Comment", comment) :
                new ObjectParameter("Comment", typeof(string));
    
            // DQCReprocessCount sits here in the middle of the list, before Driver and the
            // authorization fields, whereas the return-to-plant methods take it second to last.
            var dQCReprocessCountParameter = dQCReprocessCount.HasValue ?
                new ObjectParameter("DQCReprocessCount", dQCReprocessCount) :
                new ObjectParameter("DQCReprocessCount", typeof(int));
    
            var driverParameter = driver != null ?
                new ObjectParameter("Driver", driver) :
                new ObjectParameter("Driver", typeof(string));
    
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
    
            // As elsewhere, false is sent as a value and only a null flag becomes NULL.
            var markForDeleteParameter = markForDelete.HasValue ?
                new ObjectParameter("MarkForDelete", markForDelete) :
                new ObjectParameter("MarkForDelete", typeof(bool));
    
            var isModifiedParameter = isModified.HasValue ?
                new ObjectParameter("IsModified", isModified) :
                new ObjectParameter("IsModified", typeof(bool));
    
            var reasonCategoryIDParameter = reasonCategoryID.HasValue ?
                new ObjectParameter("ReasonCategoryID", reasonCategoryID) :
                new ObjectParameter("ReasonCategoryID", typeof(int));
    
            // The parameter array follows this method's own argument order and is handed to
            // ExecuteFunction under the procedure's name. The returned ObjectResult, like the
            // others, can be read only once.
            return this.ExecuteFunction<Nullable<decimal>>("dqc_spCasperGenericVehicleEventStageInsert", stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, vINParameter, casperEventTypeIDParameter, carrierIDParameter, eventDateParameter, operatorParameter, shiftParameter, tZOffsetParameter, locationIDParameter, workDateParameter, userIDParameter, statusIDParameter, parkZoneIDParameter, bayLocationParameter, commentParameter, dQCReprocessCountParameter, driverParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter);
        }
    }
}
