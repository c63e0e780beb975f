/*
 * Wraps database stored procedures that stage and process imported EDI rail and OEM records,
 * exposed as methods on a partial entity context that derives from BaseContext. Each method turns
 * its arguments into named ObjectParameter values. When an argument is null, the parameter is
 * built with a type but no value, so the procedure receives a typed database NULL. The method then
 * calls the base ExecuteFunction with the procedure name and returns the resulting ObjectResult.
 * The methods keep no state of their own and do not call one another, so every insert, select and
 * update is a separate call whose order is left to the caller.
 */
using System;
using System.Data.Common;
using System.Data.Objects;
using System.Data.EntityClient;
using Melsabex.RALDERIA.EltaVik.EDI.Entity;

namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
   public partial class EDIFVSCMS_Import_Entities : BaseContext
    {
        /// <summary>
        /// Stages one campaign VIN row through import_spTalvedexCampaignVINsStageInsert. All seven
        /// inputs are strings, and the procedure's result column is read as nullable decimal
        /// values. An empty string is not null, so it reaches the procedure as an empty string
        /// rather than NULL.
        /// </summary>
        public ObjectResult<Nullable<decimal>> import_spTalvedexCampaignVINsStageInsert(string vIN, string routeCode, string market, string yardHoldNumber, string yardCode, string yardHold, string yardHoldDescription)
        {
            // Declared without a value so that exactly one branch of the if below assigns it. C#
            // definite-assignment rules would reject any path that left it unset before the call.
            ObjectParameter vINParameter;

            // Example: vIN = "X1" gives a parameter named VIN holding "X1". vIN = null gives a VIN
            // parameter typed as string with no value, which the database sees as NULL. Every
            // string argument in this file follows the same rule.
            if (vIN != null)
                vINParameter = new ObjectParameter("VIN", vIN);
            else
                vINParameter = new ObjectParameter("VIN", typeof(string));

            // Each parameter name must match the parameter name of the function import in the
            // model. A mismatch is only caught when the call runs, not at compile time.
            ObjectParameter routeCodeParameter;

            if (routeCode != null)
                routeCodeParameter = new ObjectParameter("RouteCode", routeCode);
            else
                routeCodeParameter = new ObjectParameter("RouteCode", typeof(string));

            ObjectParameter marketParameter;

            if (market != null)
                marketParameter = new ObjectParameter("Market", market);
            else
                marketParameter = new ObjectParameter("Market", typeof(string));

            ObjectParameter yardHoldNumberParameter;

            if (yardHoldNumber != null)
                yardHoldNumberParameter = new ObjectParameter("YardHoldNumber", yardHoldNumber);
            else
                yardHoldNumberParameter = new ObjectParameter("YardHoldNumber", typeof(string));

            ObjectParameter yardCodeParameter;

            if (yardCode != null)
                yardCodeParameter = new ObjectParameter("YardCode", yardCode);
            else
                yardCodeParameter = new ObjectParameter("YardCode", typeof(string));

            ObjectParameter yardHoldParameter;

            if (yardHold != null)
                yardHoldParameter = new ObjectParameter("YardHold", yardHold);
            else
                yardHoldParameter = new ObjectParameter("YardHold", typeof(string));

            ObjectParameter yardHoldDescriptionParameter;

            if (yardHoldDescription != null)
                yardHoldDescriptionParameter = new ObjectParameter("YardHoldDescription", yardHoldDescription);
            else
                yardHoldDescriptionParameter = new ObjectParameter("YardHoldDescription", typeof(string));

            // The procedure name string must match a function import known to the context. The
            // seven parameters are passed in the same order as the method's arguments.
            return base.ExecuteFunction<Nullable<decimal>>("import_spTalvedexCampaignVINsStageInsert", vINParameter, routeCodeParameter, marketParameter, yardHoldNumberParameter, yardCodeParameter, yardHoldParameter, yardHoldDescriptionParameter);
        }

        /// <summary>
        /// Stages the header segment of an imported file via import_spFordOEMHeaderStageInsert.
        /// SequenceNumber and LineCount travel as strings, so any numeric parsing or range check
        /// belongs to the procedure, not to this method. FileName is the fifth argument here but
        /// the first in import_spFordOEMStageInsert, so callers must not assume the two share an
        /// argument order.
        /// </summary>
        public ObjectResult<Nullable<decimal>> import_spFordOEMHeaderStageInsert(string segmentLine, string dateSequence, string sequenceNumber, string lineCount, string fileName, Nullable<int> eDIPartnerID, string agencySCAC)
        {
            ObjectParameter segmentLineParameter;

            // SegmentLine is passed through unchanged: no trimming, length check or splitting
            // happens here, so a raw segment reaches the procedure exactly as the caller read it.
            if (segmentLine != null)
                segmentLineParameter = new ObjectParameter("SegmentLine", segmentLine);
            else
                segmentLineParameter = new ObjectParameter("SegmentLine", typeof(string));

            ObjectParameter dateSequenceParameter;

            if (dateSequence != null)
                dateSequenceParameter = new ObjectParameter("DateSequence", dateSequence);
            else
                dateSequenceParameter = new ObjectParameter("DateSequence", typeof(string));

            ObjectParameter sequenceNumberParameter;

            if (sequenceNumber != null)
                sequenceNumberParameter = new ObjectParameter("SequenceNumber", sequenceNumber);
            else
                sequenceNumberParameter = new ObjectParameter("SequenceNumber", typeof(string));

            ObjectParameter lineCountParameter;

            if (lineCount != null)
                lineCountParameter = new ObjectParameter("LineCount", lineCount);
            else
                lineCountParameter = new ObjectParameter("LineCount", typeof(string));

            ObjectParameter fileNameParameter;

            if (fileName != null)
                fileNameParameter = new ObjectParameter("FileName", fileName);
            else
                fileNameParameter = new ObjectParameter("FileName", typeof(string));

            // For a Nullable<int> the test is HasValue rather than a null comparison. Boxing a
            // nullable that has a value yields a plain boxed int, so the parameter carries an int.
            ObjectParameter eDIPartnerIDParameter;

            // Example: eDIPartnerID = 12 gives EDIPartnerID = 12. eDIPartnerID = null falls to
            // typeof(int), so the parameter keeps the int type and is sent as NULL. Zero is a
            // value, so 0 is sent as 0, not as NULL.
            if (eDIPartnerID.HasValue)
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", eDIPartnerID);
            else
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", typeof(int));

            ObjectParameter agencySCACParameter;

            if (agencySCAC != null)
                agencySCACParameter = new ObjectParameter("AgencySCAC", agencySCAC);
            else
                agencySCACParameter = new ObjectParameter("AgencySCAC", typeof(string));

            // Returns the ObjectResult of nullable decimals as produced by the procedure. No value
            // is read or checked here, so an empty result or a NULL row passes straight to the
            // caller.
            return base.ExecuteFunction<Nullable<decimal>>("import_spFordOEMHeaderStageInsert", segmentLineParameter, dateSequenceParameter, sequenceNumberParameter, lineCountParameter, fileNameParameter, eDIPartnerIDParameter, agencySCACParameter);
        }

        /// <summary>
        /// Stages one detail record through import_spFordOEMStageInsert with 23 inputs. It repeats
        /// the header's FileName, AgencySCAC, SegmentLine, DateSequence, SequenceNumber and
        /// LineCount fields, but names the partner PartnerID where the header insert uses
        /// EDIPartnerID. Dates are nullable DateTime values and the partner is a nullable int;
        /// everything else is a string.
        /// </summary>
        public ObjectResult<Nullable<decimal>> import_spFordOEMStageInsert(string fileName, string vIN, string dealerCode, string sPLC, string sCAC, Nullable<System.DateTime> workDate, Nullable<System.DateTime> deliveryDate, string agencySCAC, string bayLocation, string surveyType, string railCar, string unitPosition, string area, string type, string severity, Nullable<int> partnerID, string deliveryReceipt, string cleanIndicator, string commentCode, string segmentLine, string dateSequence, string sequenceNumber, string lineCount)
        {
            ObjectParameter fileNameParameter;

            if (fileName != null)
                fileNameParameter = new ObjectParameter("FileName", fileName);
            else
                fileNameParameter = new ObjectParameter("FileName", typeof(string));

            ObjectParameter vINParameter;

            if (vIN != null)
                vINParameter = new ObjectParameter("VIN", vIN);
            else
                vINParameter = new ObjectParameter("VIN", typeof(string));

            ObjectParameter dealerCodeParameter;

            if (dealerCode != null)
                dealerCodeParameter = new ObjectParameter("DealerCode", dealerCode);
            else
                dealerCodeParameter = new ObjectParameter("DealerCode", typeof(string));

            // SPLC and SCAC are separate parameters from AgencySCAC further down, so the three
            // must be filled from their own fields. Swapping two of them would still execute
            // without any error here.
            ObjectParameter sPLCParameter;

            if (sPLC != null)
                sPLCParameter = new ObjectParameter("SPLC", sPLC);
            else
                sPLCParameter = new ObjectParameter("SPLC", typeof(string));

            ObjectParameter sCACParameter;

            if (sCAC != null)
                sCACParameter = new ObjectParameter("SCAC", sCAC);
            else
                sCACParameter = new ObjectParameter("SCAC", typeof(string));

            // A missing date keeps its DateTime type through typeof(System.DateTime), so the
            // procedure gets a typed NULL rather than an untyped value.
            ObjectParameter workDateParameter;

            // Example: workDate = null sends WorkDate as NULL. A present date is sent as given,
            // time part and kind included, with no rounding or time zone change in this method.
            if (workDate.HasValue)
                workDateParameter = new ObjectParameter("WorkDate", workDate);
            else
                workDateParameter = new ObjectParameter("WorkDate", typeof(System.DateTime));

            ObjectParameter deliveryDateParameter;

            // DeliveryDate follows the same rule as WorkDate. The two are independent, so either
            // may be NULL while the other has a value.
            if (deliveryDate.HasValue)
                deliveryDateParameter = new ObjectParameter("DeliveryDate", deliveryDate);
            else
                deliveryDateParameter = new ObjectParameter("DeliveryDate", typeof(System.DateTime));

            ObjectParameter agencySCACParameter;

            if (agencySCAC != null)
                agencySCACParameter = new ObjectParameter("AgencySCAC", agencySCAC);
            else
                agencySCACParameter = new ObjectParameter("AgencySCAC", typeof(string));

            ObjectParameter bayLocationParameter;

            if (bayLocation != null)
                bayLocationParameter = new ObjectParameter("BayLocation", bayLocation);
            else
                bayLocationParameter = new ObjectParameter("BayLocation", typeof(string));

            ObjectParameter surveyTypeParameter;

            if (surveyType != null)
                surveyTypeParameter = new ObjectParameter("SurveyType", surveyType);
            else
                surveyTypeParameter = new ObjectParameter("SurveyType", typeof(string));

            ObjectParameter railCarParameter;

            if (railCar != null)
                railCarParameter = new ObjectParameter("RailCar", railCar);
            else
                railCarParameter = new ObjectParameter("RailCar", typeof(string));

            ObjectParameter unitPositionParameter;

            if (unitPosition != null)
                unitPositionParameter = new ObjectParameter("UnitPosition", unitPosition);
            else
                unitPositionParameter = new ObjectParameter("UnitPosition", typeof(string));

            ObjectParameter areaParameter;

            if (area != null)
                areaParameter = new ObjectParameter("Area", area);
            else
                areaParameter = new ObjectParameter("Area", typeof(string));

            // The argument is named type, which is not a C# keyword, so it needs no @ prefix. The
            // model parameter it feeds is named Type.
            ObjectParameter typeParameter;

            if (type != null)
                typeParameter = new ObjectParameter("Type", type);
            else
                typeParameter = new ObjectParameter("Type", typeof(string));

            ObjectParameter severityParameter;

            if (severity != null)
                severityParameter = new ObjectParameter("Severity", severity);
            else
                severityParameter = new ObjectParameter("Severity", typeof(string));

            ObjectParameter partnerIDParameter;

            // Example: partnerID = 5 sends PartnerID = 5. partnerID = null sends PartnerID as an
            // int-typed NULL. The value is not checked against the header's EDIPartnerID, so the
            // two rows are only linked as far as the caller passes matching values.
            if (partnerID.HasValue)
                partnerIDParameter = new ObjectParameter("PartnerID", partnerID);
            else
                partnerIDParameter = new ObjectParameter("PartnerID", typeof(int));

            ObjectParameter deliveryReceiptParameter;

            if (deliveryReceipt != null)
                deliveryReceiptParameter = new ObjectParameter("DeliveryReceipt", deliveryReceipt);
            else
                deliveryReceiptParameter = new ObjectParameter("DeliveryReceipt", typeof(string));

            ObjectParameter cleanIndicatorParameter;

            if (cleanIndicator != null)
                cleanIndicatorParameter = new ObjectParameter("CleanIndicator", cleanIndicator);
            else
                cleanIndicatorParameter = new ObjectParameter("CleanIndicator", typeof(string));

            ObjectParameter commentCodeParameter;

            if (commentCode != null)
                commentCodeParameter = new ObjectParameter("CommentCode", commentCode);
            else
                commentCodeParameter = new ObjectParameter("CommentCode", typeof(string));

            // The last four parameters repeat header fields on every detail row. The procedure can
            // then relate a detail row to its header from the values alone, without an id returned
            // by the header insert.
            ObjectParameter segmentLineParameter;

            if (segmentLine != null)
                segmentLineParameter = new ObjectParameter("SegmentLine", segmentLine);
            else
                segmentLineParameter = new ObjectParameter("SegmentLine", typeof(string));

            ObjectParameter dateSequenceParameter;

            if (dateSequence != null)
                dateSequenceParameter = new ObjectParameter("DateSequence", dateSequence);
            else
                dateSequenceParameter = new ObjectParameter("DateSequence", typeof(string));

            ObjectParameter sequenceNumberParameter;

            if (sequenceNumber != null)
                sequenceNumberParameter = new ObjectParameter("SequenceNumber", sequenceNumber);
            else
                sequenceNumberParameter = new ObjectParameter("SequenceNumber", typeof(string));

            ObjectParameter lineCountParameter;

            if (lineCount != null)
                lineCountParameter = new ObjectParameter("LineCount", lineCount);
            else
                lineCountParameter = new ObjectParameter("LineCount", typeof(string));

            // All 23 parameters are passed in the method's argument order. The result is read as
            // nullable decimal, the same as the other Ford OEM insert.
            return base.ExecuteFunction<Nullable<decimal>>("import_spFordOEMStageInsert", fileNameParameter, vINParameter, dealerCodeParameter, sPLCParameter, sCACParameter, workDateParameter, deliveryDateParameter, agencySCACParameter, bayLocationParameter, surveyTypeParameter, railCarParameter, unitPositionParameter, areaParameter, typeParameter, severityParameter, partnerIDParameter, deliveryReceiptParameter, cleanIndicatorParameter, commentCodeParameter, segmentLineParameter, dateSequenceParameter, sequenceNumberParameter, lineCountParameter);
        }

        /// <summary>
        /// Fetches stage rows for one partner as import_spFordOEMSelectUnprocessed_Result objects,
        /// in whatever order the procedure returns them. With a null partner the procedure receives
        /// an int-typed NULL, and what it returns then is decided by the procedure. An Entity
        /// Framework ObjectResult can be enumerated only once, so copy it to a list if the rows
        /// must be walked again.
        /// </summary>
        public ObjectResult<import_spFordOEMSelectUnprocessed_Result> import_spFordOEMSelectUnprocessed(Nullable<int> eDIPartnerID)
        {
            ObjectParameter eDIPartnerIDParameter;

            if (eDIPartnerID.HasValue)
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", eDIPartnerID);
            else
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", typeof(int));

            // The result type must match the procedure's result columns. Adding, removing or
            // renaming a column needs the result class changed with it, or materializing the rows
            // fails.
            return base.ExecuteFunction<import_spFordOEMSelectUnprocessed_Result>("import_spFordOEMSelectUnprocessed", eDIPartnerIDParameter);
        }

        /// <summary>
        /// Writes an error message against one stage row, chosen by FordOEMStageID. The result is
        /// read as nullable int, unlike the nullable decimal of the insert methods.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spFordOEMUpdateErrorMsg(Nullable<int> fordOEMStageID, string errorMsg)
        {
            ObjectParameter fordOEMStageIDParameter;

            if (fordOEMStageID.HasValue)
                fordOEMStageIDParameter = new ObjectParameter("FordOEMStageID", fordOEMStageID);
            else
                fordOEMStageIDParameter = new ObjectParameter("FordOEMStageID", typeof(int));

            ObjectParameter errorMsgParameter;

            // A null errorMsg sends NULL, while an empty string sends an empty string. Whether
            // either one clears an earlier message depends on the procedure.
            if (errorMsg != null)
                errorMsgParameter = new ObjectParameter("ErrorMsg", errorMsg);
            else
                errorMsgParameter = new ObjectParameter("ErrorMsg", typeof(string));

            return base.ExecuteFunction<Nullable<int>>("import_spFordOEMUpdateErrorMsg", fordOEMStageIDParameter, errorMsgParameter);
        }

        /// <summary>
        /// Sets the location for one stage row. Both ids are nullable ints and are sent as
        /// int-typed NULLs when empty, so passing null for locationID still makes the call rather
        /// than skipping it.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spFordOEMUpdateLocationID(Nullable<int> fordOEMStageID, Nullable<int> locationID)
        {
            ObjectParameter fordOEMStageIDParameter;

            if (fordOEMStageID.HasValue)
                fordOEMStageIDParameter = new ObjectParameter("FordOEMStageID", fordOEMStageID);
            else
                fordOEMStageIDParameter = new ObjectParameter("FordOEMStageID", typeof(int));

            ObjectParameter locationIDParameter;

            if (locationID.HasValue)
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            else
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));

            return base.ExecuteFunction<Nullable<int>>("import_spFordOEMUpdateLocationID", fordOEMStageIDParameter, locationIDParameter);
        }

        /// <summary>
        /// Calls the begin procedure for one stage row. Only the row id is passed, so any time
        /// stamp or status it records comes from the procedure, not from this method.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spFordOEMUpdateProcessBegin(Nullable<int> fordOEMStageID)
        {
            ObjectParameter fordOEMStageIDParameter;

            if (fordOEMStageID.HasValue)
                fordOEMStageIDParameter = new ObjectParameter("FordOEMStageID", fordOEMStageID);
            else
                fordOEMStageIDParameter = new ObjectParameter("FordOEMStageID", typeof(int));

            return base.ExecuteFunction<Nullable<int>>("import_spFordOEMUpdateProcessBegin", fordOEMStageIDParameter);
        }

        /// <summary>
        /// Counterpart of import_spFordOEMUpdateProcessBegin with the same single argument. The two
        /// calls are independent here, so nothing in this class stops an end being sent without a
        /// begin.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spFordOEMUpdateProcessEnd(Nullable<int> fordOEMStageID)
        {
            ObjectParameter fordOEMStageIDParameter;

            if (fordOEMStageID.HasValue)
                fordOEMStageIDParameter = new ObjectParameter("FordOEMStageID", fordOEMStageID);
            else
                fordOEMStageIDParameter = new ObjectParameter("FordOEMStageID", typeof(int));

            return base.ExecuteFunction<Nullable<int>>("import_spFordOEMUpdateProcessEnd", fordOEMStageIDParameter);
        }

        /// <summary>
        /// Stages an arrival sync record with ten inputs. Unlike the Ford OEM path,
        /// ProcessBeginDate, ProcessEndDate, ErrorMsg and RetryCnt are all supplied by the caller
        /// in this one call instead of through separate update procedures. The result is read as
        /// nullable decimal.
        /// </summary>
        public ObjectResult<Nullable<decimal>> import_spStageLoadArrivalDPSync(Nullable<int> possessorID, Nullable<System.DateTime> arrivalDate, Nullable<int> userID, Nullable<int> eventSourceID, Nullable<int> eventSourceRecordID, string eventSourceComments, Nullable<System.DateTime> processBeginDate, Nullable<System.DateTime> processEndDate, string errorMsg, Nullable<int> retryCnt)
        {
            ObjectParameter possessorIDParameter;

            if (possessorID.HasValue)
                possessorIDParameter = new ObjectParameter("PossessorID", possessorID);
            else
                possessorIDParameter = new ObjectParameter("PossessorID", typeof(int));

            ObjectParameter arrivalDateParameter;

            if (arrivalDate.HasValue)
                arrivalDateParameter = new ObjectParameter("ArrivalDate", arrivalDate);
            else
                arrivalDateParameter = new ObjectParameter("ArrivalDate", typeof(System.DateTime));

            ObjectParameter userIDParameter;

            if (userID.HasValue)
                userIDParameter = new ObjectParameter("UserID", userID);
            else
                userIDParameter = new ObjectParameter("UserID", typeof(int));

            ObjectParameter eventSourceIDParameter;

            // EventSourceID and EventSourceRecordID are separate ints, so a caller can send one as
            // NULL and the other with a value. This method does not check them against each other.
            if (eventSourceID.HasValue)
                eventSourceIDParameter = new ObjectParameter("EventSourceID", eventSourceID);
            else
                eventSourceIDParameter = new ObjectParameter("EventSourceID", typeof(int));

            ObjectParameter eventSourceRecordIDParameter;

            if (eventSourceRecordID.HasValue)
                eventSourceRecordIDParameter = new ObjectParameter("EventSourceRecordID", eventSourceRecordID);
            else
                eventSourceRecordIDParameter = new ObjectParameter("EventSourceRecordID", typeof(int));

            ObjectParameter eventSourceCommentsParameter;

            if (eventSourceComments != null)
                eventSourceCommentsParameter = new ObjectParameter("EventSourceComments", eventSourceComments);
            else
                eventSourceCommentsParameter = new ObjectParameter("EventSourceComments", typeof(string));

            ObjectParameter processBeginDateParameter;

            // The begin and end dates are not compared here. An end earlier than the begin, or an
            // end with no begin, reaches the procedure unchanged.
            if (processBeginDate.HasValue)
                processBeginDateParameter = new ObjectParameter("ProcessBeginDate", processBeginDate);
            else
                processBeginDateParameter = new ObjectParameter("ProcessBeginDate", typeof(System.DateTime));

            ObjectParameter processEndDateParameter;

            if (processEndDate.HasValue)
                processEndDateParameter = new ObjectParameter("ProcessEndDate", processEndDate);
            else
                processEndDateParameter = new ObjectParameter("ProcessEndDate", typeof(System.DateTime));

            ObjectParameter errorMsgParameter;

            if (errorMsg != null)
                errorMsgParameter = new ObjectParameter("ErrorMsg", errorMsg);
            else
                errorMsgParameter = new ObjectParameter("ErrorMsg", typeof(string));

            ObjectParameter retryCntParameter;

            // Example: retryCnt = 0 sends RetryCnt = 0 and retryCnt = 3 sends 3. Only null sends
            // NULL. No upper limit is applied in this method.
            if (retryCnt.HasValue)
                retryCntParameter = new ObjectParameter("RetryCnt", retryCnt);
            else
                retryCntParameter = new ObjectParameter("RetryCnt", typeof(int));

            return base.ExecuteFunction<Nullable<decimal>>("import_spStageLoadArrivalDPSync", possessorIDParameter, arrivalDateParameter, userIDParameter, eventSourceIDParameter, eventSourceRecordIDParameter, eventSourceCommentsParameter, processBeginDateParameter, processEndDateParameter, errorMsgParameter, retryCntParameter);
        }

        /// <summary>
        /// Reads source rows for one CasperSourceID as
        /// import_spCasperSourceSelectByCasperSourceID_Result objects. A null id is sent as an
        /// int-typed NULL. An empty result comes back as an ObjectResult with no rows, not as null.
        /// </summary>
        public ObjectResult<import_spCasperSourceSelectByCasperSourceID_Result> import_spCasperSourceSelectByCasperSourceID(Nullable<int> casperSourceID)
        {
            ObjectParameter casperSourceIDParameter;

            if (casperSourceID.HasValue)
                casperSourceIDParameter = new ObjectParameter("CasperSourceID", casperSourceID);
            else
                casperSourceIDParameter = new ObjectParameter("CasperSourceID", typeof(int));

            return base.ExecuteFunction<import_spCasperSourceSelectByCasperSourceID_Result>("import_spCasperSourceSelectByCasperSourceID", casperSourceIDParameter);
        }

        /// <summary>
        /// Stages one Selrozo ASN record. Unlike the other stage inserts, its result is read as a
        /// nullable int, so this type must follow the procedure's result column. ImportBatchID
        /// groups rows of one import run only as far as callers pass the same value.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spSelrozoASNStageInsert(string company, string recordType, string dealer, string groupCode, string vIN, string plantID, string model, string extColor, string soldToDealer, string carrier, string truckFromLocation, string truckToLocation, string loadOccur, string loadCTLField, string regionCode, string procPriorityCode, string portCode, Nullable<int> importBatchID)
        {
            // Seventeen string fields come before the batch id. Each null becomes a string-typed
            // NULL and each empty string is sent as empty, with no trimming or length check.
            ObjectParameter companyParameter;

            if (company != null)
                companyParameter = new ObjectParameter("Company", company);
            else
                companyParameter = new ObjectParameter("Company", typeof(string));

            ObjectParameter recordTypeParameter;

            if (recordType != null)
                recordTypeParameter = new ObjectParameter("RecordType", recordType);
            else
                recordTypeParameter = new ObjectParameter("RecordType", typeof(string));

            ObjectParameter dealerParameter;

            if (dealer != null)
                dealerParameter = new ObjectParameter("Dealer", dealer);
            else
                dealerParameter = new ObjectParameter("Dealer", typeof(string));

            ObjectParameter groupCodeParameter;

            if (groupCode != null)
                groupCodeParameter = new ObjectParameter("GroupCode", groupCode);
            else
                groupCodeParameter = new ObjectParameter("GroupCode", typeof(string));

            ObjectParameter vINParameter;

            // The VIN goes through as text, so its format and length are checked only where the
            // procedure checks them.
            if (vIN != null)
                vINParameter = new ObjectParameter("VIN", vIN);
            else
                vINParameter = new ObjectParameter("VIN", typeof(string));

            ObjectParameter plantIDParameter;

            if (plantID != null)
                plantIDParameter = new ObjectParameter("PlantID", plantID);
            else
                plantIDParameter = new ObjectParameter("PlantID", typeof(string));

            ObjectParameter modelParameter;

            if (model != null)
                modelParameter = new ObjectParameter("Model", model);
            else
                modelParameter = new ObjectParameter("Model", typeof(string));

            ObjectParameter extColorParameter;

            if (extColor != null)
                extColorParameter = new ObjectParameter("ExtColor", extColor);
            else
                extColorParameter = new ObjectParameter("ExtColor", typeof(string));

            ObjectParameter soldToDealerParameter;

            if (soldToDealer != null)
                soldToDealerParameter = new ObjectParameter("SoldToDealer", soldToDealer);
            else
                soldToDealerParameter = new ObjectParameter("SoldToDealer", typeof(string));

            ObjectParameter carrierParameter;

            if (carrier != null)
                carrierParameter = new ObjectParameter("Carrier", carrier);
            else
                carrierParameter = new ObjectParameter("Carrier", typeof(string));

            ObjectParameter truckFromLocationParameter;

            if (truckFromLocation != null)
                truckFromLocationParameter = new ObjectParameter("TruckFromLocation", truckFromLocation);
            else
                truckFromLocationParameter = new ObjectParameter("TruckFromLocation", typeof(string));

            ObjectParameter truckToLocationParameter;

            if (truckToLocation != null)
                truckToLocationParameter = new ObjectParameter("TruckToLocation", truckToLocation);
            else
                truckToLocationParameter = new ObjectParameter("TruckToLocation", typeof(string));

            ObjectParameter loadOccurParameter;

            if (loadOccur != null)
                loadOccurParameter = new ObjectParameter("LoadOccur", loadOccur);
            else
                loadOccurParameter = new ObjectParameter("LoadOccur", typeof(string));

            // LoadOccur and LoadCTLField are two separate parameters. Passing them in swapped
            // order would still run without an error here.
            ObjectParameter loadCTLFieldParameter;

            if (loadCTLField != null)
                loadCTLFieldParameter = new ObjectParameter("LoadCTLField", loadCTLField);
            else
                loadCTLFieldParameter = new ObjectParameter("LoadCTLField", typeof(string));

            ObjectParameter regionCodeParameter;

            if (regionCode != null)
                regionCodeParameter = new ObjectParameter("RegionCode", regionCode);
            else
                regionCodeParameter = new ObjectParameter("RegionCode", typeof(string));

            ObjectParameter procPriorityCodeParameter;

            if (procPriorityCode != null)
                procPriorityCodeParameter = new ObjectParameter("ProcPriorityCode", procPriorityCode);
            else
                procPriorityCodeParameter = new ObjectParameter("ProcPriorityCode", typeof(string));

            ObjectParameter portCodeParameter;

            if (portCode != null)
                portCodeParameter = new ObjectParameter("PortCode", portCode);
            else
                portCodeParameter = new ObjectParameter("PortCode", typeof(string));

            ObjectParameter importBatchIDParameter;

            // Example: importBatchID = 40 sends ImportBatchID = 40, and null sends an int-typed
            // NULL. Rows sent with NULL cannot be told apart by batch from other NULL rows.
            if (importBatchID.HasValue)
                importBatchIDParameter = new ObjectParameter("ImportBatchID", importBatchID);
            else
                importBatchIDParameter = new ObjectParameter("ImportBatchID", typeof(int));

            // All 18 parameters are passed in argument order. Changing this method's result type
            // away from nullable int would break reading, because it must match the procedure's
            // result column.
            return base.ExecuteFunction<Nullable<int>>("import_spSelrozoASNStageInsert", companyParameter, recordTypeParameter, dealerParameter, groupCodeParameter, vINParameter, plantIDParameter, modelParameter, extColorParameter, soldToDealerParameter, carrierParameter, truckFromLocationParameter, truckToLocationParameter, loadOccurParameter, loadCTLFieldParameter, regionCodeParameter, procPriorityCodeParameter, portCodeParameter, importBatchIDParameter);
        }

        /// <summary>
        /// Stages one rail file record through import_spSelrozoDeMexicoRailFileStageInsert with 13
        /// inputs. Ten are strings, DepartureDate is a nullable DateTime, and EventSourceID,
        /// DQCReprocessCount and LocationID are nullable ints. Each null becomes a typed NULL.
        /// </summary>
        public ObjectResult<Nullable<decimal>> import_spSelrozoDeMexicoRailFileStageInsert(string vIN, string manufacturerCode, string destination, string origin, string bOL, string possessor, string unitPosition, string dealerCode, Nullable<System.DateTime> departureDate, string originCarrierSCAC, Nullable<int> eventSourceID, Nullable<int> dQCReprocessCount, Nullable<int> locationID)
        {
            ObjectParameter vINParameter;

            if (vIN != null)
                vINParameter = new ObjectParameter("VIN", vIN);
            else
                vINParameter = new ObjectParameter("VIN", typeof(string));

            ObjectParameter manufacturerCodeParameter;

            if (manufacturerCode != null)
                manufacturerCodeParameter = new ObjectParameter("ManufacturerCode", manufacturerCode);
            else
                manufacturerCodeParameter = new ObjectParameter("ManufacturerCode", typeof(string));

            ObjectParameter destinationParameter;

            if (destination != null)
                destinationParameter = new ObjectParameter("Destination", destination);
            else
                destinationParameter = new ObjectParameter("Destination", typeof(string));

            ObjectParameter originParameter;

            if (origin != null)
                originParameter = new ObjectParameter("Origin", origin);
            else
                originParameter = new ObjectParameter("Origin", typeof(string));

            // The BOL value is passed as given. Its name in the model is BOL in capitals while the
            // argument is bOL, so only the string in quotes has to match the model.
            ObjectParameter bOLParameter;

            if (bOL != null)
                bOLParameter = new ObjectParameter("BOL", bOL);
            else
                bOLParameter = new ObjectParameter("BOL", typeof(string));

            ObjectParameter possessorParameter;

            if (possessor != null)
                possessorParameter = new ObjectParameter("Possessor", possessor);
            else
                possessorParameter = new ObjectParameter("Possessor", typeof(string));

            ObjectParameter unitPositionParameter;

            if (unitPosition != null)
                unitPositionParameter = new ObjectParameter("UnitPosition", unitPosition);
            else
                unitPositionParameter = new ObjectParameter("UnitPosition", typeof(string));

            ObjectParameter dealerCodeParameter;

            if (dealerCode != null)
                dealerCodeParameter = new ObjectParameter("DealerCode", dealerCode);
            else
                dealerCodeParameter = new ObjectParameter("DealerCode", typeof(string));

            ObjectParameter departureDateParameter;

            // Example: departureDate = null sends DepartureDate as a DateTime-typed NULL. A
            // present value is sent with its time part unchanged.
            if (departureDate.HasValue)
                departureDateParameter = new ObjectParameter("DepartureDate", departureDate);
            else
                departureDateParameter = new ObjectParameter("DepartureDate", typeof(System.DateTime));

            ObjectParameter originCarrierSCACParameter;

            if (originCarrierSCAC != null)
                originCarrierSCACParameter = new ObjectParameter("OriginCarrierSCAC", originCarrierSCAC);
            else
                originCarrierSCACParameter = new ObjectParameter("OriginCarrierSCAC", typeof(string));

            ObjectParameter eventSourceIDParameter;

            if (eventSourceID.HasValue)
                eventSourceIDParameter = new ObjectParameter("EventSourceID", eventSourceID);
            else
                eventSourceIDParameter = new ObjectParameter("EventSourceID", typeof(int));

            ObjectParameter dQCReprocessCountParameter;

            // Example: dQCReprocessCount = 0 sends 0 and null sends NULL. Any counting up between
            // calls has to be done by the caller or the procedure, because this method only
            // forwards the value.
            if (dQCReprocessCount.HasValue)
                dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", dQCReprocessCount);
            else
                dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", typeof(int));

            ObjectParameter locationIDParameter;

            // LocationID is optional here as well. A null is sent rather than causing the call to
            // be skipped.
            if (locationID.HasValue)
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            else
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));

            return base.ExecuteFunction<Nullable<decimal>>("import_spSelrozoDeMexicoRailFileStageInsert", vINParameter, manufacturerCodeParameter, destinationParameter, originParameter, bOLParameter, possessorParameter, unitPositionParameter, dealerCodeParameter, departureDateParameter, originCarrierSCACParameter, eventSourceIDParameter, dQCReprocessCountParameter, locationIDParameter);
        }

        /// <summary>
        /// Selects unprocessed rail file stage rows, limited by MaxRetryCount as the procedure
        /// applies it. Example: maxRetryCount = 3 sends MaxRetryCount = 3. With null the procedure
        /// receives an int-typed NULL, and how it treats that is not set here.
        /// </summary>
        public ObjectResult<import_spSelrozoDeMexicoRailFileStageSelectUnprocessedRecords_Result> import_spSelrozoDeMexicoRailFileStageSelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            ObjectParameter maxRetryCountParameter;

            if (maxRetryCount.HasValue)
                maxRetryCountParameter = new ObjectParameter("MaxRetryCount", maxRetryCount);
            else
                maxRetryCountParameter = new ObjectParameter("MaxRetryCount", typeof(int));

            // The rows come back as
            // import_spSelrozoDeMexicoRailFileStageSelectUnprocessedRecords_Result objects. As
            // with the other select methods, the ObjectResult is read once, so callers that need
            // the rows again should copy them first.
            return base.ExecuteFunction<import_spSelrozoDeMexicoRailFileStageSelectUnprocessedRecords_Result>("import_spSelrozoDeMexicoRailFileStageSelectUnprocessedRecords", maxRetryCountParameter);
        }
    }
}
