/*
 * Exposes data-quality stored procedures as typed methods on an Entity Framework object context,
 * with one method per procedure. Each method turns its arguments into named ObjectParameter
 * objects and then calls ExecuteFunction with the function-import name. Any argument that is null
 * is sent as a parameter with a declared CLR type but no value. The fetch and select methods take
 * one key and return rows of a matching _Result type. The insert and update methods take a whole
 * row of columns and return a sequence of nullable integers.
 */
namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using Melsabex.RALDERIA.EltaVik.EDI.Entity;
    
    public partial class EDIFVSCMS_DQC_Entities : BaseContext
    {
        /// <summary>
        /// Sends one wholesale-stage row, keyed by dqcID, to dqc_spCasperWholesaleStageUpdate. Its
        /// 29 arguments come in a different order from the securement methods: VIN is fifth here
        /// and Operator ninth. Many neighbouring arguments are int?, so a caller who swaps two
        /// positional arguments still compiles and silently writes wrong columns. Named arguments
        /// at the call site avoid that.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spCasperWholesaleStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, string vIN, Nullable<int> casperEventTypeID, Nullable<int> carrierID, Nullable<System.DateTime> eventDate, string @operator, Nullable<int> shift, Nullable<decimal> tZOffset, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> userID, Nullable<int> statusID, Nullable<int> parkZoneID, string bayLocation, string comment, Nullable<int> dQCReprocessCount, string driver, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID)
        {
            // A null key is not rejected here. The typeof(int) overload builds a parameter with no
            // value, so the procedure receives DqcID as NULL and its own SQL decides what happens.
            var dqcIDParameter = dqcID.HasValue ?
                new ObjectParameter("DqcID", dqcID) :
                new ObjectParameter("DqcID", typeof(int));
    
            // Each block below follows the same pattern: a present value is sent as is, and a
            // missing one becomes a typed NULL. Adding a column to the procedure therefore means
            // adding a block like this and a matching entry in the ExecuteFunction call.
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
            // string is not null, so "" reaches the procedure as an empty string rather than as
            // NULL.
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
    
            // This procedure names the event type CasperEventTypeID, while the securement
            // procedures below use EventTypeID. Copying a block between methods needs the name
            // string changed too.
            var casperEventTypeIDParameter = casperEventTypeID.HasValue ?
                new ObjectParameter("CasperEventTypeID", casperEventTypeID) :
                new ObjectParameter("CasperEventTypeID", typeof(int));
    
            var carrierIDParameter = carrierID.HasValue ?
                new ObjectParameter("CarrierID", carrierID) :
                new ObjectParameter("CarrierID", typeof(int));
    
            var eventDateParameter = eventDate.HasValue ?
                new ObjectParameter("EventDate", eventDate) :
                new ObjectParameter("EventDate", typeof(System.DateTime));
    
            // @operator is the C# escape for the reserved word operator. The database-side
            // parameter name is still the plain string Operator.
            var operatorParameter = @operator != null ?
                new ObjectParameter("Operator", @operator) :
                new ObjectParameter("Operator", typeof(string));
    
            var shiftParameter = shift.HasValue ?
                new ObjectParameter("Shift", shift) :
                new ObjectParameter("Shift", typeof(int));
    
            // The offset travels as decimal, so a fractional value such as 5.5 reaches the
            // procedure unrounded. An int parameter would have truncated it to 5.
            var tZOffsetParameter = tZOffset.HasValue ?
                new ObjectParameter("TZOffset", tZOffset) :
                new ObjectParameter("TZOffset", typeof(decimal));
    
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            // WorkDate and EventDate are separate DateTime parameters. Either can be NULL
            // independently of the other.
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
    
            // The reprocess count is passed through untouched. Any increment has to be done by the
            // caller or inside the procedure.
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
    
            // Nullable bool flags follow the same rule, so false is sent as false and only a
            // missing value becomes NULL. The procedure can therefore tell an explicit false apart
            // from an unspecified flag.
            var markForDeleteParameter = markForDelete.HasValue ?
                new ObjectParameter("MarkForDelete", markForDelete) :
                new ObjectParameter("MarkForDelete", typeof(bool));
    
            var isModifiedParameter = isModified.HasValue ?
                new ObjectParameter("IsModified", isModified) :
                new ObjectParameter("IsModified", typeof(bool));
    
            var reasonCategoryIDParameter = reasonCategoryID.HasValue ?
                new ObjectParameter("ReasonCategoryID", reasonCategoryID) :
                new ObjectParameter("ReasonCategoryID", typeof(int));
    
            // The first string names the function import, and every parameter name string must
            // match that import's parameter names. A mismatch in either surfaces only at run time
            // as an exception, not at compile time. The returned ObjectResult can be enumerated
            // only once, so a caller that needs the value twice should copy it first, for example
            // with ToList or FirstOrDefault.
            return this.ExecuteFunction<Nullable<int>>("dqc_spCasperWholesaleStageUpdate", dqcIDParameter, stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, vINParameter, casperEventTypeIDParameter, carrierIDParameter, eventDateParameter, operatorParameter, shiftParameter, tZOffsetParameter, locationIDParameter, workDateParameter, userIDParameter, statusIDParameter, parkZoneIDParameter, bayLocationParameter, commentParameter, dQCReprocessCountParameter, driverParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter);
        }
    
        /// <summary>
        /// Returns the securement-stage rows that the procedure selects for one authorization ID,
        /// each materialized as the matching _Result type. The method itself always hands back an
        /// ObjectResult, even when the procedure produces no rows, in which case the sequence is
        /// empty.
        /// </summary>
        public ObjectResult<dqc_spCasperSecurementStageFetchByAuthorizationID_Result> dqc_spCasperSecurementStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            // Passing null sends AuthorizationID as NULL. Whether that matches any rows depends
            // entirely on the procedure's WHERE clause.
            var authorizationIDParameter = authorizationID.HasValue ?
                new ObjectParameter("AuthorizationID", authorizationID) :
                new ObjectParameter("AuthorizationID", typeof(int));
    
            // The columns of the procedure's result set are mapped onto the properties of the
            // _Result type. Renaming a column in the procedure without updating that mapping
            // leaves the property unfilled or fails materialization.
            return this.ExecuteFunction<dqc_spCasperSecurementStageFetchByAuthorizationID_Result>("dqc_spCasperSecurementStageFetchByAuthorizationID", authorizationIDParameter);
        }
    
        /// <summary>
        /// Same shape as the authorization fetch, but keyed by the authorization request ID, which
        /// the update and insert methods also carry as a separate column.
        /// </summary>
        public ObjectResult<dqc_spCasperSecurementStageFetchByAuthorizationRequestID_Result> dqc_spCasperSecurementStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            // A null request ID becomes a typed NULL rather than an exception, just as in the
            // other single-key fetches.
            var authorizationRequestIDParameter = authorizationRequestID.HasValue ?
                new ObjectParameter("AuthorizationRequestID", authorizationRequestID) :
                new ObjectParameter("AuthorizationRequestID", typeof(int));
    
            // Like every wrapper here, this runs the procedure through ExecuteFunction and gives
            // back a forward-only result that can be read once.
            return this.ExecuteFunction<dqc_spCasperSecurementStageFetchByAuthorizationRequestID_Result>("dqc_spCasperSecurementStageFetchByAuthorizationRequestID", authorizationRequestIDParameter);
        }
    
        /// <summary>
        /// The parameter is named DqcID here, while dqc_spLoadAllocationStageSelectByID below uses
        /// DQCID. Each string must match its own import exactly as written, so these names cannot
        /// be unified by copy and paste.
        /// </summary>
        public ObjectResult<dqc_spCasperSecurementStageFetchByID_Result> dqc_spCasperSecurementStageFetchByID(Nullable<int> dqcID)
        {
            var dqcIDParameter = dqcID.HasValue ?
                new ObjectParameter("DqcID", dqcID) :
                new ObjectParameter("DqcID", typeof(int));
    
            // The caller decides whether a single row is expected, for example by calling
            // FirstOrDefault. This wrapper does not limit or check the row count.
            return this.ExecuteFunction<dqc_spCasperSecurementStageFetchByID_Result>("dqc_spCasperSecurementStageFetchByID", dqcIDParameter);
        }
    
        /// <summary>
        /// Fetches securement-stage rows for one location. The same single-parameter pattern
        /// applies, so a null location is sent as NULL.
        /// </summary>
        public ObjectResult<dqc_spCasperSecurementStageFetchByLocationID_Result> dqc_spCasperSecurementStageFetchByLocationID(Nullable<int> locationID)
        {
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            // Results are materialized as dqc_spCasperSecurementStageFetchByLocationID_Result, a
            // type distinct from the other fetches even where the columns overlap.
            return this.ExecuteFunction<dqc_spCasperSecurementStageFetchByLocationID_Result>("dqc_spCasperSecurementStageFetchByLocationID", locationIDParameter);
        }
    
        /// <summary>
        /// Writes a securement-stage row identified by dqcID. Its 26 arguments are the 25 of
        /// dqc_spCasperSecurementStageInsert in the same order, with dqcID added in front. A call
        /// can therefore switch between insert and update by adding or dropping only the first
        /// argument.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spCasperSecurementStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, Nullable<int> securementAreaID, Nullable<int> securementSubAreaID, string tireSide, Nullable<int> securementDescriptionID)
        {
            // Here dqcID picks the row to update. Leaving it null sends DqcID as NULL, and the
            // outcome then rests on the procedure.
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
    
            // Operator sits eighth in this signature, after Shift, unlike in the wholesale update,
            // so positional calls cannot be reused across the two.
            var operatorParameter = @operator != null ?
                new ObjectParameter("Operator", @operator) :
                new ObjectParameter("Operator", typeof(string));
    
            var eventDateParameter = eventDate.HasValue ?
                new ObjectParameter("EventDate", eventDate) :
                new ObjectParameter("EventDate", typeof(System.DateTime));
    
            var tZOffsetParameter = tZOffset.HasValue ?
                new ObjectParameter("TZOffset", tZOffset) :
                new ObjectParameter("TZOffset", typeof(decimal));
    
            // This securement procedure takes EventTypeID rather than the CasperEventTypeID used
            // by the wholesale update.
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
    
            // VIN appears near the end here but fifth in the wholesale update. Callers building
            // both calls from one source should bind it by name.
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
    
            var securementAreaIDParameter = securementAreaID.HasValue ?
                new ObjectParameter("SecurementAreaID", securementAreaID) :
                new ObjectParameter("SecurementAreaID", typeof(int));
    
            var securementSubAreaIDParameter = securementSubAreaID.HasValue ?
                new ObjectParameter("SecurementSubAreaID", securementSubAreaID) :
                new ObjectParameter("SecurementSubAreaID", typeof(int));
    
            // TireSide is a free string, so it follows the != null rule and is not checked against
            // any list before being sent.
            var tireSideParameter = tireSide != null ?
                new ObjectParameter("TireSide", tireSide) :
                new ObjectParameter("TireSide", typeof(string));
    
            var securementDescriptionIDParameter = securementDescriptionID.HasValue ?
                new ObjectParameter("SecurementDescriptionID", securementDescriptionID) :
                new ObjectParameter("SecurementDescriptionID", typeof(int));
    
            // The parameters are listed in signature order, each carrying its own name, and the
            // import name must match exactly. The nullable-int result is the only data the caller
            // gets back from the update.
            return this.ExecuteFunction<Nullable<int>>("dqc_spCasperSecurementStageUpdate", dqcIDParameter, stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, eventTypeIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, vINParameter, securementAreaIDParameter, securementSubAreaIDParameter, tireSideParameter, securementDescriptionIDParameter);
        }
    
        /// <summary>
        /// Adds a securement-stage row. It takes every column of the update except the DQC key,
        /// which the caller does not supply.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spCasperSecurementStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, Nullable<int> securementAreaID, Nullable<int> securementSubAreaID, string tireSide, Nullable<int> securementDescriptionID)
        {
            // With no DqcID among the parameters, any key for the new row has to come from the
            // procedure. The nullable-int result is the only value this method returns to the
            // caller.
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
    
            // MarkForDelete and IsModified are sent on insert just as on update, so a new row can
            // be created already flagged.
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
    
            var securementAreaIDParameter = securementAreaID.HasValue ?
                new ObjectParameter("SecurementAreaID", securementAreaID) :
                new ObjectParameter("SecurementAreaID", typeof(int));
    
            var securementSubAreaIDParameter = securementSubAreaID.HasValue ?
                new ObjectParameter("SecurementSubAreaID", securementSubAreaID) :
                new ObjectParameter("SecurementSubAreaID", typeof(int));
    
            var tireSideParameter = tireSide != null ?
                new ObjectParameter("TireSide", tireSide) :
                new ObjectParameter("TireSide", typeof(string));
    
            // SecurementDescriptionID closes the list, mirroring the update method, and follows
            // the int? pattern used for the other securement IDs.
            var securementDescriptionIDParameter = securementDescriptionID.HasValue ?
                new ObjectParameter("SecurementDescriptionID", securementDescriptionID) :
                new ObjectParameter("SecurementDescriptionID", typeof(int));
    
            // The call mirrors the update call minus dqcIDParameter. A column added to one of the
            // two procedures needs the same change in the other method to keep them aligned.
            return this.ExecuteFunction<Nullable<int>>("dqc_spCasperSecurementStageInsert", stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, eventTypeIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, vINParameter, securementAreaIDParameter, securementSubAreaIDParameter, tireSideParameter, securementDescriptionIDParameter);
        }
    
        /// <summary>
        /// Fetches load-allocation stage rows for one EDI partner. A null partner ID reaches the
        /// procedure as a typed NULL, not as zero.
        /// </summary>
        public ObjectResult<dqc_spLoadAllocationStageFetchByEDIPartnerID_Result> dqc_spLoadAllocationStageFetchByEDIPartnerID(Nullable<int> eDIPartnerID)
        {
            // The parameter name EDIPartnerID keeps the casing of the import. The C# argument
            // eDIPartnerID only differs in its first letter.
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new ObjectParameter("EDIPartnerID", typeof(int));
    
            // Rows come back as dqc_spLoadAllocationStageFetchByEDIPartnerID_Result and, like
            // every result here, can be enumerated once.
            return this.ExecuteFunction<dqc_spLoadAllocationStageFetchByEDIPartnerID_Result>("dqc_spLoadAllocationStageFetchByEDIPartnerID", eDIPartnerIDParameter);
        }
    
        /// <summary>
        /// Selects load-allocation stage rows by their DQC ID. Despite the name, the wrapper does
        /// not limit the result to one row.
        /// </summary>
        public ObjectResult<dqc_spLoadAllocationStageSelectByID_Result> dqc_spLoadAllocationStageSelectByID(Nullable<int> dQCID)
        {
            // The name DQCID is spelled in capitals here, unlike DqcID in the securement methods.
            // It must match this import's own parameter.
            var dQCIDParameter = dQCID.HasValue ?
                new ObjectParameter("DQCID", dQCID) :
                new ObjectParameter("DQCID", typeof(int));
    
            // Enumerating the ObjectResult reads the rows. Calling ToList or FirstOrDefault is the
            // usual way to keep them past a single pass.
            return this.ExecuteFunction<dqc_spLoadAllocationStageSelectByID_Result>("dqc_spLoadAllocationStageSelectByID", dQCIDParameter);
        }
    }
}
