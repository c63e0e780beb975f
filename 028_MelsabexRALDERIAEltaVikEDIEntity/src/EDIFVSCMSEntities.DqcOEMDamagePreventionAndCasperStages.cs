/*
 * Gives this partial entity class a set of stored-procedure calls for several staging groups (rail
 * file, OEM, damage prevention 928, return-to-plant, generic vehicle event, wholesale,
 * securement), plus a reject summary, a delete flag update and two bulk updates. Each member is a
 * one-line pass-through to the method of the same name on EDIFVSCMS_DQC_Entities_Instance, so
 * every call in this file goes through that one instance member. Arguments are sent in the order
 * received and the inner ObjectResult is returned as the same reference. No filtering, mapping,
 * null checking or error handling happens here. Most groups follow one shape: fetches keyed by ID,
 * authorization ID, authorization request ID and/or location ID; an insert returning a nullable
 * decimal; and an update that repeats the insert's parameters after a leading ID and returns a
 * nullable int.
 */
using System;
using System.Data.Objects;
using Melsabex.RALDERIA.EltaVik.EDI.Entity;

namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    public partial class EDIFVSCMSEntities : IDisposable
    {
        /// <summary>
        /// A null dqcID is not rejected here and reaches the inner method unchanged. The returned
        /// ObjectResult can be enumerated only once, so a caller that needs the rows twice should
        /// copy them first, for example with ToList.
        /// </summary>
        public ObjectResult<dqc_spSelrozoDeMexicoRailFileStageFetchByID_Result> dqc_spSelrozoDeMexicoRailFileStageFetchByID(Nullable<int> dqcID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spSelrozoDeMexicoRailFileStageFetchByID(dqcID);
        }
         
        /// <summary>
        /// This fetch is keyed by location, and its rows use a separate generated result type from
        /// the fetch by ID. Code that handles both fetches therefore cannot share one row type
        /// without mapping between them.
        /// </summary>
        public ObjectResult<dqc_spSelrozoDeMexicoRailFileStageFetchByLocationID_Result> dqc_spSelrozoDeMexicoRailFileStageFetchByLocationID(Nullable<int> locationID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spSelrozoDeMexicoRailFileStageFetchByLocationID(locationID);
        }
        /// <summary>
        /// All 23 parameters are forwarded strictly by position. Long runs share one type, such as
        /// the eight strings from vIN through dealerCode. Swapping two of them in either the
        /// signature or the call still compiles, but the values then go out under the wrong inner
        /// parameter.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spSelrozoDeMexicoRailFileStageInsert(Nullable<int> stageID, Nullable<int> eventSourceID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, string manufacturerCode, string destination, string origin, string bOL, string possessor, string unitPosition, string dealerCode, Nullable<System.DateTime> departureDate, string originCarrierSCAC, Nullable<int> locationID)
        {
            // The result type is a nullable decimal, while the matching update returns a nullable
            // int. A caller that reads the value as an int must convert it explicitly, and a null
            // value stays null through this layer.
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spSelrozoDeMexicoRailFileStageInsert(stageID, eventSourceID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vIN, manufacturerCode, destination, origin, bOL, possessor, unitPosition, dealerCode, departureDate, originCarrierSCAC, locationID);
        }

        /// <summary>
        /// Takes dqcID first and then exactly the insert's parameter list in the same order. A
        /// field added to the insert needs the same position here, or the two calls drift apart.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spSelrozoDeMexicoRailFileStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> eventSourceID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, string manufacturerCode, string destination, string origin, string bOL, string possessor, string unitPosition, string dealerCode, Nullable<System.DateTime> departureDate, string originCarrierSCAC, Nullable<int> locationID)
        {
            // The nullable int comes back unread, so a zero or null value reaching the caller
            // comes straight from the inner method.
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spSelrozoDeMexicoRailFileStageUpdate(dqcID, stageID, eventSourceID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vIN, manufacturerCode, destination, origin, bOL, possessor, unitPosition, dealerCode, departureDate, originCarrierSCAC, locationID);
        }

        /// <summary>
        /// In this file the OEM stage group has no fetch by location. Its lookups go by
        /// authorization ID, by authorization request ID or by ID.
        /// </summary>
        public ObjectResult<dqc_spGMOEMStageFetchByAuthorizationID_Result> dqc_spGMOEMStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spGMOEMStageFetchByAuthorizationID(authorizationID);
        }

        /// <summary>
        /// This fetch is keyed by authorization request ID rather than authorization ID. Both keys
        /// are nullable ints, so passing one where the other is meant compiles without complaint.
        /// </summary>
        public ObjectResult<dqc_spGMOEMStageFetchByAuthorizationRequestID_Result> dqc_spGMOEMStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spGMOEMStageFetchByAuthorizationRequestID(authorizationRequestID);
        }

        /// <summary>
        /// The parameter is spelled dQCID here but dqcID in other groups. C# named arguments are
        /// case-sensitive, so a caller writing dqcID: against this method will not compile.
        /// </summary>
        public ObjectResult<dqc_spGMOEMStageFetchByID_Result> dqc_spGMOEMStageFetchByID(Nullable<int> dQCID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spGMOEMStageFetchByID(dQCID);
        }

        /// <summary>
        /// There are 24 parameters, with workDate in second place where the rail file insert has
        /// eventSourceID. Positional habits from one group therefore do not carry over. The twelve
        /// trailing strings from vIN through severity are forwarded in order and have no type
        /// safety between them.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spGMOEMStageInsert(Nullable<int> stageID, Nullable<System.DateTime> workDate, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, string sCAC, string bayLocation, string dealerCode, string sPLC, string agencySCAC, string surveyType, string railCar, string unitPosition, string area, string type, string severity)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spGMOEMStageInsert(stageID, workDate, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vIN, sCAC, bayLocation, dealerCode, sPLC, agencySCAC, surveyType, railCar, unitPosition, area, type, severity);
        }

        /// <summary>
        /// dQCID comes first, followed by the insert's 24 parameters in the same order. It returns
        /// a nullable int, not the insert's nullable decimal.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spGMOEMStageUpdate(Nullable<int> dQCID, Nullable<int> stageID, Nullable<System.DateTime> workDate, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, string sCAC, string bayLocation, string dealerCode, string sPLC, string agencySCAC, string surveyType, string railCar, string unitPosition, string area, string type, string severity)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spGMOEMStageUpdate(dQCID, stageID, workDate, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vIN, sCAC, bayLocation, dealerCode, sPLC, agencySCAC, surveyType, railCar, unitPosition, area, type, severity);
        }

        /// <summary>
        /// This is the first of the damage prevention 928 fetches. This group has the most lookup
        /// keys in the file, adding location and EDI partner to the ID and authorization keys.
        /// </summary>
        public ObjectResult<dqc_spDamagePrevention928StageFetchByAuthorizationID_Result> dqc_spDamagePrevention928StageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spDamagePrevention928StageFetchByAuthorizationID(authorizationID);
        }

        /// <summary>
        /// Keyed by authorization request ID and forwarded unchanged. The result type is separate
        /// from the authorization ID fetch just above.
        /// </summary>
        public ObjectResult<dqc_spDamagePrevention928StageFetchByAuthorizationRequestID_Result> dqc_spDamagePrevention928StageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spDamagePrevention928StageFetchByAuthorizationRequestID(authorizationRequestID);
        }

        /// <summary>
        /// A null dQCID passes straight through. Whether it yields no rows or an error is decided
        /// by the inner method.
        /// </summary>
        public ObjectResult<dqc_spDamagePrevention928StageFetchByID_Result> dqc_spDamagePrevention928StageFetchByID(Nullable<int> dQCID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spDamagePrevention928StageFetchByID(dQCID);
        }

        /// <summary>
        /// There are 50 parameters. Note that locationID sits between damageSeverityCode and
        /// damageCauseCode rather than near the front, and eDIPartnerID comes right after the
        /// shared DQC fields. interchangeDate and interchangeTime are strings, while inspectionDate
        /// and railroadWaybillDate are nullable DateTime. Any parsing or formatting of the two
        /// strings therefore happens outside this layer.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spDamagePrevention928StageInsert(Nullable<int> stageID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, Nullable<int> eDIPartnerID, string interchangeSenderID, string interchangeControlNumber, string inspectionAgency, Nullable<System.DateTime> inspectionDate, string surveyType, string rampCode, string cityName, string state, string inspectorIdentityCode, string identificationCodeQualifier, string inspectionLocationCode, string deckPositionCode, string senderCode, string sCAC, string equipmentInitial, string equipmentNumber, Nullable<System.DateTime> railroadWaybillDate, string sealStatusCode, string carTypeCode, string vIN, string dealerCode, string routeCode, string bayLocation, string automotiveManufacturersCode, string factoryCarOrderNumber, string vesselStowageLocation, string applicationReceiverCode, string interchangeDate, string interchangeTime, string transactionSetControlNumber, string applicationSenderCode, string dataInterchangeControlNumber, string damageAreaCode, string damageAreaType, string damageSeverityCode, Nullable<int> locationID, string damageCauseCode, string damageClaimCode)
        {
            // The argument list has to mirror the signature one for one. With this many adjacent
            // strings, reorder the two together or a value silently moves to a neighbouring inner
            // parameter.
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spDamagePrevention928StageInsert(stageID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, eDIPartnerID, interchangeSenderID, interchangeControlNumber, inspectionAgency, inspectionDate, surveyType, rampCode, cityName, state, inspectorIdentityCode, identificationCodeQualifier, inspectionLocationCode, deckPositionCode, senderCode, sCAC, equipmentInitial, equipmentNumber, railroadWaybillDate, sealStatusCode, carTypeCode, vIN, dealerCode, routeCode, bayLocation, automotiveManufacturersCode, factoryCarOrderNumber, vesselStowageLocation, applicationReceiverCode, interchangeDate, interchangeTime, transactionSetControlNumber, applicationSenderCode, dataInterchangeControlNumber, damageAreaCode, damageAreaType, damageSeverityCode, locationID, damageCauseCode, damageClaimCode);
        }

        /// <summary>
        /// dQCID comes first, followed by the insert's 50 parameters in the same order, with
        /// locationID again second to last but two. Adding a field means matching its position in
        /// the insert, this signature and both forwarding calls.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spDamagePrevention928StageUpdate(Nullable<int> dQCID, Nullable<int> stageID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, Nullable<int> eDIPartnerID, string interchangeSenderID, string interchangeControlNumber, string inspectionAgency, Nullable<System.DateTime> inspectionDate, string surveyType, string rampCode, string cityName, string state, string inspectorIdentityCode, string identificationCodeQualifier, string inspectionLocationCode, string deckPositionCode, string senderCode, string sCAC, string equipmentInitial, string equipmentNumber, Nullable<System.DateTime> railroadWaybillDate, string sealStatusCode, string carTypeCode, string vIN, string dealerCode, string routeCode, string bayLocation, string automotiveManufacturersCode, string factoryCarOrderNumber, string vesselStowageLocation, string applicationReceiverCode, string interchangeDate, string interchangeTime, string transactionSetControlNumber, string applicationSenderCode, string dataInterchangeControlNumber, string damageAreaCode, string damageAreaType, string damageSeverityCode, Nullable<int> locationID, string damageCauseCode, string damageClaimCode)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spDamagePrevention928StageUpdate(dQCID, stageID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, eDIPartnerID, interchangeSenderID, interchangeControlNumber, inspectionAgency, inspectionDate, surveyType, rampCode, cityName, state, inspectorIdentityCode, identificationCodeQualifier, inspectionLocationCode, deckPositionCode, senderCode, sCAC, equipmentInitial, equipmentNumber, railroadWaybillDate, sealStatusCode, carTypeCode, vIN, dealerCode, routeCode, bayLocation, automotiveManufacturersCode, factoryCarOrderNumber, vesselStowageLocation, applicationReceiverCode, interchangeDate, interchangeTime, transactionSetControlNumber, applicationSenderCode, dataInterchangeControlNumber, damageAreaCode, damageAreaType, damageSeverityCode, locationID, damageCauseCode, damageClaimCode);
        }

        /// <summary>
        /// A location lookup for the 928 group with the same pass-through shape as the other
        /// fetches. Its row type is separate from the ID and authorization fetches.
        /// </summary>
        public ObjectResult<dqc_spDamagePrevention928StageFetchByLocationID_Result> dqc_spDamagePrevention928StageFetchByLocationID(Nullable<int> locationID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spDamagePrevention928StageFetchByLocationID(locationID);
        }

        /// <summary>
        /// Takes no arguments, so what the summary covers is decided entirely by the inner method.
        /// As with every result here, it can be enumerated only once.
        /// </summary>
        public ObjectResult<dqc_spEDIImportRejectSummary_Result> dqc_spEDIImportRejectSummary()
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spEDIImportRejectSummary();
        }

        /// <summary>
        /// Only the 928 group offers a fetch by EDI partner in this file. This matches the
        /// eDIPartnerID field that its insert and update carry.
        /// </summary>
        public ObjectResult<dqc_spDamagePrevention928StageFetchByEDIPartnerID_Result> dqc_spDamagePrevention928StageFetchByEDIPartnerID(Nullable<int> eDIPartnerID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spDamagePrevention928StageFetchByEDIPartnerID(eDIPartnerID);
        }

        /// <summary>
        /// Unlike the group-specific methods, this one pairs a dqcEvent string with the ID. The
        /// string is forwarded unchecked, so an unexpected value is handled, if at all, by the
        /// inner method.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spUpdateDeletedByID(string dqcEvent, Nullable<int> dqcID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spUpdateDeletedByID(dqcEvent, dqcID);
        }

        /// <summary>
        /// A parameterless fetch and the only member of its stage group in this file. Any narrowing
        /// of the rows is left to the inner method.
        /// </summary>
        public ObjectResult<dqc_spTalvedexOEMStageFetch_Result> dqc_spTalvedexOEMStageFetch()
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spTalvedexOEMStageFetch();
        }

        /// <summary>
        /// dqcIDList is a single string that is neither split, trimmed nor checked here. The format
        /// it must follow is defined by the inner method, and an empty or null string reaches it
        /// unchanged.
        /// </summary>
        public ObjectResult<Nullable<int>> spUpdateAuthorizationRequestIDBulk(string dqcEvent, string dqcIDList, Nullable<int> authorizationRequestID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.spUpdateAuthorizationRequestIDBulk(dqcEvent, dqcIDList, authorizationRequestID);
        }

        /// <summary>
        /// This takes eventSourceID in addition to the request-ID bulk update's parameters.
        /// authorizationID and eventSourceID are adjacent nullable ints, so swapping them at a call
        /// site compiles and sends each value under the other name.
        /// </summary>
        public ObjectResult<Nullable<int>> spUpdateAuthorizationIDBulk(string dqcEvent, string dqcIDList, Nullable<int> authorizationID, Nullable<int> eventSourceID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.spUpdateAuthorizationIDBulk(dqcEvent, dqcIDList, authorizationID, eventSourceID);
        }

        /// <summary>
        /// This starts the return-to-plant group, which offers all four fetch keys. Each fetch is a
        /// direct pass-through with its own generated row type.
        /// </summary>
        public ObjectResult<dqc_spReturnToPlantStageFetchByAuthorizationID_Result> dqc_spReturnToPlantStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spReturnToPlantStageFetchByAuthorizationID(authorizationID);
        }

        /// <summary>
        /// Keyed by authorization request ID, and a null value is passed on unchanged.
        /// </summary>
        public ObjectResult<dqc_spReturnToPlantStageFetchByAuthorizationRequestID_Result> dqc_spReturnToPlantStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spReturnToPlantStageFetchByAuthorizationRequestID(authorizationRequestID);
        }

        /// <summary>
        /// The ID parameter is spelled dqcID here, unlike the OEM and 928 fetches. Named-argument
        /// callers must match this casing.
        /// </summary>
        public ObjectResult<dqc_spReturnToPlantStageFetchByID_Result> dqc_spReturnToPlantStageFetchByID(Nullable<int> dqcID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spReturnToPlantStageFetchByID(dqcID);
        }

        /// <summary>
        /// A location lookup for return-to-plant rows, forwarded as is.
        /// </summary>
        public ObjectResult<dqc_spReturnToPlantStageFetchByLocationID_Result> dqc_spReturnToPlantStageFetchByLocationID(Nullable<int> locationID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spReturnToPlantStageFetchByLocationID(locationID);
        }

        public ObjectResult<Nullable<decimal>> dqc_spReturnToPlantStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spReturnToPlantStageInsert(stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vIN);
        }

        /// <summary>
        /// dqcID comes first, followed by the insert's 21 parameters in the same order, ending with
        /// vIN.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spReturnToPlantStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spReturnToPlantStageUpdate(dqcID, stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vIN);
        }

        /// <summary>
        /// The only fetch here with two keys. locationID and companyID are both nullable ints, so a
        /// caller that swaps them still compiles but queries with the keys reversed.
        /// </summary>
        public ObjectResult<dqc_spPDTStageFetchByLocationIDAndCompanyID_Result> dqc_spPDTStageFetchByLocationIDAndCompanyID(Nullable<int> locationID, Nullable<int> companyID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spPDTStageFetchByLocationIDAndCompanyID(locationID, companyID);
        }

        /// <summary>
        /// There are 28 parameters. The vehicle fields come first, dQCReprocessCount and driver sit
        /// in the middle, and the shared DQC fields from authorizationRequestID through
        /// reasonCategoryID come last. This layout differs from the OEM and 928 groups, so
        /// arguments cannot be copied across groups by position.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spCasperGenericVehicleEventStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, string vIN, Nullable<int> casperEventTypeID, Nullable<int> carrierID, Nullable<System.DateTime> eventDate, string @operator, Nullable<int> shift, Nullable<decimal> tZOffset, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> userID, Nullable<int> statusID, Nullable<int> parkZoneID, string bayLocation, string comment, Nullable<int> dQCReprocessCount, string driver, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spCasperGenericVehicleEventStageInsert(stageID, casperSourceID, eventSourceID, vIN, casperEventTypeID, carrierID, eventDate, @operator, shift, tZOffset, locationID, workDate, userID, statusID, parkZoneID, bayLocation, comment, dQCReprocessCount, driver, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID);
        }

        /// <summary>
        /// dqcID comes first, followed by the insert's 28 parameters in the same order. It returns
        /// a nullable int.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spCasperGenericVehicleEventStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, string vIN, Nullable<int> casperEventTypeID, Nullable<int> carrierID, Nullable<System.DateTime> eventDate, string @operator, Nullable<int> shift, Nullable<decimal> tZOffset, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> userID, Nullable<int> statusID, Nullable<int> parkZoneID, string bayLocation, string comment, Nullable<int> dQCReprocessCount, string driver, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spCasperGenericVehicleEventStageUpdate(dqcID, stageID, casperSourceID, eventSourceID, vIN, casperEventTypeID, carrierID, eventDate, @operator, shift, tZOffset, locationID, workDate, userID, statusID, parkZoneID, bayLocation, comment, dQCReprocessCount, driver, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID);
        }

        /// <summary>
        /// A location fetch for generic vehicle event rows, with a row type of its own.
        /// </summary>
        public ObjectResult<dqc_spCasperGenericVehicleEventStageFetchByLocationID_Result> dqc_spCasperGenericVehicleEventStageFetchByLocationID(Nullable<int> locationID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spCasperGenericVehicleEventStageFetchByLocationID(locationID);
        }

        /// <summary>
        /// Keyed by authorization ID. The row type is separate from the other three generic vehicle
        /// event fetches.
        /// </summary>
        public ObjectResult<dqc_spCasperGenericVehicleEventStageFetchByAuthorizationID_Result> dqc_spCasperGenericVehicleEventStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spCasperGenericVehicleEventStageFetchByAuthorizationID(authorizationID);
        }

        /// <summary>
        /// Keyed by authorization request ID and forwarded unchanged.
        /// </summary>
        public ObjectResult<dqc_spCasperGenericVehicleEventStageFetchByAuthorizationRequestID_Result> dqc_spCasperGenericVehicleEventStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spCasperGenericVehicleEventStageFetchByAuthorizationRequestID(authorizationRequestID);
        }

        /// <summary>
        /// This fetch is keyed by dqcID, the same key the update takes first.
        /// </summary>
        public ObjectResult<dqc_spCasperGenericVehicleEventStageFetchByID_Result> dqc_spCasperGenericVehicleEventStageFetchByID(Nullable<int> dqcID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spCasperGenericVehicleEventStageFetchByID(dqcID);
        }

        /// <summary>
        /// This starts the wholesale group. Its fetches mirror the generic vehicle event fetches
        /// one for one but return their own row types.
        /// </summary>
        public ObjectResult<dqc_spCasperWholesaleStageFetchByAuthorizationID_Result> dqc_spCasperWholesaleStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spCasperWholesaleStageFetchByAuthorizationID(authorizationID);
        }

        /// <summary>
        /// Keyed by authorization request ID and passed straight through.
        /// </summary>
        public ObjectResult<dqc_spCasperWholesaleStageFetchByAuthorizationRequestID_Result> dqc_spCasperWholesaleStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spCasperWholesaleStageFetchByAuthorizationRequestID(authorizationRequestID);
        }

        /// <summary>
        /// A single-ID fetch. A null dqcID is not caught here.
        /// </summary>
        public ObjectResult<dqc_spCasperWholesaleStageFetchByID_Result> dqc_spCasperWholesaleStageFetchByID(Nullable<int> dqcID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spCasperWholesaleStageFetchByID(dqcID);
        }

        /// <summary>
        /// A location fetch for wholesale rows.
        /// </summary>
        public ObjectResult<dqc_spCasperWholesaleStageFetchByLocationID_Result> dqc_spCasperWholesaleStageFetchByLocationID(Nullable<int> locationID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spCasperWholesaleStageFetchByLocationID(locationID);
        }

        /// <summary>
        /// The signature is identical, parameter for parameter, to the generic vehicle event
        /// insert. A call aimed at the wrong group therefore compiles with no warning, and only the
        /// method name decides which inner method runs.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spCasperWholesaleStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, string vIN, Nullable<int> casperEventTypeID, Nullable<int> carrierID, Nullable<System.DateTime> eventDate, string @operator, Nullable<int> shift, Nullable<decimal> tZOffset, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> userID, Nullable<int> statusID, Nullable<int> parkZoneID, string bayLocation, string comment, Nullable<int> dQCReprocessCount, string driver, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spCasperWholesaleStageInsert(stageID, casperSourceID, eventSourceID, vIN, casperEventTypeID, carrierID, eventDate, @operator, shift, tZOffset, locationID, workDate, userID, statusID, parkZoneID, bayLocation, comment, dQCReprocessCount, driver, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID);
        }

        /// <summary>
        /// This update is likewise identical to the generic vehicle event update, so choosing
        /// between the two rests only on the method name.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spCasperWholesaleStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, string vIN, Nullable<int> casperEventTypeID, Nullable<int> carrierID, Nullable<System.DateTime> eventDate, string @operator, Nullable<int> shift, Nullable<decimal> tZOffset, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> userID, Nullable<int> statusID, Nullable<int> parkZoneID, string bayLocation, string comment, Nullable<int> dQCReprocessCount, string driver, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spCasperWholesaleStageUpdate(dqcID, stageID, casperSourceID, eventSourceID, vIN, casperEventTypeID, carrierID, eventDate, @operator, shift, tZOffset, locationID, workDate, userID, statusID, parkZoneID, bayLocation, comment, dQCReprocessCount, driver, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID);
        }

        /// <summary>
        /// In this file the securement group has only these four fetches and no insert or update.
        /// Writes to it do not go through this class part.
        /// </summary>
        public ObjectResult<dqc_spCasperSecurementStageFetchByAuthorizationID_Result> dqc_spCasperSecurementStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spCasperSecurementStageFetchByAuthorizationID(authorizationID);
        }

        /// <summary>
        /// Keyed by authorization request ID and forwarded unchanged.
        /// </summary>
        public ObjectResult<dqc_spCasperSecurementStageFetchByAuthorizationRequestID_Result> dqc_spCasperSecurementStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spCasperSecurementStageFetchByAuthorizationRequestID(authorizationRequestID);
        }

        /// <summary>
        /// The ID fetch for securement rows, keyed by dqcID.
        /// </summary>
        public ObjectResult<dqc_spCasperSecurementStageFetchByID_Result> dqc_spCasperSecurementStageFetchByID(Nullable<int> dqcID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spCasperSecurementStageFetchByID(dqcID);
        }

        /// <summary>
        /// The location fetch for securement rows, with the same pass-through shape as the fetches
        /// in the other groups.
        /// </summary>
        public ObjectResult<dqc_spCasperSecurementStageFetchByLocationID_Result> dqc_spCasperSecurementStageFetchByLocationID(Nullable<int> locationID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spCasperSecurementStageFetchByLocationID(locationID);
        }
    }
}
