/*
 * Wraps database function imports for drive-away and inventory stage rows as typed methods on the
 * EDIFVSCMS_DQC_Entities context. Each method turns every argument into an ObjectParameter. If the
 * argument has a value, the parameter carries it; if the argument is null, the parameter carries
 * only its CLR type, so a typed null still reaches the procedure. The parameters and the
 * function-import name then go, in a fixed order, to the inherited ExecuteFunction, and its
 * ObjectResult is returned without being enumerated. The drive-away insert, the drive-away update
 * and the inventory insert share the same twenty stage fields; drive-away adds six transport
 * fields, and inventory adds four parking fields.
 */
using System;
using System.Data.Objects;
using System.Data.Objects.DataClasses;
using Melsabex.RALDERIA.EltaVik.EDI.Entity;

namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    public partial class EDIFVSCMS_DQC_Entities : BaseContext
    {
        /// <summary>
        /// Inserts a drive-away stage row through the dqc_spDriveAwayStageInsert function import.
        /// All 26 arguments are optional in C#; which ones are really required is decided by the
        /// procedure, not checked here. The result is an ObjectResult of nullable decimals, and an
        /// ObjectResult can be enumerated only once. A caller that needs the value should read it
        /// once, for example with FirstOrDefault, and keep that copy.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spDriveAwayStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, Nullable<int> carrierID, Nullable<int> originLocationID, Nullable<int> destinationLocationID, string driver, string plateNumber)
        {
            // This pattern repeats for every value-type argument. With stageID = 42 you get
            // ObjectParameter("StageID", 42). With stageID = null you get
            // ObjectParameter("StageID", typeof(int)), whose Value stays null, so the database
            // receives an int-typed NULL rather than the parameter being dropped.
            var stageIDParameter = stageID.HasValue ?
                new ObjectParameter("StageID", stageID) :
                new ObjectParameter("StageID", typeof(int));

            // A parameter object is built for every argument, even a null one, so the list handed
            // to ExecuteFunction always has the same length and order no matter which values the
            // caller supplied.
            var casperSourceIDParameter = casperSourceID.HasValue ?
                new ObjectParameter("CasperSourceID", casperSourceID) :
                new ObjectParameter("CasperSourceID", typeof(int));

            var eventSourceIDParameter = eventSourceID.HasValue ?
                new ObjectParameter("EventSourceID", eventSourceID) :
                new ObjectParameter("EventSourceID", typeof(int));

            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));

            // The DateTime is passed through unchanged; this method does no time-zone conversion,
            // rounding or range check on workDate.
            var workDateParameter = workDate.HasValue ?
                new ObjectParameter("WorkDate", workDate) :
                new ObjectParameter("WorkDate", typeof(System.DateTime));

            // shift is an int like the IDs, so a null shift becomes an int-typed NULL rather than
            // zero.
            var shiftParameter = shift.HasValue ?
                new ObjectParameter("Shift", shift) :
                new ObjectParameter("Shift", typeof(int));

            // Reference-type arguments are tested with != null instead of HasValue. Only null
            // becomes a typed null parameter; any other string, even one made only of spaces, is
            // sent as given. The @ prefix is needed because operator is a C# keyword, while the
            // database parameter is still named Operator.
            var operatorParameter = @operator != null ?
                new ObjectParameter("Operator", @operator) :
                new ObjectParameter("Operator", typeof(string));

            // eventDate and the following tZOffset travel as separate parameters; this method
            // neither combines them nor checks that they agree.
            var eventDateParameter = eventDate.HasValue ?
                new ObjectParameter("EventDate", eventDate) :
                new ObjectParameter("EventDate", typeof(System.DateTime));

            // The offset is declared as decimal, so a fractional value such as -3.5 is sent
            // exactly, with no rounding; a null offset is sent as a decimal-typed NULL.
            var tZOffsetParameter = tZOffset.HasValue ?
                new ObjectParameter("TZOffset", tZOffset) :
                new ObjectParameter("TZOffset", typeof(decimal));

            var eventTypeIDParameter = eventTypeID.HasValue ?
                new ObjectParameter("EventTypeID", eventTypeID) :
                new ObjectParameter("EventTypeID", typeof(int));

            var authorizationRequestIDParameter = authorizationRequestID.HasValue ?
                new ObjectParameter("AuthorizationRequestID", authorizationRequestID) :
                new ObjectParameter("AuthorizationRequestID", typeof(int));

            // correctedStageID, and parentID below, are plain ints; nothing in this method checks
            // that they point at existing rows, so any such check happens outside it.
            var correctedStageIDParameter = correctedStageID.HasValue ?
                new ObjectParameter("CorrectedStageID", correctedStageID) :
                new ObjectParameter("CorrectedStageID", typeof(int));

            var dQCEventIDParameter = dQCEventID.HasValue ?
                new ObjectParameter("DQCEventID", dQCEventID) :
                new ObjectParameter("DQCEventID", typeof(int));

            // dQCExplanation is free text; no length check or trimming is done here, so an
            // over-long value can only be rejected by the database.
            var dQCExplanationParameter = dQCExplanation != null ?
                new ObjectParameter("DQCExplanation", dQCExplanation) :
                new ObjectParameter("DQCExplanation", typeof(string));

            var parentIDParameter = parentID.HasValue ?
                new ObjectParameter("ParentID", parentID) :
                new ObjectParameter("ParentID", typeof(int));

            var authorizationIDParameter = authorizationID.HasValue ?
                new ObjectParameter("AuthorizationID", authorizationID) :
                new ObjectParameter("AuthorizationID", typeof(int));

            // Boolean flags use the same pattern with typeof(bool). A null flag is sent as NULL,
            // not as false, so the procedure can see three states: true, false or NULL.
            var markForDeleteParameter = markForDelete.HasValue ?
                new ObjectParameter("MarkForDelete", markForDelete) :
                new ObjectParameter("MarkForDelete", typeof(bool));

            var isModifiedParameter = isModified.HasValue ?
                new ObjectParameter("IsModified", isModified) :
                new ObjectParameter("IsModified", typeof(bool));

            var reasonCategoryIDParameter = reasonCategoryID.HasValue ?
                new ObjectParameter("ReasonCategoryID", reasonCategoryID) :
                new ObjectParameter("ReasonCategoryID", typeof(int));

            // dQCReprocessCount is passed exactly as given; this method does not increment it, so
            // any counting has to happen in the caller or the procedure.
            var dQCReprocessCountParameter = dQCReprocessCount.HasValue ?
                new ObjectParameter("DQCReprocessCount", dQCReprocessCount) :
                new ObjectParameter("DQCReprocessCount", typeof(int));

            // From here on the parameters are specific to drive-away stages; the inventory insert
            // replaces these six with VinToken, ParkZoneID, BayLocation and StatusID.
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));

            var carrierIDParameter = carrierID.HasValue ?
                new ObjectParameter("CarrierID", carrierID) :
                new ObjectParameter("CarrierID", typeof(int));

            // originLocationID and destinationLocationID are independent arguments; nothing here
            // stops them from being equal or from both being null.
            var originLocationIDParameter = originLocationID.HasValue ?
                new ObjectParameter("OriginLocationID", originLocationID) :
                new ObjectParameter("OriginLocationID", typeof(int));

            var destinationLocationIDParameter = destinationLocationID.HasValue ?
                new ObjectParameter("DestinationLocationID", destinationLocationID) :
                new ObjectParameter("DestinationLocationID", typeof(int));

            var driverParameter = driver != null ?
                new ObjectParameter("Driver", driver) :
                new ObjectParameter("Driver", typeof(string));

            // plateNumber, like driver, is sent exactly as given, with no trimming or case change.
            var plateNumberParameter = plateNumber != null ?
                new ObjectParameter("PlateNumber", plateNumber) :
                new ObjectParameter("PlateNumber", typeof(string));

            // The first argument must match the function-import name in the model, and the element
            // type Nullable<decimal> decides how the procedure's result column is materialized.
            // Adding or renaming a field means changing the method signature, the ObjectParameter
            // name string and this argument list together.
            return this.ExecuteFunction<Nullable<decimal>>("dqc_spDriveAwayStageInsert", stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, eventTypeIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, vINParameter, carrierIDParameter, originLocationIDParameter, destinationLocationIDParameter, driverParameter, plateNumberParameter);
        }
    
        /// <summary>
        /// Updates a drive-away stage through dqc_spDriveAwayStageUpdate. It takes the same fields
        /// as the insert, in the same order, plus a leading dqcID, the same key that
        /// dqc_spInventoryStageFetchByID takes. Its result elements are nullable int rather than
        /// the insert's nullable decimal, so the two results cannot be read with the same element
        /// type.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spDriveAwayStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, Nullable<int> carrierID, Nullable<int> originLocationID, Nullable<int> destinationLocationID, string driver, string plateNumber)
        {
            // A null dqcID is not rejected here; it is sent as an int-typed NULL, and what happens
            // then is decided by the procedure.
            var dqcIDParameter = dqcID.HasValue ?
                new ObjectParameter("DqcID", dqcID) :
                new ObjectParameter("DqcID", typeof(int));

            // From here to the end of the argument list, parameter building mirrors the drive-away
            // insert one for one, with identical names, types and order.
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

            // Same keyword escape as in the insert; it is the name string "Operator", not the C#
            // identifier, that binds to the procedure parameter.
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

            // In the update too, a null markForDelete or isModified is sent as NULL, not false, so
            // a caller that means false has to pass false explicitly.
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

            // vIN stays a plain string here, while the inventory insert takes vinToken under a
            // different parameter name; the two stage types do not share this parameter.
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));

            var carrierIDParameter = carrierID.HasValue ?
                new ObjectParameter("CarrierID", carrierID) :
                new ObjectParameter("CarrierID", typeof(int));

            var originLocationIDParameter = originLocationID.HasValue ?
                new ObjectParameter("OriginLocationID", originLocationID) :
                new ObjectParameter("OriginLocationID", typeof(int));

            var destinationLocationIDParameter = destinationLocationID.HasValue ?
                new ObjectParameter("DestinationLocationID", destinationLocationID) :
                new ObjectParameter("DestinationLocationID", typeof(int));

            var driverParameter = driver != null ?
                new ObjectParameter("Driver", driver) :
                new ObjectParameter("Driver", typeof(string));

            var plateNumberParameter = plateNumber != null ?
                new ObjectParameter("PlateNumber", plateNumber) :
                new ObjectParameter("PlateNumber", typeof(string));

            // Same argument list as the insert with DqcID first; ExecuteFunction wraps the
            // procedure's int result column in an ObjectResult that can be read only once.
            return this.ExecuteFunction<Nullable<int>>("dqc_spDriveAwayStageUpdate", dqcIDParameter, stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, eventTypeIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, vINParameter, carrierIDParameter, originLocationIDParameter, destinationLocationIDParameter, driverParameter, plateNumberParameter);
        }
    
        /// <summary>
        /// Fetches inventory stage rows by authorization ID, materialized as
        /// dqc_spInventoryStageFetchByAuthorizationID_Result objects. The return type is a
        /// sequence, so zero, one or many rows may come back; when the procedure returns no rows,
        /// the ObjectResult is empty rather than null.
        /// </summary>
        public ObjectResult<dqc_spInventoryStageFetchByAuthorizationID_Result> dqc_spInventoryStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            // Passing null still runs the procedure, with an int-typed NULL as the key; which
            // rows, if any, that matches is up to the procedure.
            var authorizationIDParameter = authorizationID.HasValue ?
                new ObjectParameter("AuthorizationID", authorizationID) :
                new ObjectParameter("AuthorizationID", typeof(int));
    
            // The generic type must match the function import's return type in the model.
            // Enumerate the result once and copy it into a list if the rows are needed more than
            // once.
            return this.ExecuteFunction<dqc_spInventoryStageFetchByAuthorizationID_Result>("dqc_spInventoryStageFetchByAuthorizationID", authorizationIDParameter);
        }
    
        /// <summary>
        /// Same shape as the authorization lookup, but keyed on authorizationRequestID, the value
        /// the insert methods pass as AuthorizationRequestID.
        /// </summary>
        public ObjectResult<dqc_spInventoryStageFetchByAuthorizationRequestID_Result> dqc_spInventoryStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            var authorizationRequestIDParameter = authorizationRequestID.HasValue ?
                new ObjectParameter("AuthorizationRequestID", authorizationRequestID) :
                new ObjectParameter("AuthorizationRequestID", typeof(int));
    
            return this.ExecuteFunction<dqc_spInventoryStageFetchByAuthorizationRequestID_Result>("dqc_spInventoryStageFetchByAuthorizationRequestID", authorizationRequestIDParameter);
        }
    
        /// <summary>
        /// Looks up by dqcID, the same key the drive-away update takes first. Even for an ID lookup
        /// the result is a sequence, so callers pick the element themselves; FirstOrDefault, for
        /// example, gives null when nothing matches.
        /// </summary>
        public ObjectResult<dqc_spInventoryStageFetchByID_Result> dqc_spInventoryStageFetchByID(Nullable<int> dqcID)
        {
            var dqcIDParameter = dqcID.HasValue ?
                new ObjectParameter("DqcID", dqcID) :
                new ObjectParameter("DqcID", typeof(int));
    
            return this.ExecuteFunction<dqc_spInventoryStageFetchByID_Result>("dqc_spInventoryStageFetchByID", dqcIDParameter);
        }
    
        /// <summary>
        /// Keyed on LocationID, the same parameter name the insert methods use for a stage's
        /// location; null sends an int-typed NULL.
        /// </summary>
        public ObjectResult<dqc_spInventoryStageFetchByLocationID_Result> dqc_spInventoryStageFetchByLocationID(Nullable<int> locationID)
        {
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            return this.ExecuteFunction<dqc_spInventoryStageFetchByLocationID_Result>("dqc_spInventoryStageFetchByLocationID", locationIDParameter);
        }
    
        /// <summary>
        /// Inserts an inventory stage row through dqc_spInventoryStageInsert. Its first twenty
        /// arguments match the drive-away insert exactly, in name and order; the last four replace
        /// the drive-away transport fields. Like the drive-away insert, it yields an ObjectResult
        /// of nullable decimals.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spInventoryStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vinToken, Nullable<int> parkZoneID, string bayLocation, Nullable<int> statusID)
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

            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));

            // Same null rule with a DateTime: workDate = null yields ObjectParameter("WorkDate",
            // typeof(System.DateTime)) with a null Value.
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

            // vinToken is sent as an opaque string named VinToken; nothing here derives it from a
            // VIN or checks it against one.
            var vinTokenParameter = vinToken != null ?
                new ObjectParameter("VinToken", vinToken) :
                new ObjectParameter("VinToken", typeof(string));

            // parkZoneID follows the int pattern, so a missing zone is sent as an int-typed NULL,
            // not as zero.
            var parkZoneIDParameter = parkZoneID.HasValue ?
                new ObjectParameter("ParkZoneID", parkZoneID) :
                new ObjectParameter("ParkZoneID", typeof(int));

            // bayLocation is text, so it goes through the != null test instead of HasValue; a null
            // bay is sent as a string-typed NULL.
            var bayLocationParameter = bayLocation != null ?
                new ObjectParameter("BayLocation", bayLocation) :
                new ObjectParameter("BayLocation", typeof(string));

            // statusID is the last argument and follows the same int pattern; a null status is
            // sent as an int-typed NULL.
            var statusIDParameter = statusID.HasValue ?
                new ObjectParameter("StatusID", statusID) :
                new ObjectParameter("StatusID", typeof(int));

            // Twenty-four parameters, matching the method's arguments one for one; the
            // function-import name here must match the mapping in the model for the call to
            // succeed.
            return this.ExecuteFunction<Nullable<decimal>>("dqc_spInventoryStageInsert", stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, eventTypeIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, vinTokenParameter, parkZoneIDParameter, bayLocationParameter, statusIDParameter);
        }
    }
}
