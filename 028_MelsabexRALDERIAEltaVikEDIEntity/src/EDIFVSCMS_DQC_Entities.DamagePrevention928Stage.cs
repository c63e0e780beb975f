using System;
using System.Data.EntityClient;
using System.Data.Objects;
using System.Data.Objects.DataClasses;
using System.Xml.Serialization;
using Melsabex.RALDERIA.EltaVik.EDI.Entity;


namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
	public partial class EDIFVSCMS_DQC_Entities : BaseContext
	{
		
		public ObjectResult<Nullable<int>> dqc_spGMOEMStageUpdate(Nullable<int> dQCID, Nullable<int> stageID, Nullable<System.DateTime> workDate, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, string sCAC, string bayLocation, string dealerCode, string sPLC, string agencySCAC, string surveyType, string railCar, string unitPosition, string area, string type, string severity)
		{
			ObjectParameter dQCIDParameter;
			if (dQCID.HasValue)
			{
				dQCIDParameter = new ObjectParameter("DQCID", dQCID);
			}
			else
			{
				dQCIDParameter = new ObjectParameter("DQCID", typeof(int));
			}
			ObjectParameter stageIDParameter;
			if (stageID.HasValue)
			{
				stageIDParameter = new ObjectParameter("StageID", stageID);
			}
			else
			{
				stageIDParameter = new ObjectParameter("StageID", typeof(int));
			}
			ObjectParameter workDateParameter;
			if (workDate.HasValue)
			{
				workDateParameter = new ObjectParameter("WorkDate", workDate);
			}
			else
			{
				workDateParameter = new ObjectParameter("WorkDate", typeof(System.DateTime));
			}
			ObjectParameter authorizationRequestIDParameter;
			if (authorizationRequestID.HasValue)
			{
				authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", authorizationRequestID);
			}
			else
			{
				authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", typeof(int));
			}
			ObjectParameter correctedStageIDParameter;
			if (correctedStageID.HasValue)
			{
				correctedStageIDParameter = new ObjectParameter("CorrectedStageID", correctedStageID);
			}
			else
			{
				correctedStageIDParameter = new ObjectParameter("CorrectedStageID", typeof(int));
			}
			ObjectParameter dQCEventIDParameter;
			if (dQCEventID.HasValue)
			{
				dQCEventIDParameter = new ObjectParameter("DQCEventID", dQCEventID);
			}
			else
			{
				dQCEventIDParameter = new ObjectParameter("DQCEventID", typeof(int));
			}
			ObjectParameter dQCExplanationParameter;
			if ((object) dQCExplanation != null)
			{
				dQCExplanationParameter = new ObjectParameter("DQCExplanation", dQCExplanation);
			}
			else
			{
				dQCExplanationParameter = new ObjectParameter("DQCExplanation", typeof(string));
			}
			ObjectParameter parentIDParameter;
			if (parentID.HasValue)
			{
				parentIDParameter = new ObjectParameter("ParentID", parentID);
			}
			else
			{
				parentIDParameter = new ObjectParameter("ParentID", typeof(int));
			}
			ObjectParameter authorizationIDParameter;
			if (authorizationID.HasValue)
			{
				authorizationIDParameter = new ObjectParameter("AuthorizationID", authorizationID);
			}
			else
			{
				authorizationIDParameter = new ObjectParameter("AuthorizationID", typeof(int));
			}
			ObjectParameter markForDeleteParameter;
			if (markForDelete.HasValue)
			{
				markForDeleteParameter = new ObjectParameter("MarkForDelete", markForDelete);
			}
			else
			{
				markForDeleteParameter = new ObjectParameter("MarkForDelete", typeof(bool));
			}
			ObjectParameter isModifiedParameter;
			if (isModified.HasValue)
			{
				isModifiedParameter = new ObjectParameter("IsModified", isModified);
			}
			else
			{
				isModifiedParameter = new ObjectParameter("IsModified", typeof(bool));
			}
			ObjectParameter reasonCategoryIDParameter;
			if (reasonCategoryID.HasValue)
			{
				reasonCategoryIDParameter = new ObjectParameter("ReasonCategoryID", reasonCategoryID);
			}
			else
			{
				reasonCategoryIDParameter = new ObjectParameter("ReasonCategoryID", typeof(int));
			}
			ObjectParameter dQCReprocessCountParameter;
			if (dQCReprocessCount.HasValue)
			{
				dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", dQCReprocessCount);
			}
			else
			{
				dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", typeof(int));
			}
			ObjectParameter vINParameter;
			if ((object) vIN != null)
			{
				vINParameter = new ObjectParameter("VIN", vIN);
			}
			else
			{
				vINParameter = new ObjectParameter("VIN", typeof(string));
			}
			ObjectParameter sCACParameter;
			if ((object) sCAC != null)
			{
				sCACParameter = new ObjectParameter("SCAC", sCAC);
			}
			else
			{
				sCACParameter = new ObjectParameter("SCAC", typeof(string));
			}
			ObjectParameter bayLocationParameter;
			if ((object) bayLocation != null)
			{
				bayLocationParameter = new ObjectParameter("BayLocation", bayLocation);
			}
			else
			{
				bayLocationParameter = new ObjectParameter("BayLocation", typeof(string));
			}
			ObjectParameter dealerCodeParameter;
			if ((object) dealerCode != null)
			{
				dealerCodeParameter = new ObjectParameter("DealerCode", dealerCode);
			}
			else
			{
				dealerCodeParameter = new ObjectParameter("DealerCode", typeof(string));
			}
			ObjectParameter sPLCParameter;
			if ((object) sPLC != null)
			{
				sPLCParameter = new ObjectParameter("SPLC", sPLC);
			}
			else
			{
				sPLCParameter = new ObjectParameter("SPLC", typeof(string));
			}
			ObjectParameter agencySCACParameter;
			if ((object) agencySCAC != null)
			{
				agencySCACParameter = new ObjectParameter("AgencySCAC", agencySCAC);
			}
			else
			{
				agencySCACParameter = new ObjectParameter("AgencySCAC", typeof(string));
			}
			ObjectParameter surveyTypeParameter;
			if ((object) surveyType != null)
			{
				surveyTypeParameter = new ObjectParameter("SurveyType", surveyType);
			}
			else
			{
				surveyTypeParameter = new ObjectParameter("SurveyType", typeof(string));
			}
			ObjectParameter railCarParameter;
			if ((object) railCar != null)
			{
				railCarParameter = new ObjectParameter("RailCar", railCar);
			}
			else
			{
				railCarParameter = new ObjectParameter("RailCar", typeof(string));
			}
			ObjectParameter unitPositionParameter;
			if ((object) unitPosition != null)
			{
				unitPositionParameter = new ObjectParameter("UnitPosition", unitPosition);
			}
			else
			{
				unitPositionParameter = new ObjectParameter("UnitPosition", typeof(string));
			}
			ObjectParameter areaParameter;
			if ((object) area != null)
			{
				areaParameter = new ObjectParameter("Area", area);
			}
			else
			{
				areaParameter = new ObjectParameter("Area", typeof(string));
			}
			ObjectParameter typeParameter;
			if ((object) type != null)
			{
				typeParameter = new ObjectParameter("Type", type);
			}
			else
			{
				typeParameter = new ObjectParameter("Type", typeof(string));
			}
			ObjectParameter severityParameter;
			if ((object) severity != null)
			{
				severityParameter = new ObjectParameter("Severity", severity);
			}
			else
			{
				severityParameter = new ObjectParameter("Severity", typeof(string));
			}
			return this.ExecuteFunction<Nullable<int>>("dqc_spGMOEMStageUpdate", dQCIDParameter, stageIDParameter, workDateParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, vINParameter, sCACParameter, bayLocationParameter, dealerCodeParameter, sPLCParameter, agencySCACParameter, surveyTypeParameter, railCarParameter, unitPositionParameter, areaParameter, typeParameter, severityParameter);
		}

		public ObjectResult<dqc_spDamagePrevention928StageFetchByAuthorizationID_Result> dqc_spDamagePrevention928StageFetchByAuthorizationID(Nullable<int> authorizationID)
		{
			ObjectParameter authorizationIDParameter;
			if (authorizationID.HasValue)
			{
				authorizationIDParameter = new ObjectParameter("AuthorizationID", authorizationID);
			}
			else
			{
				authorizationIDParameter = new ObjectParameter("AuthorizationID", typeof(int));
			}
			return this.ExecuteFunction<dqc_spDamagePrevention928StageFetchByAuthorizationID_Result>("dqc_spDamagePrevention928StageFetchByAuthorizationID", authorizationIDParameter);
		}
		
		public ObjectResult<dqc_spDamagePrevention928StageFetchByAuthorizationRequestID_Result> dqc_spDamagePrevention928StageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
		{
			ObjectParameter authorizationRequestIDParameter;
			if (authorizationRequestID.HasValue)
			{
				authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", authorizationRequestID);
			}
			else
			{
				authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", typeof(int));
			}
			return this.ExecuteFunction<dqc_spDamagePrevention928StageFetchByAuthorizationRequestID_Result>("dqc_spDamagePrevention928StageFetchByAuthorizationRequestID", authorizationRequestIDParameter);
		}
		
		public ObjectResult<dqc_spDamagePrevention928StageFetchByID_Result> dqc_spDamagePrevention928StageFetchByID(Nullable<int> dQCID)
		{
			ObjectParameter dQCIDParameter;
			if (dQCID.HasValue)
			{
				dQCIDParameter = new ObjectParameter("DQCID", dQCID);
			}
			else
			{
				dQCIDParameter = new ObjectParameter("DQCID", typeof(int));
			}
			return this.ExecuteFunction<dqc_spDamagePrevention928StageFetchByID_Result>("dqc_spDamagePrevention928StageFetchByID", dQCIDParameter);
		}

		public ObjectResult<Nullable<decimal>> dqc_spDamagePrevention928StageInsert(Nullable<int> stageID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, Nullable<int> eDIPartnerID, string interchangeSenderID, string interchangeControlNumber, string inspectionAgency, Nullable<System.DateTime> inspectionDate, string surveyType, string rampCode, string cityName, string state, string inspectorIdentityCode, string identificationCodeQualifier, string inspectionLocationCode, string deckPositionCode, string senderCode, string sCAC, string equipmentInitial, string equipmentNumber, Nullable<System.DateTime> railroadWaybillDate, string sealStatusCode, string carTypeCode, string vIN, string dealerCode, string routeCode, string bayLocation, string automotiveManufacturersCode, string factoryCarOrderNumber, string vesselStowageLocation, string applicationReceiverCode, string interchangeDate, string interchangeTime, string transactionSetControlNumber, string applicationSenderCode, string dataInterchangeControlNumber, string damageAreaCode, string damageAreaType, string damageSeverityCode, Nullable<int> locationID, string damageCauseCode, string damageClaimCode)
		{
			ObjectParameter stageIDParameter;
			if (stageID.HasValue)
			{
				stageIDParameter = new ObjectParameter("StageID", stageID);
			}
			else
			{
				stageIDParameter = new ObjectParameter("StageID", typeof(int));
			}
			ObjectParameter authorizationRequestIDParameter;
			if (authorizationRequestID.HasValue)
			{
				authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", authorizationRequestID);
			}
			else
			{
				authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", typeof(int));
			}
			ObjectParameter correctedStageIDParameter;
			if (correctedStageID.HasValue)
			{
				correctedStageIDParameter = new ObjectParameter("CorrectedStageID", correctedStageID);
			}
			else
			{
				correctedStageIDParameter = new ObjectParameter("CorrectedStageID", typeof(int));
			}
			ObjectParameter dQCEventIDParameter;
			if (dQCEventID.HasValue)
			{
				dQCEventIDParameter = new ObjectParameter("DQCEventID", dQCEventID);
			}
			else
			{
				dQCEventIDParameter = new ObjectParameter("DQCEventID", typeof(int));
			}
			ObjectParameter dQCExplanationParameter;
			if ((object) dQCExplanation != null)
			{
				dQCExplanationParameter = new ObjectParameter("DQCExplanation", dQCExplanation);
			}
			else
			{
				dQCExplanationParameter = new ObjectParameter("DQCExplanation", typeof(string));
			}
			ObjectParameter parentIDParameter;
			if (parentID.HasValue)
			{
				parentIDParameter = new ObjectParameter("ParentID", parentID);
			}
			else
			{
				parentIDParameter = new ObjectParameter("ParentID", typeof(int));
			}
			ObjectParameter authorizationIDParameter;
			if (authorizationID.HasValue)
			{
				authorizationIDParameter = new ObjectParameter("AuthorizationID", authorizationID);
			}
			else
			{
				authorizationIDParameter = new ObjectParameter("AuthorizationID", typeof(int));
			}
			ObjectParameter markForDeleteParameter;
			if (markForDelete.HasValue)
			{
				markForDeleteParameter = new ObjectParameter("MarkForDelete", markForDelete);
			}
			else
			{
				markForDeleteParameter = new ObjectParameter("MarkForDelete", typeof(bool));
			}
			ObjectParameter isModifiedParameter;
			if (isModified.HasValue)
			{
				isModifiedParameter = new ObjectParameter("IsModified", isModified);
			}
			else
			{
				isModifiedParameter = new ObjectParameter("IsModified", typeof(bool));
			}
			ObjectParameter reasonCategoryIDParameter;
			if (reasonCategoryID.HasValue)
			{
				reasonCategoryIDParameter = new ObjectParameter("ReasonCategoryID", reasonCategoryID);
			}
			else
			{
				reasonCategoryIDParameter = new ObjectParameter("ReasonCategoryID", typeof(int));
			}
			ObjectParameter dQCReprocessCountParameter;
			if (dQCReprocessCount.HasValue)
			{
				dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", dQCReprocessCount);
			}
			else
			{
				dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", typeof(int));
			}
			ObjectParameter eDIPartnerIDParameter;
			if (eDIPartnerID.HasValue)
			{
				eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", eDIPartnerID);
			}
			else
			{
				eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", typeof(int));
			}
			ObjectParameter interchangeSenderIDParameter;
			if ((object) interchangeSenderID != null)
			{
				interchangeSenderIDParameter = new ObjectParameter("InterchangeSenderID", interchangeSenderID);
			}
			else
			{
				interchangeSenderIDParameter = new ObjectParameter("InterchangeSenderID", typeof(string));
			}
			ObjectParameter interchangeControlNumberParameter;
			if ((object) interchangeControlNumber != null)
			{
				interchangeControlNumberParameter = new ObjectParameter("InterchangeControlNumber", interchangeControlNumber);
			}
			else
			{
				interchangeControlNumberParameter = new ObjectParameter("InterchangeControlNumber", typeof(string));
			}
			ObjectParameter inspectionAgencyParameter;
			if ((object) inspectionAgency != null)
			{
				inspectionAgencyParameter = new ObjectParameter("InspectionAgency", inspectionAgency);
			}
			else
			{
				inspectionAgencyParameter = new ObjectParameter("InspectionAgency", typeof(string));
			}
			ObjectParameter inspectionDateParameter;
			if (inspectionDate.HasValue)
			{
				inspectionDateParameter = new ObjectParameter("InspectionDate", inspectionDate);
			}
			else
			{
				inspectionDateParameter = new ObjectParameter("InspectionDate", typeof(System.DateTime));
			}
			ObjectParameter surveyTypeParameter;
			if ((object) surveyType != null)
			{
				surveyTypeParameter = new ObjectParameter("SurveyType", surveyType);
			}
			else
			{
				surveyTypeParameter = new ObjectParameter("SurveyType", typeof(string));
			}
			ObjectParameter rampCodeParameter;
			if ((object) rampCode != null)
			{
				rampCodeParameter = new ObjectParameter("RampCode", rampCode);
			}
			else
			{
				rampCodeParameter = new ObjectParameter("RampCode", typeof(string));
			}
			ObjectParameter cityNameParameter;
			if ((object) cityName != null)
			{
				cityNameParameter = new ObjectParameter("CityName", cityName);
			}
			else
			{
				cityNameParameter = new ObjectParameter("CityName", typeof(string));
			}
			ObjectParameter stateParameter;
			if ((object) state != null)
			{
				stateParameter = new ObjectParameter("State", state);
			}
			else
			{
				stateParameter = new ObjectParameter("State", typeof(string));
			}
			ObjectParameter inspectorIdentityCodeParameter;
			if ((object) inspectorIdentityCode != null)
			{
				inspectorIdentityCodeParameter = new ObjectParameter("InspectorIdentityCode", inspectorIdentityCode);
			}
			else
			{
				inspectorIdentityCodeParameter = new ObjectParameter("InspectorIdentityCode", typeof(string));
			}
			ObjectParameter identificationCodeQualifierParameter;
			if ((object) identificationCodeQualifier != null)
			{
				identificationCodeQualifierParameter = new ObjectParameter("IdentificationCodeQualifier", identificationCodeQualifier);
			}
			else
			{
				identificationCodeQualifierParameter = new ObjectParameter("IdentificationCodeQualifier", typeof(string));
			}
			ObjectParameter inspectionLocationCodeParameter;
			if ((object) inspectionLocationCode != null)
			{
				inspectionLocationCodeParameter = new ObjectParameter("InspectionLocationCode", inspectionLocationCode);
			}
			else
			{
				inspectionLocationCodeParameter = new ObjectParameter("InspectionLocationCode", typeof(string));
			}
			ObjectParameter deckPositionCodeParameter;
			if ((object) deckPositionCode != null)
			{
				deckPositionCodeParameter = new ObjectParameter("DeckPositionCode", deckPositionCode);
			}
			else
			{
				deckPositionCodeParameter = new ObjectParameter("DeckPositionCode", typeof(string));
			}
			ObjectParameter senderCodeParameter;
			if ((object) senderCode != null)
			{
				senderCodeParameter = new ObjectParameter("SenderCode", senderCode);
			}
			else
			{
				senderCodeParameter = new ObjectParameter("SenderCode", typeof(string));
			}
			ObjectParameter sCACParameter;
			if ((object) sCAC != null)
			{
				sCACParameter = new ObjectParameter("SCAC", sCAC);
			}
			else
			{
				sCACParameter = new ObjectParameter("SCAC", typeof(string));
			}
			ObjectParameter equipmentInitialParameter;
			if ((object) equipmentInitial != null)
			{
				equipmentInitialParameter = new ObjectParameter("EquipmentInitial", equipmentInitial);
			}
			else
			{
				equipmentInitialParameter = new ObjectParameter("EquipmentInitial", typeof(string));
			}
			ObjectParameter equipmentNumberParameter;
			if ((object) equipmentNumber != null)
			{
				equipmentNumberParameter = new ObjectParameter("EquipmentNumber", equipmentNumber);
			}
			else
			{
				equipmentNumberParameter = new ObjectParameter("EquipmentNumber", typeof(string));
			}
			ObjectParameter railroadWaybillDateParameter;
			if (railroadWaybillDate.HasValue)
			{
				railroadWaybillDateParameter = new ObjectParameter("RailroadWaybillDate", railroadWaybillDate);
			}
			else
			{
				railroadWaybillDateParameter = new ObjectParameter("RailroadWaybillDate", typeof(System.DateTime));
			}
			ObjectParameter sealStatusCodeParameter;
			if ((object) sealStatusCode != null)
			{
				sealStatusCodeParameter = new ObjectParameter("SealStatusCode", sealStatusCode);
			}
			else
			{
				sealStatusCodeParameter = new ObjectParameter("SealStatusCode", typeof(string));
			}
			ObjectParameter carTypeCodeParameter;
			if ((object) carTypeCode != null)
			{
				carTypeCodeParameter = new ObjectParameter("CarTypeCode", carTypeCode);
			}
			else
			{
				carTypeCodeParameter = new ObjectParameter("CarTypeCode", typeof(string));
			}
			ObjectParameter vINParameter;
			if ((object) vIN != null)
			{
				vINParameter = new ObjectParameter("VIN", vIN);
			}
			else
			{
				vINParameter = new ObjectParameter("VIN", typeof(string));
			}
			ObjectParameter dealerCodeParameter;
			if ((object) dealerCode != null)
			{
				dealerCodeParameter = new ObjectParameter("DealerCode", dealerCode);
			}
			else
			{
				dealerCodeParameter = new ObjectParameter("DealerCode", typeof(string));
			}
			ObjectParameter routeCodeParameter;
			if ((object) routeCode != null)
			{
				routeCodeParameter = new ObjectParameter("RouteCode", routeCode);
			}
			else
			{
				routeCodeParameter = new ObjectParameter("RouteCode", typeof(string));
			}
			ObjectParameter bayLocationParameter;
			if ((object) bayLocation != null)
			{
				bayLocationParameter = new ObjectParameter("BayLocation", bayLocation);
			}
			else
			{
				bayLocationParameter = new ObjectParameter("BayLocation", typeof(string));
			}
			ObjectParameter automotiveManufacturersCodeParameter;
			if ((object) automotiveManufacturersCode != null)
			{
				automotiveManufacturersCodeParameter = new ObjectParameter("AutomotiveManufacturersCode", automotiveManufacturersCode);
			}
			else
			{
				automotiveManufacturersCodeParameter = new ObjectParameter("AutomotiveManufacturersCode", typeof(string));
			}
			ObjectParameter factoryCarOrderNumberParameter;
			if ((object) factoryCarOrderNumber != null)
			{
				factoryCarOrderNumberParameter = new ObjectParameter("FactoryCarOrderNumber", factoryCarOrderNumber);
			}
			else
			{
				factoryCarOrderNumberParameter = new ObjectParameter("FactoryCarOrderNumber", typeof(string));
			}
			ObjectParameter vesselStowageLocationParameter;
			if ((object) vesselStowageLocation != null)
			{
				vesselStowageLocationParameter = new ObjectParameter("VesselStowageLocation", vesselStowageLocation);
			}
			else
			{
				vesselStowageLocationParameter = new ObjectParameter("VesselStowageLocation", typeof(string));
			}
			ObjectParameter applicationReceiverCodeParameter;
			if ((object) applicationReceiverCode != null)
			{
				applicationReceiverCodeParameter = new ObjectParameter("ApplicationReceiverCode", applicationReceiverCode);
			}
			else
			{
				applicationReceiverCodeParameter = new ObjectParameter("ApplicationReceiverCode", typeof(string));
			}
			ObjectParameter interchangeDateParameter;
			if ((object) interchangeDate != null)
			{
				interchangeDateParameter = new ObjectParameter("InterchangeDate", interchangeDate);
			}
			else
			{
				interchangeDateParameter = new ObjectParameter("InterchangeDate", typeof(string));
			}
			ObjectParameter interchangeTimeParameter;
			if ((object) interchangeTime != null)
			{
				interchangeTimeParameter = new ObjectParameter("InterchangeTime", interchangeTime);
			}
			else
			{
				interchangeTimeParameter = new ObjectParameter("InterchangeTime", typeof(string));
			}
			ObjectParameter transactionSetControlNumberParameter;
			if ((object) transactionSetControlNumber != null)
			{
				transactionSetControlNumberParameter = new ObjectParameter("TransactionSetControlNumber", transactionSetControlNumber);
			}
			else
			{
				transactionSetControlNumberParameter = new ObjectParameter("TransactionSetControlNumber", typeof(string));
			}
			ObjectParameter applicationSenderCodeParameter;
			if ((object) applicationSenderCode != null)
			{
				applicationSenderCodeParameter = new ObjectParameter("ApplicationSenderCode", applicationSenderCode);
			}
			else
			{
				applicationSenderCodeParameter = new ObjectParameter("ApplicationSenderCode", typeof(string));
			}
			ObjectParameter dataInterchangeControlNumberParameter;
			if ((object) dataInterchangeControlNumber != null)
			{
				dataInterchangeControlNumberParameter = new ObjectParameter("DataInterchangeControlNumber", dataInterchangeControlNumber);
			}
			else
			{
				dataInterchangeControlNumberParameter = new ObjectParameter("DataInterchangeControlNumber", typeof(string));
			}
			ObjectParameter damageAreaCodeParameter;
			if ((object) damageAreaCode != null)
			{
				damageAreaCodeParameter = new ObjectParameter("DamageAreaCode", damageAreaCode);
			}
			else
			{
				damageAreaCodeParameter = new ObjectParameter("DamageAreaCode", typeof(string));
			}
			ObjectParameter damageAreaTypeParameter;
			if ((object) damageAreaType != null)
			{
				damageAreaTypeParameter = new ObjectParameter("DamageAreaType", damageAreaType);
			}
			else
			{
				damageAreaTypeParameter = new ObjectParameter("DamageAreaType", typeof(string));
			}
			ObjectParameter damageSeverityCodeParameter;
			if ((object) damageSeverityCode != null)
			{
				damageSeverityCodeParameter = new ObjectParameter("DamageSeverityCode", damageSeverityCode);
			}
			else
			{
				damageSeverityCodeParameter = new ObjectParameter("DamageSeverityCode", typeof(string));
			}
			ObjectParameter locationIDParameter;
			if (locationID.HasValue)
			{
				locationIDParameter = new ObjectParameter("LocationID", locationID);
			}
			else
			{
				locationIDParameter = new ObjectParameter("LocationID", typeof(int));
			}
			ObjectParameter damageCauseCodeParameter;
			if ((object) damageCauseCode != null)
			{
				damageCauseCodeParameter = new ObjectParameter("DamageCauseCode", damageCauseCode);
			}
			else
			{
				damageCauseCodeParameter = new ObjectParameter("DamageCauseCode", typeof(string));
			}
			ObjectParameter damageClaimCodeParameter;
			if ((object) damageClaimCode != null)
			{
				damageClaimCodeParameter = new ObjectParameter("DamageClaimCode", damageClaimCode);
			}
			else
			{
				damageClaimCodeParameter = new ObjectParameter("DamageClaimCode", typeof(string));
			}
			return this.ExecuteFunction<Nullable<decimal>>("dqc_spDamagePrevention928StageInsert", stageIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, eDIPartnerIDParameter, interchangeSenderIDParameter, interchangeControlNumberParameter, inspectionAgencyParameter, inspectionDateParameter, surveyTypeParameter, rampCodeParameter, cityNameParameter, stateParameter, inspectorIdentityCodeParameter, identificationCodeQualifierParameter, inspectionLocationCodeParameter, deckPositionCodeParameter, senderCodeParameter, sCACParameter, equipmentInitialParameter, equipmentNumberParameter, railroadWaybillDateParameter, sealStatusCodeParameter, carTypeCodeParameter, vINParameter, dealerCodeParameter, routeCodeParameter, bayLocationParameter, automotiveManufacturersCodeParameter, factoryCarOrderNumberParameter, vesselStowageLocationParameter, applicationReceiverCodeParameter, interchangeDateParameter, interchangeTimeParameter, transactionSetControlNumberParameter, applicationSenderCodeParameter, dataInterchangeControlNumberParameter, damageAreaCodeParameter, damageAreaTypeParameter, damageSeverityCodeParameter, locationIDParameter, damageCauseCodeParameter, damageClaimCodeParameter);
		}
	}
}
