/*
 * Exposes database stored procedures as typed methods on the EDIFVSCMS_DQC_Entities context: two
 * update calls and four fetches over PDT stage data. Each method turns every argument into a named
 * ObjectParameter, then passes the function-import name and those parameters to ExecuteFunction
 * and returns its ObjectResult unchanged. A null argument still yields a parameter, typed but
 * empty, so the procedure always receives its full parameter list with NULL in that slot. The
 * methods keep no state of their own and do not depend on one another, so they can be called in
 * any order.
 */
namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using Melsabex.RALDERIA.EltaVik.EDI.Entity;

    public partial class EDIFVSCMS_DQC_Entities : BaseContext
    {
        /// <summary>
        /// Sends a staged-for-shipment stage update to the dqc_spStagedForShipmentStageUpdate
        /// function import as 27 parameters and returns the procedure's result as a sequence of
        /// nullable ints. Every argument may be null at the C# level. No value is checked or
        /// defaulted here, so required or invalid combinations surface only as errors or results
        /// from the database call.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spStagedForShipmentStageUpdate(
            Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID,
            Nullable<int> eventSourceID, Nullable<int> locationID,
            Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator,
            Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset,
            Nullable<int> eventTypeID, Nullable<int> authorizationRequestID,
            Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation,
            Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete,
            Nullable<bool> isModified, Nullable<int> reasonCategoryID,
            Nullable<int> dQCReprocessCount, string vINToken, Nullable<int> parkZoneID,
            string bayLocation, string eDIComments, Nullable<int> destinationLocationID,
            Nullable<int> carrierID)
        {
            // Each parameter follows the same pattern: a value is wrapped as it is, while null
            // becomes a parameter carrying only a CLR type. For example, dqcID = 42 gives DqcID =
            // 42, and dqcID = null gives a DqcID parameter of type int with a null value. The type
            // is needed because the provider cannot infer one from a missing value. The string
            // names are what tie each value to the import's parameters, so renaming one here
            // without changing the model breaks the call.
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

            // Dates are passed as System.DateTime with no time-zone conversion. The separate
            // tZOffset decimal below is sent alongside eventDate as its own parameter rather than
            // applied to it.
            var workDateParameter = workDate.HasValue ?
                new ObjectParameter("WorkDate", workDate) :
                new ObjectParameter("WorkDate", typeof(System.DateTime));

            var shiftParameter = shift.HasValue ?
                new ObjectParameter("Shift", shift) :
                new ObjectParameter("Shift", typeof(int));

            // Reference-type arguments are tested with != null instead of HasValue. An empty
            // string is not null, so "" is sent as an empty string, and only a real null becomes a
            // database NULL.
            var operatorParameter = @operator != null ?
                new ObjectParameter("Operator", @operator) :
                new ObjectParameter("Operator", typeof(string));

            var eventDateParameter = eventDate.HasValue ?
                new ObjectParameter("EventDate", eventDate) :
                new ObjectParameter("EventDate", typeof(System.DateTime));

            // tZOffset keeps its decimal type in both branches, so a fractional offset such as 5.5
            // reaches the procedure as 5.5 rather than being rounded to an integer.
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

            // Nullable bools give three states, true, false and NULL. A caller that wants "not
            // specified" must pass null, because false is sent as an actual false.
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

            // The token, bay and comment strings are passed through without trimming or length
            // checks. Any size limits are enforced only by the database.
            var vINTokenParameter = vINToken != null ?
                new ObjectParameter("VINToken", vINToken) :
                new ObjectParameter("VINToken", typeof(string));

            var parkZoneIDParameter = parkZoneID.HasValue ?
                new ObjectParameter("ParkZoneID", parkZoneID) :
                new ObjectParameter("ParkZoneID", typeof(int));

            var bayLocationParameter = bayLocation != null ?
                new ObjectParameter("BayLocation", bayLocation) :
                new ObjectParameter("BayLocation", typeof(string));

            var eDICommentsParameter = eDIComments != null ?
                new ObjectParameter("EDIComments", eDIComments) :
                new ObjectParameter("EDIComments", typeof(string));

            var destinationLocationIDParameter = destinationLocationID.HasValue ?
                new ObjectParameter("DestinationLocationID", destinationLocationID) :
                new ObjectParameter("DestinationLocationID", typeof(int));

            var carrierIDParameter = carrierID.HasValue ?
                new ObjectParameter("CarrierID", carrierID) :
                new ObjectParameter("CarrierID", typeof(int));

            // The list passed here must contain all 27 parameters built above. A parameter that is
            // built but not listed is never sent. In Entity Framework the returned ObjectResult
            // can be enumerated only once, so a caller that needs the values twice must copy them
            // first, for example with ToList().
            return ExecuteFunction<Nullable<int>>("dqc_spStagedForShipmentStageUpdate", dqcIDParameter, stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, eventTypeIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, vINTokenParameter, parkZoneIDParameter, bayLocationParameter, eDICommentsParameter, destinationLocationIDParameter, carrierIDParameter);
        }

        /// <summary>
        /// Fetches PDT stage rows linked to one authorization ID and returns them as
        /// dqc_spPDTStageFetchByAuthorizationID_Result objects. Passing null sends NULL as the ID,
        /// and which rows, if any, come back for that is decided by the procedure.
        /// </summary>
        public ObjectResult<dqc_spPDTStageFetchByAuthorizationID_Result> dqc_spPDTStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            // The parameter is built with the same null-to-typed-parameter pattern as the update
            // methods, so a missing ID still goes out as an int parameter.
            var authorizationIDParameter = authorizationID.HasValue ?
                new ObjectParameter("AuthorizationID", authorizationID) :
                new ObjectParameter("AuthorizationID", typeof(int));

            // The generic argument must match the complex type mapped to this function import's
            // result columns. The rows are read only as the returned result is enumerated.
            return ExecuteFunction<dqc_spPDTStageFetchByAuthorizationID_Result>("dqc_spPDTStageFetchByAuthorizationID", authorizationIDParameter);
        }

        /// <summary>
        /// Fetches PDT stage rows for one authorization request ID. It works exactly like the fetch
        /// by authorization ID, differing only in the import name, the parameter name and the
        /// result type.
        /// </summary>
        public ObjectResult<dqc_spPDTStageFetchByAuthorizationRequestID_Result> dqc_spPDTStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            var authorizationRequestIDParameter = authorizationRequestID.HasValue ?
                new ObjectParameter("AuthorizationRequestID", authorizationRequestID) :
                new ObjectParameter("AuthorizationRequestID", typeof(int));

            return ExecuteFunction<dqc_spPDTStageFetchByAuthorizationRequestID_Result>("dqc_spPDTStageFetchByAuthorizationRequestID", authorizationRequestIDParameter);
        }

        /// <summary>
        /// Fetches PDT stage rows by DQC ID. The return type is a sequence rather than a single
        /// object, so a caller expecting one record must take the first element itself and handle
        /// an empty result.
        /// </summary>
        public ObjectResult<dqc_spPDTStageFetchByID_Result> dqc_spPDTStageFetchByID(Nullable<int> dqcID)
        {
            var dqcIDParameter = dqcID.HasValue ?
                new ObjectParameter("DqcID", dqcID) :
                new ObjectParameter("DqcID", typeof(int));

            return ExecuteFunction<dqc_spPDTStageFetchByID_Result>("dqc_spPDTStageFetchByID", dqcIDParameter);
        }

        /// <summary>
        /// Fetches PDT stage rows for one location. Apart from the names, this builds and sends its
        /// single parameter the same way as the other fetches.
        /// </summary>
        public ObjectResult<dqc_spPDTStageFetchByLocationID_Result> dqc_spPDTStageFetchByLocationID(Nullable<int> locationID)
        {
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));

            return ExecuteFunction<dqc_spPDTStageFetchByLocationID_Result>("dqc_spPDTStageFetchByLocationID", locationIDParameter);
        }

        /// <summary>
        /// Sends a full PDT stage record to the dqc_spPDTStageUpdate function import as 44
        /// parameters covering identity, vehicle, inspection, damage, parking and DQC tracking
        /// values. It returns the procedure's result as a sequence of nullable ints. Like the
        /// staged-for-shipment update, it validates nothing and converts each null to a typed NULL.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spPDTStageUpdate(
            Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> pDTRejectID, Nullable<int> companyID,
            Nullable<int> locationID, string vIN, Nullable<System.DateTime> workDate, Nullable<System.DateTime> entryDate,
            string surveyType, string inspector1, string inspector2, string inspector3, Nullable<short> shift,
            string dmgArea, string dmgAreaSub, string dmgType, string dmgTypeSub, string dmgSeverity, string dmgSeveritySub,
            string dmgCause, string dmgClaimType, string headerCustom1, string headerCustom2, string sCAC, string errorMsg,
            string dmgCustom1, string dmgCustom2, string pDTSerial, string pDTFileName, string customerGroupCode,
            string parkZone, string parkBay, string possessor, string token, Nullable<int> authorizationRequestID,
            Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID,
            Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified,
            Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount)
        {
            // This method builds its own parameter objects instead of sharing them with
            // dqc_spStagedForShipmentStageUpdate. Each call gets fresh instances even where the
            // names, such as DqcID, are the same.
            var dqcIDParameter = dqcID.HasValue ?
                new ObjectParameter("DqcID", dqcID) :
                new ObjectParameter("DqcID", typeof(int));

            var stageIDParameter = stageID.HasValue ?
                new ObjectParameter("StageID", stageID) :
                new ObjectParameter("StageID", typeof(int));

            var pDTRejectIDParameter = pDTRejectID.HasValue ?
                new ObjectParameter("PDTRejectID", pDTRejectID) :
                new ObjectParameter("PDTRejectID", typeof(int));

            var companyIDParameter = companyID.HasValue ?
                new ObjectParameter("CompanyID", companyID) :
                new ObjectParameter("CompanyID", typeof(int));

            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));

            // The VIN is sent exactly as given. Case, whitespace and length are not normalized
            // here, so any matching done by the procedure sees the caller's string unchanged.
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));

            var workDateParameter = workDate.HasValue ?
                new ObjectParameter("WorkDate", workDate) :
                new ObjectParameter("WorkDate", typeof(System.DateTime));

            var entryDateParameter = entryDate.HasValue ?
                new ObjectParameter("EntryDate", entryDate) :
                new ObjectParameter("EntryDate", typeof(System.DateTime));

            var surveyTypeParameter = surveyType != null ?
                new ObjectParameter("SurveyType", surveyType) :
                new ObjectParameter("SurveyType", typeof(string));

            var inspector1Parameter = inspector1 != null ?
                new ObjectParameter("Inspector1", inspector1) :
                new ObjectParameter("Inspector1", typeof(string));

            var inspector2Parameter = inspector2 != null ?
                new ObjectParameter("Inspector2", inspector2) :
                new ObjectParameter("Inspector2", typeof(string));

            var inspector3Parameter = inspector3 != null ?
                new ObjectParameter("Inspector3", inspector3) :
                new ObjectParameter("Inspector3", typeof(string));

            // Shift is typed as short in this method but as int in
            // dqc_spStagedForShipmentStageUpdate. A null shift therefore becomes a typed short
            // parameter here, for example shift = null gives Shift of type short with a null
            // value. Changing it to int would no longer match this import's declared parameter
            // type.
            var shiftParameter = shift.HasValue ?
                new ObjectParameter("Shift", shift) :
                new ObjectParameter("Shift", typeof(short));

            var dmgAreaParameter = dmgArea != null ?
                new ObjectParameter("DmgArea", dmgArea) :
                new ObjectParameter("DmgArea", typeof(string));

            var dmgAreaSubParameter = dmgAreaSub != null ?
                new ObjectParameter("DmgAreaSub", dmgAreaSub) :
                new ObjectParameter("DmgAreaSub", typeof(string));

            var dmgTypeParameter = dmgType != null ?
                new ObjectParameter("DmgType", dmgType) :
                new ObjectParameter("DmgType", typeof(string));

            var dmgTypeSubParameter = dmgTypeSub != null ?
                new ObjectParameter("DmgTypeSub", dmgTypeSub) :
                new ObjectParameter("DmgTypeSub", typeof(string));

            var dmgSeverityParameter = dmgSeverity != null ?
                new ObjectParameter("DmgSeverity", dmgSeverity) :
                new ObjectParameter("DmgSeverity", typeof(string));

            var dmgSeveritySubParameter = dmgSeveritySub != null ?
                new ObjectParameter("DmgSeveritySub", dmgSeveritySub) :
                new ObjectParameter("DmgSeveritySub", typeof(string));

            var dmgCauseParameter = dmgCause != null ?
                new ObjectParameter("DmgCause", dmgCause) :
                new ObjectParameter("DmgCause", typeof(string));

            var dmgClaimTypeParameter = dmgClaimType != null ?
                new ObjectParameter("DmgClaimType", dmgClaimType) :
                new ObjectParameter("DmgClaimType", typeof(string));

            var headerCustom1Parameter = headerCustom1 != null ?
                new ObjectParameter("HeaderCustom1", headerCustom1) :
                new ObjectParameter("HeaderCustom1", typeof(string));

            var headerCustom2Parameter = headerCustom2 != null ?
                new ObjectParameter("HeaderCustom2", headerCustom2) :
                new ObjectParameter("HeaderCustom2", typeof(string));

            var sCACParameter = sCAC != null ?
                new ObjectParameter("SCAC", sCAC) :
                new ObjectParameter("SCAC", typeof(string));

            // errorMsg is an ordinary input parameter like the others. The procedure's result
            // comes back only through the returned sequence and not through this value.
            var errorMsgParameter = errorMsg != null ?
                new ObjectParameter("ErrorMsg", errorMsg) :
                new ObjectParameter("ErrorMsg", typeof(string));

            var dmgCustom1Parameter = dmgCustom1 != null ?
                new ObjectParameter("DmgCustom1", dmgCustom1) :
                new ObjectParameter("DmgCustom1", typeof(string));

            var dmgCustom2Parameter = dmgCustom2 != null ?
                new ObjectParameter("DmgCustom2", dmgCustom2) :
                new ObjectParameter("DmgCustom2", typeof(string));

            var pDTSerialParameter = pDTSerial != null ?
                new ObjectParameter("PDTSerial", pDTSerial) :
                new ObjectParameter("PDTSerial", typeof(string));

            var pDTFileNameParameter = pDTFileName != null ?
                new ObjectParameter("PDTFileName", pDTFileName) :
                new ObjectParameter("PDTFileName", typeof(string));

            var customerGroupCodeParameter = customerGroupCode != null ?
                new ObjectParameter("CustomerGroupCode", customerGroupCode) :
                new ObjectParameter("CustomerGroupCode", typeof(string));

            var parkZoneParameter = parkZone != null ?
                new ObjectParameter("ParkZone", parkZone) :
                new ObjectParameter("ParkZone", typeof(string));

            var parkBayParameter = parkBay != null ?
                new ObjectParameter("ParkBay", parkBay) :
                new ObjectParameter("ParkBay", typeof(string));

            var possessorParameter = possessor != null ?
                new ObjectParameter("Possessor", possessor) :
                new ObjectParameter("Possessor", typeof(string));

            var tokenParameter = token != null ?
                new ObjectParameter("Token", token) :
                new ObjectParameter("Token", typeof(string));

            // From here on the parameters repeat the DQC tracking set used by the
            // staged-for-shipment update, from authorization request ID to reprocess count. Each
            // has the same name and type there, so one set of caller values can feed both methods.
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

            // Execution happens through this one ExecuteFunction call, passing all 44 parameters.
            // A database failure raises an exception here rather than returning an empty result,
            // and, as with the other methods, the ObjectResult can be enumerated only once.
            return ExecuteFunction<Nullable<int>>("dqc_spPDTStageUpdate", dqcIDParameter, stageIDParameter, pDTRejectIDParameter, companyIDParameter, locationIDParameter, vINParameter, workDateParameter, entryDateParameter, surveyTypeParameter, inspector1Parameter, inspector2Parameter, inspector3Parameter, shiftParameter, dmgAreaParameter, dmgAreaSubParameter, dmgTypeParameter, dmgTypeSubParameter, dmgSeverityParameter, dmgSeveritySubParameter, dmgCauseParameter, dmgClaimTypeParameter, headerCustom1Parameter, headerCustom2Parameter, sCACParameter, errorMsgParameter, dmgCustom1Parameter, dmgCustom2Parameter, pDTSerialParameter, pDTFileNameParameter, customerGroupCodeParameter, parkZoneParameter, parkBayParameter, possessorParameter, tokenParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter);
        }
    }
}
