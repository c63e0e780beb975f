/*
 * Wraps a set of stored-procedure function imports so callers can run them with plain nullable C#
 * arguments instead of building ObjectParameter lists themselves. Every method follows one
 * pattern: each argument becomes a named ObjectParameter, which carries its value when one is
 * present or only its CLR type when the argument is null, and the whole set is handed to
 * ExecuteFunction under the procedure's name. The two insert calls return nullable decimals, the
 * update returns nullable ints, and the fetch calls return typed rows filtered by one key. The
 * methods keep no fields of their own, so they can be called in any order on a context instance.
 */
using System;
using System.Data.Objects;
using System.Data.Objects.DataClasses;
using Melsabex.RALDERIA.EltaVik.EDI.Entity;

namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    public partial class EDIFVSCMS_DQC_Entities : BaseContext
    {
        #region Public Methods

        /// <summary>
        /// Builds the 28 arguments for dqc_spArrivalStageInsert and runs it. Each argument becomes
        /// a named parameter. A null argument becomes a typed parameter with no value, which the
        /// procedure receives as a database NULL rather than being left out. The result is an
        /// ObjectResult of nullable decimals. What that decimal holds is decided by the procedure,
        /// not by anything in this method.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spArrivalStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, string token, string sCAC, Nullable<int> carrierID, Nullable<int> parkZoneID, string bayLocation, string eDIComments, Nullable<int> fleetID)
        {
            // Value branch: with stageID = 7 the parameter carries 7, typed as int. Null branch:
            // the typeof(int) constructor still fixes the type, so the provider can declare the
            // parameter even though it has no value.
            ObjectParameter stageIDParameter = stageID.HasValue ?
                new ObjectParameter("StageID", stageID) :
                new ObjectParameter("StageID", typeof (int));

            // The same HasValue test repeats for every nullable value-type argument below. Only
            // the name string and the typeof in the null branch change from block to block.
            ObjectParameter casperSourceIDParameter = casperSourceID.HasValue ?
                new ObjectParameter("CasperSourceID", casperSourceID) :
                new ObjectParameter("CasperSourceID", typeof (int));

            ObjectParameter eventSourceIDParameter = eventSourceID.HasValue ?
                new ObjectParameter("EventSourceID", eventSourceID) :
                new ObjectParameter("EventSourceID", typeof (int));

            // If the typeof in a null branch disagreed with the type of the value branch, the
            // parameter's declared type would depend on whether a value was passed. That is why
            // each pair names the same type.
            ObjectParameter locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof (int));

            // DateTime values pass through unchanged. No time-zone conversion happens here, even
            // though a separate TZOffset is sent alongside.
            ObjectParameter workDateParameter = workDate.HasValue ?
                new ObjectParameter("WorkDate", workDate) :
                new ObjectParameter("WorkDate", typeof (System.DateTime));

            ObjectParameter shiftParameter = shift.HasValue ?
                new ObjectParameter("Shift", shift) :
                new ObjectParameter("Shift", typeof (int));

            // Reference-type arguments are tested with != null instead of HasValue, and only a
            // null reference takes the typed-null branch. The @ prefix only escapes the C#
            // keyword, so the name sent to the procedure is Operator.
            ObjectParameter operatorParameter = @operator != null ?
                new ObjectParameter("Operator", @operator) :
                new ObjectParameter("Operator", typeof (string));

            ObjectParameter eventDateParameter = eventDate.HasValue ?
                new ObjectParameter("EventDate", eventDate) :
                new ObjectParameter("EventDate", typeof (System.DateTime));

            // The offset is a decimal, so a fractional value such as 5.5 keeps its fraction
            // instead of being cut to 5 as an int would be.
            ObjectParameter tZOffsetParameter = tZOffset.HasValue ?
                new ObjectParameter("TZOffset", tZOffset) :
                new ObjectParameter("TZOffset", typeof (decimal));

            ObjectParameter eventTypeIDParameter = eventTypeID.HasValue ?
                new ObjectParameter("EventTypeID", eventTypeID) :
                new ObjectParameter("EventTypeID", typeof (int));

            // The authorization request and authorization ids are sent separately, and either one
            // may be null independently of the other.
            ObjectParameter authorizationRequestIDParameter = authorizationRequestID.HasValue ?
                new ObjectParameter("AuthorizationRequestID", authorizationRequestID) :
                new ObjectParameter("AuthorizationRequestID", typeof (int));

            ObjectParameter correctedStageIDParameter = correctedStageID.HasValue ?
                new ObjectParameter("CorrectedStageID", correctedStageID) :
                new ObjectParameter("CorrectedStageID", typeof (int));

            ObjectParameter dQCEventIDParameter = dQCEventID.HasValue ?
                new ObjectParameter("DQCEventID", dQCEventID) :
                new ObjectParameter("DQCEventID", typeof (int));

            // The explanation text is sent as given. No trimming or length check happens here, so
            // any limit is enforced by the database.
            ObjectParameter dQCExplanationParameter = dQCExplanation != null ?
                new ObjectParameter("DQCExplanation", dQCExplanation) :
                new ObjectParameter("DQCExplanation", typeof (string));

            ObjectParameter parentIDParameter = parentID.HasValue ?
                new ObjectParameter("ParentID", parentID) :
                new ObjectParameter("ParentID", typeof (int));

            ObjectParameter authorizationIDParameter = authorizationID.HasValue ?
                new ObjectParameter("AuthorizationID", authorizationID) :
                new ObjectParameter("AuthorizationID", typeof (int));

            // Booleans follow the same rule. A null markForDelete becomes a bool-typed NULL, which
            // the procedure sees as different from false.
            ObjectParameter markForDeleteParameter = markForDelete.HasValue ?
                new ObjectParameter("MarkForDelete", markForDelete) :
                new ObjectParameter("MarkForDelete", typeof (bool));

            ObjectParameter isModifiedParameter = isModified.HasValue ?
                new ObjectParameter("IsModified", isModified) :
                new ObjectParameter("IsModified", typeof (bool));

            ObjectParameter reasonCategoryIDParameter = reasonCategoryID.HasValue ?
                new ObjectParameter("ReasonCategoryID", reasonCategoryID) :
                new ObjectParameter("ReasonCategoryID", typeof (int));

            // The reprocess count is passed straight through and is not incremented here. Any
            // change to it must come from the caller or from the procedure.
            ObjectParameter dQCReprocessCountParameter = dQCReprocessCount.HasValue ?
                new ObjectParameter("DQCReprocessCount", dQCReprocessCount) :
                new ObjectParameter("DQCReprocessCount", typeof (int));

            // The name strings must match the function import's parameter names exactly. Renaming
            // a C# argument is harmless, but editing one of these strings would no longer match
            // the mapping at run time.
            ObjectParameter vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof (string));

            ObjectParameter tokenParameter = token != null ?
                new ObjectParameter("Token", token) :
                new ObjectParameter("Token", typeof (string));

            ObjectParameter sCACParameter = sCAC != null ?
                new ObjectParameter("SCAC", sCAC) :
                new ObjectParameter("SCAC", typeof (string));

            // The arrival-specific fields start at Token and continue through FleetID. The repuve
            // insert further down shares everything before them and none of these.
            ObjectParameter carrierIDParameter = carrierID.HasValue ?
                new ObjectParameter("CarrierID", carrierID) :
                new ObjectParameter("CarrierID", typeof (int));

            ObjectParameter parkZoneIDParameter = parkZoneID.HasValue ?
                new ObjectParameter("ParkZoneID", parkZoneID) :
                new ObjectParameter("ParkZoneID", typeof (int));

            ObjectParameter bayLocationParameter = bayLocation != null ?
                new ObjectParameter("BayLocation", bayLocation) :
                new ObjectParameter("BayLocation", typeof (string));

            ObjectParameter eDICommentsParameter = eDIComments != null ?
                new ObjectParameter("EDIComments", eDIComments) :
                new ObjectParameter("EDIComments", typeof (string));

            // FleetID is the last parameter built. It must also appear in the ExecuteFunction list
            // below, or the value is never sent.
            ObjectParameter fleetIDParameter = fleetID.HasValue ?
                new ObjectParameter("FleetID", fleetID) :
                new ObjectParameter("FleetID", typeof (int));

            // Runs the function import named in the first argument with all 28 parameters. A field
            // added to the procedure needs both a parameter built above and an entry in this list.
            // The returned ObjectResult can be enumerated only once.
            return this.ExecuteFunction<Nullable<decimal>>("dqc_spArrivalStageInsert", stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, eventTypeIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, vINParameter, tokenParameter, sCACParameter, carrierIDParameter, parkZoneIDParameter, bayLocationParameter, eDICommentsParameter, fleetIDParameter);
        }

        /// <summary>
        /// Takes the same 28 fields as the arrival insert plus a leading DqcID, 29 in all. The
        /// result type is nullable int rather than nullable decimal, as its return type declares.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spArrivalStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, string token, string sCAC, Nullable<int> carrierID, Nullable<int> parkZoneID, string bayLocation, string eDIComments, Nullable<int> fleetID)
        {
            // DqcID is built first and listed first in the call, ahead of the 28 fields shared
            // with the insert. A null DqcID is still sent, as an int-typed NULL.
            ObjectParameter dqcIDParameter = dqcID.HasValue ?
                new ObjectParameter("DqcID", dqcID) :
                new ObjectParameter("DqcID", typeof (int));

            // From here down to FleetID, the blocks match the arrival insert one for one. A change
            // to one method's parameter names usually has to be mirrored in the other.
            ObjectParameter stageIDParameter = stageID.HasValue ?
                new ObjectParameter("StageID", stageID) :
                new ObjectParameter("StageID", typeof (int));

            ObjectParameter casperSourceIDParameter = casperSourceID.HasValue ?
                new ObjectParameter("CasperSourceID", casperSourceID) :
                new ObjectParameter("CasperSourceID", typeof (int));

            ObjectParameter eventSourceIDParameter = eventSourceID.HasValue ?
                new ObjectParameter("EventSourceID", eventSourceID) :
                new ObjectParameter("EventSourceID", typeof (int));

            ObjectParameter locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof (int));

            ObjectParameter workDateParameter = workDate.HasValue ?
                new ObjectParameter("WorkDate", workDate) :
                new ObjectParameter("WorkDate", typeof (System.DateTime));

            ObjectParameter shiftParameter = shift.HasValue ?
                new ObjectParameter("Shift", shift) :
                new ObjectParameter("Shift", typeof (int));

            ObjectParameter operatorParameter = @operator != null ?
                new ObjectParameter("Operator", @operator) :
                new ObjectParameter("Operator", typeof (string));

            ObjectParameter eventDateParameter = eventDate.HasValue ?
                new ObjectParameter("EventDate", eventDate) :
                new ObjectParameter("EventDate", typeof (System.DateTime));

            ObjectParameter tZOffsetParameter = tZOffset.HasValue ?
                new ObjectParameter("TZOffset", tZOffset) :
                new ObjectParameter("TZOffset", typeof (decimal));

            ObjectParameter eventTypeIDParameter = eventTypeID.HasValue ?
                new ObjectParameter("EventTypeID", eventTypeID) :
                new ObjectParameter("EventTypeID", typeof (int));

            ObjectParameter authorizationRequestIDParameter = authorizationRequestID.HasValue ?
                new ObjectParameter("AuthorizationRequestID", authorizationRequestID) :
                new ObjectParameter("AuthorizationRequestID", typeof (int));

            ObjectParameter correctedStageIDParameter = correctedStageID.HasValue ?
                new ObjectParameter("CorrectedStageID", correctedStageID) :
                new ObjectParameter("CorrectedStageID", typeof (int));

            ObjectParameter dQCEventIDParameter = dQCEventID.HasValue ?
                new ObjectParameter("DQCEventID", dQCEventID) :
                new ObjectParameter("DQCEventID", typeof (int));

            ObjectParameter dQCExplanationParameter = dQCExplanation != null ?
                new ObjectParameter("DQCExplanation", dQCExplanation) :
                new ObjectParameter("DQCExplanation", typeof (string));

            ObjectParameter parentIDParameter = parentID.HasValue ?
                new ObjectParameter("ParentID", parentID) :
                new ObjectParameter("ParentID", typeof (int));

            ObjectParameter authorizationIDParameter = authorizationID.HasValue ?
                new ObjectParameter("AuthorizationID", authorizationID) :
                new ObjectParameter("AuthorizationID", typeof (int));

            ObjectParameter markForDeleteParameter = markForDelete.HasValue ?
                new ObjectParameter("MarkForDelete", markForDelete) :
                new ObjectParameter("MarkForDelete", typeof (bool));

            // IsModified is passed as the caller gives it. This method does not set it to true
            // just because it performs an update.
            ObjectParameter isModifiedParameter = isModified.HasValue ?
                new ObjectParameter("IsModified", isModified) :
                new ObjectParameter("IsModified", typeof (bool));

            ObjectParameter reasonCategoryIDParameter = reasonCategoryID.HasValue ?
                new ObjectParameter("ReasonCategoryID", reasonCategoryID) :
                new ObjectParameter("ReasonCategoryID", typeof (int));

            ObjectParameter dQCReprocessCountParameter = dQCReprocessCount.HasValue ?
                new ObjectParameter("DQCReprocessCount", dQCReprocessCount) :
                new ObjectParameter("DQCReprocessCount", typeof (int));

            ObjectParameter vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof (string));

            ObjectParameter tokenParameter = token != null ?
                new ObjectParameter("Token", token) :
                new ObjectParameter("Token", typeof (string));

            ObjectParameter sCACParameter = sCAC != null ?
                new ObjectParameter("SCAC", sCAC) :
                new ObjectParameter("SCAC", typeof (string));

            ObjectParameter carrierIDParameter = carrierID.HasValue ?
                new ObjectParameter("CarrierID", carrierID) :
                new ObjectParameter("CarrierID", typeof (int));

            ObjectParameter parkZoneIDParameter = parkZoneID.HasValue ?
                new ObjectParameter("ParkZoneID", parkZoneID) :
                new ObjectParameter("ParkZoneID", typeof (int));

            ObjectParameter bayLocationParameter = bayLocation != null ?
                new ObjectParameter("BayLocation", bayLocation) :
                new ObjectParameter("BayLocation", typeof (string));

            ObjectParameter eDICommentsParameter = eDIComments != null ?
                new ObjectParameter("EDIComments", eDIComments) :
                new ObjectParameter("EDIComments", typeof (string));

            // As in the insert, FleetID closes the field list. The order below differs from the
            // insert only by DqcID coming first.
            ObjectParameter fleetIDParameter = fleetID.HasValue ?
                new ObjectParameter("FleetID", fleetID) :
                new ObjectParameter("FleetID", typeof (int));

            // Returns an ObjectResult of nullable ints. What each int means is defined by the
            // procedure and is not visible here.
            return this.ExecuteFunction<Nullable<int>>("dqc_spArrivalStageUpdate", dqcIDParameter, stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, eventTypeIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, vINParameter, tokenParameter, sCACParameter, carrierIDParameter, parkZoneIDParameter, bayLocationParameter, eDICommentsParameter, fleetIDParameter);
        }

        /// <summary>
        /// Looks up outgate stage rows by DQC id. Each row materializes as
        /// dqc_spOutgateStageFetchByID_Result, whose properties must line up with the columns the
        /// procedure returns.
        /// </summary>
        public ObjectResult<dqc_spOutgateStageFetchByID_Result> dqc_spOutgateStageFetchByID(Nullable<int> dqcID)
        {
            // A null dqcID does not short-circuit the call. It is sent as an int-typed NULL, and
            // the procedure decides what a NULL id returns, possibly no rows.
            ObjectParameter dqcIDParameter = dqcID.HasValue ?
                new ObjectParameter("DqcID", dqcID) :
                new ObjectParameter("DqcID", typeof (int));


            // Rows are read as the ObjectResult is enumerated, so the context must still be alive
            // at that point. Disposing it first leaves the result unreadable.
            return this.ExecuteFunction<dqc_spOutgateStageFetchByID_Result>("dqc_spOutgateStageFetchByID", dqcIDParameter);
        }

        /// <summary>
        /// This is the first of four repuve fetch methods. They differ only in the single key they
        /// filter on and in their result type, and each has exactly one parameter.
        /// </summary>
        public ObjectResult<dqc_spRepuveStageFetchByAuthorizationID_Result> dqc_spRepuveStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            // The null handling matches the other fetches. A missing authorization id goes to the
            // procedure as NULL, not as 0.
            ObjectParameter authorizationIDParameter = authorizationID.HasValue ?
                new ObjectParameter("AuthorizationID", authorizationID) :
                new ObjectParameter("AuthorizationID", typeof (int));


            // Returns dqc_spRepuveStageFetchByAuthorizationID_Result rows. Zero, one or many rows
            // are possible, because ObjectResult makes no single-row guarantee.
            return this.ExecuteFunction<dqc_spRepuveStageFetchByAuthorizationID_Result>("dqc_spRepuveStageFetchByAuthorizationID", authorizationIDParameter);
        }

        /// <summary>
        /// This fetch is filtered by authorization request id instead of authorization id. Both
        /// columns are also supplied to the inserts, so a row can be found through either one.
        /// </summary>
        public ObjectResult<dqc_spRepuveStageFetchByAuthorizationRequestID_Result> dqc_spRepuveStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            // The parameter name AuthorizationRequestID matches the one used in both inserts, so
            // the same column name reaches each procedure.
            ObjectParameter authorizationRequestIDParameter = authorizationRequestID.HasValue ?
                new ObjectParameter("AuthorizationRequestID", authorizationRequestID) :
                new ObjectParameter("AuthorizationRequestID", typeof (int));


            // The result type is specific to this procedure. A column added to its output needs a
            // matching property on that result type before it is read.
            return this.ExecuteFunction<dqc_spRepuveStageFetchByAuthorizationRequestID_Result>("dqc_spRepuveStageFetchByAuthorizationRequestID", authorizationRequestIDParameter);
        }

        /// <summary>
        /// Fetches repuve rows by DQC id, using the same DqcID parameter name as the outgate fetch
        /// and the arrival update.
        /// </summary>
        public ObjectResult<dqc_spRepuveStageFetchByID_Result> dqc_spRepuveStageFetchByID(Nullable<int> dqcID)
        {
            // A null dqcID again becomes an int-typed NULL rather than an exception on the C#
            // side.
            ObjectParameter dqcIDParameter = dqcID.HasValue ?
                new ObjectParameter("DqcID", dqcID) :
                new ObjectParameter("DqcID", typeof (int));


            // Each row comes back as dqc_spRepuveStageFetchByID_Result. The outgate fetch returns
            // a different type even though it is keyed the same way.
            return this.ExecuteFunction<dqc_spRepuveStageFetchByID_Result>("dqc_spRepuveStageFetchByID", dqcIDParameter);
        }

        /// <summary>
        /// This fetch is filtered by location id. Of the four repuve fetches it is the only one
        /// keyed on a field that is not an id of the stage, authorization or request kind.
        /// </summary>
        public ObjectResult<dqc_spRepuveStageFetchByLocationID_Result> dqc_spRepuveStageFetchByLocationID(Nullable<int> locationID)
        {
            // LocationID is the same name used by both inserts and the arrival update.
            ObjectParameter locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof (int));


            // Every row at that location that the procedure returns is enumerated through this one
            // ObjectResult.
            return this.ExecuteFunction<dqc_spRepuveStageFetchByLocationID_Result>("dqc_spRepuveStageFetchByLocationID", locationIDParameter);
        }

        /// <summary>
        /// This is the repuve variant of the stage insert, with 24 arguments. The first 21, from
        /// StageID through VIN, match the arrival insert. After them, TID, FCI and StatusID take
        /// the place of the arrival-only Token, SCAC, CarrierID, ParkZoneID, BayLocation,
        /// EDIComments and FleetID.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spRepuveStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, string tID, string fCI, Nullable<int> statusID)
        {
            ObjectParameter stageIDParameter = stageID.HasValue ?
                new ObjectParameter("StageID", stageID) :
                new ObjectParameter("StageID", typeof (int));

            // These shared blocks are copies of those in the arrival insert. A change to a shared
            // field's name or type has to be made in each method that builds it.
            ObjectParameter casperSourceIDParameter = casperSourceID.HasValue ?
                new ObjectParameter("CasperSourceID", casperSourceID) :
                new ObjectParameter("CasperSourceID", typeof (int));

            ObjectParameter eventSourceIDParameter = eventSourceID.HasValue ?
                new ObjectParameter("EventSourceID", eventSourceID) :
                new ObjectParameter("EventSourceID", typeof (int));

            ObjectParameter locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof (int));

            ObjectParameter workDateParameter = workDate.HasValue ?
                new ObjectParameter("WorkDate", workDate) :
                new ObjectParameter("WorkDate", typeof (System.DateTime));

            ObjectParameter shiftParameter = shift.HasValue ?
                new ObjectParameter("Shift", shift) :
                new ObjectParameter("Shift", typeof (int));

            ObjectParameter operatorParameter = @operator != null ?
                new ObjectParameter("Operator", @operator) :
                new ObjectParameter("Operator", typeof (string));

            ObjectParameter eventDateParameter = eventDate.HasValue ?
                new ObjectParameter("EventDate", eventDate) :
                new ObjectParameter("EventDate", typeof (System.DateTime));

            ObjectParameter tZOffsetParameter = tZOffset.HasValue ?
                new ObjectParameter("TZOffset", tZOffset) :
                new ObjectParameter("TZOffset", typeof (decimal));

            ObjectParameter eventTypeIDParameter = eventTypeID.HasValue ?
                new ObjectParameter("EventTypeID", eventTypeID) :
                new ObjectParameter("EventTypeID", typeof (int));

            // The authorization fields sent here are the same ones the repuve fetches filter on,
            // so rows inserted with them can later be found by those keys.
            ObjectParameter authorizationRequestIDParameter = authorizationRequestID.HasValue ?
                new ObjectParameter("AuthorizationRequestID", authorizationRequestID) :
                new ObjectParameter("AuthorizationRequestID", typeof (int));

            ObjectParameter correctedStageIDParameter = correctedStageID.HasValue ?
                new ObjectParameter("CorrectedStageID", correctedStageID) :
                new ObjectParameter("CorrectedStageID", typeof (int));

            ObjectParameter dQCEventIDParameter = dQCEventID.HasValue ?
                new ObjectParameter("DQCEventID", dQCEventID) :
                new ObjectParameter("DQCEventID", typeof (int));

            ObjectParameter dQCExplanationParameter = dQCExplanation != null ?
                new ObjectParameter("DQCExplanation", dQCExplanation) :
                new ObjectParameter("DQCExplanation", typeof (string));

            ObjectParameter parentIDParameter = parentID.HasValue ?
                new ObjectParameter("ParentID", parentID) :
                new ObjectParameter("ParentID", typeof (int));

            ObjectParameter authorizationIDParameter = authorizationID.HasValue ?
                new ObjectParameter("AuthorizationID", authorizationID) :
                new ObjectParameter("AuthorizationID", typeof (int));

            ObjectParameter markForDeleteParameter = markForDelete.HasValue ?
                new ObjectParameter("MarkForDelete", markForDelete) :
                new ObjectParameter("MarkForDelete", typeof (bool));

            ObjectParameter isModifiedParameter = isModified.HasValue ?
                new ObjectParameter("IsModified", isModified) :
                new ObjectParameter("IsModified", typeof (bool));

            ObjectParameter reasonCategoryIDParameter = reasonCategoryID.HasValue ?
                new ObjectParameter("ReasonCategoryID", reasonCategoryID) :
                new ObjectParameter("ReasonCategoryID", typeof (int));

            // DQCReprocessCount is the last field shared with the arrival insert before VIN and
            // the repuve-only fields.
            ObjectParameter dQCReprocessCountParameter = dQCReprocessCount.HasValue ?
                new ObjectParameter("DQCReprocessCount", dQCReprocessCount) :
                new ObjectParameter("DQCReprocessCount", typeof (int));

            // VIN is the 21st and final shared argument. Everything after it exists only in this
            // method.
            ObjectParameter vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof (string));

            // TID and FCI are strings, so a null sends a string-typed NULL, while any non-null
            // value, however short, is sent as given.
            ObjectParameter tIDParameter = tID != null ?
                new ObjectParameter("TID", tID) :
                new ObjectParameter("TID", typeof (string));

            ObjectParameter fCIParameter = fCI != null ?
                new ObjectParameter("FCI", fCI) :
                new ObjectParameter("FCI", typeof (string));

            // StatusID is the only int-typed field in this method with no counterpart in the
            // arrival insert.
            ObjectParameter statusIDParameter = statusID.HasValue ?
                new ObjectParameter("StatusID", statusID) :
                new ObjectParameter("StatusID", typeof (int));

            // Runs dqc_spRepuveStageInsert with all 24 parameters and returns nullable decimals,
            // the same result type as the arrival insert. There is no repuve update method here to
            // pair with it.
            return this.ExecuteFunction<Nullable<decimal>>("dqc_spRepuveStageInsert", stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, eventTypeIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, vINParameter, tIDParameter, fCIParameter, statusIDParameter);
        }

        #endregion
    }
}
