namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel {
    using System;
    using System.Data.EntityClient;
    using System.Data.Objects;
    using System.Data.Objects.DataClasses;
    using System.Xml.Serialization;
    using Melsabex.RALDERIA.EltaVik.EDI.Entity;
    
    
    /// <summary>
    /// There are no comments for EDIFVSCMS_DQC_Entities in the schema.
    /// </summary>
    public partial class EDIFVSCMS_DQC_Entities : BaseContext {
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<System.Nullable<int>> dqc_spDamagePrevention928StageUpdate(System.Nullable<int> dQCID, System.Nullable<int> stageID, System.Nullable<int> authorizationRequestID, System.Nullable<int> correctedStageID, System.Nullable<int> dQCEventID, string dQCExplanation, System.Nullable<int> parentID, System.Nullable<int> authorizationID, System.Nullable<bool> markForDelete, System.Nullable<bool> isModified, System.Nullable<int> reasonCategoryID, System.Nullable<int> dQCReprocessCount, System.Nullable<int> eDIPartnerID, string interchangeSenderID, string interchangeControlNumber, string inspectionAgency, System.Nullable<System.DateTime> inspectionDate, string surveyType, string rampCode, string cityName, string state, string inspectorIdentityCode, string identificationCodeQualifier, string inspectionLocationCode, string deckPositionCode, string senderCode, string sCAC, string equipmentInitial, string equipmentNumber, System.Nullable<System.DateTime> railroadWaybillDate, string sealStatusCode, string carTypeCode, string vIN, string dealerCode, string routeCode, string bayLocation, string automotiveManufacturersCode, string factoryCarOrderNumber, string vesselStowageLocation, string applicationReceiverCode, string interchangeDate, string interchangeTime, string transactionSetControlNumber, string applicationSenderCode, string dataInterchangeControlNumber, string damageAreaCode, string damageAreaType, string damageSeverityCode, System.Nullable<int> locationID, string damageCauseCode, string damageClaimCode) {
            ObjectParameter dQCIDParameter;
            if ((dQCID.HasValue == true)) {
                dQCIDParameter = new ObjectParameter("DQCID", dQCID);
            }
            else {
                dQCIDParameter = new ObjectParameter("DQCID", typeof(int));
            }
            ObjectParameter stageIDParameter;
            if ((stageID.HasValue == true)) {
                stageIDParameter = new ObjectParameter("StageID", stageID);
            }
            else {
                stageIDParameter = new ObjectParameter("StageID", typeof(int));
            }
            ObjectParameter authorizationRequestIDParameter;
            if ((authorizationRequestID.HasValue == true)) {
                authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", authorizationRequestID);
            }
            else {
                authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", typeof(int));
            }
            ObjectParameter correctedStageIDParameter;
            if ((correctedStageID.HasValue == true)) {
                correctedStageIDParameter = new ObjectParameter("CorrectedStageID", correctedStageID);
            }
            else {
                correctedStageIDParameter = new ObjectParameter("CorrectedStageID", typeof(int));
            }
            ObjectParameter dQCEventIDParameter;
            if ((dQCEventID.HasValue == true)) {
                dQCEventIDParameter = new ObjectParameter("DQCEventID", dQCEventID);
            }
            else {
                dQCEventIDParameter = new ObjectParameter("DQCEventID", typeof(int));
            }
            ObjectParameter dQCExplanationParameter;
            if ((dQCExplanation != null)) {
                dQCExplanationParameter = new ObjectParameter("DQCExplanation", dQCExplanation);
            }
            else {
                dQCExplanationParameter = new ObjectParameter("DQCExplanation", typeof(string));
            }
            ObjectParameter parentIDParameter;
            if ((parentID.HasValue == true)) {
                parentIDParameter = new ObjectParameter("ParentID", parentID);
            }
            else {
                parentIDParameter = new ObjectParameter("ParentID", typeof(int));
            }
            ObjectParameter authorizationIDParameter;
            if ((authorizationID.HasValue == true)) {
                authorizationIDParameter = new ObjectParameter("AuthorizationID", authorizationID);
            }
            else {
                authorizationIDParameter = new ObjectParameter("AuthorizationID", typeof(int));
            }
            ObjectParameter markForDeleteParameter;
            if ((markForDelete.HasValue == true)) {
                markForDeleteParameter = new ObjectParameter("MarkForDelete", markForDelete);
            }
            else {
                markForDeleteParameter = new ObjectParameter("MarkForDelete", typeof(bool));
            }
            ObjectParameter isModifiedParameter;
            if ((isModified.HasValue == true)) {
                isModifiedParameter = new ObjectParameter("IsModified", isModified);
            }
            else {
                isModifiedParameter = new ObjectParameter("IsModified", typeof(bool));
            }
            ObjectParameter reasonCategoryIDParameter;
            if ((reasonCategoryID.HasValue == true)) {
                reasonCategoryIDParameter = new ObjectParameter("ReasonCategoryID", reasonCategoryID);
            }
            else {
                reasonCategoryIDParameter = new ObjectParameter("ReasonCategoryID", typeof(int));
            }
            ObjectParameter dQCReprocessCountParameter;
            if ((dQCReprocessCount.HasValue == true)) {
                dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", dQCReprocessCount);
            }
            else {
                dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", typeof(int));
            }
            ObjectParameter eDIPartnerIDParameter;
            if ((eDIPartnerID.HasValue == true)) {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", eDIPartnerID);
            }
            else {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", typeof(int));
            }
            ObjectParameter interchangeSenderIDParameter;
            if ((interchangeSenderID != null)) {
                interchangeSenderIDParameter = new ObjectParameter("InterchangeSenderID", interchangeSenderID);
            }
            else {
                interchangeSenderIDParameter = new ObjectParameter("InterchangeSenderID", typeof(string));
            }
            ObjectParameter interchangeControlNumberParameter;
            if ((interchangeControlNumber != null)) {
                interchangeControlNumberParameter = new ObjectParameter("InterchangeControlNumber", interchangeControlNumber);
            }
            else {
                interchangeControlNumberParameter = new ObjectParameter("InterchangeControlNumber", typeof(string));
            }
            ObjectParameter inspectionAgencyParameter;
            if ((inspectionAgency != null)) {
                inspectionAgencyParameter = new ObjectParameter("InspectionAgency", inspectionAgency);
            }
            else {
                inspectionAgencyParameter = new ObjectParameter("InspectionAgency", typeof(string));
            }
            ObjectParameter inspectionDateParameter;
            if ((inspectionDate.HasValue == true)) {
                inspectionDateParameter = new ObjectParameter("InspectionDate", inspectionDate);
            }
            else {
                inspectionDateParameter = new ObjectParameter("InspectionDate", typeof(global::System.DateTime));
            }
            ObjectParameter surveyTypeParameter;
            if ((surveyType != null)) {
                surveyTypeParameter = new ObjectParameter("SurveyType", surveyType);
            }
            else {
                surveyTypeParameter = new ObjectParameter("SurveyType", typeof(string));
            }
            ObjectParameter rampCodeParameter;
            if ((rampCode != null)) {
                rampCodeParameter = new ObjectParameter("RampCode", rampCode);
            }
            else {
                rampCodeParameter = new ObjectParameter("RampCode", typeof(string));
            }
            ObjectParameter cityNameParameter;
            if ((cityName != null)) {
                cityNameParameter = new ObjectParameter("CityName", cityName);
            }
            else {
                cityNameParameter = new ObjectParameter("CityName", typeof(string));
            }
            ObjectParameter stateParameter;
            if ((state != null)) {
                stateParameter = new ObjectParameter("State", state);
            }
            else {
                stateParameter = new ObjectParameter("State", typeof(string));
            }
            ObjectParameter inspectorIdentityCodeParameter;
            if ((inspectorIdentityCode != null)) {
                inspectorIdentityCodeParameter = new ObjectParameter("InspectorIdentityCode", inspectorIdentityCode);
            }
            else {
                inspectorIdentityCodeParameter = new ObjectParameter("InspectorIdentityCode", typeof(string));
            }
            ObjectParameter identificationCodeQualifierParameter;
            if ((identificationCodeQualifier != null)) {
                identificationCodeQualifierParameter = new ObjectParameter("IdentificationCodeQualifier", identificationCodeQualifier);
            }
            else {
                identificationCodeQualifierParameter = new ObjectParameter("IdentificationCodeQualifier", typeof(string));
            }
            ObjectParameter inspectionLocationCodeParameter;
            if ((inspectionLocationCode != null)) {
                inspectionLocationCodeParameter = new ObjectParameter("InspectionLocationCode", inspectionLocationCode);
            }
            else {
                inspectionLocationCodeParameter = new ObjectParameter("InspectionLocationCode", typeof(string));
            }
            ObjectParameter deckPositionCodeParameter;
            if ((deckPositionCode != null)) {
                deckPositionCodeParameter = new ObjectParameter("DeckPositionCode", deckPositionCode);
            }
            else {
                deckPositionCodeParameter = new ObjectParameter("DeckPositionCode", typeof(string));
            }
            ObjectParameter senderCodeParameter;
            if ((senderCode != null)) {
                senderCodeParameter = new ObjectParameter("SenderCode", senderCode);
            }
            else {
                senderCodeParameter = new ObjectParameter("SenderCode", typeof(string));
            }
            ObjectParameter sCACParameter;
            if ((sCAC != null)) {
                sCACParameter = new ObjectParameter("SCAC", sCAC);
            }
            else {
                sCACParameter = new ObjectParameter("SCAC", typeof(string));
            }
            ObjectParameter equipmentInitialParameter;
            if ((equipmentInitial != null)) {
                equipmentInitialParameter = new ObjectParameter("EquipmentInitial", equipmentInitial);
            }
            else {
                equipmentInitialParameter = new ObjectParameter("EquipmentInitial", typeof(string));
            }
            ObjectParameter equipmentNumberParameter;
            if ((equipmentNumber != null)) {
                equipmentNumberParameter = new ObjectParameter("EquipmentNumber", equipmentNumber);
            }
            else {
                equipmentNumberParameter = new ObjectParameter("EquipmentNumber", typeof(string));
            }
            ObjectParameter railroadWaybillDateParameter;
            if ((railroadWaybillDate.HasValue == true)) {
                railroadWaybillDateParameter = new ObjectParameter("RailroadWaybillDate", railroadWaybillDate);
            }
            else {
                railroadWaybillDateParameter = new ObjectParameter("RailroadWaybillDate", typeof(global::System.DateTime));
            }
            ObjectParameter sealStatusCodeParameter;
            if ((sealStatusCode != null)) {
                sealStatusCodeParameter = new ObjectParameter("SealStatusCode", sealStatusCode);
            }
            else {
                sealStatusCodeParameter = new ObjectParameter("SealStatusCode", typeof(string));
            }
            ObjectParameter carTypeCodeParameter;
            if ((carTypeCode != null)) {
                carTypeCodeParameter = new ObjectParameter("CarTypeCode", carTypeCode);
            }
            else {
                carTypeCodeParameter = new ObjectParameter("CarTypeCode", typeof(string));
            }
            ObjectParameter vINParameter;
            if ((vIN != null)) {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
            ObjectParameter dealerCodeParameter;
            if ((dealerCode != null)) {
                dealerCodeParameter = new ObjectParameter("DealerCode", dealerCode);
            }
            else {
                dealerCodeParameter = new ObjectParameter("DealerCode", typeof(string));
            }
            ObjectParameter routeCodeParameter;
            if ((routeCode != null)) {
                routeCodeParameter = new ObjectParameter("RouteCode", routeCode);
            }
            else {
                routeCodeParameter = new ObjectParameter("RouteCode", typeof(string));
            }
            ObjectParameter bayLocationParameter;
            if ((bayLocation != null)) {
                bayLocationParameter = new ObjectParameter("BayLocation", bayLocation);
            }
            else {
                bayLocationParameter = new ObjectParameter("BayLocation", typeof(string));
            }
            ObjectParameter automotiveManufacturersCodeParameter;
            if ((automotiveManufacturersCode != null)) {
                automotiveManufacturersCodeParameter = new ObjectParameter("AutomotiveManufacturersCode", automotiveManufacturersCode);
            }
            else {
                automotiveManufacturersCodeParameter = new ObjectParameter("AutomotiveManufacturersCode", typeof(string));
            }
            ObjectParameter factoryCarOrderNumberParameter;
            if ((factoryCarOrderNumber != null)) {
                factoryCarOrderNumberParameter = new ObjectParameter("FactoryCarOrderNumber", factoryCarOrderNumber);
            }
            else {
                factoryCarOrderNumberParameter = new ObjectParameter("FactoryCarOrderNumber", typeof(string));
            }
            ObjectParameter vesselStowageLocationParameter;
            if ((vesselStowageLocation != null)) {
                vesselStowageLocationParameter = new ObjectParameter("VesselStowageLocation", vesselStowageLocation);
            }
            else {
                vesselStowageLocationParameter = new ObjectParameter("VesselStowageLocation", typeof(string));
            }
            ObjectParameter applicationReceiverCodeParameter;
            if ((applicationReceiverCode != null)) {
                applicationReceiverCodeParameter = new ObjectParameter("ApplicationReceiverCode", applicationReceiverCode);
            }
            else {
                applicationReceiverCodeParameter = new ObjectParameter("ApplicationReceiverCode", typeof(string));
            }
            ObjectParameter interchangeDateParameter;
            if ((interchangeDate != null)) {
                interchangeDateParameter = new ObjectParameter("InterchangeDate", interchangeDate);
            }
            else {
                interchangeDateParameter = new ObjectParameter("InterchangeDate", typeof(string));
            }
            ObjectParameter interchangeTimeParameter;
            if ((interchangeTime != null)) {
                interchangeTimeParameter = new ObjectParameter("InterchangeTime", interchangeTime);
            }
            else {
                interchangeTimeParameter = new ObjectParameter("InterchangeTime", typeof(string));
            }
            ObjectParameter transactionSetControlNumberParameter;
            if ((transactionSetControlNumber != null)) {
                transactionSetControlNumberParameter = new ObjectParameter("TransactionSetControlNumber", transactionSetControlNumber);
            }
            else {
                transactionSetControlNumberParameter = new ObjectParameter("TransactionSetControlNumber", typeof(string));
            }
            ObjectParameter applicationSenderCodeParameter;
            if ((applicationSenderCode != null)) {
                applicationSenderCodeParameter = new ObjectParameter("ApplicationSenderCode", applicationSenderCode);
            }
            else {
                applicationSenderCodeParameter = new ObjectParameter("ApplicationSenderCode", typeof(string));
            }
            ObjectParameter dataInterchangeControlNumberParameter;
            if ((dataInterchangeControlNumber != null)) {
                dataInterchangeControlNumberParameter = new ObjectParameter("DataInterchangeControlNumber", dataInterchangeControlNumber);
            }
            else {
                dataInterchangeControlNumberParameter = new ObjectParameter("DataInterchangeControlNumber", typeof(string));
            }
            ObjectParameter damageAreaCodeParameter;
            if ((damageAreaCode != null)) {
                damageAreaCodeParameter = new ObjectParameter("DamageAreaCode", damageAreaCode);
            }
            else {
                damageAreaCodeParameter = new ObjectParameter("DamageAreaCode", typeof(string));
            }
            ObjectParameter damageAreaTypeParameter;
            if ((damageAreaType != null)) {
                damageAreaTypeParameter = new ObjectParameter("DamageAreaType", damageAreaType);
            }
            else {
                damageAreaTypeParameter = new ObjectParameter("DamageAreaType", typeof(string));
            }
            ObjectParameter damageSeverityCodeParameter;
            if ((damageSeverityCode != null)) {
                damageSeverityCodeParameter = new ObjectParameter("DamageSeverityCode", damageSeverityCode);
            }
            else {
                damageSeverityCodeParameter = new ObjectParameter("DamageSeverityCode", typeof(string));
            }
            ObjectParameter locationIDParameter;
            if ((locationID.HasValue == true)) {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
            ObjectParameter damageCauseCodeParameter;
            if ((damageCauseCode != null)) {
                damageCauseCodeParameter = new ObjectParameter("DamageCauseCode", damageCauseCode);
            }
            else {
                damageCauseCodeParameter = new ObjectParameter("DamageCauseCode", typeof(string));
            }
            ObjectParameter damageClaimCodeParameter;
            if ((damageClaimCode != null)) {
                damageClaimCodeParameter = new ObjectParameter("DamageClaimCode", damageClaimCode);
            }
            else {
                damageClaimCodeParameter = new ObjectParameter("DamageClaimCode", typeof(string));
            }
            return base.ExecuteFunction<System.Nullable<int>>("dqc_spDamagePrevention928StageUpdate", dQCIDParameter, stageIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, eDIPartnerIDParameter, interchangeSenderIDParameter, interchangeControlNumberParameter, inspectionAgencyParameter, inspectionDateParameter, surveyTypeParameter, rampCodeParameter, cityNameParameter, stateParameter, inspectorIdentityCodeParameter, identificationCodeQualifierParameter, inspectionLocationCodeParameter, deckPositionCodeParameter, senderCodeParameter, sCACParameter, equipmentInitialParameter, equipmentNumberParameter, railroadWaybillDateParameter, sealStatusCodeParameter, carTypeCodeParameter, vINParameter, dealerCodeParameter, routeCodeParameter, bayLocationParameter, automotiveManufacturersCodeParameter, factoryCarOrderNumberParameter, vesselStowageLocationParameter, applicationReceiverCodeParameter, interchangeDateParameter, interchangeTimeParameter, transactionSetControlNumberParameter, applicationSenderCodeParameter, dataInterchangeControlNumberParameter, damageAreaCodeParameter, damageAreaTypeParameter, damageSeverityCodeParameter, locationIDParameter, damageCauseCodeParameter, damageClaimCodeParameter);
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<dqc_spDamagePrevention928StageFetchByLocationID_Result> dqc_spDamagePrevention928StageFetchByLocationID(System.Nullable<int> locationID) {
            ObjectParameter locationIDParameter;
            if ((locationID.HasValue == true)) {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
            return base.ExecuteFunction<dqc_spDamagePrevention928StageFetchByLocationID_Result>("dqc_spDamagePrevention928StageFetchByLocationID", locationIDParameter);
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<dqc_spEDIImportRejectSummary_Result> dqc_spEDIImportRejectSummary() {
            return base.ExecuteFunction<dqc_spEDIImportRejectSummary_Result>("dqc_spEDIImportRejectSummary");
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<dqc_spDamagePrevention928StageFetchByEDIPartnerID_Result> dqc_spDamagePrevention928StageFetchByEDIPartnerID(System.Nullable<int> eDIPartnerID) {
            ObjectParameter eDIPartnerIDParameter;
            if ((eDIPartnerID.HasValue == true)) {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", eDIPartnerID);
            }
            else {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", typeof(int));
            }
            return base.ExecuteFunction<dqc_spDamagePrevention928StageFetchByEDIPartnerID_Result>("dqc_spDamagePrevention928StageFetchByEDIPartnerID", eDIPartnerIDParameter);
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<System.Nullable<int>> dqc_spUpdateDeletedByID(string dqcEvent, System.Nullable<int> dqcID) {
            ObjectParameter dqcEventParameter;
            if ((dqcEvent != null)) {
                dqcEventParameter = new ObjectParameter("DqcEvent", dqcEvent);
            }
            else {
                dqcEventParameter = new ObjectParameter("DqcEvent", typeof(string));
            }
            ObjectParameter dqcIDParameter;
            if ((dqcID.HasValue == true)) {
                dqcIDParameter = new ObjectParameter("DqcID", dqcID);
            }
            else {
                dqcIDParameter = new ObjectParameter("DqcID", typeof(int));
            }
            return base.ExecuteFunction<System.Nullable<int>>("dqc_spUpdateDeletedByID", dqcEventParameter, dqcIDParameter);
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<dqc_spTalvedexOEMStageFetch_Result> dqc_spTalvedexOEMStageFetch() {
            return base.ExecuteFunction<dqc_spTalvedexOEMStageFetch_Result>("dqc_spTalvedexOEMStageFetch");
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<System.Nullable<int>> spUpdateAuthorizationRequestIDBulk(string dqcEvent, string dqcIDList, System.Nullable<int> authorizationRequestID) {
            ObjectParameter dqcEventParameter;
            if ((dqcEvent != null)) {
                dqcEventParameter = new ObjectParameter("DqcEvent", dqcEvent);
            }
            else {
                dqcEventParameter = new ObjectParameter("DqcEvent", typeof(string));
            }
            ObjectParameter dqcIDListParameter;
            if ((dqcIDList != null)) {
                dqcIDListParameter = new ObjectParameter("DqcIDList", dqcIDList);
            }
            else {
                dqcIDListParameter = new ObjectParameter("DqcIDList", typeof(string));
            }
            ObjectParameter authorizationRequestIDParameter;
            if ((authorizationRequestID.HasValue == true)) {
                authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", authorizationRequestID);
            }
            else {
                authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", typeof(int));
            }
            return base.ExecuteFunction<System.Nullable<int>>("spUpdateAuthorizationRequestIDBulk", dqcEventParameter, dqcIDListParameter, authorizationRequestIDParameter);
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<System.Nullable<int>> spUpdateAuthorizationIDBulk(string dqcEvent, string dqcIDList, System.Nullable<int> authorizationID, System.Nullable<int> eventSourceID) {
            ObjectParameter dqcEventParameter;
            if ((dqcEvent != null)) {
                dqcEventParameter = new ObjectParameter("DqcEvent", dqcEvent);
            }
            else {
                dqcEventParameter = new ObjectParameter("DqcEvent", typeof(string));
            }
            ObjectParameter dqcIDListParameter;
            if ((dqcIDList != null)) {
                dqcIDListParameter = new ObjectParameter("DqcIDList", dqcIDList);
            }
            else {
                dqcIDListParameter = new ObjectParameter("DqcIDList", typeof(string));
            }
            ObjectParameter authorizationIDParameter;
            if ((authorizationID.HasValue == true)) {
                authorizationIDParameter = new ObjectParameter("AuthorizationID", authorizationID);
            }
            else {
                authorizationIDParameter = new ObjectParameter("AuthorizationID", typeof(int));
            }
            ObjectParameter eventSourceIDParameter;
            if ((eventSourceID.HasValue == true)) {
                eventSourceIDParameter = new ObjectParameter("EventSourceID", eventSourceID);
            }
            else {
                eventSourceIDParameter = new ObjectParameter("EventSourceID", typeof(int));
            }
            return base.ExecuteFunction<System.Nullable<int>>("spUpdateAuthorizationIDBulk", dqcEventParameter, dqcIDListParameter, authorizationIDParameter, eventSourceIDParameter);
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<dqc_spReturnToPlantStageFetchByAuthorizationID_Result> dqc_spReturnToPlantStageFetchByAuthorizationID(System.Nullable<int> authorizationID) {
            ObjectParameter authorizationIDParameter;
            if ((authorizationID.HasValue == true)) {
                authorizationIDParameter = new ObjectParameter("AuthorizationID", authorizationID);
            }
            else {
                authorizationIDParameter = new ObjectParameter("AuthorizationID", typeof(int));
            }
            return base.ExecuteFunction<dqc_spReturnToPlantStageFetchByAuthorizationID_Result>("dqc_spReturnToPlantStageFetchByAuthorizationID", authorizationIDParameter);
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<dqc_spReturnToPlantStageFetchByAuthorizationRequestID_Result> dqc_spReturnToPlantStageFetchByAuthorizationRequestID(System.Nullable<int> authorizationRequestID) {
            ObjectParameter authorizationRequestIDParameter;
            if ((authorizationRequestID.HasValue == true)) {
                authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", authorizationRequestID);
            }
            else {
                authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", typeof(int));
            }
            return base.ExecuteFunction<dqc_spReturnToPlantStageFetchByAuthorizationRequestID_Result>("dqc_spReturnToPlantStageFetchByAuthorizationRequestID", authorizationRequestIDParameter);
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<dqc_spReturnToPlantStageFetchByID_Result> dqc_spReturnToPlantStageFetchByID(System.Nullable<int> dqcID) {
            ObjectParameter dqcIDParameter;
            if ((dqcID.HasValue == true)) {
                dqcIDParameter = new ObjectParameter("DqcID", dqcID);
            }
            else {
                dqcIDParameter = new ObjectParameter("DqcID", typeof(int));
            }
            return base.ExecuteFunction<dqc_spReturnToPlantStageFetchByID_Result>("dqc_spReturnToPlantStageFetchByID", dqcIDParameter);
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<dqc_spReturnToPlantStageFetchByLocationID_Result> dqc_spReturnToPlantStageFetchByLocationID(System.Nullable<int> locationID) {
            ObjectParameter locationIDParameter;
            if ((locationID.HasValue == true)) {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
            return base.ExecuteFunction<dqc_spReturnToPlantStageFetchByLocationID_Result>("dqc_spReturnToPlantStageFetchByLocationID", locationIDParameter);
        }
    }
}
