namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    using System;
    using System.Data.EntityClient;
    using System.Data.Objects;
    using System.Data.Objects.DataClasses;
    using System.Xml.Serialization;
    using Melsabex.RALDERIA.EltaVik.EDI.Entity;
    

    public partial class EDIFVSCMS_DQC_Entities : BaseContext
    {
        
        public ObjectResult<Nullable<int>> dqc_spBillableMoveStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<global::System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<global::System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vinToken, Nullable<int> parkZoneID, string bayLocation, Nullable<int> statusID)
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
    
            ObjectParameter casperSourceIDParameter;
            if (casperSourceID.HasValue)
            {
                casperSourceIDParameter = new ObjectParameter("CasperSourceID", casperSourceID);
            }
            else
            {
                casperSourceIDParameter = new ObjectParameter("CasperSourceID", typeof(int));
            }
    
            ObjectParameter eventSourceIDParameter;
            if (eventSourceID.HasValue)
            {
                eventSourceIDParameter = new ObjectParameter("EventSourceID", eventSourceID);
            }
            else
            {
                eventSourceIDParameter = new ObjectParameter("EventSourceID", typeof(int));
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
    
            ObjectParameter workDateParameter;
            if (workDate.HasValue)
            {
                workDateParameter = new ObjectParameter("WorkDate", workDate);
            }
            else
            {
                workDateParameter = new ObjectParameter("WorkDate", typeof(global::System.DateTime));
            }
    
            ObjectParameter shiftParameter;
            if (shift.HasValue)
            {
                shiftParameter = new ObjectParameter("Shift", shift);
            }
            else
            {
                shiftParameter = new ObjectParameter("Shift", typeof(int));
            }

            ObjectParameter operatorParameter;
            if (@operator != null)
            {
                operatorParameter = new ObjectParameter("Operator", @operator);
            }
            else
            {
                operatorParameter = new ObjectParameter("Operator", typeof(string));
            }
    
            ObjectParameter eventDateParameter;
            if (eventDate.HasValue)
            {
                eventDateParameter = new ObjectParameter("EventDate", eventDate);
            }
            else
            {
                eventDateParameter = new ObjectParameter("EventDate", typeof(global::System.DateTime));
            }
    
            ObjectParameter tZOffsetParameter;
            if (tZOffset.HasValue)
            {
                tZOffsetParameter = new ObjectParameter("TZOffset", tZOffset);
            }
            else
            {
                tZOffsetParameter = new ObjectParameter("TZOffset", typeof(decimal));
            }
    
            ObjectParameter eventTypeIDParameter;
            if (eventTypeID.HasValue)
            {
                eventTypeIDParameter = new ObjectParameter("EventTypeID", eventTypeID);
            }
            else
            {
                eventTypeIDParameter = new ObjectParameter("EventTypeID", typeof(int));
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
    
            ObjectParameter vinTokenParameter;
            if (vinToken != null)
            {
                vinTokenParameter = new ObjectParameter("VinToken", vinToken);
            }
            else
            {
                vinTokenParameter = new ObjectParameter("VinToken", typeof(string));
            }
    
            ObjectParameter parkZoneIDParameter;
            if (parkZoneID.HasValue)
            {
                parkZoneIDParameter = new ObjectParameter("ParkZoneID", parkZoneID);
            }
            else
            {
                parkZoneIDParameter = new ObjectParameter("ParkZoneID", typeof(int));
            }
    
            ObjectParameter bayLocationParameter;
            if (bayLocation != null)
            {
                bayLocationParameter = new ObjectParameter("BayLocation", bayLocation);
            }
            else
            {
                bayLocationParameter = new ObjectParameter("BayLocation", typeof(string));
            }
    
            ObjectParameter statusIDParameter;
            if (statusID.HasValue)
            {
                statusIDParameter = new ObjectParameter("StatusID", statusID);
            }
            else
            {
                statusIDParameter = new ObjectParameter("StatusID", typeof(int));
            }
    
            return this.ExecuteFunction<Nullable<int>>("dqc_spBillableMoveStageUpdate", dqcIDParameter, stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, eventTypeIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, vinTokenParameter, parkZoneIDParameter, bayLocationParameter, statusIDParameter);
        }
    
        public ObjectResult<dqc_spCorrectionStageFetchByAuthorizationID_Result> dqc_spCorrectionStageFetchByAuthorizationID(Nullable<int> authorizationID)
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
    
            return this.ExecuteFunction<dqc_spCorrectionStageFetchByAuthorizationID_Result>("dqc_spCorrectionStageFetchByAuthorizationID", authorizationIDParameter);
        }
    
        public ObjectResult<dqc_spCorrectionStageFetchByAuthorizationRequestID_Result> dqc_spCorrectionStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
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
    
            return this.ExecuteFunction<dqc_spCorrectionStageFetchByAuthorizationRequestID_Result>("dqc_spCorrectionStageFetchByAuthorizationRequestID", authorizationRequestIDParameter);
        }
    
        public ObjectResult<dqc_spCorrectionStageFetchByID_Result> dqc_spCorrectionStageFetchByID(Nullable<int> dqcID)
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
    
            return this.ExecuteFunction<dqc_spCorrectionStageFetchByID_Result>("dqc_spCorrectionStageFetchByID", dqcIDParameter);
        }
    
        public ObjectResult<dqc_spCorrectionStageFetchByLocationID_Result> dqc_spCorrectionStageFetchByLocationID(Nullable<int> locationID)
        {
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            return this.ExecuteFunction<dqc_spCorrectionStageFetchByLocationID_Result>("dqc_spCorrectionStageFetchByLocationID", locationIDParameter);
        }
    
        public ObjectResult<Nullable<int>> dqc_spCorrectionStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<global::System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<global::System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vinToken, Nullable<int> parkZoneID, string productionStatus, string bayLocation, string bay, string row, Nullable<int> statusID, string comments, string driver)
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
    
            ObjectParameter casperSourceIDParameter;
            if (casperSourceID.HasValue)
            {
                casperSourceIDParameter = new ObjectParameter("CasperSourceID", casperSourceID);
            }
            else
            {
                casperSourceIDParameter = new ObjectParameter("CasperSourceID", typeof(int));
            }
    
            ObjectParameter eventSourceIDParameter;
            if (eventSourceID.HasValue)
            {
                eventSourceIDParameter = new ObjectParameter("EventSourceID", eventSourceID);
            }
            else
            {
                eventSourceIDParameter = new ObjectParameter("EventSourceID", typeof(int));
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
    
            ObjectParameter workDateParameter;
            if (workDate.HasValue)
            {
                workDateParameter = new ObjectParameter("WorkDate", workDate);
            }
            else
            {
                workDateParameter = new ObjectParameter("WorkDate", typeof(global::System.DateTime));
            }
    
            ObjectParameter shiftParameter;
            if (shift.HasValue)
            {
                shiftParameter = new ObjectParameter("Shift", shift);
            }
            else
            {
                shiftParameter = new ObjectParameter("Shift", typeof(int));
            }

            ObjectParameter operatorParameter;
            if (@operator != null)
            {
                operatorParameter = new ObjectParameter("Operator", @operator);
            }
            else
            {
                operatorParameter = new ObjectParameter("Operator", typeof(string));
            }
    
            ObjectParameter eventDateParameter;
            if (eventDate.HasValue)
            {
                eventDateParameter = new ObjectParameter("EventDate", eventDate);
            }
            else
            {
                eventDateParameter = new ObjectParameter("EventDate", typeof(global::System.DateTime));
            }
    
            ObjectParameter tZOffsetParameter;
            if (tZOffset.HasValue)
            {
                tZOffsetParameter = new ObjectParameter("TZOffset", tZOffset);
            }
            else
            {
                tZOffsetParameter = new ObjectParameter("TZOffset", typeof(decimal));
            }
    
            ObjectParameter eventTypeIDParameter;
            if (eventTypeID.HasValue)
            {
                eventTypeIDParameter = new ObjectParameter("EventTypeID", eventTypeID);
            }
            else
            {
                eventTypeIDParameter = new ObjectParameter("EventTypeID", typeof(int));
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
    
            ObjectParameter vinTokenParameter;
            if (vinToken != null)
            {
                vinTokenParameter = new ObjectParameter("VinToken", vinToken);
            }
            else
            {
                vinTokenParameter = new ObjectParameter("VinToken", typeof(string));
            }
    
            ObjectParameter parkZoneIDParameter;
            if (parkZoneID.HasValue)
            {
                parkZoneIDParameter = new ObjectParameter("ParkZoneID", parkZoneID);
            }
            else
            {
                parkZoneIDParameter = new ObjectParameter("ParkZoneID", typeof(int));
            }
    
            ObjectParameter productionStatusParameter;
            if (productionStatus != null)
            {
                productionStatusParameter = new ObjectParameter("ProductionStatus", productionStatus);
            }
            else
            {
                productionStatusParameter = new ObjectParameter("ProductionStatus", typeof(string));
            }
    
            ObjectParameter bayLocationParameter;
            if (bayLocation != null)
            {
                bayLocationParameter = new ObjectParameter("BayLocation", bayLocation);
            }
            else
            {
                bayLocationParameter = new ObjectParameter("BayLocation", typeof(string));
            }
    
            ObjectParameter bayParameter;
            if (bay != null)
            {
                bayParameter = new ObjectParameter("Bay", bay);
            }
            else
            {
                bayParameter = new ObjectParameter("Bay", typeof(string));
            }
    
            ObjectParameter rowParameter;
            if (row != null)
            {
                rowParameter = new ObjectParameter("Row", row);
            }
            else
            {
                rowParameter = new ObjectParameter("Row", typeof(string));
            }
    
            ObjectParameter statusIDParameter;
            if (statusID.HasValue)
            {
                statusIDParameter = new ObjectParameter("StatusID", statusID);
            }
            else
            {
                statusIDParameter = new ObjectParameter("StatusID", typeof(int));
            }
    
            ObjectParameter commentsParameter;
            if (comments != null)
            {
                commentsParameter = new ObjectParameter("Comments", comments);
            }
            else
            {
                commentsParameter = new ObjectParameter("Comments", typeof(string));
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
    
            return this.ExecuteFunction<Nullable<int>>("dqc_spCorrectionStageUpdate", dqcIDParameter, stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, eventTypeIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, vinTokenParameter, parkZoneIDParameter, productionStatusParameter, bayLocationParameter, bayParameter, rowParameter, statusIDParameter, commentsParameter, driverParameter);
        }
    
        public ObjectResult<dqc_spDriveAwayStageFetchByAuthorizationID_Result> dqc_spDriveAwayStageFetchByAuthorizationID(Nullable<int> authorizationID)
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
    
            return this.ExecuteFunction<dqc_spDriveAwayStageFetchByAuthorizationID_Result>("dqc_spDriveAwayStageFetchByAuthorizationID", authorizationIDParameter);
        }
    
        public ObjectResult<dqc_spDriveAwayStageFetchByAuthorizationRequestID_Result> dqc_spDriveAwayStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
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
    
            return this.ExecuteFunction<dqc_spDriveAwayStageFetchByAuthorizationRequestID_Result>("dqc_spDriveAwayStageFetchByAuthorizationRequestID", authorizationRequestIDParameter);
        }
    
        public ObjectResult<dqc_spDriveAwayStageFetchByID_Result> dqc_spDriveAwayStageFetchByID(Nullable<int> dqcID)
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
    
            return this.ExecuteFunction<dqc_spDriveAwayStageFetchByID_Result>("dqc_spDriveAwayStageFetchByID", dqcIDParameter);
        }
    
        public ObjectResult<dqc_spDriveAwayStageFetchByLocationID_Result> dqc_spDriveAwayStageFetchByLocationID(Nullable<int> locationID)
        {
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            return this.ExecuteFunction<dqc_spDriveAwayStageFetchByLocationID_Result>("dqc_spDriveAwayStageFetchByLocationID", locationIDParameter);
        }
    }
}
