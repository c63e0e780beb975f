/*
 * Exposes stored-procedure calls for inventory, outgate and arrival stage records as typed methods
 * on an Entity Framework object context. Each method turns every argument into an ObjectParameter,
 * sending a typed null when the argument is absent, and then runs the named function import
 * through the base context's ExecuteFunction. The insert and update calls carry a long shared run
 * of stage fields followed by a few fields that differ per stage kind, while the fetch calls take
 * a single key. The methods share no state besides the context and its connection, and none needs
 * another to be called first.
 */
using System;
namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    public partial class EDIFVSCMS_DQC_Entities : BaseContext
    {
        /// <summary>
        /// Runs the inventory stage update procedure for the row keyed by dqcID and yields a
        /// sequence of nullable ints, whatever the procedure selects. Its first twenty-two
        /// arguments match the outgate update's, and the last three (park zone, bay location,
        /// status) belong to this stage kind alone. Any argument may be null; the procedure then
        /// receives a database null for that field, so whether a null clears a column or leaves it
        /// untouched is decided by the procedure, not here.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> dqc_spInventoryStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vinToken, Nullable<int> parkZoneID, string bayLocation, Nullable<int> statusID)
        {
            // Every parameter follows one pattern. With a value, the Nullable<int> boxes to a
            // plain int and the parameter takes that value and its type. Without one, only the
            // type int is given, so the parameter is still declared but carries no value. For
            // example, dqcID = 42 yields "DqcID" = 42, while dqcID = null yields "DqcID" typed as
            // int with a null Value. The quoted name must match the function import's parameter
            // name in the model.
            var dqcIDParameter = dqcID.HasValue ?
                new System.Data.Objects.ObjectParameter("DqcID", dqcID) :
                new System.Data.Objects.ObjectParameter("DqcID", typeof(int));
    
            var stageIDParameter = stageID.HasValue ?
                new System.Data.Objects.ObjectParameter("StageID", stageID) :
                new System.Data.Objects.ObjectParameter("StageID", typeof(int));
    
            // The source IDs are plain ints sent as given; nothing here checks them against any
            // list, so an unknown ID only fails if the procedure or a database constraint rejects
            // it.
            var casperSourceIDParameter = casperSourceID.HasValue ?
                new System.Data.Objects.ObjectParameter("CasperSourceID", casperSourceID) :
                new System.Data.Objects.ObjectParameter("CasperSourceID", typeof(int));
    
            var eventSourceIDParameter = eventSourceID.HasValue ?
                new System.Data.Objects.ObjectParameter("EventSourceID", eventSourceID) :
                new System.Data.Objects.ObjectParameter("EventSourceID", typeof(int));
    
            var locationIDParameter = locationID.HasValue ?
                new System.Data.Objects.ObjectParameter("LocationID", locationID) :
                new System.Data.Objects.ObjectParameter("LocationID", typeof(int));
    
            // Dates go out exactly as passed, with no conversion to another zone here; the offset
            // travels separately in TZOffset, so pairing a date with its offset is left to the
            // caller and the procedure.
            var workDateParameter = workDate.HasValue ?
                new System.Data.Objects.ObjectParameter("WorkDate", workDate) :
                new System.Data.Objects.ObjectParameter("WorkDate", typeof(System.DateTime));
    
            // Shift is an ordinary nullable int; no range is checked, so zero or a negative number
            // reaches the procedure unchanged.
            var shiftParameter = shift.HasValue ?
                new System.Data.Objects.ObjectParameter("Shift", shift) :
                new System.Data.Objects.ObjectParameter("Shift", typeof(int));
    
            // Reference-type arguments are tested against null instead of HasValue, so an empty
            // string is not treated as absent and is sent as a value. The @ prefix only lets the
            // reserved word operator serve as a C# parameter name; the database parameter is still
            // named "Operator".
            var operatorParameter = @operator != null ?
                new System.Data.Objects.ObjectParameter("Operator", @operator) :
                new System.Data.Objects.ObjectParameter("Operator", typeof(string));
    
            var eventDateParameter = eventDate.HasValue ?
                new System.Data.Objects.ObjectParameter("EventDate", eventDate) :
                new System.Data.Objects.ObjectParameter("EventDate", typeof(System.DateTime));
    
            // TZOffset is a decimal, so fractional values pass without rounding here; when absent,
            // the parameter is typed decimal so the provider can still declare it.
            var tZOffsetParameter = tZOffset.HasValue ?
                new System.Data.Objects.ObjectParameter("TZOffset", tZOffset) :
                new System.Data.Objects.ObjectParameter("TZOffset", typeof(decimal));
    
            var eventTypeIDParameter = eventTypeID.HasValue ?
                new System.Data.Objects.ObjectParameter("EventTypeID", eventTypeID) :
                new System.Data.Objects.ObjectParameter("EventTypeID", typeof(int));
    
            var authorizationRequestIDParameter = authorizationRequestID.HasValue ?
                new System.Data.Objects.ObjectParameter("AuthorizationRequestID", authorizationRequestID) :
                new System.Data.Objects.ObjectParameter("AuthorizationRequestID", typeof(int));
    
            // The corrected stage ID and parent ID are sent as independent values; nothing here
            // checks that they point at existing rows or that a row is not its own parent.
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
    
            // The two flags are tri-state from the caller's side: true, false or null, and null
            // reaches the procedure as a database null, not as false.
            var markForDeleteParameter = markForDelete.HasValue ?
                new System.Data.Objects.ObjectParameter("MarkForDelete", markForDelete) :
                new System.Data.Objects.ObjectParameter("MarkForDelete", typeof(bool));
    
            var isModifiedParameter = isModified.HasValue ?
                new System.Data.Objects.ObjectParameter("IsModified", isModified) :
                new System.Data.Objects.ObjectParameter("IsModified", typeof(bool));
    
            var reasonCategoryIDParameter = reasonCategoryID.HasValue ?
                new System.Data.Objects.ObjectParameter("ReasonCategoryID", reasonCategoryID) :
                new System.Data.Objects.ObjectParameter("ReasonCategoryID", typeof(int));
    
            // The reprocess count is forwarded as given; nothing in this method increments it, so
            // the value stored is whatever the caller passes.
            var dQCReprocessCountParameter = dQCReprocessCount.HasValue ?
                new System.Data.Objects.ObjectParameter("DQCReprocessCount", dQCReprocessCount) :
                new System.Data.Objects.ObjectParameter("DQCReprocessCount", typeof(int));
    
            var vinTokenParameter = vinToken != null ?
                new System.Data.Objects.ObjectParameter("VinToken", vinToken) :
                new System.Data.Objects.ObjectParameter("VinToken", typeof(string));
    
            // Park zone, bay location and status are the inventory-specific fields; bay location
            // is a free string, tested against null like the other strings.
            var parkZoneIDParameter = parkZoneID.HasValue ?
                new System.Data.Objects.ObjectParameter("ParkZoneID", parkZoneID) :
                new System.Data.Objects.ObjectParameter("ParkZoneID", typeof(int));
    
            var bayLocationParameter = bayLocation != null ?
                new System.Data.Objects.ObjectParameter("BayLocation", bayLocation) :
                new System.Data.Objects.ObjectParameter("BayLocation", typeof(string));
    
            var statusIDParameter = statusID.HasValue ?
                new System.Data.Objects.ObjectParameter("StatusID", statusID) :
                new System.Data.Objects.ObjectParameter("StatusID", typeof(int));
    
            // ExecuteFunction runs the function import whose name is the first string, which must
            // match the model's import name exactly, and receives the parameters in the order
            // declared above. The returned ObjectResult streams from a data reader and can be
            // enumerated only once, so a caller needing the values twice should copy them first,
            // for example with ToList. A database error surfaces as an exception from the provider
            // rather than as an empty result.
            return base.ExecuteFunction<Nullable<int>>("dqc_spInventoryStageUpdate", dqcIDParameter, stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, eventTypeIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, vinTokenParameter, parkZoneIDParameter, bayLocationParameter, statusIDParameter);
        }
    
        /// <summary>
        /// Fetches outgate stage rows linked to one authorization ID, shaped as the generated
        /// result type. A null ID is sent as a database null, and what rows that matches depends on
        /// the procedure.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spOutgateStageFetchByAuthorizationID_Result> dqc_spOutgateStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            var authorizationIDParameter = authorizationID.HasValue ?
                new System.Data.Objects.ObjectParameter("AuthorizationID", authorizationID) :
                new System.Data.Objects.ObjectParameter("AuthorizationID", typeof(int));
    
            // Each result object is filled from the procedure's columns by name, so a column
            // renamed in the procedure but not in the model fails when the rows are read, not when
            // this method is called.
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spOutgateStageFetchByAuthorizationID_Result>("dqc_spOutgateStageFetchByAuthorizationID", authorizationIDParameter);
        }
    
        /// <summary>
        /// Same shape as the authorization fetch, keyed instead by authorization request ID; both
        /// IDs are separate fields in the insert and update calls, so a stage row can be looked up
        /// through either.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spOutgateStageFetchByAuthorizationRequestID_Result> dqc_spOutgateStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            var authorizationRequestIDParameter = authorizationRequestID.HasValue ?
                new System.Data.Objects.ObjectParameter("AuthorizationRequestID", authorizationRequestID) :
                new System.Data.Objects.ObjectParameter("AuthorizationRequestID", typeof(int));
    
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spOutgateStageFetchByAuthorizationRequestID_Result>("dqc_spOutgateStageFetchByAuthorizationRequestID", authorizationRequestIDParameter);
        }
    
        /// <summary>
        /// Fetches outgate stage rows for one location ID; the procedure decides any ordering or
        /// filtering beyond the location.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spOutgateStageFetchByLocationID_Result> dqc_spOutgateStageFetchByLocationID(Nullable<int> locationID)
        {
            var locationIDParameter = locationID.HasValue ?
                new System.Data.Objects.ObjectParameter("LocationID", locationID) :
                new System.Data.Objects.ObjectParameter("LocationID", typeof(int));
    
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spOutgateStageFetchByLocationID_Result>("dqc_spOutgateStageFetchByLocationID", locationIDParameter);
        }
    
        /// <summary>
        /// Inserts an outgate stage record. Unlike the update calls it takes no dqcID, and it
        /// yields nullable decimals instead of nullable ints, so a caller that wants an int must
        /// convert each value; for example, a returned 17m gives 17 through (int?)value. Its
        /// trailing arguments, possessor, carrier ID and comments, are the same three the outgate
        /// update takes.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<decimal>> dqc_spOutgateStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vinToken, string possessor, Nullable<int> carrierID, string comments)
        {
            // The arguments from stageID through vinToken appear in the same order as the shared
            // part of both update calls, so code that builds one call can be checked against the
            // other field by field.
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
    
            // Authorization request ID and authorization ID are separate parameters; one can be
            // set while the other is null, and each fetch method below looks rows up by one of
            // them.
            var authorizationRequestIDParameter = authorizationRequestID.HasValue ?
                new System.Data.Objects.ObjectParameter("AuthorizationRequestID", authorizationRequestID) :
                new System.Data.Objects.ObjectParameter("AuthorizationRequestID", typeof(int));
    
            var correctedStageIDParameter = correctedStageID.HasValue ?
                new System.Data.Objects.ObjectParameter("CorrectedStageID", correctedStageID) :
                new System.Data.Objects.ObjectParameter("CorrectedStageID", typeof(int));
    
            var dQCEventIDParameter = dQCEventID.HasValue ?
                new System.Data.Objects.ObjectParameter("DQCEventID", dQCEventID) :
                new System.Data.Objects.ObjectParameter("DQCEventID", typeof(int));
    
            // The explanation is a free string with no length check here; an overlong value fails
            // only if the procedure or column rejects it.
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
    
            // The VIN token is passed like any other string, with no check of length or format in
            // this method.
            var vinTokenParameter = vinToken != null ?
                new System.Data.Objects.ObjectParameter("VinToken", vinToken) :
                new System.Data.Objects.ObjectParameter("VinToken", typeof(string));
    
            // Possessor and comments are the outgate-specific strings; each is sent as a database
            // null when the argument is null.
            var possessorParameter = possessor != null ?
                new System.Data.Objects.ObjectParameter("Possessor", possessor) :
                new System.Data.Objects.ObjectParameter("Possessor", typeof(string));
    
            // The carrier ID is a nullable int, typed as int when absent so the parameter is
            // declared either way.
            var carrierIDParameter = carrierID.HasValue ?
                new System.Data.Objects.ObjectParameter("CarrierID", carrierID) :
                new System.Data.Objects.ObjectParameter("CarrierID", typeof(int));
    
            var commentsParameter = comments != null ?
                new System.Data.Objects.ObjectParameter("Comments", comments) :
                new System.Data.Objects.ObjectParameter("Comments", typeof(string));
    
            // The result is enumerated lazily from the reader like every ObjectResult here, so the
            // insert has run once this call returns, but any values it selects are read only when
            // the caller enumerates.
            return base.ExecuteFunction<Nullable<decimal>>("dqc_spOutgateStageInsert", stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, eventTypeIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, vinTokenParameter, possessorParameter, carrierIDParameter, commentsParameter);
        }
    
        /// <summary>
        /// Runs the outgate stage update for the row keyed by dqcID and yields nullable ints. Its
        /// first twenty-two arguments are the same as the inventory update's, and it ends with
        /// possessor, carrier ID and comments, as the outgate insert does. As with the other
        /// writes, null arguments arrive as database nulls and their effect is left to the
        /// procedure.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> dqc_spOutgateStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vinToken, string possessor, Nullable<int> carrierID, string comments)
        {
            // The row key comes first, as in the inventory update; a null dqcID is still sent,
            // typed as int, rather than being rejected here.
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
    
            // Same handling as in the inventory update: the C# name carries the @ prefix, the
            // database name does not.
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
    
            // Authorization ID follows parent ID here, the same order as in the insert and the
            // inventory update.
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
    
            var vinTokenParameter = vinToken != null ?
                new System.Data.Objects.ObjectParameter("VinToken", vinToken) :
                new System.Data.Objects.ObjectParameter("VinToken", typeof(string));
    
            var possessorParameter = possessor != null ?
                new System.Data.Objects.ObjectParameter("Possessor", possessor) :
                new System.Data.Objects.ObjectParameter("Possessor", typeof(string));
    
            var carrierIDParameter = carrierID.HasValue ?
                new System.Data.Objects.ObjectParameter("CarrierID", carrierID) :
                new System.Data.Objects.ObjectParameter("CarrierID", typeof(int));
    
            var commentsParameter = comments != null ?
                new System.Data.Objects.ObjectParameter("Comments", comments) :
                new System.Data.Objects.ObjectParameter("Comments", typeof(string));
    
            // The parameter list is the outgate insert's list with DqcID placed in front, in the
            // same order.
            return base.ExecuteFunction<Nullable<int>>("dqc_spOutgateStageUpdate", dqcIDParameter, stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, eventTypeIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, vinTokenParameter, possessorParameter, carrierIDParameter, commentsParameter);
        }
    
        /// <summary>
        /// Fetches arrival stage rows linked to one authorization ID, built like the outgate fetch
        /// with the same key but returning the arrival result type.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spArrivalStageFetchByAuthorizationID_Result> dqc_spArrivalStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            var authorizationIDParameter = authorizationID.HasValue ?
                new System.Data.Objects.ObjectParameter("AuthorizationID", authorizationID) :
                new System.Data.Objects.ObjectParameter("AuthorizationID", typeof(int));
    
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spArrivalStageFetchByAuthorizationID_Result>("dqc_spArrivalStageFetchByAuthorizationID", authorizationIDParameter);
        }
    
        /// <summary>
        /// Arrival counterpart of the outgate fetch by authorization request ID; a null key is sent
        /// as a database null.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spArrivalStageFetchByAuthorizationRequestID_Result> dqc_spArrivalStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            var authorizationRequestIDParameter = authorizationRequestID.HasValue ?
                new System.Data.Objects.ObjectParameter("AuthorizationRequestID", authorizationRequestID) :
                new System.Data.Objects.ObjectParameter("AuthorizationRequestID", typeof(int));
    
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spArrivalStageFetchByAuthorizationRequestID_Result>("dqc_spArrivalStageFetchByAuthorizationRequestID", authorizationRequestIDParameter);
        }
    
        /// <summary>
        /// The only fetch here keyed by dqcID, the same key the update calls take as their first
        /// argument, so it can read back arrival rows by the ID a caller would later pass to an
        /// update.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spArrivalStageFetchByID_Result> dqc_spArrivalStageFetchByID(Nullable<int> dqcID)
        {
            var dqcIDParameter = dqcID.HasValue ?
                new System.Data.Objects.ObjectParameter("DqcID", dqcID) :
                new System.Data.Objects.ObjectParameter("DqcID", typeof(int));
    
            // As with the other fetches, the rows arrive as the generated result type and can be
            // enumerated only once.
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spArrivalStageFetchByID_Result>("dqc_spArrivalStageFetchByID", dqcIDParameter);
        }
    
        /// <summary>
        /// Fetches arrival stage rows for one location ID, mirroring the outgate fetch by location.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spArrivalStageFetchByLocationID_Result> dqc_spArrivalStageFetchByLocationID(Nullable<int> locationID)
        {
            var locationIDParameter = locationID.HasValue ?
                new System.Data.Objects.ObjectParameter("LocationID", locationID) :
                new System.Data.Objects.ObjectParameter("LocationID", typeof(int));
    
            // A location with no matching rows yields an empty sequence rather than null, since
            // ObjectResult is a sequence.
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spArrivalStageFetchByLocationID_Result>("dqc_spArrivalStageFetchByLocationID", locationIDParameter);
        }
    }
}
