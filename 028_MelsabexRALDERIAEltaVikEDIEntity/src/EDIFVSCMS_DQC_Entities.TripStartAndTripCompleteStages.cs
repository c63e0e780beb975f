namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    using System;
    using System.Data.EntityClient;
    using System.Data.Objects;
    using System.Xml.Serialization;
    using Melsabex.RALDERIA.EltaVik.EDI.Entity;

    /// <summary>
    /// No Metadata Documentation available.
    /// </summary>
    public partial class EDIFVSCMS_DQC_Entities : BaseContext
    {

        public System.Data.Objects.ObjectResult<Nullable<int>> dqc_spLoadAllocationStageUpdate(Nullable<int> dQCID, Nullable<int> stageID, Nullable<int> eDIPartnerID, string vIN, string loadNumber, string tripNumber, string origin, string destination, string driver, string eTD, string eTA, string equipment, string loadPosition, string sellingCode, string vINCount, Nullable<int> totalVINCount, string eDIComments, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount)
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
    
            ObjectParameter eDIPartnerIDParameter;
            if (eDIPartnerID.HasValue)
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", eDIPartnerID);
            }
            else
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", typeof(int));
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
    
            ObjectParameter loadNumberParameter;
            if (loadNumber != null)
            {
                loadNumberParameter = new ObjectParameter("LoadNumber", loadNumber);
            }
            else
            {
                loadNumberParameter = new ObjectParameter("LoadNumber", typeof(string));
            }
    
            ObjectParameter tripNumberParameter;
            if (tripNumber != null)
            {
                tripNumberParameter = new ObjectParameter("TripNumber", tripNumber);
            }
            else
            {
                tripNumberParameter = new ObjectParameter("TripNumber", typeof(string));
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
    
            ObjectParameter driverParameter;
            if (driver != null)
            {
                driverParameter = new ObjectParameter("Driver", driver);
            }
            else
            {
                driverParameter = new ObjectParameter("Driver", typeof(string));
            }
    
            ObjectParameter eTDParameter;
            if (eTD != null)
            {
                eTDParameter = new ObjectParameter("ETD", eTD);
            }
            else
            {
                eTDParameter = new ObjectParameter("ETD", typeof(string));
            }
    
            ObjectParameter eTAParameter;
            if (eTA != null)
            {
                eTAParameter = new ObjectParameter("ETA", eTA);
            }
            else
            {
                eTAParameter = new ObjectParameter("ETA", typeof(string));
            }
    
            ObjectParameter equipmentParameter;
            if (equipment != null)
            {
                equipmentParameter = new ObjectParameter("Equipment", equipment);
            }
            else
            {
                equipmentParameter = new ObjectParameter("Equipment", typeof(string));
            }
    
            ObjectParameter loadPositionParameter;
            if (loadPosition != null)
            {
                loadPositionParameter = new ObjectParameter("LoadPosition", loadPosition);
            }
            else
            {
                loadPositionParameter = new ObjectParameter("LoadPosition", typeof(string));
            }
    
            ObjectParameter sellingCodeParameter;
            if (sellingCode != null)
            {
                sellingCodeParameter = new ObjectParameter("SellingCode", sellingCode);
            }
            else
            {
                sellingCodeParameter = new ObjectParameter("SellingCode", typeof(string));
            }
    
            ObjectParameter vINCountParameter;
            if (vINCount != null)
            {
                vINCountParameter = new ObjectParameter("VINCount", vINCount);
            }
            else
            {
                vINCountParameter = new ObjectParameter("VINCount", typeof(string));
            }
    
            ObjectParameter totalVINCountParameter;
            if (totalVINCount.HasValue)
            {
                totalVINCountParameter = new ObjectParameter("TotalVINCount", totalVINCount);
            }
            else
            {
                totalVINCountParameter = new ObjectParameter("TotalVINCount", typeof(int));
            }
    
            ObjectParameter eDICommentsParameter;
            if (eDIComments != null)
            {
                eDICommentsParameter = new ObjectParameter("EDIComments", eDIComments);
            }
            else
            {
                eDICommentsParameter = new ObjectParameter("EDIComments", typeof(string));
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
    
            return base.ExecuteFunction<Nullable<int>>("dqc_spLoadAllocationStageUpdate", dQCIDParameter, stageIDParameter, eDIPartnerIDParameter, vINParameter, loadNumberParameter, tripNumberParameter, originParameter, destinationParameter, driverParameter, eTDParameter, eTAParameter, equipmentParameter, loadPositionParameter, sellingCodeParameter, vINCountParameter, totalVINCountParameter, eDICommentsParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter);
        }
    
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spTripCompleteStageFetchByEDIPartnerID_Result> dqc_spTripCompleteStageFetchByEDIPartnerID(Nullable<int> eDIPartnerID)
        {
            ObjectParameter eDIPartnerIDParameter;
            if (eDIPartnerID.HasValue)
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", eDIPartnerID);
            }
            else
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", typeof(int));
            }
    
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spTripCompleteStageFetchByEDIPartnerID_Result>("dqc_spTripCompleteStageFetchByEDIPartnerID", eDIPartnerIDParameter);
        }
    
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spTripCompleteStageSelectByID_Result> dqc_spTripCompleteStageSelectByID(Nullable<int> dQCID)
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
    
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spTripCompleteStageSelectByID_Result>("dqc_spTripCompleteStageSelectByID", dQCIDParameter);
        }
    
        public System.Data.Objects.ObjectResult<Nullable<int>> dqc_spTripCompleteStageUpdate(Nullable<int> dQCID, Nullable<int> stageID, Nullable<int> eDIPartnerID, string vIN, string loadNumber, string tripNumber, Nullable<System.DateTime> arrival, string equipment, string melsaBexLoadID, Nullable<int> importBatchID, string eDIComments, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount)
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
    
            ObjectParameter eDIPartnerIDParameter;
            if (eDIPartnerID.HasValue)
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", eDIPartnerID);
            }
            else
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", typeof(int));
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
    
            ObjectParameter loadNumberParameter;
            if (loadNumber != null)
            {
                loadNumberParameter = new ObjectParameter("LoadNumber", loadNumber);
            }
            else
            {
                loadNumberParameter = new ObjectParameter("LoadNumber", typeof(string));
            }
    
            ObjectParameter tripNumberParameter;
            if (tripNumber != null)
            {
                tripNumberParameter = new ObjectParameter("TripNumber", tripNumber);
            }
            else
            {
                tripNumberParameter = new ObjectParameter("TripNumber", typeof(string));
            }
    
            ObjectParameter arrivalParameter;
            if (arrival.HasValue)
            {
                arrivalParameter = new ObjectParameter("Arrival", arrival);
            }
            else
            {
                arrivalParameter = new ObjectParameter("Arrival", typeof(System.DateTime));
            }
    
            ObjectParameter equipmentParameter;
            if (equipment != null)
            {
                equipmentParameter = new ObjectParameter("Equipment", equipment);
            }
            else
            {
                equipmentParameter = new ObjectParameter("Equipment", typeof(string));
            }
    
            ObjectParameter melsaBexLoadIDParameter;
            if (melsaBexLoadID != null)
            {
                melsaBexLoadIDParameter = new ObjectParameter("MELSABEXLoadID", melsaBexLoadID);
            }
            else
            {
                melsaBexLoadIDParameter = new ObjectParameter("MELSABEXLoadID", typeof(string));
            }
    
            ObjectParameter importBatchIDParameter;
            if (importBatchID.HasValue)
            {
                importBatchIDParameter = new ObjectParameter("ImportBatchID", importBatchID);
            }
            else
            {
                importBatchIDParameter = new ObjectParameter("ImportBatchID", typeof(int));
            }
    
            ObjectParameter eDICommentsParameter;
            if (eDIComments != null)
            {
                eDICommentsParameter = new ObjectParameter("EDIComments", eDIComments);
            }
            else
            {
                eDICommentsParameter = new ObjectParameter("EDIComments", typeof(string));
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
    
            return base.ExecuteFunction<Nullable<int>>("dqc_spTripCompleteStageUpdate", dQCIDParameter, stageIDParameter, eDIPartnerIDParameter, vINParameter, loadNumberParameter, tripNumberParameter, arrivalParameter, equipmentParameter, melsaBexLoadIDParameter, importBatchIDParameter, eDICommentsParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter);
        }
    
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spTripStartStageFetchByEDIPartnerID_Result> dqc_spTripStartStageFetchByEDIPartnerID(Nullable<int> eDIPartnerID)
        {
            ObjectParameter eDIPartnerIDParameter;
            if (eDIPartnerID.HasValue)
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", eDIPartnerID);
            }
            else
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", typeof(int));
            }
    
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spTripStartStageFetchByEDIPartnerID_Result>("dqc_spTripStartStageFetchByEDIPartnerID", eDIPartnerIDParameter);
        }
    
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spTripStartStageSelectByID_Result> dqc_spTripStartStageSelectByID(Nullable<int> dQCID)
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
    
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spTripStartStageSelectByID_Result>("dqc_spTripStartStageSelectByID", dQCIDParameter);
        }
    
        public System.Data.Objects.ObjectResult<Nullable<int>> dqc_spTripstartStageUpdate(Nullable<int> dQCID, Nullable<int> stageID, Nullable<int> eDIPartnerID, string vIN, string loadNumber, string tripNumber, Nullable<System.DateTime> departure, string equipment, Nullable<int> vINCount, Nullable<System.DateTime> eTA, Nullable<int> importBatchID, string eDIComments, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount)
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
    
            ObjectParameter eDIPartnerIDParameter;
            if (eDIPartnerID.HasValue)
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", eDIPartnerID);
            }
            else
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", typeof(int));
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
    
            ObjectParameter loadNumberParameter;
            if (loadNumber != null)
            {
                loadNumberParameter = new ObjectParameter("LoadNumber", loadNumber);
            }
            else
            {
                loadNumberParameter = new ObjectParameter("LoadNumber", typeof(string));
            }
    
            ObjectParameter tripNumberParameter;
            if (tripNumber != null)
            {
                tripNumberParameter = new ObjectParameter("TripNumber", tripNumber);
            }
            else
            {
                tripNumberParameter = new ObjectParameter("TripNumber", typeof(string));
            }
    
            ObjectParameter departureParameter;
            if (departure.HasValue)
            {
                departureParameter = new ObjectParameter("Departure", departure);
            }
            else
            {
                departureParameter = new ObjectParameter("Departure", typeof(System.DateTime));
            }
    
            ObjectParameter equipmentParameter;
            if (equipment != null)
            {
                equipmentParameter = new ObjectParameter("Equipment", equipment);
            }
            else
            {
                equipmentParameter = new ObjectParameter("Equipment", typeof(string));
            }
    
            ObjectParameter vINCountParameter;
            if (vINCount.HasValue)
            {
                vINCountParameter = new ObjectParameter("VINCount", vINCount);
            }
            else
            {
                vINCountParameter = new ObjectParameter("VINCount", typeof(int));
            }
    
            ObjectParameter eTAParameter;
            if (eTA.HasValue)
            {
                eTAParameter = new ObjectParameter("ETA", eTA);
            }
            else
            {
                eTAParameter = new ObjectParameter("ETA", typeof(System.DateTime));
            }
    
            ObjectParameter importBatchIDParameter;
            if (importBatchID.HasValue)
            {
                importBatchIDParameter = new ObjectParameter("ImportBatchID", importBatchID);
            }
            else
            {
                importBatchIDParameter = new ObjectParameter("ImportBatchID", typeof(int));
            }
    
            ObjectParameter eDICommentsParameter;
            if (eDIComments != null)
            {
                eDICommentsParameter = new ObjectParameter("EDIComments", eDIComments);
            }
            else
            {
                eDICommentsParameter = new ObjectParameter("EDIComments", typeof(string));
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
    
            return base.ExecuteFunction<Nullable<int>>("dqc_spTripstartStageUpdate", dQCIDParameter, stageIDParameter, eDIPartnerIDParameter, vINParameter, loadNumberParameter, tripNumberParameter, departureParameter, equipmentParameter, vINCountParameter, eTAParameter, importBatchIDParameter, eDICommentsParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter);
        }
    }
}
