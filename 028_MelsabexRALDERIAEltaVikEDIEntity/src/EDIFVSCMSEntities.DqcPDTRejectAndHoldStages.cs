/*
 * Gives this partial entities class pass-through methods for several kinds of staged records: PDT
 * and possessor rejects, staged-for-shipment, vehicle proof of delivery, Talvedex OEM, yard
 * inspection 96I, vehicle production hold and Selrozo de Mexico rail file. Each method hands its
 * arguments, unchanged and in the same order, to the same-named method on
 * EDIFVSCMS_DQC_Entities_Instance and returns that call's ObjectResult as is, adding no checks,
 * defaults or state of its own. That one member is the only state the methods share, and they need
 * no call order among themselves. Where a kind has both an insert and an update here, the update
 * takes the dqc key first and then exactly the insert's arguments in the same order.
 */
using System;
using System.Data.EntityClient;
using System.Data.Objects;
using System.Data.Objects.DataClasses;
using System.Xml.Serialization;
using Melsabex.RALDERIA.EltaVik.EDI.Entity;

namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    public partial class EDIFVSCMSEntities : System.IDisposable
    {

        #region Properties

        /// <summary>
        /// Passes an update for a staged-for-shipment record keyed by dqcID; this file has no
        /// insert or fetch for this kind. The arguments run in three blocks: an event header from
        /// stageID to eventTypeID, a shared block from authorizationRequestID to dQCReprocessCount,
        /// and kind-specific fields from vINToken to carrierID. The proof-of-delivery, yard
        /// inspection and production hold methods reuse the same header and shared block. Most
        /// arguments are nullable ints or strings, so a swapped pair of the same type still
        /// compiles; callers must keep this order.
        /// </summary>
        public ObjectResult<System.Nullable<int>> dqc_spStagedForShipmentStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<global::System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<global::System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vINToken, Nullable<int> parkZoneID, string bayLocation, string eDIComments, Nullable<int> destinationLocationID, Nullable<int> carrierID)
        {
            // The @ prefix only lets the keyword operator serve as a parameter name; its value
            // passes through like any other argument.
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spStagedForShipmentStageUpdate(dqcID, stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vINToken, parkZoneID, bayLocation, eDIComments, destinationLocationID, carrierID);
        }

        /// <summary>
        /// Fetches PDT stage rows by authorization ID. The returned ObjectResult can be enumerated
        /// only once, so a caller that needs the rows twice should copy them first, for example
        /// with ToList().
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spPDTStageFetchByAuthorizationID_Result> dqc_spPDTStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            // A null authorizationID is not rejected here; it goes to the forwarded call as null.
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spPDTStageFetchByAuthorizationID(authorizationID);
        }

        /// <summary>
        /// Fetches PDT stage rows by authorization request ID, the other link besides
        /// authorizationID that the insert and update methods carry in their shared block.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spPDTStageFetchByAuthorizationRequestID_Result> dqc_spPDTStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spPDTStageFetchByAuthorizationRequestID(authorizationRequestID);
        }

        /// <summary>
        /// Fetches by the dqc key, the same value that dqc_spPDTStageUpdate and
        /// dqc_spPDTRejectStageUpdateReprocessedCount take as their first argument.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spPDTStageFetchByID_Result> dqc_spPDTStageFetchByID(Nullable<int> dqcID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spPDTStageFetchByID(dqcID);
        }

        /// <summary>
        /// Fetches PDT stage rows by locationID. That value is the fourth argument of
        /// dqc_spPDTStageInsert and the fifth of dqc_spPDTStageUpdate.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spPDTStageFetchByLocationID_Result> dqc_spPDTStageFetchByLocationID(Nullable<int> locationID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spPDTStageFetchByLocationID(locationID);
        }

        /// <summary>
        /// Takes dqcID first, then the 43 arguments of dqc_spPDTStageInsert in the same order, for
        /// 44 in all. For example, stageID is the second argument here and the first in the insert.
        /// Unlike the event-style kinds, shift is a Nullable&lt;short&gt;, so an int value needs a
        /// cast before it is passed.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spPDTStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> pDTRejectID, Nullable<int> companyID, Nullable<int> locationID, string vIN, Nullable<global::System.DateTime> workDate, Nullable<global::System.DateTime> entryDate, string surveyType, string inspector1, string inspector2, string inspector3, Nullable<short> shift, string dmgArea, string dmgAreaSub, string dmgType, string dmgTypeSub, string dmgSeverity, string dmgSeveritySub, string dmgCause, string dmgClaimType, string headerCustom1, string headerCustom2, string sCAC, string errorMsg, string dmgCustom1, string dmgCustom2, string pDTSerial, string pDTFileName, string customerGroupCode, string parkZone, string parkBay, string possessor, string token, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount)
        {
            // Returns Nullable<int>, while the matching insert returns Nullable<decimal>; callers
            // should not share one result-handling path between the two without converting.
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spPDTStageUpdate(dqcID, stageID, pDTRejectID, companyID, locationID, vIN, workDate, entryDate, surveyType, inspector1, inspector2, inspector3, shift, dmgArea, dmgAreaSub, dmgType, dmgTypeSub, dmgSeverity, dmgSeveritySub, dmgCause, dmgClaimType, headerCustom1, headerCustom2, sCAC, errorMsg, dmgCustom1, dmgCustom2, pDTSerial, pDTFileName, customerGroupCode, parkZone, parkBay, possessor, token, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount);
        }
        
        /// <summary>
        /// Inserts carry no dqc key, so a new record is identified only through what this call
        /// returns, a Nullable&lt;decimal&gt; result. The trailing ten arguments, from
        /// authorizationRequestID to dQCReprocessCount, form the block shared by every insert and
        /// update in this class.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spPDTStageInsert(Nullable<int> stageID, Nullable<int> pDTRejectID, Nullable<int> companyID, Nullable<int> locationID, string vIN, Nullable<global::System.DateTime> workDate, Nullable<global::System.DateTime> entryDate, string surveyType, string inspector1, string inspector2, string inspector3, Nullable<short> shift, string dmgArea, string dmgAreaSub, string dmgType, string dmgTypeSub, string dmgSeverity, string dmgSeveritySub, string dmgCause, string dmgClaimType, string headerCustom1, string headerCustom2, string sCAC, string errorMsg, string dmgCustom1, string dmgCustom2, string pDTSerial, string pDTFileName, string customerGroupCode, string parkZone, string parkBay, string possessor, string token, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spPDTStageInsert(stageID, pDTRejectID, companyID, locationID, vIN, workDate, entryDate, surveyType, inspector1, inspector2, inspector3, shift, dmgArea, dmgAreaSub, dmgType, dmgTypeSub, dmgSeverity, dmgSeveritySub, dmgCause, dmgClaimType, headerCustom1, headerCustom2, sCAC, errorMsg, dmgCustom1, dmgCustom2, pDTSerial, pDTFileName, customerGroupCode, parkZone, parkBay, possessor, token, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount);
        }

        /// <summary>
        /// Fetches possessor reject stage rows by authorization ID. This kind has no location fetch
        /// here; dqc_spPossessorRejectStageFetchByManufacturerCode is its extra lookup instead.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spPossessorRejectStageFetchByAuthorizationID_Result> dqc_spPossessorRejectStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spPossessorRejectStageFetchByAuthorizationID(authorizationID);
        }

        /// <summary>
        /// Fetches possessor reject stage rows by authorization request ID; the argument is
        /// forwarded without checks.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spPossessorRejectStageFetchByAuthorizationRequestID_Result> dqc_spPossessorRejectStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spPossessorRejectStageFetchByAuthorizationRequestID(authorizationRequestID);
        }

        /// <summary>
        /// Fetches possessor reject stage rows by dqcID, the key used by both of this kind's update
        /// methods.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spPossessorRejectStageFetchByID_Result> dqc_spPossessorRejectStageFetchByID(Nullable<int> dqcID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spPossessorRejectStageFetchByID(dqcID);
        }

        /// <summary>
        /// Takes reject-specific fields from possessorRejectID to errorMsg, then the shared block,
        /// and returns Nullable&lt;decimal&gt; like the other reject insert. departureDate and
        /// uploadDate are both nullable DateTime values next to string fields, so their positions
        /// must not be swapped.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spPossessorRejectStageInsert(Nullable<int> stageID, Nullable<int> possessorRejectID, string manufacturerCode, string origin, string destination, string possessor, Nullable<global::System.DateTime> departureDate, string vIN, string unitPosition, string bOL, string dealerCode, Nullable<global::System.DateTime> uploadDate, string errorMsg, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spPossessorRejectStageInsert(stageID, possessorRejectID, manufacturerCode, origin, destination, possessor, departureDate, vIN, unitPosition, bOL, dealerCode, uploadDate, errorMsg, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount);
        }

        /// <summary>
        /// Takes dqcID, then the same 23 arguments as dqc_spPossessorRejectStageInsert in the same
        /// order.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spPossessorRejectStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> possessorRejectID, string manufacturerCode, string origin, string destination, string possessor, Nullable<global::System.DateTime> departureDate, string vIN, string unitPosition, string bOL, string dealerCode, Nullable<global::System.DateTime> uploadDate, string errorMsg, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spPossessorRejectStageUpdate(dqcID, stageID, possessorRejectID, manufacturerCode, origin, destination, possessor, departureDate, vIN, unitPosition, bOL, dealerCode, uploadDate, errorMsg, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount);
        }

        /// <summary>
        /// Sets only a count for one dqc key, without resending the full record the way
        /// dqc_spPossessorRejectStageUpdate does. That full update also carries dQCReprocessCount,
        /// so both paths reach a count value.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spPossessorRejectStageUpdateReprocessedCount(Nullable<int> dqcID, Nullable<int> count)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spPossessorRejectStageUpdateReprocessedCount(dqcID, count);
        }

        /// <summary>
        /// The only lookup here keyed by a string; a null or empty manufacturerCode is passed on as
        /// it is.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spPossessorRejectStageFetchByManufacturerCode_Result> dqc_spPossessorRejectStageFetchByManufacturerCode(string manufacturerCode)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spPossessorRejectStageFetchByManufacturerCode(manufacturerCode);
        }

        /// <summary>
        /// Takes no arguments, so its rows cannot be filtered here; any narrowing must happen on
        /// the returned results.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spPossessorRejectSummary_Result> dqc_spPossessorRejectSummary()
        {
            // Returns the forwarded ObjectResult directly, so the caller owns its single
            // enumeration.
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spPossessorRejectSummary();
        }
        /// <summary>
        /// The key parameter is spelled dQCID, not dqcID as in the other fetch-by-ID methods;
        /// callers using named arguments must match that spelling.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spTalvedexOEMStageFetchByID_Result> dqc_spTalvedexOEMStageFetchByID(Nullable<int> dQCID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spTalvedexOEMStageFetchByID(dQCID);
        }

        /// <summary>
        /// The PDT counterpart of dqc_spPossessorRejectSummary; it also takes no arguments.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spPDTRejectSummary_Result> dqc_spPDTRejectSummary()
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spPDTRejectSummary();
        }

        /// <summary>
        /// Sets only a count for one PDT record by dqcID, mirroring
        /// dqc_spPossessorRejectStageUpdateReprocessedCount with the same argument order and
        /// Nullable&lt;int&gt; result.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spPDTRejectStageUpdateReprocessedCount(Nullable<int> dqcID, Nullable<int> count)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spPDTRejectStageUpdateReprocessedCount(dqcID, count);
        }
        
        /// <summary>
        /// Both the method and its result type start with upper-case DQC_, unlike the other
        /// proof-of-delivery fetches. C# names are case-sensitive, so callers must use this exact
        /// spelling.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.DQC_spVehicleProofOfDeliveryStageFetchByAuthorizationRequestID_Result> DQC_spVehicleProofOfDeliveryStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            // Forwards to the member spelled DQC_, so renaming this prefix would also require
            // renaming the forwarded member.
            return EDIFVSCMS_DQC_Entities_Instance.DQC_spVehicleProofOfDeliveryStageFetchByAuthorizationRequestID(authorizationRequestID);
        }

        /// <summary>
        /// Fetches proof-of-delivery stage rows by dqcID, the key taken first by
        /// dqc_spVehicleProofOfDeliveryStageUpdate.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spVehicleProofOfDeliveryStageFetchByID_Result> dqc_spVehicleProofOfDeliveryStageFetchByID(Nullable<int> dqcID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spVehicleProofOfDeliveryStageFetchByID(dqcID);
        }

        /// <summary>
        /// Fetches proof-of-delivery stage rows by locationID, the fourth argument of this kind's
        /// insert.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spVehicleProofOfDeliveryStageFetchByLocationID_Result> dqc_spVehicleProofOfDeliveryStageFetchByLocationID(Nullable<int> locationID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spVehicleProofOfDeliveryStageFetchByLocationID(locationID);
        }

        /// <summary>
        /// Unlike the other insert methods in this class, this one returns Nullable&lt;int&gt;, not
        /// Nullable&lt;decimal&gt;. After the event header and shared block come the delivery
        /// fields ending with recipientName, signature and email. signature is the only byte array
        /// argument here and is handed over as the same array reference.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spVehicleProofOfDeliveryStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<global::System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<global::System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, Nullable<int> carrierID, Nullable<int> originLocationID, Nullable<int> destinationLocationID, string recipientName, byte[] signature, string email)
        {
            // The argument list must stay aligned with the forwarded method's parameters. Here vIN
            // directly follows dQCReprocessCount, and carrierID follows it.
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spVehicleProofOfDeliveryStageInsert(stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vIN, carrierID, originLocationID, destinationLocationID, recipientName, signature, email);
        }

        /// <summary>
        /// Takes dqcID, then the 27 arguments of dqc_spVehicleProofOfDeliveryStageInsert in the
        /// same order; both calls return Nullable&lt;int&gt;.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spVehicleProofOfDeliveryStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<global::System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<global::System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, Nullable<int> carrierID, Nullable<int> originLocationID, Nullable<int> destinationLocationID, string recipientName, byte[] signature, string email)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spVehicleProofOfDeliveryStageUpdate(dqcID, stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vIN, carrierID, originLocationID, destinationLocationID, recipientName, signature, email);
        }

        /// <summary>
        /// Fetches proof-of-delivery stage rows by authorization ID; this one uses the lower-case
        /// dqc_ prefix.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spVehicleProofOfDeliveryStageFetchByAuthorizationID_Result> dqc_spVehicleProofOfDeliveryStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spVehicleProofOfDeliveryStageFetchByAuthorizationID(authorizationID);
        }
        
        /// <summary>
        /// The upper-case DQC_ prefix must match the forwarded member. This insert returns
        /// Nullable&lt;decimal&gt;, while dqc_spTalvedexOEMStageUpdate returns Nullable&lt;int&gt;.
        /// </summary>
        public ObjectResult<Nullable<decimal>> DQC_spTalvedexOEMStageInsert(Nullable<int> stageID, Nullable<global::System.DateTime> workDate, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, string sCAC, string bayLocation, string dealerCode, string sPLC, string agencySCAC, string surveyType, string railCar, string unitPosition, string area, string type, string severity)
        {
            // Unlike the event-style kinds, there is no casperSourceID, eventSourceID, locationID,
            // shift or operator: workDate follows stageID directly, then comes the shared block,
            // then the fields from vIN to severity.
            return EDIFVSCMS_DQC_Entities_Instance.DQC_spTalvedexOEMStageInsert(stageID, workDate, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vIN, sCAC, bayLocation, dealerCode, sPLC, agencySCAC, surveyType, railCar, unitPosition, area, type, severity);
        }

        /// <summary>
        /// Fetches Talvedex OEM stage rows by authorization ID, with the lower-case dqc_ prefix.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spTalvedexOEMStageFetchByAuthorizationID_Result> dqc_spTalvedexOEMStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spTalvedexOEMStageFetchByAuthorizationID(authorizationID);
        }

        /// <summary>
        /// The key comes first and is named dQCID. The following arguments match
        /// DQC_spTalvedexOEMStageInsert in order.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spTalvedexOEMStageUpdate(Nullable<int> dQCID, Nullable<int> stageID, Nullable<global::System.DateTime> workDate, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, string sCAC, string bayLocation, string dealerCode, string sPLC, string agencySCAC, string surveyType, string railCar, string unitPosition, string area, string type, string severity)
        {
            // area, type and severity are plain strings here, whereas the yard inspection methods
            // pass areaID, typeID and severityID as nullable ints.
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spTalvedexOEMStageUpdate(dQCID, stageID, workDate, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vIN, sCAC, bayLocation, dealerCode, sPLC, agencySCAC, surveyType, railCar, unitPosition, area, type, severity);
        }

        /// <summary>
        /// Fetches Talvedex OEM stage rows by authorization request ID. This kind has no location
        /// fetch in this file.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spTalvedexOEMStageFetchByAuthorizationRequestID_Result> dqc_spTalvedexOEMStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spTalvedexOEMStageFetchByAuthorizationRequestID(authorizationRequestID);
        }
        
        /// <summary>
        /// Fetches yard inspection 96I stage rows by authorization ID, forwarding the argument
        /// without checks.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spYardInspection96IStageFetchByAuthorizationID_Result> dqc_spYardInspection96IStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spYardInspection96IStageFetchByAuthorizationID(authorizationID);
        }

        /// <summary>
        /// Fetches yard inspection 96I stage rows by authorization request ID.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spYardInspection96IStageFetchByAuthorizationRequestID_Result> dqc_spYardInspection96IStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spYardInspection96IStageFetchByAuthorizationRequestID(authorizationRequestID);
        }

        /// <summary>
        /// Fetches yard inspection 96I stage rows by dqcID, the first argument of
        /// dqc_spYardInspection96IStageUpdate.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spYardInspection96IStageFetchByID_Result> dqc_spYardInspection96IStageFetchByID(Nullable<int> dqcID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spYardInspection96IStageFetchByID(dqcID);
        }

        /// <summary>
        /// Fetches yard inspection 96I stage rows by locationID, the fourth insert argument.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spYardInspection96IStageFetchByLocationID_Result> dqc_spYardInspection96IStageFetchByLocationID(Nullable<int> locationID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spYardInspection96IStageFetchByLocationID(locationID);
        }

        /// <summary>
        /// After the event header and shared block come vinToken, eight nullable int damage IDs and
        /// comments. The eight IDs from areaID to causeID share one type, so a misordered pair
        /// compiles and goes through unnoticed. Returns Nullable&lt;decimal&gt;, like the other
        /// inserts except the proof-of-delivery one.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spYardInspection96IStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<global::System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<global::System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vinToken, Nullable<int> areaID, Nullable<int> areaSubID, Nullable<int> typeID, Nullable<int> typeSubID, Nullable<int> severityID, Nullable<int> severitySubID, Nullable<int> damageClaimTypeID, Nullable<int> causeID, string comments)
        {
            // vinToken is spelled differently from vINToken in the staged-for-shipment update, but
            // each is forwarded by position, so only its place in the list matters.
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spYardInspection96IStageInsert(stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vinToken, areaID, areaSubID, typeID, typeSubID, severityID, severitySubID, damageClaimTypeID, causeID, comments);
        }

        /// <summary>
        /// Takes dqcID, then the 30 arguments of dqc_spYardInspection96IStageInsert in the same
        /// order, and returns Nullable&lt;int&gt;.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spYardInspection96IStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<global::System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<global::System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vinToken, Nullable<int> areaID, Nullable<int> areaSubID, Nullable<int> typeID, Nullable<int> typeSubID, Nullable<int> severityID, Nullable<int> severitySubID, Nullable<int> damageClaimTypeID, Nullable<int> causeID, string comments)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spYardInspection96IStageUpdate(dqcID, stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vinToken, areaID, areaSubID, typeID, typeSubID, severityID, severitySubID, damageClaimTypeID, causeID, comments);
        }

        /// <summary>
        /// Fetches production hold stage rows by authorization ID.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spVehicleProductionHoldStageFetchByAuthorizationID_Result> dqc_spVehicleProductionHoldStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spVehicleProductionHoldStageFetchByAuthorizationID(authorizationID);
        }

        /// <summary>
        /// Fetches production hold stage rows by authorization request ID.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spVehicleProductionHoldStageFetchByAuthorizationRequestID_Result> dqc_spVehicleProductionHoldStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spVehicleProductionHoldStageFetchByAuthorizationRequestID(authorizationRequestID);
        }

        /// <summary>
        /// Fetches production hold stage rows by dqcID, the key that
        /// dqc_spVehicleProductionHoldStageUpdate takes first.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spVehicleProductionHoldStageFetchByID_Result> dqc_spVehicleProductionHoldStageFetchByID(Nullable<int> dqcID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spVehicleProductionHoldStageFetchByID(dqcID);
        }

        /// <summary>
        /// Fetches production hold stage rows by locationID, the fourth insert argument.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spVehicleProductionHoldStageFetchByLocationID_Result> dqc_spVehicleProductionHoldStageFetchByLocationID(Nullable<int> locationID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spVehicleProductionHoldStageFetchByLocationID(locationID);
        }

        /// <summary>
        /// After the event header and shared block come vIN, three nullable int IDs for hold code,
        /// hold status and rework company, and releaseAuthorizationName last. Returns
        /// Nullable&lt;decimal&gt;.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spVehicleProductionHoldStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<global::System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<global::System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, Nullable<int> productionHoldCodeID, Nullable<int> productionHoldStatusID, Nullable<int> reworkCompanyID, string releaseAuthorizationName)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spVehicleProductionHoldStageInsert(stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vIN, productionHoldCodeID, productionHoldStatusID, reworkCompanyID, releaseAuthorizationName);
        }

        /// <summary>
        /// Takes dqcID, then the 25 arguments of dqc_spVehicleProductionHoldStageInsert in the same
        /// order, and returns Nullable&lt;int&gt;.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spVehicleProductionHoldStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<global::System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<global::System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, Nullable<int> productionHoldCodeID, Nullable<int> productionHoldStatusID, Nullable<int> reworkCompanyID, string releaseAuthorizationName)
        {
            // productionHoldCodeID, productionHoldStatusID and reworkCompanyID are adjacent
            // nullable ints, so their order here must match the forwarded parameters exactly.
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spVehicleProductionHoldStageUpdate(dqcID, stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vIN, productionHoldCodeID, productionHoldStatusID, reworkCompanyID, releaseAuthorizationName);
        }

        /// <summary>
        /// Selrozo de Mexico rail file records only have these two fetches here; there is no
        /// insert, update, ID or location lookup for this kind.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spSelrozoDeMexicoRailFileStageFetchByAuthorizationID_Result> dqc_spSelrozoDeMexicoRailFileStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spSelrozoDeMexicoRailFileStageFetchByAuthorizationID(authorizationID);
        }

        /// <summary>
        /// Fetches Selrozo de Mexico rail file stage rows by authorization request ID. Like every
        /// method above, it returns the forwarded ObjectResult as is.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spSelrozoDeMexicoRailFileStageFetchByAuthorizationRequestID_Result> dqc_spSelrozoDeMexicoRailFileStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            // A null authorizationRequestID is passed on unchanged; this method does no checking
            // of its own.
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spSelrozoDeMexicoRailFileStageFetchByAuthorizationRequestID(authorizationRequestID);
        }

        #endregion

    }
}
