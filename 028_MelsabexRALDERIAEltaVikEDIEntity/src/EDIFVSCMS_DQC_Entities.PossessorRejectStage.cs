namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    using System;
    using System.Data.EntityClient;
    using System.Data.Objects;
    using System.Data.Objects.DataClasses;
    using System.Data.Metadata.Edm;
    using Melsabex.RALDERIA.EltaVik.EDI.Entity;

    public partial class EDIFVSCMS_DQC_Entities : BaseContext
    {
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spPDTStageInsert(Nullable<int> stageID, Nullable<int> pDTRejectID, Nullable<int> companyID, Nullable<int> locationID, string vIN, Nullable<global::System.DateTime> workDate, Nullable<global::System.DateTime> entryDate, string surveyType, string inspector1, string inspector2, string inspector3, Nullable<short> shift, string dmgArea, string dmgAreaSub, string dmgType, string dmgTypeSub, string dmgSeverity, string dmgSeveritySub, string dmgCause, string dmgClaimType, string headerCustom1, string headerCustom2, string sCAC, string errorMsg, string dmgCustom1, string dmgCustom2, string pDTSerial, string pDTFileName, string customerGroupCode, string parkZone, string parkBay, string possessor, string token, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount)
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
            ObjectParameter pDTRejectIDParameter;
            if (pDTRejectID.HasValue)
            {
                pDTRejectIDParameter = new ObjectParameter("PDTRejectID", pDTRejectID);
            }
            else
            {
                pDTRejectIDParameter = new ObjectParameter("PDTRejectID", typeof(int));
            }
            ObjectParameter companyIDParameter;
            if (companyID.HasValue)
            {
                companyIDParameter = new ObjectParameter("CompanyID", companyID);
            }
            else
            {
                companyIDParameter = new ObjectParameter("CompanyID", typeof(int));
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
            ObjectParameter vINParameter;
            if (vIN != null)
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
            ObjectParameter workDateParameter;
            if (workDate.HasValue)
            {
                workDateParameter = new ObjectParameter("WorkDate", workDate);
            }
            else
            {
                workDateParameter = new ObjectParameter("WorkDate", typeof(global::System.DateTime));
            }
            ObjectParameter entryDateParameter;
            if (entryDate.HasValue)
            {
                entryDateParameter = new ObjectParameter("EntryDate", entryDate);
            }
            else
            {
                entryDateParameter = new ObjectParameter("EntryDate", typeof(global::System.DateTime));
            }
            ObjectParameter surveyTypeParameter;
            if (surveyType != null)
            {
                surveyTypeParameter = new ObjectParameter("SurveyType", surveyType);
            }
            else
            {
                surveyTypeParameter = new ObjectParameter("SurveyType", typeof(string));
            }
            ObjectParameter inspector1Parameter;
            if (inspector1 != null)
            {
                inspector1Parameter = new ObjectParameter("Inspector1", inspector1);
            }
            else
            {
                inspector1Parameter = new ObjectParameter("Inspector1", typeof(string));
            }
            ObjectParameter inspector2Parameter;
            if (inspector2 != null)
            {
                inspector2Parameter = new ObjectParameter("Inspector2", inspector2);
            }
            else
            {
                inspector2Parameter = new ObjectParameter("Inspector2", typeof(string));
            }
            ObjectParameter inspector3Parameter;
            if (inspector3 != null)
            {
                inspector3Parameter = new ObjectParameter("Inspector3", inspector3);
            }
            else
            {
                inspector3Parameter = new ObjectParameter("Inspector3", typeof(string));
            }
            ObjectParameter shiftParameter;
            if (shift.HasValue)
            {
                shiftParameter = new ObjectParameter("Shift", shift);
            }
            else
            {
                shiftParameter = new ObjectParameter("Shift", typeof(short));
            }
            ObjectParameter dmgAreaParameter;
            if (dmgArea != null)
            {
                dmgAreaParameter = new ObjectParameter("DmgArea", dmgArea);
            }
            else
            {
                dmgAreaParameter = new ObjectParameter("DmgArea", typeof(string));
            }
            ObjectParameter dmgAreaSubParameter;
            if (dmgAreaSub != null)
            {
                dmgAreaSubParameter = new ObjectParameter("DmgAreaSub", dmgAreaSub);
            }
            else
            {
                dmgAreaSubParameter = new ObjectParameter("DmgAreaSub", typeof(string));
            }
            ObjectParameter dmgTypeParameter;
            if (dmgType != null)
            {
                dmgTypeParameter = new ObjectParameter("DmgType", dmgType);
            }
            else
            {
                dmgTypeParameter = new ObjectParameter("DmgType", typeof(string));
            }
            ObjectParameter dmgTypeSubParameter;
            if (dmgTypeSub != null)
            {
                dmgTypeSubParameter = new ObjectParameter("DmgTypeSub", dmgTypeSub);
            }
            else
            {
                dmgTypeSubParameter = new ObjectParameter("DmgTypeSub", typeof(string));
            }
            ObjectParameter dmgSeverityParameter;
            if (dmgSeverity != null)
            {
                dmgSeverityParameter = new ObjectParameter("DmgSeverity", dmgSeverity);
            }
            else
            {
                dmgSeverityParameter = new ObjectParameter("DmgSeverity", typeof(string));
            }
            ObjectParameter dmgSeveritySubParameter;
            if (dmgSeveritySub != null)
            {
                dmgSeveritySubParameter = new ObjectParameter("DmgSeveritySub", dmgSeveritySub);
            }
            else
            {
                dmgSeveritySubParameter = new ObjectParameter("DmgSeveritySub", typeof(string));
            }
            ObjectParameter dmgCauseParameter;
            if (dmgCause != null)
            {
                dmgCauseParameter = new ObjectParameter("DmgCause", dmgCause);
            }
            else
            {
                dmgCauseParameter = new ObjectParameter("DmgCause", typeof(string));
            }
            ObjectParameter dmgClaimTypeParameter;
            if (dmgClaimType != null)
            {
                dmgClaimTypeParameter = new ObjectParameter("DmgClaimType", dmgClaimType);
            }
            else
            {
                dmgClaimTypeParameter = new ObjectParameter("DmgClaimType", typeof(string));
            }
            ObjectParameter headerCustom1Parameter;
            if (headerCustom1 != null)
            {
                headerCustom1Parameter = new ObjectParameter("HeaderCustom1", headerCustom1);
            }
            else
            {
                headerCustom1Parameter = new ObjectParameter("HeaderCustom1", typeof(string));
            }
            ObjectParameter headerCustom2Parameter;
            if (headerCustom2 != null)
            {
                headerCustom2Parameter = new ObjectParameter("HeaderCustom2", headerCustom2);
            }
            else
            {
                headerCustom2Parameter = new ObjectParameter("HeaderCustom2", typeof(string));
            }
            ObjectParameter sCACParameter;
            if (sCAC != null)
            {
                sCACParameter = new ObjectParameter("SCAC", sCAC);
            }
            else
            {
                sCACParameter = new ObjectParameter("SCAC", typeof(string));
            }
            ObjectParameter errorMsgParameter;
            if (errorMsg != null)
            {
                errorMsgParameter = new ObjectParameter("ErrorMsg", errorMsg);
            }
            else
            {
                errorMsgParameter = new ObjectParameter("ErrorMsg", typeof(string));
            }
            ObjectParameter dmgCustom1Parameter;
            if (dmgCustom1 != null)
            {
                dmgCustom1Parameter = new ObjectParameter("DmgCustom1", dmgCustom1);
            }
            else
            {
                dmgCustom1Parameter = new ObjectParameter("DmgCustom1", typeof(string));
            }
            ObjectParameter dmgCustom2Parameter;
            if (dmgCustom2 != null)
            {
                dmgCustom2Parameter = new ObjectParameter("DmgCustom2", dmgCustom2);
            }
            else
            {
                dmgCustom2Parameter = new ObjectParameter("DmgCustom2", typeof(string));
            }
            ObjectParameter pDTSerialParameter;
            if (pDTSerial != null)
            {
                pDTSerialParameter = new ObjectParameter("PDTSerial", pDTSerial);
            }
            else
            {
                pDTSerialParameter = new ObjectParameter("PDTSerial", typeof(string));
            }
            ObjectParameter pDTFileNameParameter;
            if (pDTFileName != null)
            {
                pDTFileNameParameter = new ObjectParameter("PDTFileName", pDTFileName);
            }
            else
            {
                pDTFileNameParameter = new ObjectParameter("PDTFileName", typeof(string));
            }
            ObjectParameter customerGroupCodeParameter;
            if (customerGroupCode != null)
            {
                customerGroupCodeParameter = new ObjectParameter("CustomerGroupCode", customerGroupCode);
            }
            else
            {
                customerGroupCodeParameter = new ObjectParameter("CustomerGroupCode", typeof(string));
            }
            ObjectParameter parkZoneParameter;
            if (parkZone != null)
            {
                parkZoneParameter = new ObjectParameter("ParkZone", parkZone);
            }
            else
            {
                parkZoneParameter = new ObjectParameter("ParkZone", typeof(string));
            }
            ObjectParameter parkBayParameter;
            if (parkBay != null)
            {
                parkBayParameter = new ObjectParameter("ParkBay", parkBay);
            }
            else
            {
                parkBayParameter = new ObjectParameter("ParkBay", typeof(string));
            }
            ObjectParameter possessorParameter;
            if (possessor != null)
            {
                possessorParameter = new ObjectParameter("Possessor", possessor);
            }
            else
            {
                possessorParameter = new ObjectParameter("Possessor", typeof(string));
            }
            ObjectParameter tokenParameter;
            if (token != null)
            {
                tokenParameter = new ObjectParameter("Token", token);
            }
            else
            {
                tokenParameter = new ObjectParameter("Token", typeof(string));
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
            if (dQCExplanation != null)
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
            return base.ExecuteFunction<Nullable<decimal>>("dqc_spPDTStageInsert", stageIDParameter, pDTRejectIDParameter, companyIDParameter, locationIDParameter, vINParameter, workDateParameter, entryDateParameter, surveyTypeParameter, inspector1Parameter, inspector2Parameter, inspector3Parameter, shiftParameter, dmgAreaParameter, dmgAreaSubParameter, dmgTypeParameter, dmgTypeSubParameter, dmgSeverityParameter, dmgSeveritySubParameter, dmgCauseParameter, dmgClaimTypeParameter, headerCustom1Parameter, headerCustom2Parameter, sCACParameter, errorMsgParameter, dmgCustom1Parameter, dmgCustom2Parameter, pDTSerialParameter, pDTFileNameParameter, customerGroupCodeParameter, parkZoneParameter, parkBayParameter, possessorParameter, tokenParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter);
        }

        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<dqc_spPossessorRejectStageFetchByAuthorizationID_Result> dqc_spPossessorRejectStageFetchByAuthorizationID(Nullable<int> authorizationID)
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
            return base.ExecuteFunction<dqc_spPossessorRejectStageFetchByAuthorizationID_Result>("dqc_spPossessorRejectStageFetchByAuthorizationID", authorizationIDParameter);
        }

        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<dqc_spPossessorRejectStageFetchByAuthorizationRequestID_Result> dqc_spPossessorRejectStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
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
            return base.ExecuteFunction<dqc_spPossessorRejectStageFetchByAuthorizationRequestID_Result>("dqc_spPossessorRejectStageFetchByAuthorizationRequestID", authorizationRequestIDParameter);
        }

        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<dqc_spPossessorRejectStageFetchByID_Result> dqc_spPossessorRejectStageFetchByID(Nullable<int> dqcID)
        {
            ObjectParameter dqcIDParameter;
            if (dqcID.HasValue)
            {
                dqcIDParameter = new ObjectParameter("DqcID", dqcID);
            }
            else
            {
                dqcIDParameter = new ObjectParameter("DqcID", typeof(int));
            }
            return base.ExecuteFunction<dqc_spPossessorRejectStageFetchByID_Result>("dqc_spPossessorRejectStageFetchByID", dqcIDParameter);
        }

        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spPossessorRejectStageInsert(Nullable<int> stageID, Nullable<int> possessorRejectID, string manufacturerCode, string origin, string destination, string possessor, Nullable<global::System.DateTime> departureDate, string vIN, string unitPosition, string bOL, string dealerCode, Nullable<global::System.DateTime> uploadDate, string errorMsg, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount)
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
            ObjectParameter possessorRejectIDParameter;
            if (possessorRejectID.HasValue)
            {
                possessorRejectIDParameter = new ObjectParameter("PossessorRejectID", possessorRejectID);
            }
            else
            {
                possessorRejectIDParameter = new ObjectParameter("PossessorRejectID", typeof(int));
            }
            ObjectParameter manufacturerCodeParameter;
            if (manufacturerCode != null)
            {
                manufacturerCodeParameter = new ObjectParameter("ManufacturerCode", manufacturerCode);
            }
            else
            {
                manufacturerCodeParameter = new ObjectParameter("ManufacturerCode", typeof(string));
            }
            ObjectParameter originParameter;
            if (origin != null)
            {
                originParameter = new ObjectParameter("Origin", origin);
            }
            else
            {
                originParameter = new ObjectParameter("Origin", typeof(string));
            }
            ObjectParameter destinationParameter;
            if (destination != null)
            {
                destinationParameter = new ObjectParameter("Destination", destination);
            }
            else
            {
                destinationParameter = new ObjectParameter("Destination", typeof(string));
            }
            ObjectParameter possessorParameter;
            if (possessor != null)
            {
                possessorParameter = new ObjectParameter("Possessor", possessor);
            }
            else
            {
                possessorParameter = new ObjectParameter("Possessor", typeof(string));
            }
            ObjectParameter departureDateParameter;
            if (departureDate.HasValue)
            {
                departureDateParameter = new ObjectParameter("DepartureDate", departureDate);
            }
            else
            {
                departureDateParameter = new ObjectParameter("DepartureDate", typeof(global::System.DateTime));
            }
            ObjectParameter vINParameter;
            if (vIN != null)
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
            ObjectParameter unitPositionParameter;
            if (unitPosition != null)
            {
                unitPositionParameter = new ObjectParameter("UnitPosition", unitPosition);
            }
            else
            {
                unitPositionParameter = new ObjectParameter("UnitPosition", typeof(string));
            }
            ObjectParameter bOLParameter;
            if (bOL != null)
            {
                bOLParameter = new ObjectParameter("BOL", bOL);
            }
            else
            {
                bOLParameter = new ObjectParameter("BOL", typeof(string));
            }
            ObjectParameter dealerCodeParameter;
            if (dealerCode != null)
            {
                dealerCodeParameter = new ObjectParameter("DealerCode", dealerCode);
            }
            else
            {
                dealerCodeParameter = new ObjectParameter("DealerCode", typeof(string));
            }
            ObjectParameter uploadDateParameter;
            if (uploadDate.HasValue)
            {
                uploadDateParameter = new ObjectParameter("UploadDate", uploadDate);
            }
            else
            {
                uploadDateParameter = new ObjectParameter("UploadDate", typeof(global::System.DateTime));
            }
            ObjectParameter errorMsgParameter;
            if (errorMsg != null)
            {
                errorMsgParameter = new ObjectParameter("ErrorMsg", errorMsg);
            }
            else
            {
                errorMsgParameter = new ObjectParameter("ErrorMsg", typeof(string));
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
            if (dQCExplanation != null)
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
            return base.ExecuteFunction<Nullable<decimal>>("dqc_spPossessorRejectStageInsert", stageIDParameter, possessorRejectIDParameter, manufacturerCodeParameter, originParameter, destinationParameter, possessorParameter, departureDateParameter, vINParameter, unitPositionParameter, bOLParameter, dealerCodeParameter, uploadDateParameter, errorMsgParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter);
        }

        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spPossessorRejectStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> possessorRejectID, string manufacturerCode, string origin, string destination, string possessor, Nullable<global::System.DateTime> departureDate, string vIN, string unitPosition, string bOL, string dealerCode, Nullable<global::System.DateTime> uploadDate, string errorMsg, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount)
        {
            ObjectParameter dqcIDParameter;
            if (dqcID.HasValue)
            {
                dqcIDParameter = new ObjectParameter("DqcID", dqcID);
            }
            else
            {
                dqcIDParameter = new ObjectParameter("DqcID", typeof(int));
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
            ObjectParameter possessorRejectIDParameter;
            if (possessorRejectID.HasValue)
            {
                possessorRejectIDParameter = new ObjectParameter("PossessorRejectID", possessorRejectID);
            }
            else
            {
                possessorRejectIDParameter = new ObjectParameter("PossessorRejectID", typeof(int));
            }
            ObjectParameter manufacturerCodeParameter;
            if (manufacturerCode != null)
            {
                manufacturerCodeParameter = new ObjectParameter("ManufacturerCode", manufacturerCode);
            }
            else
            {
                manufacturerCodeParameter = new ObjectParameter("ManufacturerCode", typeof(string));
            }
            ObjectParameter originParameter;
            if (origin != null)
            {
                originParameter = new ObjectParameter("Origin", origin);
            }
            else
            {
                originParameter = new ObjectParameter("Origin", typeof(string));
            }
            ObjectParameter destinationParameter;
            if (destination != null)
            {
                destinationParameter = new ObjectParameter("Destination", destination);
            }
            else
            {
                destinationParameter = new ObjectParameter("Destination", typeof(string));
            }
            ObjectParameter possessorParameter;
            if (possessor != null)
            {
                possessorParameter = new ObjectParameter("Possessor", possessor);
            }
            else
            {
                possessorParameter = new ObjectParameter("Possessor", typeof(string));
            }
            ObjectParameter departureDateParameter;
            if (departureDate.HasValue)
            {
                departureDateParameter = new ObjectParameter("DepartureDate", departureDate);
            }
            else
            {
                departureDateParameter = new ObjectParameter("DepartureDate", typeof(global::System.DateTime));
            }
            ObjectParameter vINParameter;
            if (vIN != null)
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
            ObjectParameter unitPositionParameter;
            if (unitPosition != null)
            {
                unitPositionParameter = new ObjectParameter("UnitPosition", unitPosition);
            }
            else
            {
                unitPositionParameter = new ObjectParameter("UnitPosition", typeof(string));
            }
            ObjectParameter bOLParameter;
            if (bOL != null)
            {
                bOLParameter = new ObjectParameter("BOL", bOL);
            }
            else
            {
                bOLParameter = new ObjectParameter("BOL", typeof(string));
            }
            ObjectParameter dealerCodeParameter;
            if (dealerCode != null)
            {
                dealerCodeParameter = new ObjectParameter("DealerCode", dealerCode);
            }
            else
            {
                dealerCodeParameter = new ObjectParameter("DealerCode", typeof(string));
            }
            ObjectParameter uploadDateParameter;
            if (uploadDate.HasValue)
            {
                uploadDateParameter = new ObjectParameter("UploadDate", uploadDate);
            }
            else
            {
                uploadDateParameter = new ObjectParameter("UploadDate", typeof(global::System.DateTime));
            }
            ObjectParameter errorMsgParameter;
            if (errorMsg != null)
            {
                errorMsgParameter = new ObjectParameter("ErrorMsg", errorMsg);
            }
            else
            {
                errorMsgParameter = new ObjectParameter("ErrorMsg", typeof(string));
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
            if (dQCExplanation != null)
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
            return base.ExecuteFunction<Nullable<int>>("dqc_spPossessorRejectStageUpdate", dqcIDParameter, stageIDParameter, possessorRejectIDParameter, manufacturerCodeParameter, originParameter, destinationParameter, possessorParameter, departureDateParameter, vINParameter, unitPositionParameter, bOLParameter, dealerCodeParameter, uploadDateParameter, errorMsgParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter);
        }
    }
}
