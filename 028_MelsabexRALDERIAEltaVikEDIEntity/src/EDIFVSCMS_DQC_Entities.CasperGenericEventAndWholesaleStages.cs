/*
 * Wraps stored-procedure function imports for two kinds of stage record, generic vehicle events
 * and wholesale, as typed methods on the EDIFVSCMS_DQC_Entities object context. Each method turns
 * every argument into one ObjectParameter and hands them, with the function name, to
 * ExecuteFunction. ExecuteFunction runs the procedure and returns an ObjectResult that the caller
 * enumerates. A null argument becomes a parameter that carries only its CLR type, so the procedure
 * still receives that parameter, with a null value. The methods share no state beyond the context
 * itself, and the shown code needs no order of calls. There is one update, eight fetches and one
 * insert.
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
        /// Sends one full generic vehicle event stage row, keyed by dqcID, to the update procedure.
        /// All 29 arguments are optional on the C# side, and each maps to exactly one named
        /// parameter. Every argument is forwarded, so leaving one null sends a null for that
        /// parameter; what the procedure does with it is decided there. The result is a sequence of
        /// nullable ints whose meaning is set by the procedure. An ObjectResult can be enumerated
        /// only once, so copy it, for example with ToList, if it must be read twice.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spCasperGenericVehicleEventStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, string vIN, Nullable<int> casperEventTypeID, Nullable<int> carrierID, Nullable<System.DateTime> eventDate, string @operator, Nullable<int> shift, Nullable<decimal> tZOffset, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> userID, Nullable<int> statusID, Nullable<int> parkZoneID, string bayLocation, string comment, Nullable<int> dQCReprocessCount, string driver, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID)
        {
            // This is the pattern for every nullable value-type argument. With a value, the
            // parameter is built from that value. Without one, it is built from typeof(int), so it
            // has a type for the store call but a null value. The name string, here DqcID, has to
            // match the function import's parameter name in the model.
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
    
            // Reference-type arguments are tested with != null instead of HasValue. An empty
            // string is not null, so "" is sent as an empty value, and only a null reference
            // becomes a database null.
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
    
            var casperEventTypeIDParameter = casperEventTypeID.HasValue ?
                new ObjectParameter("CasperEventTypeID", casperEventTypeID) :
                new ObjectParameter("CasperEventTypeID", typeof(int));
    
            var carrierIDParameter = carrierID.HasValue ?
                new ObjectParameter("CarrierID", carrierID) :
                new ObjectParameter("CarrierID", typeof(int));
    
            // Nullable DateTime values are passed as they are, with no time-zone conversion here;
            // the separate TZOffset argument travels alongside unchanged.
            var eventDateParameter = eventDate.HasValue ?
                new ObjectParameter("EventDate", eventDate) :
                new ObjectParameter("EventDate", typeof(System.DateTime));
    
            // The C# parameter is escaped as @operator because operator is a language keyword; the
            // name sent to the function is plain Operator.
            var operatorParameter = @operator != null ?
                new ObjectParameter("Operator", @operator) :
                new ObjectParameter("Operator", typeof(string));
    
            var shiftParameter = shift.HasValue ?
                new ObjectParameter("Shift", shift) :
                new ObjectParameter("Shift", typeof(int));
    
            // TZOffset is a decimal, not an int, so a fractional offset such as 5.5 passes through
            // exactly; a null sends a typed decimal null.
            var tZOffsetParameter = tZOffset.HasValue ?
                new ObjectParameter("TZOffset", tZOffset) :
                new ObjectParameter("TZOffset", typeof(decimal));
    
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            // WorkDate is a separate parameter from EventDate; both are nullable and forwarded
            // independently, so one may be null while the other is set.
            var workDateParameter = workDate.HasValue ?
                new ObjectParameter("WorkDate", workDate) :
                new ObjectParameter("WorkDate", typeof(System.DateTime));
    
            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));
    
            var statusIDParameter = statusID.HasValue ?
                new ObjectParameter("StatusID", statusID) :
                new ObjectParameter("StatusID", typeof(int));
    
            var parkZoneIDParameter = parkZoneID.HasValue ?
                new ObjectParameter("ParkZoneID", parkZoneID) :
                new ObjectParameter("ParkZoneID", typeof(int));
    
            var bayLocationParameter = bayLocation != null ?
                new ObjectParameter("BayLocation", bayLocation) :
                new ObjectParameter("BayLocation", typeof(string));
    
            var commentParameter = comment != null ?
                new ObjectParameter("Comment", comment) :
                new ObjectParameter("Comment", typeof(string));
    
            // DQCReprocessCount is forwarded exactly as given; this method does not increment or
            // otherwise change it before the call.
            var dQCReprocessCountParameter = dQCReprocessCount.HasValue ?
                new ObjectParameter("DQCReprocessCount", dQCReprocessCount) :
                new ObjectParameter("DQCReprocessCount", typeof(int));
    
            var driverParameter = driver != null ?
                new ObjectParameter("Driver", driver) :
                new ObjectParameter("Driver", typeof(string));
    
            var authorizationRequestIDParameter = authorizationRequestID.HasValue ?
                new ObjectParameter("AuthorizationRequestID", authorizationRequestID) :
                new ObjectParameter("AuthorizationRequestID", typeof(int));
    
            // CorrectedStageID is its own parameter beside StageID; no comparison between the two
            // is made before the call, so equal values are passed through.
            var correctedStageIDParameter = correctedStageID.HasValue ?
                new ObjectParameter("CorrectedStageID", correctedStageID) :
                new ObjectParameter("CorrectedStageID", typeof(int));
    
            var dQCEventIDParameter = dQCEventID.HasValue ?
                new ObjectParameter("DQCEventID", dQCEventID) :
                new ObjectParameter("DQCEventID", typeof(int));
    
            var dQCExplanationParameter = dQCExplanation != null ?
                new ObjectParameter("DQCExplanation", dQCExplanation) :
                new ObjectParameter("DQCExplanation", typeof(string));
    
            // ParentID and AuthorizationID are independent nullable ints; nothing here checks that
            // they refer to existing rows.
            var parentIDParameter = parentID.HasValue ?
                new ObjectParameter("ParentID", parentID) :
                new ObjectParameter("ParentID", typeof(int));
    
            var authorizationIDParameter = authorizationID.HasValue ?
                new ObjectParameter("AuthorizationID", authorizationID) :
                new ObjectParameter("AuthorizationID", typeof(int));
    
            // The two flags are nullable booleans with three states: true, false or null. A null
            // is forwarded as a typed bool null rather than being turned into false.
            var markForDeleteParameter = markForDelete.HasValue ?
                new ObjectParameter("MarkForDelete", markForDelete) :
                new ObjectParameter("MarkForDelete", typeof(bool));
    
            var isModifiedParameter = isModified.HasValue ?
                new ObjectParameter("IsModified", isModified) :
                new ObjectParameter("IsModified", typeof(bool));
    
            // ReasonCategoryID is the last parameter built. The ExecuteFunction call below names
            // each variable once, so a new argument needs both a block here and an entry in that
            // list.
            var reasonCategoryIDParameter = reasonCategoryID.HasValue ?
                new ObjectParameter("ReasonCategoryID", reasonCategoryID) :
                new ObjectParameter("ReasonCategoryID", typeof(int));
    
            // Runs the procedure with all 29 parameters. The generic argument Nullable<int> sets
            // the element type of the returned ObjectResult, so a null value in a result row comes
            // back as a null int. The procedure runs during this call; only reading its output
            // waits for enumeration.
            return this.ExecuteFunction<Nullable<int>>("dqc_spCasperGenericVehicleEventStageUpdate", dqcIDParameter, stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, vINParameter, casperEventTypeIDParameter, carrierIDParameter, eventDateParameter, operatorParameter, shiftParameter, tZOffsetParameter, locationIDParameter, workDateParameter, userIDParameter, statusIDParameter, parkZoneIDParameter, bayLocationParameter, commentParameter, dQCReprocessCountParameter, driverParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter);
        }
    
        /// <summary>
        /// Fetches generic event stage rows for one location, each materialised as
        /// dqc_spCasperGenericVehicleEventStageFetchByLocationID_Result. A null locationID is still
        /// sent, as a typed null, and the procedure decides what that returns.
        /// </summary>
        public ObjectResult<dqc_spCasperGenericVehicleEventStageFetchByLocationID_Result> dqc_spCasperGenericVehicleEventStageFetchByLocationID(Nullable<int> locationID)
        {
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            return this.ExecuteFunction<dqc_spCasperGenericVehicleEventStageFetchByLocationID_Result>("dqc_spCasperGenericVehicleEventStageFetchByLocationID", locationIDParameter);
        }
    
        /// <summary>
        /// Same shape as the location fetch, keyed by AuthorizationID. Its result type belongs to
        /// this procedure alone, so rows from different fetch methods are distinct C# types even if
        /// their columns overlap.
        /// </summary>
        public ObjectResult<dqc_spCasperGenericVehicleEventStageFetchByAuthorizationID_Result> dqc_spCasperGenericVehicleEventStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            var authorizationIDParameter = authorizationID.HasValue ?
                new ObjectParameter("AuthorizationID", authorizationID) :
                new ObjectParameter("AuthorizationID", typeof(int));
    
            return this.ExecuteFunction<dqc_spCasperGenericVehicleEventStageFetchByAuthorizationID_Result>("dqc_spCasperGenericVehicleEventStageFetchByAuthorizationID", authorizationIDParameter);
        }
    
        /// <summary>
        /// Looks up generic event stages by authorization request; the single parameter is named
        /// AuthorizationRequestID to match the import.
        /// </summary>
        public ObjectResult<dqc_spCasperGenericVehicleEventStageFetchByAuthorizationRequestID_Result> dqc_spCasperGenericVehicleEventStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            var authorizationRequestIDParameter = authorizationRequestID.HasValue ?
                new ObjectParameter("AuthorizationRequestID", authorizationRequestID) :
                new ObjectParameter("AuthorizationRequestID", typeof(int));
    
            return this.ExecuteFunction<dqc_spCasperGenericVehicleEventStageFetchByAuthorizationRequestID_Result>("dqc_spCasperGenericVehicleEventStageFetchByAuthorizationRequestID", authorizationRequestIDParameter);
        }
    
        /// <summary>
        /// Fetches by the record key, using the parameter name DqcID with the same casing as the
        /// update method. An ObjectResult is returned even when one row is expected, so callers
        /// take the first element or handle none.
        /// </summary>
        public ObjectResult<dqc_spCasperGenericVehicleEventStageFetchByID_Result> dqc_spCasperGenericVehicleEventStageFetchByID(Nullable<int> dqcID)
        {
            var dqcIDParameter = dqcID.HasValue ?
                new ObjectParameter("DqcID", dqcID) :
                new ObjectParameter("DqcID", typeof(int));
    
            return this.ExecuteFunction<dqc_spCasperGenericVehicleEventStageFetchByID_Result>("dqc_spCasperGenericVehicleEventStageFetchByID", dqcIDParameter);
        }
    
        /// <summary>
        /// Wholesale counterpart of the generic fetch by AuthorizationID. It calls a different
        /// procedure and yields its own result type; only the parameter name is shared.
        /// </summary>
        public ObjectResult<dqc_spCasperWholesaleStageFetchByAuthorizationID_Result> dqc_spCasperWholesaleStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            var authorizationIDParameter = authorizationID.HasValue ?
                new ObjectParameter("AuthorizationID", authorizationID) :
                new ObjectParameter("AuthorizationID", typeof(int));
    
            return this.ExecuteFunction<dqc_spCasperWholesaleStageFetchByAuthorizationID_Result>("dqc_spCasperWholesaleStageFetchByAuthorizationID", authorizationIDParameter);
        }
    
        /// <summary>
        /// Wholesale fetch by authorization request; the only difference from the generic one is
        /// the procedure name and result type.
        /// </summary>
        public ObjectResult<dqc_spCasperWholesaleStageFetchByAuthorizationRequestID_Result> dqc_spCasperWholesaleStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            var authorizationRequestIDParameter = authorizationRequestID.HasValue ?
                new ObjectParameter("AuthorizationRequestID", authorizationRequestID) :
                new ObjectParameter("AuthorizationRequestID", typeof(int));
    
            return this.ExecuteFunction<dqc_spCasperWholesaleStageFetchByAuthorizationRequestID_Result>("dqc_spCasperWholesaleStageFetchByAuthorizationRequestID", authorizationRequestIDParameter);
        }
    
        /// <summary>
        /// Wholesale fetch by the DqcID key; as with the generic fetch, an empty result is an empty
        /// sequence that the caller has to handle.
        /// </summary>
        public ObjectResult<dqc_spCasperWholesaleStageFetchByID_Result> dqc_spCasperWholesaleStageFetchByID(Nullable<int> dqcID)
        {
            var dqcIDParameter = dqcID.HasValue ?
                new ObjectParameter("DqcID", dqcID) :
                new ObjectParameter("DqcID", typeof(int));
    
            return this.ExecuteFunction<dqc_spCasperWholesaleStageFetchByID_Result>("dqc_spCasperWholesaleStageFetchByID", dqcIDParameter);
        }
    
        /// <summary>
        /// Wholesale fetch by location; a null locationID is sent as a typed int null, exactly as
        /// in the other fetches.
        /// </summary>
        public ObjectResult<dqc_spCasperWholesaleStageFetchByLocationID_Result> dqc_spCasperWholesaleStageFetchByLocationID(Nullable<int> locationID)
        {
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            return this.ExecuteFunction<dqc_spCasperWholesaleStageFetchByLocationID_Result>("dqc_spCasperWholesaleStageFetchByLocationID", locationIDParameter);
        }
    
        /// <summary>
        /// Inserts a wholesale stage row. It takes the same 28 fields as the generic update minus
        /// dqcID, so no key is passed in. The procedure returns nullable decimals whose meaning is
        /// set by the procedure. The argument order mirrors the update, so the two parameter lists
        /// can be compared line by line.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spCasperWholesaleStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, string vIN, Nullable<int> casperEventTypeID, Nullable<int> carrierID, Nullable<System.DateTime> eventDate, string @operator, Nullable<int> shift, Nullable<decimal> tZOffset, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> userID, Nullable<int> statusID, Nullable<int> parkZoneID, string bayLocation, string comment, Nullable<int> dQCReprocessCount, string driver, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID)
        {
            // Starts with StageID because there is no key parameter. Each block below repeats the
            // update method's null-to-typed-parameter rule with identical names and types.
            var stageIDParameter = stageID.HasValue ?
                new ObjectParameter("StageID", stageID) :
                new ObjectParameter("StageID", typeof(int));
    
            var casperSourceIDParameter = casperSourceID.HasValue ?
                new ObjectParameter("CasperSourceID", casperSourceID) :
                new ObjectParameter("CasperSourceID", typeof(int));
    
            var eventSourceIDParameter = eventSourceID.HasValue ?
                new ObjectParameter("EventSourceID", eventSourceID) :
                new ObjectParameter("EventSourceID", typeof(int));
    
            // As in the update, an empty VIN string is sent as it is; no trimming or length check
            // happens before the call.
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
    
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
    
            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));
    
            var statusIDParameter = statusID.HasValue ?
                new ObjectParameter("StatusID", statusID) :
                new ObjectParameter("StatusID", typeof(int));
    
            var parkZoneIDParameter = parkZoneID.HasValue ?
                new ObjectParameter("ParkZoneID", parkZoneID) :
                new ObjectParameter("ParkZoneID", typeof(int));
    
            var bayLocationParameter = bayLocation != null ?
                new ObjectParameter("BayLocation", bayLocation) :
                new ObjectParameter("BayLocation", typeof(string));
    
            var commentParameter = comment != null ?
                new ObjectParameter("Comment", comment) :
                new ObjectParameter("Comment", typeof(string));
    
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
    
            var markForDeleteParameter = markForDelete.HasValue ?
                new ObjectParameter("MarkForDelete", markForDelete) :
                new ObjectParameter("MarkForDelete", typeof(bool));
    
            var isModifiedParameter = isModified.HasValue ?
                new ObjectParameter("IsModified", isModified) :
                new ObjectParameter("IsModified", typeof(bool));
    
            var reasonCategoryIDParameter = reasonCategoryID.HasValue ?
                new ObjectParameter("ReasonCategoryID", reasonCategoryID) :
                new ObjectParameter("ReasonCategoryID", typeof(int));
    
            // Executes the insert with 28 parameters. Nothing reaches the database while the
            // ObjectParameter instances above are built; the procedure runs here. Enumerate the
            // ObjectResult once to read the decimal it yields.
            return this.ExecuteFunction<Nullable<decimal>>("dqc_spCasperWholesaleStageInsert", stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, vINParameter, casperEventTypeIDParameter, carrierIDParameter, eventDateParameter, operatorParameter, shiftParameter, tZOffsetParameter, locationIDParameter, workDateParameter, userIDParameter, statusIDParameter, parkZoneIDParameter, bayLocationParameter, commentParameter, dQCReprocessCountParameter, driverParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter);
        }
    }
}
