/*
 * Wraps stored-procedure calls for staging imported EDI records: inserting rows, checking for a
 * duplicate, fetching rows still to be processed, and stamping process begin and end details. Each
 * method turns its arguments into one ObjectParameter apiece and passes them, with the function
 * import's name, to ExecuteFunction, which this partial context class reaches through BaseContext.
 * A non-null argument becomes a parameter that carries its value; a null becomes a parameter
 * declared with the matching CLR type and no value, which the procedure receives as NULL. The
 * methods share no fields, only the context instance they run on, and the code itself requires no
 * order between them.
 */
using System;
using System.Data.Objects;
using Melsabex.RALDERIA.EltaVik.EDI.Entity;

namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    public partial class EDIFVSCMS_Import_Entities : BaseContext
    {
        #region Functions
        
        /// <summary>
        /// Sends eight strings to the return-to-plant acknowledgement staging insert and returns
        /// the procedure's nullable int result. Every argument is a string, so Date and Time go
        /// through exactly as given, with no parsing or format check here. Example: sCAC "ABCD" and
        /// cDL null give a SCAC parameter holding "ABCD" and a CDL parameter typed string with no
        /// value.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spTALRATRO907ReturnToPlantACKStageInsert(string sCAC, string cDL, string vIN, string date, string time, string reasonCode, string indicatorCode, string errorWarningCode)
        {
            // Each parameter name string must match the function import's parameter name exactly;
            // a mismatch is found only when ExecuteFunction runs, not at compile time.
            ObjectParameter sCACParameter;
            if (sCAC != null)
            {
                sCACParameter = new ObjectParameter("SCAC", sCAC);
            }
            else
            {
                // A null gives no value to infer a type from, so this form declares the type as
                // string instead. An empty string is not null and takes the branch above, so it
                // reaches the procedure as an empty string, not as NULL.
                sCACParameter = new ObjectParameter("SCAC", typeof(string));
            }
    
            ObjectParameter cDLParameter;
            if (cDL != null)
            {
                cDLParameter = new ObjectParameter("CDL", cDL);
            }
            else
            {
                cDLParameter = new ObjectParameter("CDL", typeof(string));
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
    
            ObjectParameter dateParameter;
            if (date != null)
            {
                dateParameter = new ObjectParameter("Date", date);
            }
            else
            {
                dateParameter = new ObjectParameter("Date", typeof(string));
            }
    
            ObjectParameter timeParameter;
            if (time != null)
            {
                timeParameter = new ObjectParameter("Time", time);
            }
            else
            {
                timeParameter = new ObjectParameter("Time", typeof(string));
            }
    
            ObjectParameter reasonCodeParameter;
            if (reasonCode != null)
            {
                reasonCodeParameter = new ObjectParameter("ReasonCode", reasonCode);
            }
            else
            {
                reasonCodeParameter = new ObjectParameter("ReasonCode", typeof(string));
            }
    
            ObjectParameter indicatorCodeParameter;
            if (indicatorCode != null)
            {
                indicatorCodeParameter = new ObjectParameter("IndicatorCode", indicatorCode);
            }
            else
            {
                indicatorCodeParameter = new ObjectParameter("IndicatorCode", typeof(string));
            }
    
            ObjectParameter errorWarningCodeParameter;
            if (errorWarningCode != null)
            {
                errorWarningCodeParameter = new ObjectParameter("ErrorWarningCode", errorWarningCode);
            }
            else
            {
                errorWarningCodeParameter = new ObjectParameter("ErrorWarningCode", typeof(string));
            }
            // The first argument names the function import in the model and must match it exactly.
            // The returned ObjectResult can be enumerated only once, so a caller that needs the
            // value twice must copy it first.
            return this.ExecuteFunction<Nullable<int>>("import_spTALRATRO907ReturnToPlantACKStageInsert", sCACParameter, cDLParameter, vINParameter, dateParameter, timeParameter, reasonCodeParameter, indicatorCodeParameter, errorWarningCodeParameter);
        }
    
        /// <summary>
        /// Builds the same parameters as the return-to-plant insert, plus a leading EventType
        /// string, and calls the hold-release acknowledgement staging insert. As there, Date and
        /// Time are strings handed on unchanged, and any null argument is sent as a typed string
        /// NULL rather than being rejected.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spTALRATRO916CarrierRequestforVehicleHoldReleaseACKStageInsert(string eventType, string sCAC, string cDL, string vIN, string date, string time, string reasonCode, string indicatorCode, string errorWarningCode)
        {
            // EventType is the one argument that sets this call apart from the return-to-plant
            // insert; a null here still reaches the procedure, as a string-typed NULL.
            ObjectParameter eventTypeParameter;
            if (eventType != null)
            {
                eventTypeParameter = new ObjectParameter("EventType", eventType);
            }
            else
            {
                eventTypeParameter = new ObjectParameter("EventType", typeof(string));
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
    
            ObjectParameter cDLParameter;
            if (cDL != null)
            {
                cDLParameter = new ObjectParameter("CDL", cDL);
            }
            else
            {
                cDLParameter = new ObjectParameter("CDL", typeof(string));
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
    
            ObjectParameter dateParameter;
            if (date != null)
            {
                dateParameter = new ObjectParameter("Date", date);
            }
            else
            {
                dateParameter = new ObjectParameter("Date", typeof(string));
            }
    
            ObjectParameter timeParameter;
            if (time != null)
            {
                timeParameter = new ObjectParameter("Time", time);
            }
            else
            {
                timeParameter = new ObjectParameter("Time", typeof(string));
            }
    
            ObjectParameter reasonCodeParameter;
            if (reasonCode != null)
            {
                reasonCodeParameter = new ObjectParameter("ReasonCode", reasonCode);
            }
            else
            {
                reasonCodeParameter = new ObjectParameter("ReasonCode", typeof(string));
            }
    
            ObjectParameter indicatorCodeParameter;
            if (indicatorCode != null)
            {
                indicatorCodeParameter = new ObjectParameter("IndicatorCode", indicatorCode);
            }
            else
            {
                indicatorCodeParameter = new ObjectParameter("IndicatorCode", typeof(string));
            }
    
            ObjectParameter errorWarningCodeParameter;
            if (errorWarningCode != null)
            {
                errorWarningCodeParameter = new ObjectParameter("ErrorWarningCode", errorWarningCode);
            }
            else
            {
                errorWarningCodeParameter = new ObjectParameter("ErrorWarningCode", typeof(string));
            }
            // Nine parameters are passed in the same order as the method's arguments; the name
            // given to each ObjectParameter is what ties it to the function's parameter.
            return this.ExecuteFunction<Nullable<int>>("import_spTALRATRO916CarrierRequestforVehicleHoldReleaseACKStageInsert", eventTypeParameter, sCACParameter, cDLParameter, vINParameter, dateParameter, timeParameter, reasonCodeParameter, indicatorCodeParameter, errorWarningCodeParameter);
        }
    
        /// <summary>
        /// Stages one VIN order row. Order number, sequence number and VIN are strings; the planned
        /// production date is a nullable DateTime and the batch id a nullable int, so those two are
        /// tested with HasValue instead of a null check.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spBelviriaVINOrderStageInsert(string orderNumber, Nullable<global::System.DateTime> plannedProductionDate, string sequenceNumber, string vIN, Nullable<int> eDIBatchID)
        {
            ObjectParameter orderNumberParameter;
            if (orderNumber != null)
            {
                orderNumberParameter = new ObjectParameter("OrderNumber", orderNumber);
            }
            else
            {
                orderNumberParameter = new ObjectParameter("OrderNumber", typeof(string));
            }
    
            ObjectParameter plannedProductionDateParameter;
            // HasValue is false only when the caller passed null; a DateTime of any value,
            // including DateTime.MinValue, counts as present and is sent as is.
            if (plannedProductionDate.HasValue)
            {
                // The nullable is boxed to its underlying DateTime, so the parameter's type is
                // taken from the DateTime value.
                plannedProductionDateParameter = new ObjectParameter("PlannedProductionDate", plannedProductionDate);
            }
            else
            {
                // Example: plannedProductionDate null gives a PlannedProductionDate parameter
                // typed DateTime with no value, and the procedure gets NULL for it.
                plannedProductionDateParameter = new ObjectParameter("PlannedProductionDate", typeof(global::System.DateTime));
            }
    
            ObjectParameter sequenceNumberParameter;
            if (sequenceNumber != null)
            {
                sequenceNumberParameter = new ObjectParameter("SequenceNumber", sequenceNumber);
            }
            else
            {
                sequenceNumberParameter = new ObjectParameter("SequenceNumber", typeof(string));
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
    
            ObjectParameter eDIBatchIDParameter;
            if (eDIBatchID.HasValue)
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", eDIBatchID);
            }
            else
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", typeof(int));
            }
            // Returns the procedure's nullable int; nothing is read from the result here, so any
            // id or status it carries is left to the caller to enumerate.
            return this.ExecuteFunction<Nullable<int>>("import_spBelviriaVINOrderStageInsert", orderNumberParameter, plannedProductionDateParameter, sequenceNumberParameter, vINParameter, eDIBatchIDParameter);
        }

        /// <summary>
        /// Fetches the staged VIN order rows the procedure treats as unprocessed, passing
        /// MaxRetryCount through. Rows come back as
        /// import_spBelviriaVINOrderStageSelectUnprocessedRecords_Result objects, whose shape must
        /// match the columns the procedure returns.
        /// </summary>
        public ObjectResult<import_spBelviriaVINOrderStageSelectUnprocessedRecords_Result> import_spBelviriaVINOrderStageSelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            ObjectParameter maxRetryCountParameter;
            if (maxRetryCount.HasValue)
            {
                maxRetryCountParameter = new ObjectParameter("MaxRetryCount", maxRetryCount);
            }
            else
            {
                maxRetryCountParameter = new ObjectParameter("MaxRetryCount", typeof(int));
            }
            // The ObjectResult is read as a stream; enumerating it a second time throws, so
            // callers that loop over the rows more than once should first copy them into a list.
            return this.ExecuteFunction<import_spBelviriaVINOrderStageSelectUnprocessedRecords_Result>("import_spBelviriaVINOrderStageSelectUnprocessedRecords", maxRetryCountParameter);
        }

        /// <summary>
        /// Records the start of processing for one stage row: the stage id and the begin timestamp
        /// the caller supplies. The time is taken from the argument, not from a clock in this
        /// method, so callers choose local or UTC.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spSelrozoDeMexicoPedimentoAssignmentUpdateBegin(Nullable<int> stageID, Nullable<global::System.DateTime> processBeginDate)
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
    
            // A null ProcessBeginDate is sent as a DateTime-typed NULL; this method neither fills
            // in a default time nor throws.
            ObjectParameter processBeginDateParameter;
            if (processBeginDate.HasValue)
            {
                processBeginDateParameter = new ObjectParameter("ProcessBeginDate", processBeginDate);
            }
            else
            {
                processBeginDateParameter = new ObjectParameter("ProcessBeginDate", typeof(global::System.DateTime));
            }
            // Returns the procedure's nullable int result for the begin stamp; no check that
            // StageID was non-null is made before the call.
            return this.ExecuteFunction<Nullable<int>>("import_spSelrozoDeMexicoPedimentoAssignmentUpdateBegin", stageIDParameter, processBeginDateParameter);
        }

        /// <summary>
        /// Records the end of processing for one stage row with its end time, an error message and
        /// a retry count. A null ErrorMsg reaches the procedure as NULL, while an empty string
        /// arrives as an empty string, so the two can be told apart there.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spSelrozoDeMexicoPedimentoAssignmentUpdateEnd(Nullable<int> stageID, Nullable<global::System.DateTime> processEndDate, string errorMsg, Nullable<int> retryCount)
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
    
            ObjectParameter processEndDateParameter;
            if (processEndDate.HasValue)
            {
                processEndDateParameter = new ObjectParameter("ProcessEndDate", processEndDate);
            }
            else
            {
                processEndDateParameter = new ObjectParameter("ProcessEndDate", typeof(global::System.DateTime));
            }
    
            // ErrorMsg is sent as given, with no trimming or length limit here; any truncation
            // happens in the database, not in this method.
            ObjectParameter errorMsgParameter;
            if (errorMsg != null)
            {
                errorMsgParameter = new ObjectParameter("ErrorMsg", errorMsg);
            }
            else
            {
                errorMsgParameter = new ObjectParameter("ErrorMsg", typeof(string));
            }
    
            ObjectParameter retryCountParameter;
            if (retryCount.HasValue)
            {
                retryCountParameter = new ObjectParameter("RetryCount", retryCount);
            }
            else
            {
                retryCountParameter = new ObjectParameter("RetryCount", typeof(int));
            }
            // Four parameters in argument order: StageID, ProcessEndDate, ErrorMsg, RetryCount.
            return this.ExecuteFunction<Nullable<int>>("import_spSelrozoDeMexicoPedimentoAssignmentUpdateEnd", stageIDParameter, processEndDateParameter, errorMsgParameter, retryCountParameter);
        }

        /// <summary>
        /// Stages one inspection record with eleven values mixing nullable ints, a nullable
        /// DateTime and strings. SurveyTypeID (int) and SurveyType (string) are separate
        /// parameters, each sent independently; this method does not derive one from the other or
        /// check that they agree.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spMissingMandatoryStageInsert(Nullable<int> companyID, Nullable<global::System.DateTime> inspectionDate, string vIN, Nullable<int> locationID, string sPLC, Nullable<int> carrierID, Nullable<int> surveyTypeID, string fileName, Nullable<int> batchID, string surveyType, string sCAC)
        {
            ObjectParameter companyIDParameter;
            if (companyID.HasValue)
            {
                companyIDParameter = new ObjectParameter("CompanyID", companyID);
            }
            else
            {
                companyIDParameter = new ObjectParameter("CompanyID", typeof(int));
            }
    
            ObjectParameter inspectionDateParameter;
            if (inspectionDate.HasValue)
            {
                inspectionDateParameter = new ObjectParameter("InspectionDate", inspectionDate);
            }
            else
            {
                inspectionDateParameter = new ObjectParameter("InspectionDate", typeof(global::System.DateTime));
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
    
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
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
    
            ObjectParameter carrierIDParameter;
            if (carrierID.HasValue)
            {
                carrierIDParameter = new ObjectParameter("CarrierID", carrierID);
            }
            else
            {
                carrierIDParameter = new ObjectParameter("CarrierID", typeof(int));
            }
    
            // Nullable ints use HasValue; the zero value 0 has a value and is sent as 0, only null
            // becomes a typed int NULL.
            ObjectParameter surveyTypeIDParameter;
            if (surveyTypeID.HasValue)
            {
                surveyTypeIDParameter = new ObjectParameter("SurveyTypeID", surveyTypeID);
            }
            else
            {
                surveyTypeIDParameter = new ObjectParameter("SurveyTypeID", typeof(int));
            }
    
            ObjectParameter fileNameParameter;
            if (fileName != null)
            {
                fileNameParameter = new ObjectParameter("FileName", fileName);
            }
            else
            {
                fileNameParameter = new ObjectParameter("FileName", typeof(string));
            }
    
            ObjectParameter batchIDParameter;
            if (batchID.HasValue)
            {
                batchIDParameter = new ObjectParameter("BatchID", batchID);
            }
            else
            {
                batchIDParameter = new ObjectParameter("BatchID", typeof(int));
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
    
            ObjectParameter sCACParameter;
            if (sCAC != null)
            {
                sCACParameter = new ObjectParameter("SCAC", sCAC);
            }
            else
            {
                sCACParameter = new ObjectParameter("SCAC", typeof(string));
            }
            // Eleven parameters are passed in the order the method declares them; the names, not
            // the positions, tie them to the function's parameters.
            return this.ExecuteFunction<Nullable<int>>("import_spMissingMandatoryStageInsert", companyIDParameter, inspectionDateParameter, vINParameter, locationIDParameter, sPLCParameter, carrierIDParameter, surveyTypeIDParameter, fileNameParameter, batchIDParameter, surveyTypeParameter, sCACParameter);
        }

        /// <summary>
        /// Fetches the staged inspection records the procedure returns as unprocessed, filtered by
        /// MaxRetryCount. The row type spMissingMandatoryStageSelectUnprocessedRecords_Result and
        /// the function name "import_spMissingMandatoryStageSelectUnprocessedRecords" are given
        /// separately and each must match the model.
        /// </summary>
        public ObjectResult<spMissingMandatoryStageSelectUnprocessedRecords_Result> import_spMissingMandatoryStageSelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            ObjectParameter maxRetryCountParameter;
            if (maxRetryCount.HasValue)
            {
                maxRetryCountParameter = new ObjectParameter("MaxRetryCount", maxRetryCount);
            }
            else
            {
                maxRetryCountParameter = new ObjectParameter("MaxRetryCount", typeof(int));
            }
            // A null maxRetryCount becomes an int-typed parameter with no value, which the
            // procedure receives as NULL.
            return this.ExecuteFunction<spMissingMandatoryStageSelectUnprocessedRecords_Result>("import_spMissingMandatoryStageSelectUnprocessedRecords", maxRetryCountParameter);
        }

        /// <summary>
        /// Asks the duplicate-check procedure about a completion record identified by VIN,
        /// completion date, PIO code and completion time, and returns its nullable int answer. All
        /// four are strings, so the date and time must already be in the text form the procedure
        /// compares against; nothing is normalized here.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spBelviriaR02StageCheckForDuplicate(string vIN, string completionDate, string pIOCode, string completeTime)
        {
            ObjectParameter vINParameter;
            if (vIN != null)
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
    
            ObjectParameter completionDateParameter;
            if (completionDate != null)
            {
                completionDateParameter = new ObjectParameter("CompletionDate", completionDate);
            }
            else
            {
                completionDateParameter = new ObjectParameter("CompletionDate", typeof(string));
            }
    
            ObjectParameter pIOCodeParameter;
            if (pIOCode != null)
            {
                pIOCodeParameter = new ObjectParameter("PIOCode", pIOCode);
            }
            else
            {
                pIOCodeParameter = new ObjectParameter("PIOCode", typeof(string));
            }
    
            ObjectParameter completeTimeParameter;
            if (completeTime != null)
            {
                completeTimeParameter = new ObjectParameter("CompleteTime", completeTime);
            }
            else
            {
                completeTimeParameter = new ObjectParameter("CompleteTime", typeof(string));
            }
            // Any of the four keys may be null and is then sent as a string-typed NULL; the method
            // itself does not refuse a partial key.
            return this.ExecuteFunction<Nullable<int>>("import_spBelviriaR02StageCheckForDuplicate", vINParameter, completionDateParameter, pIOCodeParameter, completeTimeParameter);
        }

        /// <summary>
        /// Stages one registry tag record: VIN, sequential tag number, tag id and import batch id.
        /// Unlike the other inserts in this class, its result is a nullable decimal, so callers
        /// must read a decimal? and convert if they need an int id.
        /// </summary>
        public ObjectResult<Nullable<decimal>> import_spAmportsRepuveStageInsert(string vIN, string sequentialTagNumber, string iDTag, Nullable<int> importBatchID)
        {
            ObjectParameter vINParameter;
            if (vIN != null)
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }

            ObjectParameter sequentialTagNumberParameter;
            if (sequentialTagNumber != null)
            {
                sequentialTagNumberParameter = new ObjectParameter("SequentialTagNumber", sequentialTagNumber);
            }
            else
            {
                sequentialTagNumberParameter = new ObjectParameter("SequentialTagNumber", typeof(string));
            }

            ObjectParameter iDTagParameter;
            if (iDTag != null)
            {
                iDTagParameter = new ObjectParameter("IDTag", iDTag);
            }
            else
            {
                iDTagParameter = new ObjectParameter("IDTag", typeof(string));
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
            // The decimal element type here must match the function import's return type; a
            // mismatch surfaces only when the call runs.
            return this.ExecuteFunction<Nullable<decimal>>("import_spAmportsRepuveStageInsert", vINParameter, sequentialTagNumberParameter, iDTagParameter, importBatchIDParameter);
        }

        /// <summary>
        /// Fetches the staged tag records the procedure returns as unprocessed, passing
        /// MaxRetryCount. Rows are materialized as
        /// import_spAmportsRepuveStageFetchUnprocessed_Result objects as the caller enumerates
        /// them.
        /// </summary>
        public ObjectResult<import_spAmportsRepuveStageFetchUnprocessed_Result> import_spAmportsRepuveStageFetchUnprocessed(Nullable<int> maxRetryCount)
        {
            ObjectParameter maxRetryCountParameter;
            if (maxRetryCount.HasValue)
            {
                maxRetryCountParameter = new ObjectParameter("MaxRetryCount", maxRetryCount);
            }
            else
            {
                maxRetryCountParameter = new ObjectParameter("MaxRetryCount", typeof(int));
            }
            // Enumerate the result once; a second pass over the same ObjectResult throws.
            return this.ExecuteFunction<import_spAmportsRepuveStageFetchUnprocessed_Result>("import_spAmportsRepuveStageFetchUnprocessed", maxRetryCountParameter);
        }

        /// <summary>
        /// Marks the start of processing for one staged tag record, sending its id and a retry
        /// count. No date is passed from the client in this call, unlike the begin call for
        /// pedimento assignments, which takes ProcessBeginDate as an argument.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spAmportsRepuveStageUpdateProcessBeginDate(Nullable<int> amportsRepuveStageID, Nullable<int> retryCount)
        {
            ObjectParameter amportsRepuveStageIDParameter;
            if (amportsRepuveStageID.HasValue)
            {
                amportsRepuveStageIDParameter = new ObjectParameter("AmportsRepuveStageID", amportsRepuveStageID);
            }
            else
            {
                amportsRepuveStageIDParameter = new ObjectParameter("AmportsRepuveStageID", typeof(int));
            }
    
            // RetryCount is sent as given; this method does not add one or compare it with any
            // maximum, so a caller that wants it raised must pass the new value.
            ObjectParameter retryCountParameter;
            if (retryCount.HasValue)
            {
                retryCountParameter = new ObjectParameter("RetryCount", retryCount);
            }
            else
            {
                retryCountParameter = new ObjectParameter("RetryCount", typeof(int));
            }
            return this.ExecuteFunction<Nullable<int>>("import_spAmportsRepuveStageUpdateProcessBeginDate", amportsRepuveStageIDParameter, retryCountParameter);
        }

        /// <summary>
        /// Marks the end of processing for one staged tag record with an optional error message. As
        /// with the begin call, only the id and the message travel; the end time is not an argument
        /// here.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spAmportsRepuveStageUpdateProcessEndDate(Nullable<int> amportsRepuveStageID, string errorMsg)
        {
            ObjectParameter amportsRepuveStageIDParameter;
            if (amportsRepuveStageID.HasValue)
            {
                amportsRepuveStageIDParameter = new ObjectParameter("AmportsRepuveStageID", amportsRepuveStageID);
            }
            else
            {
                amportsRepuveStageIDParameter = new ObjectParameter("AmportsRepuveStageID", typeof(int));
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
            // Two parameters, AmportsRepuveStageID then ErrorMsg; a null message goes as a
            // string-typed NULL rather than an empty string.
            return this.ExecuteFunction<Nullable<int>>("import_spAmportsRepuveStageUpdateProcessEndDate", amportsRepuveStageIDParameter, errorMsgParameter);
        }

        /// <summary>
        /// Stages one vehicle inventory dealer assignment from nineteen values: a nullable header
        /// DateTime, seventeen strings and a nullable batch id. Every string field, including
        /// Pricing, is passed as text with no conversion, so a price arrives exactly as it appeared
        /// in the source.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spAztecaVehicleInventoryDealerAssignmentStageInsert(Nullable<global::System.DateTime> headerDateTime, string unitID, string uRN, string vIN, string sON, string model, string interiorColor, string exteriorColor, string modelDescription, string interiorDescription, string exteriorDescription, string assignedDealer, string shipToDealer, string pricing, string distributorCode, string katashiki, string category, string status, Nullable<int> eDIImportBatchID)
        {
            ObjectParameter headerDateTimeParameter;
            if (headerDateTime.HasValue)
            {
                headerDateTimeParameter = new ObjectParameter("HeaderDateTime", headerDateTime);
            }
            else
            {
                headerDateTimeParameter = new ObjectParameter("HeaderDateTime", typeof(global::System.DateTime));
            }

            ObjectParameter unitIDParameter;
            if (unitID != null)
            {
                unitIDParameter = new ObjectParameter("UnitID", unitID);
            }
            else
            {
                unitIDParameter = new ObjectParameter("UnitID", typeof(string));
            }

            ObjectParameter uRNParameter;
            if (uRN != null)
            {
                uRNParameter = new ObjectParameter("URN", uRN);
            }
            else
            {
                uRNParameter = new ObjectParameter("URN", typeof(string));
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

            ObjectParameter sONParameter;
            if (sON != null)
            {
                sONParameter = new ObjectParameter("SON", sON);
            }
            else
            {
                sONParameter = new ObjectParameter("SON", typeof(string));
            }

            ObjectParameter modelParameter;
            if (model != null)
            {
                modelParameter = new ObjectParameter("Model", model);
            }
            else
            {
                modelParameter = new ObjectParameter("Model", typeof(string));
            }

            ObjectParameter interiorColorParameter;
            if (interiorColor != null)
            {
                interiorColorParameter = new ObjectParameter("InteriorColor", interiorColor);
            }
            else
            {
                interiorColorParameter = new ObjectParameter("InteriorColor", typeof(string));
            }

            ObjectParameter exteriorColorParameter;
            if (exteriorColor != null)
            {
                exteriorColorParameter = new ObjectParameter("ExteriorColor", exteriorColor);
            }
            else
            {
                exteriorColorParameter = new ObjectParameter("ExteriorColor", typeof(string));
            }

            ObjectParameter modelDescriptionParameter;
            if (modelDescription != null)
            {
                modelDescriptionParameter = new ObjectParameter("ModelDescription", modelDescription);
            }
            else
            {
                modelDescriptionParameter = new ObjectParameter("ModelDescription", typeof(string));
            }

            ObjectParameter interiorDescriptionParameter;
            if (interiorDescription != null)
            {
                interiorDescriptionParameter = new ObjectParameter("InteriorDescription", interiorDescription);
            }
            else
            {
                interiorDescriptionParameter = new ObjectParameter("InteriorDescription", typeof(string));
            }

            ObjectParameter exteriorDescriptionParameter;
            if (exteriorDescription != null)
            {
                exteriorDescriptionParameter = new ObjectParameter("ExteriorDescription", exteriorDescription);
            }
            else
            {
                exteriorDescriptionParameter = new ObjectParameter("ExteriorDescription", typeof(string));
            }

            ObjectParameter assignedDealerParameter;
            if (assignedDealer != null)
            {
                assignedDealerParameter = new ObjectParameter("AssignedDealer", assignedDealer);
            }
            else
            {
                assignedDealerParameter = new ObjectParameter("AssignedDealer", typeof(string));
            }

            ObjectParameter shipToDealerParameter;
            if (shipToDealer != null)
            {
                shipToDealerParameter = new ObjectParameter("ShipToDealer", shipToDealer);
            }
            else
            {
                shipToDealerParameter = new ObjectParameter("ShipToDealer", typeof(string));
            }

            // Pricing stays a string; no number parsing takes place, so values such as "12,500.00"
            // or "" reach the procedure unchanged.
            ObjectParameter pricingParameter;
            if (pricing != null)
            {
                pricingParameter = new ObjectParameter("Pricing", pricing);
            }
            else
            {
                pricingParameter = new ObjectParameter("Pricing", typeof(string));
            }

            ObjectParameter distributorCodeParameter;
            if (distributorCode != null)
            {
                distributorCodeParameter = new ObjectParameter("DistributorCode", distributorCode);
            }
            else
            {
                distributorCodeParameter = new ObjectParameter("DistributorCode", typeof(string));
            }

            ObjectParameter katashikiParameter;
            if (katashiki != null)
            {
                katashikiParameter = new ObjectParameter("Katashiki", katashiki);
            }
            else
            {
                katashikiParameter = new ObjectParameter("Katashiki", typeof(string));
            }

            ObjectParameter categoryParameter;
            if (category != null)
            {
                categoryParameter = new ObjectParameter("Category", category);
            }
            else
            {
                categoryParameter = new ObjectParameter("Category", typeof(string));
            }

            ObjectParameter statusParameter;
            if (status != null)
            {
                statusParameter = new ObjectParameter("Status", status);
            }
            else
            {
                statusParameter = new ObjectParameter("Status", typeof(string));
            }

            // The batch id is tested with HasValue, like the header date; every other field in
            // this call is a string checked against null.
            ObjectParameter eDIImportBatchIDParameter;
            if (eDIImportBatchID.HasValue)
            {
                eDIImportBatchIDParameter = new ObjectParameter("EDIImportBatchID", eDIImportBatchID);
            }
            else
            {
                eDIImportBatchIDParameter = new ObjectParameter("EDIImportBatchID", typeof(int));
            }
            // Nineteen parameters in argument order; any of them may carry NULL, as none is
            // validated before the call.
            return this.ExecuteFunction<Nullable<int>>("import_spAztecaVehicleInventoryDealerAssignmentStageInsert", headerDateTimeParameter, unitIDParameter, uRNParameter, vINParameter, sONParameter, modelParameter, interiorColorParameter, exteriorColorParameter, modelDescriptionParameter, interiorDescriptionParameter, exteriorDescriptionParameter, assignedDealerParameter, shipToDealerParameter, pricingParameter, distributorCodeParameter, katashikiParameter, categoryParameter, statusParameter, eDIImportBatchIDParameter);
        }

        /// <summary>
        /// Stages one route information record from nine values, eight strings and one nullable int
        /// file type. Parameter names here keep the lower-case fd prefix of the arguments, and they
        /// must match the function import's parameter names exactly, case included.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spAztecaRouteInformationStageInsert(string fdOrigin, string fdDealer, string fdRailHead, string fdRouteType, Nullable<int> fdFileType, string fdFirstLegDestinationCode, string fdFirstLegTransportMode, string fdDistributorDestination, string fdDistributorTransportMode)
        {
            ObjectParameter fdOriginParameter;
            if (fdOrigin != null)
            {
                // The name "fdOrigin" is lower-case, unlike the other methods' parameter names,
                // and is passed exactly as spelled.
                fdOriginParameter = new ObjectParameter("fdOrigin", fdOrigin);
            }
            else
            {
                fdOriginParameter = new ObjectParameter("fdOrigin", typeof(string));
            }

            ObjectParameter fdDealerParameter;
            if (fdDealer != null)
            {
                fdDealerParameter = new ObjectParameter("fdDealer", fdDealer);
            }
            else
            {
                fdDealerParameter = new ObjectParameter("fdDealer", typeof(string));
            }

            ObjectParameter fdRailHeadParameter;
            if (fdRailHead != null)
            {
                fdRailHeadParameter = new ObjectParameter("fdRailHead", fdRailHead);
            }
            else
            {
                fdRailHeadParameter = new ObjectParameter("fdRailHead", typeof(string));
            }

            ObjectParameter fdRouteTypeParameter;
            if (fdRouteType != null)
            {
                fdRouteTypeParameter = new ObjectParameter("fdRouteType", fdRouteType);
            }
            else
            {
                fdRouteTypeParameter = new ObjectParameter("fdRouteType", typeof(string));
            }

            // fdFileType is the only non-string value in this call; a null sends an int-typed
            // NULL, while any number, including 0, is sent as that number.
            ObjectParameter fdFileTypeParameter;
            if (fdFileType.HasValue)
            {
                fdFileTypeParameter = new ObjectParameter("fdFileType", fdFileType);
            }
            else
            {
                fdFileTypeParameter = new ObjectParameter("fdFileType", typeof(int));
            }

            ObjectParameter fdFirstLegDestinationCodeParameter;
            if (fdFirstLegDestinationCode != null)
            {
                fdFirstLegDestinationCodeParameter = new ObjectParameter("fdFirstLegDestinationCode", fdFirstLegDestinationCode);
            }
            else
            {
                fdFirstLegDestinationCodeParameter = new ObjectParameter("fdFirstLegDestinationCode", typeof(string));
            }

            ObjectParameter fdFirstLegTransportModeParameter;
            if (fdFirstLegTransportMode != null)
            {
                fdFirstLegTransportModeParameter = new ObjectParameter("fdFirstLegTransportMode", fdFirstLegTransportMode);
            }
            else
            {
                fdFirstLegTransportModeParameter = new ObjectParameter("fdFirstLegTransportMode", typeof(string));
            }

            ObjectParameter fdDistributorDestinationParameter;
            if (fdDistributorDestination != null)
            {
                fdDistributorDestinationParameter = new ObjectParameter("fdDistributorDestination", fdDistributorDestination);
            }
            else
            {
                fdDistributorDestinationParameter = new ObjectParameter("fdDistributorDestination", typeof(string));
            }

            ObjectParameter fdDistributorTransportModeParameter;
            if (fdDistributorTransportMode != null)
            {
                fdDistributorTransportModeParameter = new ObjectParameter("fdDistributorTransportMode", fdDistributorTransportMode);
            }
            else
            {
                fdDistributorTransportModeParameter = new ObjectParameter("fdDistributorTransportMode", typeof(string));
            }
            // Returns the procedure's nullable int result, which callers read by enumerating the
            // ObjectResult once.
            return this.ExecuteFunction<Nullable<int>>("import_spAztecaRouteInformationStageInsert", fdOriginParameter, fdDealerParameter, fdRailHeadParameter, fdRouteTypeParameter, fdFileTypeParameter, fdFirstLegDestinationCodeParameter, fdFirstLegTransportModeParameter, fdDistributorDestinationParameter, fdDistributorTransportModeParameter);
        }

        #endregion
    }
}
