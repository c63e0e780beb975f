namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    using System;
    using System.Data.EntityClient;
    using System.Data.Objects;
    using System.Data.Objects.DataClasses;
    using System.Xml.Serialization;
    
    public partial class EDIFVSCMS_DQC_Entities : BaseContext
    {
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spAccessorizationStageFetchByAuthorizationID_Result> dqc_spAccessorizationStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            var parameters = new System.Data.Objects.ObjectParameter[1];
            if (authorizationID.HasValue)
            {
                parameters[0] = new System.Data.Objects.ObjectParameter("AuthorizationID", authorizationID);
            }
            else
            {
                parameters[0] = new System.Data.Objects.ObjectParameter("AuthorizationID", typeof(int));
            }

            return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spAccessorizationStageFetchByAuthorizationID_Result>("dqc_spAccessorizationStageFetchByAuthorizationID", parameters);
        }
    
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spAccessorizationStageFetchByAuthorizationRequestID_Result> dqc_spAccessorizationStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            var parameters = new System.Data.Objects.ObjectParameter[1];
            if (authorizationRequestID.HasValue)
            {
                parameters[0] = new System.Data.Objects.ObjectParameter("AuthorizationRequestID", authorizationRequestID);
            }
            else
            {
                parameters[0] = new System.Data.Objects.ObjectParameter("AuthorizationRequestID", typeof(int));
            }

            return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spAccessorizationStageFetchByAuthorizationRequestID_Result>("dqc_spAccessorizationStageFetchByAuthorizationRequestID", parameters);
        }
    
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spAccessorizationStageFetchByID_Result> dqc_spAccessorizationStageFetchByID(Nullable<int> dqcID)
        {
            var parameters = new System.Data.Objects.ObjectParameter[1];
            if (dqcID.HasValue)
            {
                parameters[0] = new System.Data.Objects.ObjectParameter("DqcID", dqcID);
            }
            else
            {
                parameters[0] = new System.Data.Objects.ObjectParameter("DqcID", typeof(int));
            }

            return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spAccessorizationStageFetchByID_Result>("dqc_spAccessorizationStageFetchByID", parameters);
        }
    
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spAccessorizationStageFetchByLocationID_Result> dqc_spAccessorizationStageFetchByLocationID(Nullable<int> locationID)
        {
            var parameters = new System.Data.Objects.ObjectParameter[1];
            if (locationID.HasValue)
            {
                parameters[0] = new System.Data.Objects.ObjectParameter("LocationID", locationID);
            }
            else
            {
                parameters[0] = new System.Data.Objects.ObjectParameter("LocationID", typeof(int));
            }

            return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spAccessorizationStageFetchByLocationID_Result>("dqc_spAccessorizationStageFetchByLocationID", parameters);
        }
    
        public ObjectResult<Nullable<decimal>> dqc_spAccessorizationStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vINToken, string customerOptionCode, Nullable<int> customerOptionActionID, string partNumber, Nullable<decimal> reading)
        {
            var parameters = new System.Data.Objects.ObjectParameter[25];
            if (stageID.HasValue)
            {
                parameters[0] = new System.Data.Objects.ObjectParameter("StageID", stageID);
            }
            else
            {
                parameters[0] = new System.Data.Objects.ObjectParameter("StageID", typeof(int));
            }

            if (casperSourceID.HasValue)
            {
                parameters[1] = new System.Data.Objects.ObjectParameter("CasperSourceID", casperSourceID);
            }
            else
            {
                parameters[1] = new System.Data.Objects.ObjectParameter("CasperSourceID", typeof(int));
            }

            if (eventSourceID.HasValue)
            {
                parameters[2] = new System.Data.Objects.ObjectParameter("EventSourceID", eventSourceID);
            }
            else
            {
                parameters[2] = new System.Data.Objects.ObjectParameter("EventSourceID", typeof(int));
            }

            if (locationID.HasValue)
            {
                parameters[3] = new System.Data.Objects.ObjectParameter("LocationID", locationID);
            }
            else
            {
                parameters[3] = new System.Data.Objects.ObjectParameter("LocationID", typeof(int));
            }

            if (workDate.HasValue)
            {
                parameters[4] = new System.Data.Objects.ObjectParameter("WorkDate", workDate);
            }
            else
            {
                parameters[4] = new System.Data.Objects.ObjectParameter("WorkDate", typeof(DateTime));
            }

            if (shift.HasValue)
            {
                parameters[5] = new System.Data.Objects.ObjectParameter("Shift", shift);
            }
            else
            {
                parameters[5] = new System.Data.Objects.ObjectParameter("Shift", typeof(int));
            }

            if (@operator != null)
            {
                parameters[6] = new System.Data.Objects.ObjectParameter("Operator", @operator);
            }
            else
            {
                parameters[6] = new System.Data.Objects.ObjectParameter("Operator", typeof(string));
            }

            if (eventDate.HasValue)
            {
                parameters[7] = new System.Data.Objects.ObjectParameter("EventDate", eventDate);
            }
            else
            {
                parameters[7] = new System.Data.Objects.ObjectParameter("EventDate", typeof(DateTime));
            }

            if (tZOffset.HasValue)
            {
                parameters[8] = new System.Data.Objects.ObjectParameter("TZOffset", tZOffset);
            }
            else
            {
                parameters[8] = new System.Data.Objects.ObjectParameter("TZOffset", typeof(decimal));
            }

            if (eventTypeID.HasValue)
            {
                parameters[9] = new System.Data.Objects.ObjectParameter("EventTypeID", eventTypeID);
            }
            else
            {
                parameters[9] = new System.Data.Objects.ObjectParameter("EventTypeID", typeof(int));
            }

            if (authorizationRequestID.HasValue)
            {
                parameters[10] = new System.Data.Objects.ObjectParameter("AuthorizationRequestID", authorizationRequestID);
            }
            else
            {
                parameters[10] = new System.Data.Objects.ObjectParameter("AuthorizationRequestID", typeof(int));
            }

            if (correctedStageID.HasValue)
            {
                parameters[11] = new System.Data.Objects.ObjectParameter("CorrectedStageID", correctedStageID);
            }
            else
            {
                parameters[11] = new System.Data.Objects.ObjectParameter("CorrectedStageID", typeof(int));
            }

            if (dQCEventID.HasValue)
            {
                parameters[12] = new System.Data.Objects.ObjectParameter("DQCEventID", dQCEventID);
            }
            else
            {
                parameters[12] = new System.Data.Objects.ObjectParameter("DQCEventID", typeof(int));
            }

            if (dQCExplanation != null)
            {
                parameters[13] = new System.Data.Objects.ObjectParameter("DQCExplanation", dQCExplanation);
            }
            else
            {
                parameters[13] = new System.Data.Objects.ObjectParameter("DQCExplanation", typeof(string));
            }

            if (parentID.HasValue)
            {
                parameters[14] = new System.Data.Objects.ObjectParameter("ParentID", parentID);
            }
            else
            {
                parameters[14] = new System.Data.Objects.ObjectParameter("ParentID", typeof(int));
            }

            if (authorizationID.HasValue)
            {
                parameters[15] = new System.Data.Objects.ObjectParameter("AuthorizationID", authorizationID);
            }
            else
            {
                parameters[15] = new System.Data.Objects.ObjectParameter("AuthorizationID", typeof(int));
            }

            if (markForDelete.HasValue)
            {
                parameters[16] = new System.Data.Objects.ObjectParameter("MarkForDelete", markForDelete);
            }
            else
            {
                parameters[16] = new System.Data.Objects.ObjectParameter("MarkForDelete", typeof(bool));
            }

            if (isModified.HasValue)
            {
                parameters[17] = new System.Data.Objects.ObjectParameter("IsModified", isModified);
            }
            else
            {
                parameters[17] = new System.Data.Objects.ObjectParameter("IsModified", typeof(bool));
            }

            if (reasonCategoryID.HasValue)
            {
                parameters[18] = new System.Data.Objects.ObjectParameter("ReasonCategoryID", reasonCategoryID);
            }
            else
            {
                parameters[18] = new System.Data.Objects.ObjectParameter("ReasonCategoryID", typeof(int));
            }

            if (dQCReprocessCount.HasValue)
            {
                parameters[19] = new System.Data.Objects.ObjectParameter("DQCReprocessCount", dQCReprocessCount);
            }
            else
            {
                parameters[19] = new System.Data.Objects.ObjectParameter("DQCReprocessCount", typeof(int));
            }

            if (vINToken != null)
            {
                parameters[20] = new System.Data.Objects.ObjectParameter("VINToken", vINToken);
            }
            else
            {
                parameters[20] = new System.Data.Objects.ObjectParameter("VINToken", typeof(string));
            }

            if (customerOptionCode != null)
            {
                parameters[21] = new System.Data.Objects.ObjectParameter("CustomerOptionCode", customerOptionCode);
            }
            else
            {
                parameters[21] = new System.Data.Objects.ObjectParameter("CustomerOptionCode", typeof(string));
            }

            if (customerOptionActionID.HasValue)
            {
                parameters[22] = new System.Data.Objects.ObjectParameter("CustomerOptionActionID", customerOptionActionID);
            }
            else
            {
                parameters[22] = new System.Data.Objects.ObjectParameter("CustomerOptionActionID", typeof(int));
            }

            if (partNumber != null)
            {
                parameters[23] = new System.Data.Objects.ObjectParameter("PartNumber", partNumber);
            }
            else
            {
                parameters[23] = new System.Data.Objects.ObjectParameter("PartNumber", typeof(string));
            }

            if (reading.HasValue)
            {
                parameters[24] = new System.Data.Objects.ObjectParameter("Reading", reading);
            }
            else
            {
                parameters[24] = new System.Data.Objects.ObjectParameter("Reading", typeof(decimal));
            }

            return this.ExecuteFunction<Nullable<decimal>>("dqc_spAccessorizationStageInsert", parameters);
        }
    
        public ObjectResult<Nullable<int>> dqc_spAccessorizationStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vINToken, string customerOptionCode, Nullable<int> customerOptionActionID, string partNumber, Nullable<decimal> reading)
        {
            var parameters = new System.Data.Objects.ObjectParameter[26];
            if (dqcID.HasValue)
            {
                parameters[0] = new System.Data.Objects.ObjectParameter("DqcID", dqcID);
            }
            else
            {
                parameters[0] = new System.Data.Objects.ObjectParameter("DqcID", typeof(int));
            }

            if (stageID.HasValue)
            {
                parameters[1] = new System.Data.Objects.ObjectParameter("StageID", stageID);
            }
            else
            {
                parameters[1] = new System.Data.Objects.ObjectParameter("StageID", typeof(int));
            }

            if (casperSourceID.HasValue)
            {
                parameters[2] = new System.Data.Objects.ObjectParameter("CasperSourceID", casperSourceID);
            }
            else
            {
                parameters[2] = new System.Data.Objects.ObjectParameter("CasperSourceID", typeof(int));
            }

            if (eventSourceID.HasValue)
            {
                parameters[3] = new System.Data.Objects.ObjectParameter("EventSourceID", eventSourceID);
            }
            else
            {
                parameters[3] = new System.Data.Objects.ObjectParameter("EventSourceID", typeof(int));
            }

            if (locationID.HasValue)
            {
                parameters[4] = new System.Data.Objects.ObjectParameter("LocationID", locationID);
            }
            else
            {
                parameters[4] = new System.Data.Objects.ObjectParameter("LocationID", typeof(int));
            }

            if (workDate.HasValue)
            {
                parameters[5] = new System.Data.Objects.ObjectParameter("WorkDate", workDate);
            }
            else
            {
                parameters[5] = new System.Data.Objects.ObjectParameter("WorkDate", typeof(DateTime));
            }

            if (shift.HasValue)
            {
                parameters[6] = new System.Data.Objects.ObjectParameter("Shift", shift);
            }
            else
            {
                parameters[6] = new System.Data.Objects.ObjectParameter("Shift", typeof(int));
            }

            if (@operator != null)
            {
                parameters[7] = new System.Data.Objects.ObjectParameter("Operator", @operator);
            }
            else
            {
                parameters[7] = new System.Data.Objects.ObjectParameter("Operator", typeof(string));
            }

            if (eventDate.HasValue)
            {
                parameters[8] = new System.Data.Objects.ObjectParameter("EventDate", eventDate);
            }
            else
            {
                parameters[8] = new System.Data.Objects.ObjectParameter("EventDate", typeof(DateTime));
            }

            if (tZOffset.HasValue)
            {
                parameters[9] = new System.Data.Objects.ObjectParameter("TZOffset", tZOffset);
            }
            else
            {
                parameters[9] = new System.Data.Objects.ObjectParameter("TZOffset", typeof(decimal));
            }

            if (eventTypeID.HasValue)
            {
                parameters[10] = new System.Data.Objects.ObjectParameter("EventTypeID", eventTypeID);
            }
            else
            {
                parameters[10] = new System.Data.Objects.ObjectParameter("EventTypeID", typeof(int));
            }

            if (authorizationRequestID.HasValue)
            {
                parameters[11] = new System.Data.Objects.ObjectParameter("AuthorizationRequestID", authorizationRequestID);
            }
            else
            {
                parameters[11] = new System.Data.Objects.ObjectParameter("AuthorizationRequestID", typeof(int));
            }

            if (correctedStageID.HasValue)
            {
                parameters[12] = new System.Data.Objects.ObjectParameter("CorrectedStageID", correctedStageID);
            }
            else
            {
                parameters[12] = new System.Data.Objects.ObjectParameter("CorrectedStageID", typeof(int));
            }

            if (dQCEventID.HasValue)
            {
                parameters[13] = new System.Data.Objects.ObjectParameter("DQCEventID", dQCEventID);
            }
            else
            {
                parameters[13] = new System.Data.Objects.ObjectParameter("DQCEventID", typeof(int));
            }

            if (dQCExplanation != null)
            {
                parameters[14] = new System.Data.Objects.ObjectParameter("DQCExplanation", dQCExplanation);
            }
            else
            {
                parameters[14] = new System.Data.Objects.ObjectParameter("DQCExplanation", typeof(string));
            }

            if (parentID.HasValue)
            {
                parameters[15] = new System.Data.Objects.ObjectParameter("ParentID", parentID);
            }
            else
            {
                parameters[15] = new System.Data.Objects.ObjectParameter("ParentID", typeof(int));
            }

            if (authorizationID.HasValue)
            {
                parameters[16] = new System.Data.Objects.ObjectParameter("AuthorizationID", authorizationID);
            }
            else
            {
                parameters[16] = new System.Data.Objects.ObjectParameter("AuthorizationID", typeof(int));
            }

            if (markForDelete.HasValue)
            {
                parameters[17] = new System.Data.Objects.ObjectParameter("MarkForDelete", markForDelete);
            }
            else
            {
                parameters[17] = new System.Data.Objects.ObjectParameter("MarkForDelete", typeof(bool));
            }

            if (isModified.HasValue)
            {
                parameters[18] = new System.Data.Objects.ObjectParameter("IsModified", isModified);
            }
            else
            {
                parameters[18] = new System.Data.Objects.ObjectParameter("IsModified", typeof(bool));
            }

            if (reasonCategoryID.HasValue)
            {
                parameters[19] = new System.Data.Objects.ObjectParameter("ReasonCategoryID", reasonCategoryID);
            }
            else
            {
                parameters[19] = new System.Data.Objects.ObjectParameter("ReasonCategoryID", typeof(int));
            }

            if (dQCReprocessCount.HasValue)
            {
                parameters[20] = new System.Data.Objects.ObjectParameter("DQCReprocessCount", dQCReprocessCount);
            }
            else
            {
                parameters[20] = new System.Data.Objects.ObjectParameter("DQCReprocessCount", typeof(int));
            }

            if (vINToken != null)
            {
                parameters[21] = new System.Data.Objects.ObjectParameter("VINToken", vINToken);
            }
            else
            {
                parameters[21] = new System.Data.Objects.ObjectParameter("VINToken", typeof(string));
            }

            if (customerOptionCode != null)
            {
                parameters[22] = new System.Data.Objects.ObjectParameter("CustomerOptionCode", customerOptionCode);
            }
            else
            {
                parameters[22] = new System.Data.Objects.ObjectParameter("CustomerOptionCode", typeof(string));
            }

            if (customerOptionActionID.HasValue)
            {
                parameters[23] = new System.Data.Objects.ObjectParameter("CustomerOptionActionID", customerOptionActionID);
            }
            else
            {
                parameters[23] = new System.Data.Objects.ObjectParameter("CustomerOptionActionID", typeof(int));
            }

            if (partNumber != null)
            {
                parameters[24] = new System.Data.Objects.ObjectParameter("PartNumber", partNumber);
            }
            else
            {
                parameters[24] = new System.Data.Objects.ObjectParameter("PartNumber", typeof(string));
            }

            if (reading.HasValue)
            {
                parameters[25] = new System.Data.Objects.ObjectParameter("Reading", reading);
            }
            else
            {
                parameters[25] = new System.Data.Objects.ObjectParameter("Reading", typeof(decimal));
            }

            return this.ExecuteFunction<Nullable<int>>("dqc_spAccessorizationStageUpdate", parameters);
        }
    
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spBillableMoveStageFetchByAuthorizationID_Result> dqc_spBillableMoveStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            var parameters = new System.Data.Objects.ObjectParameter[1];
            if (authorizationID.HasValue)
            {
                parameters[0] = new System.Data.Objects.ObjectParameter("AuthorizationID", authorizationID);
            }
            else
            {
                parameters[0] = new System.Data.Objects.ObjectParameter("AuthorizationID", typeof(int));
            }

            return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spBillableMoveStageFetchByAuthorizationID_Result>("dqc_spBillableMoveStageFetchByAuthorizationID", parameters);
        }
    
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spBillableMoveStageFetchByAuthorizationRequestID_Result> dqc_spBillableMoveStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            var parameters = new System.Data.Objects.ObjectParameter[1];
            if (authorizationRequestID.HasValue)
            {
                parameters[0] = new System.Data.Objects.ObjectParameter("AuthorizationRequestID", authorizationRequestID);
            }
            else
            {
                parameters[0] = new System.Data.Objects.ObjectParameter("AuthorizationRequestID", typeof(int));
            }

            return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spBillableMoveStageFetchByAuthorizationRequestID_Result>("dqc_spBillableMoveStageFetchByAuthorizationRequestID", parameters);
        }
    
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spBillableMoveStageFetchByID_Result> dqc_spBillableMoveStageFetchByID(Nullable<int> dqcID)
        {
            var parameters = new System.Data.Objects.ObjectParameter[1];
            if (dqcID.HasValue)
            {
                parameters[0] = new System.Data.Objects.ObjectParameter("DqcID", dqcID);
            }
            else
            {
                parameters[0] = new System.Data.Objects.ObjectParameter("DqcID", typeof(int));
            }

            return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spBillableMoveStageFetchByID_Result>("dqc_spBillableMoveStageFetchByID", parameters);
        }
    
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spBillableMoveStageFetchByLocationID_Result> dqc_spBillableMoveStageFetchByLocationID(Nullable<int> locationID)
        {
            var parameters = new System.Data.Objects.ObjectParameter[1];
            if (locationID.HasValue)
            {
                parameters[0] = new System.Data.Objects.ObjectParameter("LocationID", locationID);
            }
            else
            {
                parameters[0] = new System.Data.Objects.ObjectParameter("LocationID", typeof(int));
            }

            return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spBillableMoveStageFetchByLocationID_Result>("dqc_spBillableMoveStageFetchByLocationID", parameters);
        }
    
        public ObjectResult<Nullable<decimal>> dqc_spBillableMoveStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vinToken, Nullable<int> parkZoneID, string bayLocation, Nullable<int> statusID)
        {
            var parameters = new System.Data.Objects.ObjectParameter[24];
            if (stageID.HasValue)
            {
                parameters[0] = new System.Data.Objects.ObjectParameter("StageID", stageID);
            }
            else
            {
                parameters[0] = new System.Data.Objects.ObjectParameter("StageID", typeof(int));
            }

            if (casperSourceID.HasValue)
            {
                parameters[1] = new System.Data.Objects.ObjectParameter("CasperSourceID", casperSourceID);
            }
            else
            {
                parameters[1] = new System.Data.Objects.ObjectParameter("CasperSourceID", typeof(int));
            }

            if (eventSourceID.HasValue)
            {
                parameters[2] = new System.Data.Objects.ObjectParameter("EventSourceID", eventSourceID);
            }
            else
            {
                parameters[2] = new System.Data.Objects.ObjectParameter("EventSourceID", typeof(int));
            }

            if (locationID.HasValue)
            {
                parameters[3] = new System.Data.Objects.ObjectParameter("LocationID", locationID);
            }
            else
            {
                parameters[3] = new System.Data.Objects.ObjectParameter("LocationID", typeof(int));
            }

            if (workDate.HasValue)
            {
                parameters[4] = new System.Data.Objects.ObjectParameter("WorkDate", workDate);
            }
            else
            {
                parameters[4] = new System.Data.Objects.ObjectParameter("WorkDate", typeof(DateTime));
            }

            if (shift.HasValue)
            {
                parameters[5] = new System.Data.Objects.ObjectParameter("Shift", shift);
            }
            else
            {
                parameters[5] = new System.Data.Objects.ObjectParameter("Shift", typeof(int));
            }

            if (@operator != null)
            {
                parameters[6] = new System.Data.Objects.ObjectParameter("Operator", @operator);
            }
            else
            {
                parameters[6] = new System.Data.Objects.ObjectParameter("Operator", typeof(string));
            }

            if (eventDate.HasValue)
            {
                parameters[7] = new System.Data.Objects.ObjectParameter("EventDate", eventDate);
            }
            else
            {
                parameters[7] = new System.Data.Objects.ObjectParameter("EventDate", typeof(DateTime));
            }

            if (tZOffset.HasValue)
            {
                parameters[8] = new System.Data.Objects.ObjectParameter("TZOffset", tZOffset);
            }
            else
            {
                parameters[8] = new System.Data.Objects.ObjectParameter("TZOffset", typeof(decimal));
            }

            if (eventTypeID.HasValue)
            {
                parameters[9] = new System.Data.Objects.ObjectParameter("EventTypeID", eventTypeID);
            }
            else
            {
                parameters[9] = new System.Data.Objects.ObjectParameter("EventTypeID", typeof(int));
            }

            if (authorizationRequestID.HasValue)
            {
                parameters[10] = new System.Data.Objects.ObjectParameter("AuthorizationRequestID", authorizationRequestID);
            }
            else
            {
                parameters[10] = new System.Data.Objects.ObjectParameter("AuthorizationRequestID", typeof(int));
            }

            if (correctedStageID.HasValue)
            {
                parameters[11] = new System.Data.Objects.ObjectParameter("CorrectedStageID", correctedStageID);
            }
            else
            {
                parameters[11] = new System.Data.Objects.ObjectParameter("CorrectedStageID", typeof(int));
            }

            if (dQCEventID.HasValue)
            {
                parameters[12] = new System.Data.Objects.ObjectParameter("DQCEventID", dQCEventID);
            }
            else
            {
                parameters[12] = new System.Data.Objects.ObjectParameter("DQCEventID", typeof(int));
            }

            if (dQCExplanation != null)
            {
                parameters[13] = new System.Data.Objects.ObjectParameter("DQCExplanation", dQCExplanation);
            }
            else
            {
                parameters[13] = new System.Data.Objects.ObjectParameter("DQCExplanation", typeof(string));
            }

            if (parentID.HasValue)
            {
                parameters[14] = new System.Data.Objects.ObjectParameter("ParentID", parentID);
            }
            else
            {
                parameters[14] = new System.Data.Objects.ObjectParameter("ParentID", typeof(int));
            }

            if (authorizationID.HasValue)
            {
                parameters[15] = new System.Data.Objects.ObjectParameter("AuthorizationID", authorizationID);
            }
            else
            {
                parameters[15] = new System.Data.Objects.ObjectParameter("AuthorizationID", typeof(int));
            }

            if (markForDelete.HasValue)
            {
                parameters[16] = new System.Data.Objects.ObjectParameter("MarkForDelete", markForDelete);
            }
            else
            {
                parameters[16] = new System.Data.Objects.ObjectParameter("MarkForDelete", typeof(bool));
            }

            if (isModified.HasValue)
            {
                parameters[17] = new System.Data.Objects.ObjectParameter("IsModified", isModified);
            }
            else
            {
                parameters[17] = new System.Data.Objects.ObjectParameter("IsModified", typeof(bool));
            }

            if (reasonCategoryID.HasValue)
            {
                parameters[18] = new System.Data.Objects.ObjectParameter("ReasonCategoryID", reasonCategoryID);
            }
            else
            {
                parameters[18] = new System.Data.Objects.ObjectParameter("ReasonCategoryID", typeof(int));
            }

            if (dQCReprocessCount.HasValue)
            {
                parameters[19] = new System.Data.Objects.ObjectParameter("DQCReprocessCount", dQCReprocessCount);
            }
            else
            {
                parameters[19] = new System.Data.Objects.ObjectParameter("DQCReprocessCount", typeof(int));
            }

            if (vinToken != null)
            {
                parameters[20] = new System.Data.Objects.ObjectParameter("VinToken", vinToken);
            }
            else
            {
                parameters[20] = new System.Data.Objects.ObjectParameter("VinToken", typeof(string));
            }

            if (parkZoneID.HasValue)
            {
                parameters[21] = new System.Data.Objects.ObjectParameter("ParkZoneID", parkZoneID);
            }
            else
            {
                parameters[21] = new System.Data.Objects.ObjectParameter("ParkZoneID", typeof(int));
            }

            if (bayLocation != null)
            {
                parameters[22] = new System.Data.Objects.ObjectParameter("BayLocation", bayLocation);
            }
            else
            {
                parameters[22] = new System.Data.Objects.ObjectParameter("BayLocation", typeof(string));
            }

            if (statusID.HasValue)
            {
                parameters[23] = new System.Data.Objects.ObjectParameter("StatusID", statusID);
            }
            else
            {
                parameters[23] = new System.Data.Objects.ObjectParameter("StatusID", typeof(int));
            }

            return this.ExecuteFunction<Nullable<decimal>>("dqc_spBillableMoveStageInsert", parameters);
        }
    }
}
