/*
 * Wraps database stored procedures, exposed as function imports of the entity data model, as typed
 * methods on the EDIFVSCMS_Export_Entities context. Each method turns its arguments into named
 * ObjectParameter objects, passes them with the function import name to the base context's
 * ExecuteFunction, and returns the resulting ObjectResult unread. A null argument still yields a
 * parameter, declared with only its CLR type, so the procedure always receives its full parameter
 * list with NULL in that slot. The methods keep no state of their own and never call one another.
 * The batch, header and customer IDs they take are the only link between them, and callers decide
 * the order of calls.
 */
using System;
using System.Data.Objects;
using System.Data.Objects.DataClasses;
using System.Data.SqlClient;
using Melsabex.RALDERIA.EltaVik.EDI.Entity;

namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    public partial class EDIFVSCMS_Export_Entities : BaseContext
    {
        
        /// <summary>
        /// Stages one row for the 910 vehicle processing feed. All ten arguments are strings and go
        /// to the procedure as given, with no parsing or trimming here, so date and time must
        /// already be in whatever text form the procedure expects. The result is read as a sequence
        /// of nullable ints whose meaning is set by the procedure, not by this wrapper.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spTALRATRO910VehicleProcessingStageInsert(string actionCode, string vIN, string cDLCode, string sCAC, string date, string time, string reasonCode, string remarks, string traceabilityItemCode, string traceabilityItemNumber)
        {
            // Each parameter follows the same two-branch pattern: a non-null value is bound
            // directly, while null produces a parameter that carries only its type, which is sent
            // as database NULL. An empty string is not null, so "" reaches the procedure as an
            // empty string rather than NULL.
            ObjectParameter actionCodeParameter;
            if ((actionCode != null))
            {
                actionCodeParameter = new ObjectParameter("ActionCode", actionCode);
            }
            else
            {
                // The value-taking ObjectParameter constructor reads the type from the value, so a
                // null cannot go through it; this branch names the type explicitly instead and
                // leaves the value unset.
                actionCodeParameter = new ObjectParameter("ActionCode", typeof(string));
            }
            ObjectParameter vINParameter;
            if ((vIN != null))
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
            ObjectParameter cDLCodeParameter;
            if ((cDLCode != null))
            {
                cDLCodeParameter = new ObjectParameter("CDLCode", cDLCode);
            }
            else
            {
                cDLCodeParameter = new ObjectParameter("CDLCode", typeof(string));
            }
            ObjectParameter sCACParameter;
            if ((sCAC != null))
            {
                sCACParameter = new ObjectParameter("SCAC", sCAC);
            }
            else
            {
                sCACParameter = new ObjectParameter("SCAC", typeof(string));
            }
            ObjectParameter dateParameter;
            if ((date != null))
            {
                dateParameter = new ObjectParameter("Date", date);
            }
            else
            {
                dateParameter = new ObjectParameter("Date", typeof(string));
            }
            ObjectParameter timeParameter;
            if ((time != null))
            {
                timeParameter = new ObjectParameter("Time", time);
            }
            else
            {
                timeParameter = new ObjectParameter("Time", typeof(string));
            }
            ObjectParameter reasonCodeParameter;
            if ((reasonCode != null))
            {
                reasonCodeParameter = new ObjectParameter("ReasonCode", reasonCode);
            }
            else
            {
                reasonCodeParameter = new ObjectParameter("ReasonCode", typeof(string));
            }
            ObjectParameter remarksParameter;
            if ((remarks != null))
            {
                remarksParameter = new ObjectParameter("Remarks", remarks);
            }
            else
            {
                remarksParameter = new ObjectParameter("Remarks", typeof(string));
            }
            ObjectParameter traceabilityItemCodeParameter;
            if ((traceabilityItemCode != null))
            {
                traceabilityItemCodeParameter = new ObjectParameter("TraceabilityItemCode", traceabilityItemCode);
            }
            else
            {
                traceabilityItemCodeParameter = new ObjectParameter("TraceabilityItemCode", typeof(string));
            }
            ObjectParameter traceabilityItemNumberParameter;
            if ((traceabilityItemNumber != null))
            {
                traceabilityItemNumberParameter = new ObjectParameter("TraceabilityItemNumber", traceabilityItemNumber);
            }
            else
            {
                traceabilityItemNumberParameter = new ObjectParameter("TraceabilityItemNumber", typeof(string));
            }
            // The first argument must match the function import's name in the model, and each
            // parameter name must match that import's parameter names. Renaming either string
            // breaks the call at run time, not at compile time. The returned ObjectResult can be
            // enumerated only once.
            return base.ExecuteFunction<Nullable<int>>("export_spTALRATRO910VehicleProcessingStageInsert", actionCodeParameter, vINParameter, cDLCodeParameter, sCACParameter, dateParameter, timeParameter, reasonCodeParameter, remarksParameter, traceabilityItemCodeParameter, traceabilityItemNumberParameter);
        }
        
        /// <summary>
        /// Stages a 915 acknowledgement row from eleven strings, keeping the accept/reject flag,
        /// carrier reject code and accept/reject indicator code as separate values, with the same
        /// null-to-NULL handling as the 910 insert. The location parameter here is named CDL,
        /// whereas the 910 insert uses CDLCode, and each name has to match its own function import.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spTALRATRO915ACKInsert(string eventType, string sCAC, string cDL, string requestNumber, string vIN, string date, string time, string acceptRejectFlag, string carrierRejectCode, string acceptRejectIndicatorCode, string errorOrWarningCode)
        {
            ObjectParameter eventTypeParameter;
            if ((eventType != null))
            {
                eventTypeParameter = new ObjectParameter("EventType", eventType);
            }
            else
            {
                eventTypeParameter = new ObjectParameter("EventType", typeof(string));
            }
            ObjectParameter sCACParameter;
            if ((sCAC != null))
            {
                sCACParameter = new ObjectParameter("SCAC", sCAC);
            }
            else
            {
                sCACParameter = new ObjectParameter("SCAC", typeof(string));
            }
            ObjectParameter cDLParameter;
            if ((cDL != null))
            {
                cDLParameter = new ObjectParameter("CDL", cDL);
            }
            else
            {
                cDLParameter = new ObjectParameter("CDL", typeof(string));
            }
            ObjectParameter requestNumberParameter;
            if ((requestNumber != null))
            {
                requestNumberParameter = new ObjectParameter("RequestNumber", requestNumber);
            }
            else
            {
                requestNumberParameter = new ObjectParameter("RequestNumber", typeof(string));
            }
            ObjectParameter vINParameter;
            if ((vIN != null))
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
            ObjectParameter dateParameter;
            if ((date != null))
            {
                dateParameter = new ObjectParameter("Date", date);
            }
            else
            {
                dateParameter = new ObjectParameter("Date", typeof(string));
            }
            ObjectParameter timeParameter;
            if ((time != null))
            {
                timeParameter = new ObjectParameter("Time", time);
            }
            else
            {
                timeParameter = new ObjectParameter("Time", typeof(string));
            }
            ObjectParameter acceptRejectFlagParameter;
            if ((acceptRejectFlag != null))
            {
                acceptRejectFlagParameter = new ObjectParameter("AcceptRejectFlag", acceptRejectFlag);
            }
            else
            {
                acceptRejectFlagParameter = new ObjectParameter("AcceptRejectFlag", typeof(string));
            }
            ObjectParameter carrierRejectCodeParameter;
            if ((carrierRejectCode != null))
            {
                carrierRejectCodeParameter = new ObjectParameter("CarrierRejectCode", carrierRejectCode);
            }
            else
            {
                carrierRejectCodeParameter = new ObjectParameter("CarrierRejectCode", typeof(string));
            }
            ObjectParameter acceptRejectIndicatorCodeParameter;
            if ((acceptRejectIndicatorCode != null))
            {
                acceptRejectIndicatorCodeParameter = new ObjectParameter("AcceptRejectIndicatorCode", acceptRejectIndicatorCode);
            }
            else
            {
                acceptRejectIndicatorCodeParameter = new ObjectParameter("AcceptRejectIndicatorCode", typeof(string));
            }
            ObjectParameter errorOrWarningCodeParameter;
            if ((errorOrWarningCode != null))
            {
                errorOrWarningCodeParameter = new ObjectParameter("ErrorOrWarningCode", errorOrWarningCode);
            }
            else
            {
                errorOrWarningCodeParameter = new ObjectParameter("ErrorOrWarningCode", typeof(string));
            }
            // The string literal names given to the parameters, not the local variable names, are
            // what tie each value to the procedure's parameters.
            return base.ExecuteFunction<Nullable<int>>("export_spTALRATRO915ACKInsert", eventTypeParameter, sCACParameter, cDLParameter, requestNumberParameter, vINParameter, dateParameter, timeParameter, acceptRejectFlagParameter, carrierRejectCodeParameter, acceptRejectIndicatorCodeParameter, errorOrWarningCodeParameter);
        }
        
        /// <summary>
        /// Stages a 916 carrier hold/release request row from seven strings. It shares the
        /// EventType, SCAC, CDL, VIN, Date and Time parameter names with the 915 insert and adds
        /// ReasonCode. A null reasonCode, for instance, reaches the procedure as NULL while the
        /// other six still carry their values.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spTALRATRO916CarrierRequestforVehicleHoldReleaseStageInsert(string eventType, string sCAC, string cDL, string vIN, string date, string time, string reasonCode)
        {
            ObjectParameter eventTypeParameter;
            if ((eventType != null))
            {
                eventTypeParameter = new ObjectParameter("EventType", eventType);
            }
            else
            {
                eventTypeParameter = new ObjectParameter("EventType", typeof(string));
            }
            ObjectParameter sCACParameter;
            if ((sCAC != null))
            {
                sCACParameter = new ObjectParameter("SCAC", sCAC);
            }
            else
            {
                sCACParameter = new ObjectParameter("SCAC", typeof(string));
            }
            ObjectParameter cDLParameter;
            if ((cDL != null))
            {
                cDLParameter = new ObjectParameter("CDL", cDL);
            }
            else
            {
                cDLParameter = new ObjectParameter("CDL", typeof(string));
            }
            ObjectParameter vINParameter;
            if ((vIN != null))
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
            ObjectParameter dateParameter;
            if ((date != null))
            {
                dateParameter = new ObjectParameter("Date", date);
            }
            else
            {
                dateParameter = new ObjectParameter("Date", typeof(string));
            }
            ObjectParameter timeParameter;
            if ((time != null))
            {
                timeParameter = new ObjectParameter("Time", time);
            }
            else
            {
                timeParameter = new ObjectParameter("Time", typeof(string));
            }
            ObjectParameter reasonCodeParameter;
            if ((reasonCode != null))
            {
                reasonCodeParameter = new ObjectParameter("ReasonCode", reasonCode);
            }
            else
            {
                reasonCodeParameter = new ObjectParameter("ReasonCode", typeof(string));
            }
            return base.ExecuteFunction<Nullable<int>>("export_spTALRATRO916CarrierRequestforVehicleHoldReleaseStageInsert", eventTypeParameter, sCACParameter, cDLParameter, vINParameter, dateParameter, timeParameter, reasonCodeParameter);
        }
        
        /// <summary>
        /// Stages a 540 row tied to an import batch. Unlike the TALRATRO inserts, the first
        /// argument is a nullable int named EDIImportBatchID rather than EDIBatchID, and an unset
        /// value is detected with HasValue rather than a null check. The remaining ten strings,
        /// including rate and the two route codes, are passed as text with no numeric parsing here.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spTalvedex540StageInsert(Nullable<int> eDIImportBatchID, string vIN, string sCAC, string yard, string railHead, string departureDate, string routeCode, string routeCode2, string rate, string invoiceNumber, string vON)
        {
            ObjectParameter eDIImportBatchIDParameter;
            if (eDIImportBatchID.HasValue)
            {
                eDIImportBatchIDParameter = new ObjectParameter("EDIImportBatchID", eDIImportBatchID);
            }
            else
            {
                // With no value, the parameter is declared as int so the function import still
                // sees an integer-typed argument. For example, eDIImportBatchID = null sends NULL,
                // while 0 is a real value and is sent as 0.
                eDIImportBatchIDParameter = new ObjectParameter("EDIImportBatchID", typeof(int));
            }
            ObjectParameter vINParameter;
            if ((vIN != null))
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
            ObjectParameter sCACParameter;
            if ((sCAC != null))
            {
                sCACParameter = new ObjectParameter("SCAC", sCAC);
            }
            else
            {
                sCACParameter = new ObjectParameter("SCAC", typeof(string));
            }
            ObjectParameter yardParameter;
            if ((yard != null))
            {
                yardParameter = new ObjectParameter("Yard", yard);
            }
            else
            {
                yardParameter = new ObjectParameter("Yard", typeof(string));
            }
            ObjectParameter railHeadParameter;
            if ((railHead != null))
            {
                railHeadParameter = new ObjectParameter("RailHead", railHead);
            }
            else
            {
                railHeadParameter = new ObjectParameter("RailHead", typeof(string));
            }
            ObjectParameter departureDateParameter;
            if ((departureDate != null))
            {
                departureDateParameter = new ObjectParameter("DepartureDate", departureDate);
            }
            else
            {
                departureDateParameter = new ObjectParameter("DepartureDate", typeof(string));
            }
            ObjectParameter routeCodeParameter;
            if ((routeCode != null))
            {
                routeCodeParameter = new ObjectParameter("RouteCode", routeCode);
            }
            else
            {
                routeCodeParameter = new ObjectParameter("RouteCode", typeof(string));
            }
            ObjectParameter routeCode2Parameter;
            if ((routeCode2 != null))
            {
                routeCode2Parameter = new ObjectParameter("RouteCode2", routeCode2);
            }
            else
            {
                routeCode2Parameter = new ObjectParameter("RouteCode2", typeof(string));
            }
            ObjectParameter rateParameter;
            if ((rate != null))
            {
                rateParameter = new ObjectParameter("Rate", rate);
            }
            else
            {
                rateParameter = new ObjectParameter("Rate", typeof(string));
            }
            ObjectParameter invoiceNumberParameter;
            if ((invoiceNumber != null))
            {
                invoiceNumberParameter = new ObjectParameter("InvoiceNumber", invoiceNumber);
            }
            else
            {
                invoiceNumberParameter = new ObjectParameter("InvoiceNumber", typeof(string));
            }
            ObjectParameter vONParameter;
            if ((vON != null))
            {
                vONParameter = new ObjectParameter("VON", vON);
            }
            else
            {
                vONParameter = new ObjectParameter("VON", typeof(string));
            }
            return base.ExecuteFunction<Nullable<int>>("export_spTalvedex540StageInsert", eDIImportBatchIDParameter, vINParameter, sCACParameter, yardParameter, railHeadParameter, departureDateParameter, routeCodeParameter, routeCode2Parameter, rateParameter, invoiceNumberParameter, vONParameter);
        }
        
        /// <summary>
        /// Runs the GMVTIM batching procedure for the given EDI batch ID and returns its nullable
        /// int result. Which records count as unbatched is decided inside the procedure; this
        /// wrapper only binds EDIBatchID and sends NULL when no ID is given.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spGMVTIMBatchUnbatchedRecords(Nullable<int> eDIBatchID)
        {
            ObjectParameter eDIBatchIDParameter;
            if (eDIBatchID.HasValue)
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", eDIBatchID);
            }
            else
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", typeof(int));
            }
            return base.ExecuteFunction<Nullable<int>>("export_spGMVTIMBatchUnbatchedRecords", eDIBatchIDParameter);
        }
        
        /// <summary>
        /// Takes no arguments, so no parameters are built and the import name alone is passed on.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spTALRATROUnsentRecordCount()
        {
            // The count comes back as an ObjectResult, not a plain int. A caller reads it by
            // enumerating the result and has to handle both an empty sequence and a null element.
            return base.ExecuteFunction<Nullable<int>>("export_spTALRATROUnsentRecordCount");
        }
        
        /// <summary>
        /// Fetches the 900 vehicle receipt stage rows for one EDI batch, materialized as
        /// export_spTALRATRO900VehicleReceiptStageSelectByBatchID_Result objects. This wrapper and
        /// the SelectByBatchID wrappers for 901, 902, 906, 907, 909, 910, 915 and 916 that follow
        /// differ only in import name and result type. Each binds a single EDIBatchID parameter the
        /// same way.
        /// </summary>
        public ObjectResult<export_spTALRATRO900VehicleReceiptStageSelectByBatchID_Result> export_spTALRATRO900VehicleReceiptStageSelectByBatchID(Nullable<int> eDIBatchID)
        {
            ObjectParameter eDIBatchIDParameter;
            if (eDIBatchID.HasValue)
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", eDIBatchID);
            }
            else
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", typeof(int));
            }
            // The result type's properties are filled from the procedure's columns as rows are
            // read, so a change to those columns has to be matched in the result type.
            return base.ExecuteFunction<export_spTALRATRO900VehicleReceiptStageSelectByBatchID_Result>("export_spTALRATRO900VehicleReceiptStageSelectByBatchID", eDIBatchIDParameter);
        }
        
        /// <summary>
        /// Fetches 901 rail dispatch stage rows for one batch. A null eDIBatchID is sent as NULL
        /// rather than rejected, which leaves it to the procedure to decide which rows, if any,
        /// come back.
        /// </summary>
        public ObjectResult<export_spTALRATRO901VehicleDispatchRailStageSelectByBatchID_Result> export_spTALRATRO901VehicleDispatchRailStageSelectByBatchID(Nullable<int> eDIBatchID)
        {
            ObjectParameter eDIBatchIDParameter;
            if (eDIBatchID.HasValue)
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", eDIBatchID);
            }
            else
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", typeof(int));
            }
            return base.ExecuteFunction<export_spTALRATRO901VehicleDispatchRailStageSelectByBatchID_Result>("export_spTALRATRO901VehicleDispatchRailStageSelectByBatchID", eDIBatchIDParameter);
        }
        
        /// <summary>
        /// Truck counterpart of the 901 select, with the same single EDIBatchID binding but a
        /// different import name and result type.
        /// </summary>
        public ObjectResult<export_spTALRATRO902VehicleDispatchTruckStageSelectByBatchID_Result> export_spTALRATRO902VehicleDispatchTruckStageSelectByBatchID(Nullable<int> eDIBatchID)
        {
            ObjectParameter eDIBatchIDParameter;
            if (eDIBatchID.HasValue)
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", eDIBatchID);
            }
            else
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", typeof(int));
            }
            return base.ExecuteFunction<export_spTALRATRO902VehicleDispatchTruckStageSelectByBatchID_Result>("export_spTALRATRO902VehicleDispatchTruckStageSelectByBatchID", eDIBatchIDParameter);
        }
        
        /// <summary>
        /// Fetches 906 rail delivery stage rows for one batch, bound like the other batch selects.
        /// </summary>
        public ObjectResult<export_spTALRATRO906VehicleDeliveryRailStageSelectByBatchID_Result> export_spTALRATRO906VehicleDeliveryRailStageSelectByBatchID(Nullable<int> eDIBatchID)
        {
            ObjectParameter eDIBatchIDParameter;
            if (eDIBatchID.HasValue)
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", eDIBatchID);
            }
            else
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", typeof(int));
            }
            return base.ExecuteFunction<export_spTALRATRO906VehicleDeliveryRailStageSelectByBatchID_Result>("export_spTALRATRO906VehicleDeliveryRailStageSelectByBatchID", eDIBatchIDParameter);
        }
        
        /// <summary>
        /// Fetches 907 return-to-plant stage rows for one batch, bound the same way as the other
        /// batch selects.
        /// </summary>
        public ObjectResult<export_spTALRATRO907ReturnToPlantStageSelectByBatchID_Result> export_spTALRATRO907ReturnToPlantStageSelectByBatchID(Nullable<int> eDIBatchID)
        {
            ObjectParameter eDIBatchIDParameter;
            if (eDIBatchID.HasValue)
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", eDIBatchID);
            }
            else
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", typeof(int));
            }
            return base.ExecuteFunction<export_spTALRATRO907ReturnToPlantStageSelectByBatchID_Result>("export_spTALRATRO907ReturnToPlantStageSelectByBatchID", eDIBatchIDParameter);
        }
        
        /// <summary>
        /// Fetches 909 estimated-time-of-completion stage rows for one batch.
        /// </summary>
        public ObjectResult<export_spTALRATRO909VehicleEstimatedTimeOfCompletionStageSelectByBatchID_Result> export_spTALRATRO909VehicleEstimatedTimeOfCompletionStageSelectByBatchID(Nullable<int> eDIBatchID)
        {
            ObjectParameter eDIBatchIDParameter;
            if (eDIBatchID.HasValue)
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", eDIBatchID);
            }
            else
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", typeof(int));
            }
            return base.ExecuteFunction<export_spTALRATRO909VehicleEstimatedTimeOfCompletionStageSelectByBatchID_Result>("export_spTALRATRO909VehicleEstimatedTimeOfCompletionStageSelectByBatchID", eDIBatchIDParameter);
        }
        
        /// <summary>
        /// Reads 910 vehicle processing stage rows for a batch. The 910 insert above takes no batch
        /// ID argument, so the two wrappers share no parameter, and this one is keyed only by
        /// EDIBatchID.
        /// </summary>
        public ObjectResult<export_spTALRATRO910VehicleProcessingStageSelectByBatchID_Result> export_spTALRATRO910VehicleProcessingStageSelectByBatchID(Nullable<int> eDIBatchID)
        {
            ObjectParameter eDIBatchIDParameter;
            if (eDIBatchID.HasValue)
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", eDIBatchID);
            }
            else
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", typeof(int));
            }
            return base.ExecuteFunction<export_spTALRATRO910VehicleProcessingStageSelectByBatchID_Result>("export_spTALRATRO910VehicleProcessingStageSelectByBatchID", eDIBatchIDParameter);
        }
        
        /// <summary>
        /// Reads 915 acknowledgement rows for a batch. As with the 910 pair, its insert counterpart
        /// takes no batch ID.
        /// </summary>
        public ObjectResult<export_spTALRATRO915ACKSelectByBatchID_Result> export_spTALRATRO915ACKSelectByBatchID(Nullable<int> eDIBatchID)
        {
            ObjectParameter eDIBatchIDParameter;
            if (eDIBatchID.HasValue)
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", eDIBatchID);
            }
            else
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", typeof(int));
            }
            return base.ExecuteFunction<export_spTALRATRO915ACKSelectByBatchID_Result>("export_spTALRATRO915ACKSelectByBatchID", eDIBatchIDParameter);
        }
        
        /// <summary>
        /// Reads 916 hold/release request rows for a batch.
        /// </summary>
        public ObjectResult<export_spTALRATRO916CarrierRequestforVehicleHoldReleaseStageSelectByBatchID_Result> export_spTALRATRO916CarrierRequestforVehicleHoldReleaseStageSelectByBatchID(Nullable<int> eDIBatchID)
        {
            ObjectParameter eDIBatchIDParameter;
            if (eDIBatchID.HasValue)
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", eDIBatchID);
            }
            else
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", typeof(int));
            }
            return base.ExecuteFunction<export_spTALRATRO916CarrierRequestforVehicleHoldReleaseStageSelectByBatchID_Result>("export_spTALRATRO916CarrierRequestforVehicleHoldReleaseStageSelectByBatchID", eDIBatchIDParameter);
        }
        
        /// <summary>
        /// Fetches 926 header rows for a batch. The detail wrapper below is keyed by a header ID
        /// instead of a batch ID, so detail rows are fetched one header at a time rather than per
        /// batch.
        /// </summary>
        public ObjectResult<export_spTalvedex926HeaderFetchByBatchID_Result> export_spTalvedex926HeaderFetchByBatchID(Nullable<int> eDIBatchID)
        {
            ObjectParameter eDIBatchIDParameter;
            if (eDIBatchID.HasValue)
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", eDIBatchID);
            }
            else
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", typeof(int));
            }
            return base.ExecuteFunction<export_spTalvedex926HeaderFetchByBatchID_Result>("export_spTalvedex926HeaderFetchByBatchID", eDIBatchIDParameter);
        }
        
        /// <summary>
        /// Calls the 926 begin procedure with a check string, an AckOnly flag and a batch ID. The
        /// three kinds of argument get three kinds of null check: a reference comparison for the
        /// string and HasValue for the bool and the int. Each one falls back to a typed parameter
        /// with no value. The content of checkString is not examined here and is passed on as one
        /// string.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spTalvedex926UpdateBatchIDAndBeginProcessForChecks(string checkString, Nullable<bool> ackOnly, Nullable<int> eDIBatchID)
        {
            ObjectParameter checkStringParameter;
            if ((checkString != null))
            {
                checkStringParameter = new ObjectParameter("CheckString", checkString);
            }
            else
            {
                checkStringParameter = new ObjectParameter("CheckString", typeof(string));
            }
            ObjectParameter ackOnlyParameter;
            if (ackOnly.HasValue)
            {
                ackOnlyParameter = new ObjectParameter("AckOnly", ackOnly);
            }
            else
            {
                // An unset AckOnly is sent as NULL, which is not the same as false. A caller
                // passing null therefore makes a different call from one passing false.
                ackOnlyParameter = new ObjectParameter("AckOnly", typeof(bool));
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
            return base.ExecuteFunction<Nullable<int>>("export_spTalvedex926UpdateBatchIDAndBeginProcessForChecks", checkStringParameter, ackOnlyParameter, eDIBatchIDParameter);
        }
        
        /// <summary>
        /// Runs the 926 end-of-process procedure for a batch ID. Nothing here checks that the begin
        /// call ran first for the same batch ID, so pairing the two is left to callers.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spTalvedex926UpdateProcessEnd(Nullable<int> eDIBatchID)
        {
            ObjectParameter eDIBatchIDParameter;
            if (eDIBatchID.HasValue)
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", eDIBatchID);
            }
            else
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", typeof(int));
            }
            return base.ExecuteFunction<Nullable<int>>("export_spTalvedex926UpdateProcessEnd", eDIBatchIDParameter);
        }
        
        /// <summary>
        /// Fetches 926 detail rows for a single header ID. A null headerID is sent as NULL, not
        /// skipped.
        /// </summary>
        public ObjectResult<export_spTalvedex926DetailFetchByHeaderID_Result> export_spTalvedex926DetailFetchByHeaderID(Nullable<int> headerID)
        {
            ObjectParameter headerIDParameter;
            if (headerID.HasValue)
            {
                headerIDParameter = new ObjectParameter("HeaderID", headerID);
            }
            else
            {
                headerIDParameter = new ObjectParameter("HeaderID", typeof(int));
            }
            return base.ExecuteFunction<export_spTalvedex926DetailFetchByHeaderID_Result>("export_spTalvedex926DetailFetchByHeaderID", headerIDParameter);
        }
        
        /// <summary>
        /// Looks up check number rows for a customer ID, returned as
        /// export_spTalvedex926FetchCheckNumber_Result objects. The customer ID is the only input
        /// and is bound like the other nullable ints.
        /// </summary>
        public ObjectResult<export_spTalvedex926FetchCheckNumber_Result> export_spTalvedex926FetchCheckNumber(Nullable<int> customerID)
        {
            ObjectParameter customerIDParameter;
            if (customerID.HasValue)
            {
                customerIDParameter = new ObjectParameter("CustomerID", customerID);
            }
            else
            {
                customerIDParameter = new ObjectParameter("CustomerID", typeof(int));
            }
            return base.ExecuteFunction<export_spTalvedex926FetchCheckNumber_Result>("export_spTalvedex926FetchCheckNumber", customerIDParameter);
        }
        
        /// <summary>
        /// Looks up 404 rail file segment rows by city, state, carrier ID, and origin and
        /// destination route codes. Each criterion is null-checked on its own, so any subset can be
        /// NULL. For example, city = "X" with state = null sends State as NULL, and how the
        /// procedure treats a NULL criterion decides what it matches.
        /// </summary>
        public ObjectResult<export_spANSI404RailFileStageSegmentLookupSelectByCityStateCarrier_Result> export_spANSI404RailFileStageSegmentLookupSelectByCityStateCarrier(string city, string state, Nullable<int> carrierID, string originRouteCode, string destinationRouteCode)
        {
            ObjectParameter cityParameter;
            if ((city != null))
            {
                cityParameter = new ObjectParameter("City", city);
            }
            else
            {
                cityParameter = new ObjectParameter("City", typeof(string));
            }
            ObjectParameter stateParameter;
            if ((state != null))
            {
                stateParameter = new ObjectParameter("State", state);
            }
            else
            {
                stateParameter = new ObjectParameter("State", typeof(string));
            }
            // The one int criterion among the strings uses HasValue, so a missing carrier is sent
            // as a NULL int, not as 0.
            ObjectParameter carrierIDParameter;
            if (carrierID.HasValue)
            {
                carrierIDParameter = new ObjectParameter("CarrierID", carrierID);
            }
            else
            {
                carrierIDParameter = new ObjectParameter("CarrierID", typeof(int));
            }
            ObjectParameter originRouteCodeParameter;
            if ((originRouteCode != null))
            {
                originRouteCodeParameter = new ObjectParameter("OriginRouteCode", originRouteCode);
            }
            else
            {
                originRouteCodeParameter = new ObjectParameter("OriginRouteCode", typeof(string));
            }
            ObjectParameter destinationRouteCodeParameter;
            if ((destinationRouteCode != null))
            {
                destinationRouteCodeParameter = new ObjectParameter("DestinationRouteCode", destinationRouteCode);
            }
            else
            {
                destinationRouteCodeParameter = new ObjectParameter("DestinationRouteCode", typeof(string));
            }
            return base.ExecuteFunction<export_spANSI404RailFileStageSegmentLookupSelectByCityStateCarrier_Result>("export_spANSI404RailFileStageSegmentLookupSelectByCityStateCarrier", cityParameter, stateParameter, carrierIDParameter, originRouteCodeParameter, destinationRouteCodeParameter);
        }
        
        /// <summary>
        /// Returns a sequence of plain strings rather than result objects. Its element type lines
        /// up with the serviceCode argument of export_spInsight530BatchRecordsByServiceCode, though
        /// nothing here ties the two calls together. Because the ObjectResult can be read only
        /// once, a caller that needs the codes twice must copy them out first.
        /// </summary>
        public ObjectResult<string> export_spInsight530FetchUnbatchedServiceCodes()
        {
            return base.ExecuteFunction<string>("export_spInsight530FetchUnbatchedServiceCodes");
        }
        
        /// <summary>
        /// Runs the Insight 530 batching procedure for one EDI batch ID and one service code.
        /// Either argument may be null and is then sent as a NULL of int or string type
        /// respectively.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spInsight530BatchRecordsByServiceCode(Nullable<int> eDIBatchID, string serviceCode)
        {
            ObjectParameter eDIBatchIDParameter;
            if (eDIBatchID.HasValue)
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", eDIBatchID);
            }
            else
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", typeof(int));
            }
            ObjectParameter serviceCodeParameter;
            if ((serviceCode != null))
            {
                serviceCodeParameter = new ObjectParameter("ServiceCode", serviceCode);
            }
            else
            {
                serviceCodeParameter = new ObjectParameter("ServiceCode", typeof(string));
            }
            return base.ExecuteFunction<Nullable<int>>("export_spInsight530BatchRecordsByServiceCode", eDIBatchIDParameter, serviceCodeParameter);
        }
        
        /// <summary>
        /// Runs the damage prevention procedure for one EDI partner ID and returns a nullable int
        /// sequence. A null partner ID is sent as NULL.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spDamagePreventionUpdateEDIBatchIDByEDIPartnerID(Nullable<int> eDIPartnerID)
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
            return base.ExecuteFunction<Nullable<int>>("export_spDamagePreventionUpdateEDIBatchIDByEDIPartnerID", eDIPartnerIDParameter);
        }
        
        /// <summary>
        /// Pre-stages an arrival by vehicle ID and vehicle event ID, each bound as a nullable int.
        /// Its result is read as nullable decimal, unlike the int, string and result-object
        /// sequences of the other wrappers. A caller wanting an int must convert each element
        /// itself and handle null.
        /// </summary>
        public ObjectResult<Nullable<decimal>> export_spSelrozoArrivalPreStageInsert(Nullable<int> vehicleID, Nullable<int> vehicleEventID)
        {
            ObjectParameter vehicleIDParameter;
            if (vehicleID.HasValue)
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", vehicleID);
            }
            else
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", typeof(int));
            }
            ObjectParameter vehicleEventIDParameter;
            if (vehicleEventID.HasValue)
            {
                vehicleEventIDParameter = new ObjectParameter("VehicleEventID", vehicleEventID);
            }
            else
            {
                vehicleEventIDParameter = new ObjectParameter("VehicleEventID", typeof(int));
            }
            return base.ExecuteFunction<Nullable<decimal>>("export_spSelrozoArrivalPreStageInsert", vehicleIDParameter, vehicleEventIDParameter);
        }
    }
}
