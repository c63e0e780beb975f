/*
 * Exposes stored procedures from the data model as typed methods on the EDIFVSCMS_DQC_Entities
 * context: insert, update and two fetches for Talvedex OEM stage rows, and four fetches plus an
 * insert for Yard Inspection 96I stage rows. Every method takes the same path. Each argument
 * becomes an ObjectParameter that carries its value when one is present, or only its CLR type when
 * the argument is null. The parameters then go in a fixed order to the inherited ExecuteFunction,
 * together with the procedure's import name. The methods keep no state of their own beyond the
 * context instance. Each one hands back an ObjectResult that the caller enumerates to get scalar
 * values or _Result rows.
 */
namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using System.Data.Objects.DataClasses;
    
    using Melsabex.RALDERIA.EltaVik.EDI.Entity;

    public partial class EDIFVSCMS_DQC_Entities : BaseContext
    {
        /// <summary>
        /// Calls the stored procedure DQC_spTalvedexOEMStageInsert with 24 parameters and returns
        /// its single-column result as nullable decimals. Each argument that is null is sent as a
        /// typed null rather than left out. The procedure therefore always receives the full
        /// parameter list, and a missing value arrives as a database NULL of the declared type. The
        /// name must match the function import in the model exactly, including its upper-case
        /// prefix, which differs from the lower-case prefix of the other procedures here.
        /// </summary>
        public ObjectResult<Nullable<decimal>> DQC_spTalvedexOEMStageInsert(Nullable<int> stageID, Nullable<System.DateTime> workDate, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, string sCAC, string bayLocation, string dealerCode, string sPLC, string agencySCAC, string surveyType, string railCar, string unitPosition, string area, string type, string severity)
        {
            // Each parameter is declared first and then assigned in exactly one branch of an
            // if/else. Every path therefore leaves the variable definitely assigned before it is
            // handed to ExecuteFunction at the end.
            ObjectParameter stageIDParameter;
    
            // HasValue decides the branch. For stageID = 42 the next line runs and the parameter
            // carries the boxed int 42. For stageID = null the else branch runs.
            if (stageID.HasValue)
            {
                // The string "StageID" is the name under which this value is passed. It has to
                // stay equal to the matching parameter name of the function import in the model,
                // so renaming it here alone would break the call.
                stageIDParameter = new ObjectParameter("StageID", stageID);
            }
            else
            {
                // With no value, the parameter is created from typeof(int) alone. Its Value stays
                // null but its type is still known, so it goes out as an int-typed NULL instead of
                // being dropped or left untyped.
                stageIDParameter = new ObjectParameter("StageID", typeof(int));
            }
    
            // WorkDate follows the same pattern with DateTime in place of int.
            ObjectParameter workDateParameter;
    
            if (workDate.HasValue)
            {
                // The DateTime is passed exactly as given. This method applies no time-zone shift,
                // truncation or DateTimeKind check before the call.
                workDateParameter = new ObjectParameter("WorkDate", workDate);
            }
            else
            {
                // typeof(System.DateTime) keeps the date type known when workDate is null, so the
                // procedure receives a typed NULL rather than an untyped one.
                workDateParameter = new ObjectParameter("WorkDate", typeof(System.DateTime));
            }
    
            ObjectParameter authorizationRequestIDParameter;
    
            // AuthorizationRequestID is the same key that
            // dqc_spTalvedexOEMStageFetchByAuthorizationRequestID below takes to read these rows
            // back.
            if (authorizationRequestID.HasValue)
            {
                authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", authorizationRequestID);
            }
            else
            {
                authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", typeof(int));
            }
    
            ObjectParameter correctedStageIDParameter;
    
            // CorrectedStageID is sent only when it has a value. A caller that has no correction
            // passes null and gets an int-typed NULL.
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
    
            // Strings are tested only against null, not against emptiness. dQCExplanation = ""
            // takes this branch and reaches the procedure as an empty string; only a null
            // reference becomes a NULL.
            if (dQCExplanation != null)
            {
                dQCExplanationParameter = new ObjectParameter("DQCExplanation", dQCExplanation);
            }
            else
            {
                dQCExplanationParameter = new ObjectParameter("DQCExplanation", typeof(string));
            }
    
            ObjectParameter parentIDParameter;
    
            // ParentID is forwarded unchanged. This method does no check that the id refers to an
            // existing row.
            if (parentID.HasValue)
            {
                parentIDParameter = new ObjectParameter("ParentID", parentID);
            }
            else
            {
                parentIDParameter = new ObjectParameter("ParentID", typeof(int));
            }
    
            ObjectParameter authorizationIDParameter;
    
            // AuthorizationID here is the same key that
            // dqc_spTalvedexOEMStageFetchByAuthorizationID below takes to read these rows back.
            if (authorizationID.HasValue)
            {
                authorizationIDParameter = new ObjectParameter("AuthorizationID", authorizationID);
            }
            else
            {
                authorizationIDParameter = new ObjectParameter("AuthorizationID", typeof(int));
            }
    
            ObjectParameter markForDeleteParameter;
    
            // A bool? that is false still has a value, so markForDelete = false sends false. Only
            // null becomes a NULL, and isModified below behaves the same way.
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
    
            // ReasonCategoryID, like every int argument here, gets no range check, so negative or
            // zero ids reach the procedure unchanged.
            if (reasonCategoryID.HasValue)
            {
                reasonCategoryIDParameter = new ObjectParameter("ReasonCategoryID", reasonCategoryID);
            }
            else
            {
                reasonCategoryIDParameter = new ObjectParameter("ReasonCategoryID", typeof(int));
            }

            ObjectParameter dQCReprocessCountParameter;

            // Zero counts as a value: dQCReprocessCount = 0 is sent as 0, not as NULL. This method
            // never increments or otherwise changes the count; it only passes on what the caller
            // supplies.
            if (dQCReprocessCount.HasValue)
            {
                dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", dQCReprocessCount);
            }
            else
            {
                dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", typeof(int));
            }
    
            ObjectParameter vINParameter;
    
            // The VIN string goes through unchanged. This method applies no trimming, case change
            // or length check, so any such rule has to live in the caller or the procedure.
            if (vIN != null)
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
    
            ObjectParameter sCACParameter;
    
            // SCAC and AgencySCAC, built further below, are separate parameters even though both
            // are strings of the same kind. Swapping the two arguments at a call site compiles
            // without error and sends each value under the other name.
            if (sCAC != null)
            {
                sCACParameter = new ObjectParameter("SCAC", sCAC);
            }
            else
            {
                sCACParameter = new ObjectParameter("SCAC", typeof(string));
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
    
            ObjectParameter dealerCodeParameter;
    
            if (dealerCode != null)
            {
                dealerCodeParameter = new ObjectParameter("DealerCode", dealerCode);
            }
            else
            {
                dealerCodeParameter = new ObjectParameter("DealerCode", typeof(string));
            }
    
            ObjectParameter sPLCParameter;
    
            if (sPLC != null)
            {
                sPLCParameter = new ObjectParameter("SPLC", sPLC);
            }
            else
            {
                sPLCParameter = new ObjectParameter("SPLC", typeof(string));
            }
    
            ObjectParameter agencySCACParameter;
    
            if (agencySCAC != null)
            {
                agencySCACParameter = new ObjectParameter("AgencySCAC", agencySCAC);
            }
            else
            {
                agencySCACParameter = new ObjectParameter("AgencySCAC", typeof(string));
            }
    
            ObjectParameter surveyTypeParameter;
    
            // The OEM insert takes survey, area, type and severity as free strings. The yard
            // insert further below takes area, type and severity as int id and sub-id pairs
            // instead.
            if (surveyType != null)
            {
                surveyTypeParameter = new ObjectParameter("SurveyType", surveyType);
            }
            else
            {
                surveyTypeParameter = new ObjectParameter("SurveyType", typeof(string));
            }
    
            ObjectParameter railCarParameter;
    
            if (railCar != null)
            {
                railCarParameter = new ObjectParameter("RailCar", railCar);
            }
            else
            {
                railCarParameter = new ObjectParameter("RailCar", typeof(string));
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
    
            ObjectParameter areaParameter;
    
            if (area != null)
            {
                areaParameter = new ObjectParameter("Area", area);
            }
            else
            {
                areaParameter = new ObjectParameter("Area", typeof(string));
            }
    
            ObjectParameter typeParameter;
    
            if (type != null)
            {
                typeParameter = new ObjectParameter("Type", type);
            }
            else
            {
                typeParameter = new ObjectParameter("Type", typeof(string));
            }
    
            ObjectParameter severityParameter;
    
            // Severity is the last argument and the last parameter built, so it also stands last
            // in the ExecuteFunction list below.
            if (severity != null)
            {
                severityParameter = new ObjectParameter("Severity", severity);
            }
            else
            {
                severityParameter = new ObjectParameter("Severity", typeof(string));
            }
    
            // The 24 parameters are listed in the same order as the method's arguments. Adding one
            // means building it above and inserting it at the matching place here. A NULL scalar
            // returned by the procedure reads as a null element, not 0.
            return this.ExecuteFunction<Nullable<decimal>>("DQC_spTalvedexOEMStageInsert", stageIDParameter, workDateParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, vINParameter, sCACParameter, bayLocationParameter, dealerCodeParameter, sPLCParameter, agencySCACParameter, surveyTypeParameter, railCarParameter, unitPositionParameter, areaParameter, typeParameter, severityParameter);
        }
    
        /// <summary>
        /// Runs dqc_spTalvedexOEMStageFetchByAuthorizationID for one AuthorizationID and maps each
        /// returned row onto the _Result type named in the signature.
        /// </summary>
        public ObjectResult<dqc_spTalvedexOEMStageFetchByAuthorizationID_Result> dqc_spTalvedexOEMStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            ObjectParameter authorizationIDParameter;
    
            // A null authorizationID is still sent, as an int-typed NULL. Which rows come back in
            // that case depends entirely on how the procedure compares against NULL.
            if (authorizationID.HasValue)
            {
                // The name "AuthorizationID" matches the one the insert and update in this class
                // use for the same field.
                authorizationIDParameter = new ObjectParameter("AuthorizationID", authorizationID);
            }
            else
            {
                authorizationIDParameter = new ObjectParameter("AuthorizationID", typeof(int));
            }
    
            // The result is materialized as dqc_spTalvedexOEMStageFetchByAuthorizationID_Result
            // rows and, like every ObjectResult, can be read only once.
            return this.ExecuteFunction<dqc_spTalvedexOEMStageFetchByAuthorizationID_Result>("dqc_spTalvedexOEMStageFetchByAuthorizationID", authorizationIDParameter);
        }
    
        /// <summary>
        /// Calls dqc_spTalvedexOEMStageUpdate with the same fields as the insert plus DQCID first.
        /// Any argument left null is sent as NULL, not skipped, so the procedure cannot tell "leave
        /// unchanged" from "set to NULL" unless its own logic does so.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spTalvedexOEMStageUpdate(Nullable<int> dQCID, Nullable<int> stageID, Nullable<System.DateTime> workDate, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, string sCAC, string bayLocation, string dealerCode, string sPLC, string agencySCAC, string surveyType, string railCar, string unitPosition, string area, string type, string severity)
        {
            // DQCID is built first because it stands first in the ExecuteFunction call below. It
            // is the only argument the update has beyond the insert's 24.
            ObjectParameter dQCIDParameter;
    
            if (dQCID.HasValue)
            {
                // The parameter name is spelled "DQCID" here, while
                // dqc_spYardInspection96IStageFetchByID below uses "DqcID". Each string has to
                // match its own procedure's import exactly as written.
                dQCIDParameter = new ObjectParameter("DQCID", dQCID);
            }
            else
            {
                // A null dQCID is sent as an int-typed NULL like every other key. Nothing here
                // stops the call when no id is given.
                dQCIDParameter = new ObjectParameter("DQCID", typeof(int));
            }
    
            // From here on, the update builds the same 24 parameters with the same names and null
            // rules as DQC_spTalvedexOEMStageInsert. A change to one method's parameter set
            // usually has to be repeated in the other.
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
    
            // An empty explanation is sent as "" and a null one as NULL, so for the update these
            // two inputs can lead to different stored values.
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
    
            // Passing false for markForDelete sends false. Passing null sends NULL, which is a
            // separate third state for the procedure to handle.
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
    
            // A reprocess count given as 0 overwrites the stored count with 0 rather than keeping
            // it.
            if (dQCReprocessCount.HasValue)
            {
                dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", dQCReprocessCount);
            }
            else
            {
                dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", typeof(int));
            }
    
            ObjectParameter vINParameter;
    
            // The VIN is sent unchanged here too, so a different spelling or casing than the one
            // used at insert reaches the procedure as a different string.
            if (vIN != null)
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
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
    
            ObjectParameter bayLocationParameter;
    
            if (bayLocation != null)
            {
                bayLocationParameter = new ObjectParameter("BayLocation", bayLocation);
            }
            else
            {
                bayLocationParameter = new ObjectParameter("BayLocation", typeof(string));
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
    
            ObjectParameter sPLCParameter;
    
            if (sPLC != null)
            {
                sPLCParameter = new ObjectParameter("SPLC", sPLC);
            }
            else
            {
                sPLCParameter = new ObjectParameter("SPLC", typeof(string));
            }
    
            ObjectParameter agencySCACParameter;
    
            if (agencySCAC != null)
            {
                agencySCACParameter = new ObjectParameter("AgencySCAC", agencySCAC);
            }
            else
            {
                agencySCACParameter = new ObjectParameter("AgencySCAC", typeof(string));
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
    
            ObjectParameter railCarParameter;
    
            if (railCar != null)
            {
                railCarParameter = new ObjectParameter("RailCar", railCar);
            }
            else
            {
                railCarParameter = new ObjectParameter("RailCar", typeof(string));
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
    
            ObjectParameter areaParameter;
    
            if (area != null)
            {
                areaParameter = new ObjectParameter("Area", area);
            }
            else
            {
                areaParameter = new ObjectParameter("Area", typeof(string));
            }
    
            ObjectParameter typeParameter;
    
            if (type != null)
            {
                typeParameter = new ObjectParameter("Type", type);
            }
            else
            {
                typeParameter = new ObjectParameter("Type", typeof(string));
            }
    
            ObjectParameter severityParameter;
    
            if (severity != null)
            {
                severityParameter = new ObjectParameter("Severity", severity);
            }
            else
            {
                severityParameter = new ObjectParameter("Severity", typeof(string));
            }
    
            // The 25 parameters appear with DQCID first, followed by the insert's order. The
            // result is typed as nullable int, unlike the insert's nullable decimal, so the two
            // results cannot be handled as one type.
            return this.ExecuteFunction<Nullable<int>>("dqc_spTalvedexOEMStageUpdate", dQCIDParameter, stageIDParameter, workDateParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, vINParameter, sCACParameter, bayLocationParameter, dealerCodeParameter, sPLCParameter, agencySCACParameter, surveyTypeParameter, railCarParameter, unitPositionParameter, areaParameter, typeParameter, severityParameter);
        }
    
        /// <summary>
        /// Same pattern as the AuthorizationID fetch, keyed on AuthorizationRequestID. Each row is
        /// mapped onto dqc_spTalvedexOEMStageFetchByAuthorizationRequestID_Result.
        /// </summary>
        public ObjectResult<dqc_spTalvedexOEMStageFetchByAuthorizationRequestID_Result> dqc_spTalvedexOEMStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            ObjectParameter authorizationRequestIDParameter;
    
            // A null request id is sent as an int-typed NULL instead of short-circuiting to an
            // empty result on the client.
            if (authorizationRequestID.HasValue)
            {
                authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", authorizationRequestID);
            }
            else
            {
                authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", typeof(int));
            }
    
            // One parameter goes to the call. The result is an ObjectResult that the caller has to
            // enumerate to reach the rows.
            return this.ExecuteFunction<dqc_spTalvedexOEMStageFetchByAuthorizationRequestID_Result>("dqc_spTalvedexOEMStageFetchByAuthorizationRequestID", authorizationRequestIDParameter);
        }
    
        /// <summary>
        /// Yard Inspection 96I counterpart of the OEM fetch by AuthorizationID, with its own
        /// procedure and its own _Result row type. Rows from the two cannot be mixed in one typed
        /// collection.
        /// </summary>
        public ObjectResult<dqc_spYardInspection96IStageFetchByAuthorizationID_Result> dqc_spYardInspection96IStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            ObjectParameter authorizationIDParameter;
    
            // The null rule matches every other int argument here: a value is boxed, and no value
            // gives an int-typed NULL.
            if (authorizationID.HasValue)
            {
                authorizationIDParameter = new ObjectParameter("AuthorizationID", authorizationID);
            }
            else
            {
                authorizationIDParameter = new ObjectParameter("AuthorizationID", typeof(int));
            }
    
            // The procedure name string and the generic type argument have to name the same import
            // and result shape. A mismatch fails when the call runs, not at compile time.
            return this.ExecuteFunction<dqc_spYardInspection96IStageFetchByAuthorizationID_Result>("dqc_spYardInspection96IStageFetchByAuthorizationID", authorizationIDParameter);
        }
    
        /// <summary>
        /// Yard fetch keyed on AuthorizationRequestID. It mirrors the OEM method of the same shape
        /// but maps onto its own _Result type.
        /// </summary>
        public ObjectResult<dqc_spYardInspection96IStageFetchByAuthorizationRequestID_Result> dqc_spYardInspection96IStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            ObjectParameter authorizationRequestIDParameter;
    
            // The parameter keeps the name "AuthorizationRequestID", the same name the yard insert
            // below sends.
            if (authorizationRequestID.HasValue)
            {
                authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", authorizationRequestID);
            }
            else
            {
                authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", typeof(int));
            }
    
            // Returns the yard rows for that request id, read through
            // dqc_spYardInspection96IStageFetchByAuthorizationRequestID_Result.
            return this.ExecuteFunction<dqc_spYardInspection96IStageFetchByAuthorizationRequestID_Result>("dqc_spYardInspection96IStageFetchByAuthorizationRequestID", authorizationRequestIDParameter);
        }
    
        /// <summary>
        /// Fetches yard rows by a single dqcID. The ObjectResult is still a sequence, so a caller
        /// that wants one row has to take the first element itself and handle the case where none
        /// comes back.
        /// </summary>
        public ObjectResult<dqc_spYardInspection96IStageFetchByID_Result> dqc_spYardInspection96IStageFetchByID(Nullable<int> dqcID)
        {
            ObjectParameter dqcIDParameter;
    
            if (dqcID.HasValue)
            {
                // The parameter name is written "DqcID" with this casing, and the string must stay
                // equal to the import's parameter name.
                dqcIDParameter = new ObjectParameter("DqcID", dqcID);
            }
            else
            {
                dqcIDParameter = new ObjectParameter("DqcID", typeof(int));
            }
    
            return this.ExecuteFunction<dqc_spYardInspection96IStageFetchByID_Result>("dqc_spYardInspection96IStageFetchByID", dqcIDParameter);
        }
    
        /// <summary>
        /// Fetches yard rows by LocationID, the same id the yard insert sends as "LocationID".
        /// </summary>
        public ObjectResult<dqc_spYardInspection96IStageFetchByLocationID_Result> dqc_spYardInspection96IStageFetchByLocationID(Nullable<int> locationID)
        {
            ObjectParameter locationIDParameter;
    
            // A null locationID becomes an int-typed NULL. This method does no filtering of its
            // own; all selection happens in the procedure.
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            // Rows are mapped onto dqc_spYardInspection96IStageFetchByLocationID_Result and come
            // back through the returned ObjectResult.
            return this.ExecuteFunction<dqc_spYardInspection96IStageFetchByLocationID_Result>("dqc_spYardInspection96IStageFetchByLocationID", locationIDParameter);
        }
    
        /// <summary>
        /// Yard insert with 30 arguments. It shares the stage, authorization and reprocessing
        /// fields with the OEM insert, adds source, location, shift, operator, event and
        /// time-offset fields, and replaces the OEM strings with int ids and sub-ids. The result is
        /// read as nullable decimal, like the OEM insert.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spYardInspection96IStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vinToken, Nullable<int> areaID, Nullable<int> areaSubID, Nullable<int> typeID, Nullable<int> typeSubID, Nullable<int> severityID, Nullable<int> severitySubID, Nullable<int> damageClaimTypeID, Nullable<int> causeID, string comments)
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
    
            ObjectParameter casperSourceIDParameter;
    
            // CasperSourceID and EventSourceID, built next, are two separate int ids. Passing them
            // in swapped order compiles without error, because both are int?.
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
    
            // WorkDate here is built the same way as in the OEM insert. EventDate below is a
            // second, independent DateTime parameter.
            if (workDate.HasValue)
            {
                workDateParameter = new ObjectParameter("WorkDate", workDate);
            }
            else
            {
                workDateParameter = new ObjectParameter("WorkDate", typeof(System.DateTime));
            }
    
            ObjectParameter shiftParameter;
    
            // Shift is an int id, not a time. A value such as 2 is sent as the int 2, and null is
            // sent as an int-typed NULL.
            if (shift.HasValue)
            {
                shiftParameter = new ObjectParameter("Shift", shift);
            }
            else
            {
                shiftParameter = new ObjectParameter("Shift", typeof(int));
            }
    
            ObjectParameter operatorParameter;
    
            // The argument is written @operator because operator is a C# keyword. The @ is not
            // part of the name, so the parameter string is plain "Operator".
            if (@operator != null)
            {
                operatorParameter = new ObjectParameter("Operator", @operator);
            }
            else
            {
                operatorParameter = new ObjectParameter("Operator", typeof(string));
            }
    
            ObjectParameter eventDateParameter;
    
            // EventDate gets the same typed-NULL rule as WorkDate. The two dates go through
            // unchanged and are never compared with each other here.
            if (eventDate.HasValue)
            {
                eventDateParameter = new ObjectParameter("EventDate", eventDate);
            }
            else
            {
                eventDateParameter = new ObjectParameter("EventDate", typeof(System.DateTime));
            }
    
            ObjectParameter tZOffsetParameter;
    
            // TZOffset is a decimal, so a value such as 1.5m keeps its fraction. Nothing here adds
            // the offset to EventDate; both are passed as given.
            if (tZOffset.HasValue)
            {
                tZOffsetParameter = new ObjectParameter("TZOffset", tZOffset);
            }
            else
            {
                // typeof(decimal) marks a null offset as a decimal NULL, which is different from
                // sending 0.
                tZOffsetParameter = new ObjectParameter("TZOffset", typeof(decimal));
            }
    
            ObjectParameter eventTypeIDParameter;
    
            // EventTypeID is forwarded as an int id without any lookup or validation in this
            // method.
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
    
            // The explanation follows the same null-versus-empty rule as in the OEM methods: "" is
            // sent as an empty string, and only null becomes NULL.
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
    
            // markForDelete and isModified follow the same three-state rule as in the OEM methods:
            // true, false, or NULL when null.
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
    
            // The reprocess count is passed through as given. Zero is sent as 0.
            if (dQCReprocessCount.HasValue)
            {
                dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", dQCReprocessCount);
            }
            else
            {
                dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", typeof(int));
            }
    
            ObjectParameter vinTokenParameter;
    
            // This insert sends a VinToken string where the OEM insert sends a VIN. Both are
            // passed unchanged, and an empty string is sent as "" rather than NULL.
            if (vinToken != null)
            {
                vinTokenParameter = new ObjectParameter("VinToken", vinToken);
            }
            else
            {
                vinTokenParameter = new ObjectParameter("VinToken", typeof(string));
            }
    
            ObjectParameter areaIDParameter;

            // Area, type and severity each come as an id and a sub-id. Every one of the six is
            // nullable on its own, so a sub-id can be sent while its id is NULL.
            if (areaID.HasValue)
            {
                areaIDParameter = new ObjectParameter("AreaID", areaID);
            }
            else
            {
                areaIDParameter = new ObjectParameter("AreaID", typeof(int));
            }
    
            ObjectParameter areaSubIDParameter;
    
            if (areaSubID.HasValue)
            {
                areaSubIDParameter = new ObjectParameter("AreaSubID", areaSubID);
            }
            else
            {
                areaSubIDParameter = new ObjectParameter("AreaSubID", typeof(int));
            }
    
            ObjectParameter typeIDParameter;
    
            if (typeID.HasValue)
            {
                typeIDParameter = new ObjectParameter("TypeID", typeID);
            }
            else
            {
                typeIDParameter = new ObjectParameter("TypeID", typeof(int));
            }
    
            ObjectParameter typeSubIDParameter;
    
            // TypeSubID is independent of TypeID in this method. No check ties one to the other
            // before the call.
            if (typeSubID.HasValue)
            {
                typeSubIDParameter = new ObjectParameter("TypeSubID", typeSubID);
            }
            else
            {
                typeSubIDParameter = new ObjectParameter("TypeSubID", typeof(int));
            }
    
            ObjectParameter severityIDParameter;
    
            if (severityID.HasValue)
            {
                severityIDParameter = new ObjectParameter("SeverityID", severityID);
            }
            else
            {
                severityIDParameter = new ObjectParameter("SeverityID", typeof(int));
            }
    
            ObjectParameter severitySubIDParameter;
    
            if (severitySubID.HasValue)
            {
                severitySubIDParameter = new ObjectParameter("SeveritySubID", severitySubID);
            }
            else
            {
                severitySubIDParameter = new ObjectParameter("SeveritySubID", typeof(int));
            }
    
            ObjectParameter damageClaimTypeIDParameter;
    
            // DamageClaimTypeID and CauseID, built next, are plain int ids with the usual
            // typed-NULL rule.
            if (damageClaimTypeID.HasValue)
            {
                damageClaimTypeIDParameter = new ObjectParameter("DamageClaimTypeID", damageClaimTypeID);
            }
            else
            {
                damageClaimTypeIDParameter = new ObjectParameter("DamageClaimTypeID", typeof(int));
            }
    
            ObjectParameter causeIDParameter;
    
            if (causeID.HasValue)
            {
                causeIDParameter = new ObjectParameter("CauseID", causeID);
            }
            else
            {
                causeIDParameter = new ObjectParameter("CauseID", typeof(int));
            }
    
            ObjectParameter commentsParameter;
    
            // Comments is the only free-text field after the id block. Null becomes a string-typed
            // NULL and "" is sent as an empty string.
            if (comments != null)
            {
                commentsParameter = new ObjectParameter("Comments", comments);
            }
            else
            {
                commentsParameter = new ObjectParameter("Comments", typeof(string));
            }
    
            // All 30 parameters go out in argument order, from StageID through Comments. A new
            // field has to be built above and placed at its matching position here, or it never
            // reaches the procedure.
            return this.ExecuteFunction<Nullable<decimal>>("dqc_spYardInspection96IStageInsert", stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, eventTypeIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, vinTokenParameter, areaIDParameter, areaSubIDParameter, typeIDParameter, typeSubIDParameter, severityIDParameter, severitySubIDParameter, damageClaimTypeIDParameter, causeIDParameter, commentsParameter);
        }
    }
}
