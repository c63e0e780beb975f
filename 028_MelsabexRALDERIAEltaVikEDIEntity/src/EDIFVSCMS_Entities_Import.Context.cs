/*
 * Exposes a set of database function imports, each mapped to a stored procedure, as typed methods
 * on a context whose ExecuteFunction comes through BaseContext. Every method follows the same
 * path. Each argument becomes one ObjectParameter. That parameter carries the value, or, when the
 * argument is null, carries only its CLR type, so the database receives NULL. All the parameters
 * then go with a fixed import name to ExecuteFunction, and the ObjectResult is returned unread.
 * The methods keep no state of their own and call none of each other, so no call order is imposed
 * here; callers decide how stage inserts and the matching reads are sequenced.
 */
namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using System.Data.Objects.DataClasses;
    using Melsabex.RALDERIA.EltaVik.EDI.Entity;
    
    public partial class EDIFVSCMS_Import_Entities : BaseContext
    {
        /// <summary>
        /// Calls import_spRailStringDepartureStageInsert with five parameters, any of which may be
        /// null. Each null is sent as a typed database NULL rather than left out, so the procedure
        /// always receives all five names. The result is a one-column sequence of nullable ints
        /// whose meaning is set by the procedure, not by this code.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spRailStringDepartureStageInsert(Nullable<int> railStringID, Nullable<int> loadID, Nullable<System.DateTime> departureDate, Nullable<int> originLocationID, Nullable<int> destinationLocationID)
        {
            // Built in an if/else rather than one constructor call because ObjectParameter must
            // know its type. The value overload infers the type from the value, which cannot work
            // for null, so the typeof(int) overload supplies it instead.
            ObjectParameter railStringIDParameter;
    
            // HasValue is false only for a null argument. A railStringID of 0 is a real value and
            // is sent as 0, not as NULL.
            if (railStringID.HasValue)
            {
                railStringIDParameter = new ObjectParameter("RailStringID", railStringID);
            }
            else
            {
                railStringIDParameter = new ObjectParameter("RailStringID", typeof(int));
            }
    
            // LoadID is handled exactly like RailStringID. It is independent of the other
            // arguments, so a null here does not affect how the rest are sent.
            ObjectParameter loadIDParameter;
    
            if (loadID.HasValue)
            {
                loadIDParameter = new ObjectParameter("LoadID", loadID);
            }
            else
            {
                loadIDParameter = new ObjectParameter("LoadID", typeof(int));
            }
    
            ObjectParameter departureDateParameter;
    
            if (departureDate.HasValue)
            {
                // The DateTime is passed as given. No time-zone conversion, rounding or truncation
                // to a date is done in this method.
                departureDateParameter = new ObjectParameter("DepartureDate", departureDate);
            }
            else
            {
                departureDateParameter = new ObjectParameter("DepartureDate", typeof(System.DateTime));
            }
    
            ObjectParameter originLocationIDParameter;
    
            if (originLocationID.HasValue)
            {
                originLocationIDParameter = new ObjectParameter("OriginLocationID", originLocationID);
            }
            else
            {
                originLocationIDParameter = new ObjectParameter("OriginLocationID", typeof(int));
            }
    
            // DestinationLocationID is not compared with OriginLocationID here. Equal values, such
            // as both being 12, reach the procedure unchanged.
            ObjectParameter destinationLocationIDParameter;
    
            if (destinationLocationID.HasValue)
            {
                destinationLocationIDParameter = new ObjectParameter("DestinationLocationID", destinationLocationID);
            }
            else
            {
                destinationLocationIDParameter = new ObjectParameter("DestinationLocationID", typeof(int));
            }
    
            // ExecuteFunction finds the function import by this exact string, and each
            // ObjectParameter name must match one of its parameters. A renamed string that no
            // longer matches the model fails at run time, not at compile time.
            return this.ExecuteFunction<Nullable<int>>("import_spRailStringDepartureStageInsert", railStringIDParameter, loadIDParameter, departureDateParameter, originLocationIDParameter, destinationLocationIDParameter);
        }
    
        /// <summary>
        /// Calls import_spRailStringDepartureStageSelectUnprocessed with a single MaxRetryCount and
        /// returns its rows as typed result objects. How the procedure treats a NULL or 0 count is
        /// not decided in this method.
        /// </summary>
        public ObjectResult<import_spRailStringDepartureStageSelectUnprocessed_Result> import_spRailStringDepartureStageSelectUnprocessed(Nullable<int> maxRetryCount)
        {
            // MaxRetryCount is not range-checked. A negative value such as -1 is passed straight
            // to the procedure.
            ObjectParameter maxRetryCountParameter;
    
            if (maxRetryCount.HasValue)
            {
                maxRetryCountParameter = new ObjectParameter("MaxRetryCount", maxRetryCount);
            }
            else
            {
                maxRetryCountParameter = new ObjectParameter("MaxRetryCount", typeof(int));
            }
    
            // The ObjectResult is read as it is enumerated and can be enumerated only once. Copy
            // it into a list if the rows are needed twice.
            return this.ExecuteFunction<import_spRailStringDepartureStageSelectUnprocessed_Result>("import_spRailStringDepartureStageSelectUnprocessed", maxRetryCountParameter);
        }
    
        /// <summary>
        /// Calls import_spRailCarrierWaybillInterchange417RailcarStageUpdateDepartureDate with a
        /// stage row ID and an hour count. What gets changed, and whether a NULL ID matches
        /// anything, is decided entirely by the procedure.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spRailCarrierWaybillInterchange417RailcarStageUpdateDepartureDate(Nullable<int> railCarrierWaybillInterchange417RailcarStageID, Nullable<int> hoursToAdd)
        {
            // The parameter name is the full RailCarrierWaybillInterchange417RailcarStageID
            // string. It must match the import character for character, digits included.
            ObjectParameter railCarrierWaybillInterchange417RailcarStageIDParameter;
    
            if (railCarrierWaybillInterchange417RailcarStageID.HasValue)
            {
                railCarrierWaybillInterchange417RailcarStageIDParameter = new ObjectParameter("RailCarrierWaybillInterchange417RailcarStageID", railCarrierWaybillInterchange417RailcarStageID);
            }
            else
            {
                railCarrierWaybillInterchange417RailcarStageIDParameter = new ObjectParameter("RailCarrierWaybillInterchange417RailcarStageID", typeof(int));
            }
    
            ObjectParameter hoursToAddParameter;
    
            if (hoursToAdd.HasValue)
            {
                // HoursToAdd is an int with no range check. Negative values, such as -6, and large
                // ones, such as 720, reach the procedure unchanged.
                hoursToAddParameter = new ObjectParameter("HoursToAdd", hoursToAdd);
            }
            else
            {
                hoursToAddParameter = new ObjectParameter("HoursToAdd", typeof(int));
            }
    
            // One nullable int per returned row comes back. Nothing here inspects it, so a caller
            // wanting a status or row count must enumerate the result itself.
            return this.ExecuteFunction<Nullable<int>>("import_spRailCarrierWaybillInterchange417RailcarStageUpdateDepartureDate", railCarrierWaybillInterchange417RailcarStageIDParameter, hoursToAddParameter);
        }
    
        /// <summary>
        /// Maps eleven arguments onto
        /// import_spLANRERIA670MotorVehicleInspectionErrorReturnStageInsert: one int batch ID, one
        /// DateTime and nine strings. Each is independently nullable, so a row can be staged with
        /// any subset of fields missing.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spLANRERIA670MotorVehicleInspectionErrorReturnStageInsert(Nullable<int> eDIImportBatchID, string sCAC, Nullable<System.DateTime> inspectionDate, string surveyType, string locationCodeType, string locationCode, string vIN, string errorCode, string errorSegment, string errorElement, string errorData)
        {
            ObjectParameter eDIImportBatchIDParameter;
    
            // EDIImportBatchID is passed as a plain nullable int. This method does not check that
            // the batch exists before the insert is attempted.
            if (eDIImportBatchID.HasValue)
            {
                eDIImportBatchIDParameter = new ObjectParameter("EDIImportBatchID", eDIImportBatchID);
            }
            else
            {
                eDIImportBatchIDParameter = new ObjectParameter("EDIImportBatchID", typeof(int));
            }
    
            ObjectParameter sCACParameter;
    
            // String arguments are tested with != null, not string.IsNullOrEmpty, so only a null
            // reference becomes NULL. Any other string is sent as given, untrimmed and with no
            // length check.
            if (sCAC != null)
            {
                sCACParameter = new ObjectParameter("SCAC", sCAC);
            }
            else
            {
                // typeof(string) keeps the parameter typed as text even with no value, so the NULL
                // is still bound under the right name.
                sCACParameter = new ObjectParameter("SCAC", typeof(string));
            }
    
            ObjectParameter inspectionDateParameter;
    
            if (inspectionDate.HasValue)
            {
                inspectionDateParameter = new ObjectParameter("InspectionDate", inspectionDate);
            }
            else
            {
                // A missing InspectionDate becomes a typed DateTime NULL rather than
                // DateTime.MinValue, so no placeholder date is ever written from this branch.
                inspectionDateParameter = new ObjectParameter("InspectionDate", typeof(System.DateTime));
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
    
            ObjectParameter locationCodeTypeParameter;
    
            if (locationCodeType != null)
            {
                locationCodeTypeParameter = new ObjectParameter("LocationCodeType", locationCodeType);
            }
            else
            {
                locationCodeTypeParameter = new ObjectParameter("LocationCodeType", typeof(string));
            }
    
            ObjectParameter locationCodeParameter;
    
            if (locationCode != null)
            {
                locationCodeParameter = new ObjectParameter("LocationCode", locationCode);
            }
            else
            {
                locationCodeParameter = new ObjectParameter("LocationCode", typeof(string));
            }
    
            ObjectParameter vINParameter;
    
            if (vIN != null)
            {
                // VIN is forwarded exactly as passed. Any check of its length or characters is
                // left to the procedure.
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
    
            ObjectParameter errorCodeParameter;
    
            if (errorCode != null)
            {
                // ErrorCode, ErrorSegment, ErrorElement and ErrorData are four separate
                // parameters. A caller can supply the code alone and leave the location fields
                // null.
                errorCodeParameter = new ObjectParameter("ErrorCode", errorCode);
            }
            else
            {
                errorCodeParameter = new ObjectParameter("ErrorCode", typeof(string));
            }
    
            ObjectParameter errorSegmentParameter;
    
            if (errorSegment != null)
            {
                errorSegmentParameter = new ObjectParameter("ErrorSegment", errorSegment);
            }
            else
            {
                errorSegmentParameter = new ObjectParameter("ErrorSegment", typeof(string));
            }
    
            ObjectParameter errorElementParameter;
    
            if (errorElement != null)
            {
                errorElementParameter = new ObjectParameter("ErrorElement", errorElement);
            }
            else
            {
                errorElementParameter = new ObjectParameter("ErrorElement", typeof(string));
            }
    
            ObjectParameter errorDataParameter;
    
            if (errorData != null)
            {
                errorDataParameter = new ObjectParameter("ErrorData", errorData);
            }
            else
            {
                errorDataParameter = new ObjectParameter("ErrorData", typeof(string));
            }
    
            // The eleven parameters are passed in the method's own argument order. A new argument
            // needs its own parameter block and must also be added here, or the procedure never
            // receives it.
            return this.ExecuteFunction<Nullable<int>>("import_spLANRERIA670MotorVehicleInspectionErrorReturnStageInsert", eDIImportBatchIDParameter, sCACParameter, inspectionDateParameter, surveyTypeParameter, locationCodeTypeParameter, locationCodeParameter, vINParameter, errorCodeParameter, errorSegmentParameter, errorElementParameter, errorDataParameter);
        }
    
        /// <summary>
        /// Same shape as the rail-string reader, but the argument and the parameter name sent are
        /// MaxRetyCount. The string must keep that exact spelling to match this function import.
        /// </summary>
        public ObjectResult<import_spLANRERIA670MotorVehicleInspectionErrorReturnStageSelectUnprocessed_Result> import_spLANRERIA670MotorVehicleInspectionErrorReturnStageSelectUnprocessed(Nullable<int> maxRetyCount)
        {
            ObjectParameter maxRetyCountParameter;
    
            if (maxRetyCount.HasValue)
            {
                // A null count takes the else branch and is sent as a typed int NULL under the
                // same MaxRetyCount name.
                maxRetyCountParameter = new ObjectParameter("MaxRetyCount", maxRetyCount);
            }
            else
            {
                maxRetyCountParameter = new ObjectParameter("MaxRetyCount", typeof(int));
            }
    
            return this.ExecuteFunction<import_spLANRERIA670MotorVehicleInspectionErrorReturnStageSelectUnprocessed_Result>("import_spLANRERIA670MotorVehicleInspectionErrorReturnStageSelectUnprocessed", maxRetyCountParameter);
        }
    
        /// <summary>
        /// Sends four string codes to import_spLANRERIA660ASNStageRulesStageSelect and returns its
        /// nullable int column. Each code is independent: null for one sends NULL for that
        /// parameter only, and the other three keep their values.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spLANRERIA660ASNStageRulesStageSelect(string productionStatusCode, string originRouteCode, string originSPLC, string sCAC)
        {
            ObjectParameter productionStatusCodeParameter;
    
            if (productionStatusCode != null)
            {
                productionStatusCodeParameter = new ObjectParameter("ProductionStatusCode", productionStatusCode);
            }
            else
            {
                productionStatusCodeParameter = new ObjectParameter("ProductionStatusCode", typeof(string));
            }
    
            ObjectParameter originRouteCodeParameter;
    
            if (originRouteCode != null)
            {
                originRouteCodeParameter = new ObjectParameter("OriginRouteCode", originRouteCode);
            }
            else
            {
                originRouteCodeParameter = new ObjectParameter("OriginRouteCode", typeof(string));
            }
    
            ObjectParameter originSPLCParameter;
    
            // OriginSPLC is text, so leading zeros in a code such as 012345 survive. They would be
            // lost if it were passed as a number.
            if (originSPLC != null)
            {
                originSPLCParameter = new ObjectParameter("OriginSPLC", originSPLC);
            }
            else
            {
                originSPLCParameter = new ObjectParameter("OriginSPLC", typeof(string));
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
    
            // Results are nullable ints, so a row whose column is NULL enumerates as a null int?
            // rather than throwing. Callers reading a single value must allow for both no rows and
            // a null value.
            return this.ExecuteFunction<Nullable<int>>("import_spLANRERIA660ASNStageRulesStageSelect", productionStatusCodeParameter, originRouteCodeParameter, originSPLCParameter, sCACParameter);
        }
    
        /// <summary>
        /// Eighteen arguments go to Import_spCasperGenericVehicleEventStageInsert. Unlike the other
        /// inserts here, its result column is a nullable decimal, so int-based handling of the
        /// other inserts' results cannot be reused without converting and allowing for null.
        /// </summary>
        public ObjectResult<Nullable<decimal>> Import_spCasperGenericVehicleEventStageInsert(Nullable<int> casperSourceID, Nullable<int> eventSourceID, string vIN, Nullable<int> casperEventTypeID, Nullable<int> carrierID, Nullable<System.DateTime> eventDate, string @operator, Nullable<int> shift, Nullable<decimal> tZOffset, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> userID, Nullable<int> statusID, Nullable<int> parkZoneID, string bayLocation, string comment, string driver, Nullable<int> dQCReprocessCount)
        {
            // CasperSourceID and EventSourceID are two distinct parameters. Both are forwarded
            // even when they hold the same number.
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
    
            // This VIN block is separate from the one in the 670 insert, but it is built the same
            // way: null becomes a typed string NULL, and anything else is sent unchanged.
            ObjectParameter vINParameter;
    
            if (vIN != null)
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
    
            ObjectParameter casperEventTypeIDParameter;
    
            if (casperEventTypeID.HasValue)
            {
                casperEventTypeIDParameter = new ObjectParameter("CasperEventTypeID", casperEventTypeID);
            }
            else
            {
                casperEventTypeIDParameter = new ObjectParameter("CasperEventTypeID", typeof(int));
            }
    
            // CarrierID is sent as an int. No lookup or check that the carrier exists happens
            // before the call.
            ObjectParameter carrierIDParameter;
    
            if (carrierID.HasValue)
            {
                carrierIDParameter = new ObjectParameter("CarrierID", carrierID);
            }
            else
            {
                carrierIDParameter = new ObjectParameter("CarrierID", typeof(int));
            }
    
            ObjectParameter eventDateParameter;
    
            if (eventDate.HasValue)
            {
                eventDateParameter = new ObjectParameter("EventDate", eventDate);
            }
            else
            {
                eventDateParameter = new ObjectParameter("EventDate", typeof(System.DateTime));
            }
    
            ObjectParameter operatorParameter;
    
            // @operator is C#'s escape for the keyword operator. The name bound for the database
            // is Operator, without the at sign.
            if (@operator != null)
            {
                operatorParameter = new ObjectParameter("Operator", @operator);
            }
            else
            {
                operatorParameter = new ObjectParameter("Operator", typeof(string));
            }
    
            ObjectParameter shiftParameter;
    
            // Shift is a nullable int with no range check, so values such as 0 or 4 pass straight
            // through.
            if (shift.HasValue)
            {
                shiftParameter = new ObjectParameter("Shift", shift);
            }
            else
            {
                shiftParameter = new ObjectParameter("Shift", typeof(int));
            }
    
            ObjectParameter tZOffsetParameter;
    
            if (tZOffset.HasValue)
            {
                // TZOffset is a decimal, so a fractional offset such as -3.5 is passed exactly. No
                // rounding to whole hours happens here.
                tZOffsetParameter = new ObjectParameter("TZOffset", tZOffset);
            }
            else
            {
                tZOffsetParameter = new ObjectParameter("TZOffset", typeof(decimal));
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
    
            // WorkDate is separate from EventDate, and this method does not compare or derive one
            // from the other. Either may be null while the other is set.
            if (workDate.HasValue)
            {
                workDateParameter = new ObjectParameter("WorkDate", workDate);
            }
            else
            {
                workDateParameter = new ObjectParameter("WorkDate", typeof(System.DateTime));
            }
    
            ObjectParameter userIDParameter;
    
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(int));
            }
    
            ObjectParameter statusIDParameter;
    
            // StatusID and ParkZoneID are forwarded as given. No default status is applied when
            // StatusID is null; NULL is sent instead.
            if (statusID.HasValue)
            {
                statusIDParameter = new ObjectParameter("StatusID", statusID);
            }
            else
            {
                statusIDParameter = new ObjectParameter("StatusID", typeof(int));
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
    
            // BayLocation, Comment and Driver are free-text strings. They have no length limit
            // here, so any truncation or rejection happens in the database.
            if (bayLocation != null)
            {
                bayLocationParameter = new ObjectParameter("BayLocation", bayLocation);
            }
            else
            {
                bayLocationParameter = new ObjectParameter("BayLocation", typeof(string));
            }
    
            ObjectParameter commentParameter;
    
            if (comment != null)
            {
                commentParameter = new ObjectParameter("Comment", comment);
            }
            else
            {
                commentParameter = new ObjectParameter("Comment", typeof(string));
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
    
            ObjectParameter dQCReprocessCountParameter;
    
            if (dQCReprocessCount.HasValue)
            {
                // DQCReprocessCount is sent as given. No increment or default is applied here, and
                // null stays NULL.
                dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", dQCReprocessCount);
            }
            else
            {
                dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", typeof(int));
            }
    
            // Parameter names carry the exact casing the import expects, for example TZOffset and
            // DQCReprocessCount, and they follow the method's argument order.
            return this.ExecuteFunction<Nullable<decimal>>("Import_spCasperGenericVehicleEventStageInsert", casperSourceIDParameter, eventSourceIDParameter, vINParameter, casperEventTypeIDParameter, carrierIDParameter, eventDateParameter, operatorParameter, shiftParameter, tZOffsetParameter, locationIDParameter, workDateParameter, userIDParameter, statusIDParameter, parkZoneIDParameter, bayLocationParameter, commentParameter, driverParameter, dQCReprocessCountParameter);
        }
    
        /// <summary>
        /// Reads staged generic vehicle events through
        /// Import_spCasperGenericVehicleEventStageSelectUnprocessedRecords. Its parameter is
        /// spelled MaxRetryCount, like the rail-string reader and unlike the 670 and 660 readers.
        /// </summary>
        public ObjectResult<Import_spCasperGenericVehicleEventStageSelectUnprocessedRecords_Result> Import_spCasperGenericVehicleEventStageSelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            ObjectParameter maxRetryCountParameter;
    
            if (maxRetryCount.HasValue)
            {
                // As elsewhere, a count of 0 is a value, not a missing argument. Only null reaches
                // the typeof(int) branch.
                maxRetryCountParameter = new ObjectParameter("MaxRetryCount", maxRetryCount);
            }
            else
            {
                maxRetryCountParameter = new ObjectParameter("MaxRetryCount", typeof(int));
            }
    
            return this.ExecuteFunction<Import_spCasperGenericVehicleEventStageSelectUnprocessedRecords_Result>("Import_spCasperGenericVehicleEventStageSelectUnprocessedRecords", maxRetryCountParameter);
        }
    
        /// <summary>
        /// Passes a stage ID and a replacement VIN to import_spGeneralInspectionStageUpdateVIN. A
        /// null updatedVIN is sent as NULL rather than skipped, so whether that clears a stored
        /// value or is ignored depends on the procedure.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spGeneralInspectionStageUpdateVIN(Nullable<int> stageID, string updatedVIN)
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
    
            ObjectParameter updatedVINParameter;
    
            if (updatedVIN != null)
            {
                updatedVINParameter = new ObjectParameter("UpdatedVIN", updatedVIN);
            }
            else
            {
                updatedVINParameter = new ObjectParameter("UpdatedVIN", typeof(string));
            }
    
            return this.ExecuteFunction<Nullable<int>>("import_spGeneralInspectionStageUpdateVIN", stageIDParameter, updatedVINParameter);
        }
    
        /// <summary>
        /// Twenty-four arguments go to import_spICL660ASNStageInsert, the longest list in this
        /// class. Only the batch ID and Sold are not strings. ProductionStatusDateTime,
        /// EstimatedShipDate and Weight are text, so no date or number parsing happens here and
        /// their text reaches the procedure as received.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spICL660ASNStageInsert(Nullable<int> eDIImportBatchID, string vIN, string productionStatusCode, string originSPLC, string destinationSPLC, string dealerCode, string originRouteCode, string destinationRouteCode, string productionStatusDateTime, Nullable<bool> sold, string salesColorCode, string vehicleOrderNumber, string estimatedShipDate, string bodyModel, string city, string state, string shippingInstruction, string sANumber, string specialAuthorization, string sCAC, string specialServicesCode, string merlCode, string weightUnitQualifier, string weight)
        {
            ObjectParameter eDIImportBatchIDParameter;
    
            if (eDIImportBatchID.HasValue)
            {
                eDIImportBatchIDParameter = new ObjectParameter("EDIImportBatchID", eDIImportBatchID);
            }
            else
            {
                eDIImportBatchIDParameter = new ObjectParameter("EDIImportBatchID", typeof(int));
            }
    
            ObjectParameter vINParameter;
    
            // The VIN is handled the same way as in the other inserts. Because it travels with the
            // batch ID, the same VIN can be staged under different batches without any check in
            // this method.
            if (vIN != null)
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
    
            ObjectParameter productionStatusCodeParameter;
    
            if (productionStatusCode != null)
            {
                productionStatusCodeParameter = new ObjectParameter("ProductionStatusCode", productionStatusCode);
            }
            else
            {
                productionStatusCodeParameter = new ObjectParameter("ProductionStatusCode", typeof(string));
            }
    
            ObjectParameter originSPLCParameter;
    
            if (originSPLC != null)
            {
                originSPLCParameter = new ObjectParameter("OriginSPLC", originSPLC);
            }
            else
            {
                originSPLCParameter = new ObjectParameter("OriginSPLC", typeof(string));
            }
    
            ObjectParameter destinationSPLCParameter;
    
            // Origin and destination SPLC and route codes are four separate parameters. Any one
            // may be null without affecting the others.
            if (destinationSPLC != null)
            {
                destinationSPLCParameter = new ObjectParameter("DestinationSPLC", destinationSPLC);
            }
            else
            {
                destinationSPLCParameter = new ObjectParameter("DestinationSPLC", typeof(string));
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
    
            ObjectParameter originRouteCodeParameter;
    
            if (originRouteCode != null)
            {
                originRouteCodeParameter = new ObjectParameter("OriginRouteCode", originRouteCode);
            }
            else
            {
                originRouteCodeParameter = new ObjectParameter("OriginRouteCode", typeof(string));
            }
    
            ObjectParameter destinationRouteCodeParameter;
    
            if (destinationRouteCode != null)
            {
                destinationRouteCodeParameter = new ObjectParameter("DestinationRouteCode", destinationRouteCode);
            }
            else
            {
                destinationRouteCodeParameter = new ObjectParameter("DestinationRouteCode", typeof(string));
            }
    
            ObjectParameter productionStatusDateTimeParameter;
    
            if (productionStatusDateTime != null)
            {
                // The date-time is sent as a string, so its format is whatever the caller
                // supplies. Conversion, if any, happens in the database.
                productionStatusDateTimeParameter = new ObjectParameter("ProductionStatusDateTime", productionStatusDateTime);
            }
            else
            {
                productionStatusDateTimeParameter = new ObjectParameter("ProductionStatusDateTime", typeof(string));
            }
    
            ObjectParameter soldParameter;
    
            // Sold has three states: true, false, or null. Null goes through the typeof(bool)
            // branch as NULL rather than defaulting to false.
            if (sold.HasValue)
            {
                soldParameter = new ObjectParameter("Sold", sold);
            }
            else
            {
                soldParameter = new ObjectParameter("Sold", typeof(bool));
            }
    
            ObjectParameter salesColorCodeParameter;
    
            if (salesColorCode != null)
            {
                salesColorCodeParameter = new ObjectParameter("SalesColorCode", salesColorCode);
            }
            else
            {
                salesColorCodeParameter = new ObjectParameter("SalesColorCode", typeof(string));
            }
    
            ObjectParameter vehicleOrderNumberParameter;
    
            if (vehicleOrderNumber != null)
            {
                vehicleOrderNumberParameter = new ObjectParameter("VehicleOrderNumber", vehicleOrderNumber);
            }
            else
            {
                vehicleOrderNumberParameter = new ObjectParameter("VehicleOrderNumber", typeof(string));
            }
    
            ObjectParameter estimatedShipDateParameter;
    
            if (estimatedShipDate != null)
            {
                estimatedShipDateParameter = new ObjectParameter("EstimatedShipDate", estimatedShipDate);
            }
            else
            {
                estimatedShipDateParameter = new ObjectParameter("EstimatedShipDate", typeof(string));
            }
    
            ObjectParameter bodyModelParameter;
    
            if (bodyModel != null)
            {
                bodyModelParameter = new ObjectParameter("BodyModel", bodyModel);
            }
            else
            {
                bodyModelParameter = new ObjectParameter("BodyModel", typeof(string));
            }
    
            ObjectParameter cityParameter;
    
            // City and State are plain text. Neither is checked against the other or against any
            // code list here.
            if (city != null)
            {
                cityParameter = new ObjectParameter("City", city);
            }
            else
            {
                cityParameter = new ObjectParameter("City", typeof(string));
            }
    
            ObjectParameter stateParameter;
    
            if (state != null)
            {
                stateParameter = new ObjectParameter("State", state);
            }
            else
            {
                stateParameter = new ObjectParameter("State", typeof(string));
            }
    
            ObjectParameter shippingInstructionParameter;
    
            if (shippingInstruction != null)
            {
                shippingInstructionParameter = new ObjectParameter("ShippingInstruction", shippingInstruction);
            }
            else
            {
                shippingInstructionParameter = new ObjectParameter("ShippingInstruction", typeof(string));
            }
    
            ObjectParameter sANumberParameter;
    
            if (sANumber != null)
            {
                sANumberParameter = new ObjectParameter("SANumber", sANumber);
            }
            else
            {
                sANumberParameter = new ObjectParameter("SANumber", typeof(string));
            }
    
            ObjectParameter specialAuthorizationParameter;
    
            if (specialAuthorization != null)
            {
                specialAuthorizationParameter = new ObjectParameter("SpecialAuthorization", specialAuthorization);
            }
            else
            {
                specialAuthorizationParameter = new ObjectParameter("SpecialAuthorization", typeof(string));
            }
    
            ObjectParameter sCACParameter;
    
            // SCAC appears in three methods of this class and is built the same way each time, as
            // a string that becomes NULL only when null.
            if (sCAC != null)
            {
                sCACParameter = new ObjectParameter("SCAC", sCAC);
            }
            else
            {
                sCACParameter = new ObjectParameter("SCAC", typeof(string));
            }
    
            ObjectParameter specialServicesCodeParameter;
    
            if (specialServicesCode != null)
            {
                specialServicesCodeParameter = new ObjectParameter("SpecialServicesCode", specialServicesCode);
            }
            else
            {
                specialServicesCodeParameter = new ObjectParameter("SpecialServicesCode", typeof(string));
            }
    
            ObjectParameter merlCodeParameter;
    
            if (merlCode != null)
            {
                merlCodeParameter = new ObjectParameter("MerlCode", merlCode);
            }
            else
            {
                merlCodeParameter = new ObjectParameter("MerlCode", typeof(string));
            }
    
            ObjectParameter weightUnitQualifierParameter;
    
            if (weightUnitQualifier != null)
            {
                weightUnitQualifierParameter = new ObjectParameter("WeightUnitQualifier", weightUnitQualifier);
            }
            else
            {
                weightUnitQualifierParameter = new ObjectParameter("WeightUnitQualifier", typeof(string));
            }
    
            ObjectParameter weightParameter;
    
            // Weight and its WeightUnitQualifier travel as two independent strings. This method
            // neither pairs them nor converts a value such as "1850" into a number.
            if (weight != null)
            {
                weightParameter = new ObjectParameter("Weight", weight);
            }
            else
            {
                weightParameter = new ObjectParameter("Weight", typeof(string));
            }
    
            // All twenty-four parameters follow the argument order. Adding a field means adding an
            // argument, a parameter block and an entry in this call, all with a name matching the
            // import.
            return this.ExecuteFunction<Nullable<int>>("import_spICL660ASNStageInsert", eDIImportBatchIDParameter, vINParameter, productionStatusCodeParameter, originSPLCParameter, destinationSPLCParameter, dealerCodeParameter, originRouteCodeParameter, destinationRouteCodeParameter, productionStatusDateTimeParameter, soldParameter, salesColorCodeParameter, vehicleOrderNumberParameter, estimatedShipDateParameter, bodyModelParameter, cityParameter, stateParameter, shippingInstructionParameter, sANumberParameter, specialAuthorizationParameter, sCACParameter, specialServicesCodeParameter, merlCodeParameter, weightUnitQualifierParameter, weightParameter);
        }
    
        /// <summary>
        /// Calls import_spICL660ASNStageSelectEDIImportBatchIDByStageID with one ICL660ASNStageID.
        /// If the procedure returns no rows, the ObjectResult enumerates as empty rather than being
        /// null.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spICL660ASNStageSelectEDIImportBatchIDByStageID(Nullable<int> iCL660ASNStageID)
        {
            ObjectParameter iCL660ASNStageIDParameter;
    
            if (iCL660ASNStageID.HasValue)
            {
                // Passing null sends a typed NULL ID. The procedure's handling of that case is the
                // only thing that decides what comes back.
                iCL660ASNStageIDParameter = new ObjectParameter("ICL660ASNStageID", iCL660ASNStageID);
            }
            else
            {
                iCL660ASNStageIDParameter = new ObjectParameter("ICL660ASNStageID", typeof(int));
            }
    
            return this.ExecuteFunction<Nullable<int>>("import_spICL660ASNStageSelectEDIImportBatchIDByStageID", iCL660ASNStageIDParameter);
        }
    
        /// <summary>
        /// Reads unprocessed ICL660 ASN stage rows. Like the 670 reader, it binds the name
        /// MaxRetyCount, which must stay spelled that way to match this import.
        /// </summary>
        public ObjectResult<import_spICL660ASNStageSelectUnprocessed_Result> import_spICL660ASNStageSelectUnprocessed(Nullable<int> maxRetyCount)
        {
            ObjectParameter maxRetyCountParameter;
    
            if (maxRetyCount.HasValue)
            {
                maxRetyCountParameter = new ObjectParameter("MaxRetyCount", maxRetyCount);
            }
            else
            {
                maxRetyCountParameter = new ObjectParameter("MaxRetyCount", typeof(int));
            }
    
            // The typed result rows come from the import mapping, so a column change in the
            // procedure also needs the import_spICL660ASNStageSelectUnprocessed_Result type
            // regenerated.
            return this.ExecuteFunction<import_spICL660ASNStageSelectUnprocessed_Result>("import_spICL660ASNStageSelectUnprocessed", maxRetyCountParameter);
        }
    
        /// <summary>
        /// Stages one event through import_spVesselSchedule323EventStageInsert. The first argument
        /// ties the event to its parent VesselSchedule323VesselStageID; six strings and EventDate
        /// describe the event.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spVesselSchedule323EventStageInsert(Nullable<int> vesselSchedule323VesselStageID, string portFunctionCode, string locationQualifier, string locationIdentifier, string portName, string countryCode, string eventCode, Nullable<System.DateTime> eventDate)
        {
            ObjectParameter vesselSchedule323VesselStageIDParameter;
    
            // The parent stage ID is not checked here, so an event can be sent with a null or
            // unknown parent and the procedure decides the outcome.
            if (vesselSchedule323VesselStageID.HasValue)
            {
                vesselSchedule323VesselStageIDParameter = new ObjectParameter("VesselSchedule323VesselStageID", vesselSchedule323VesselStageID);
            }
            else
            {
                vesselSchedule323VesselStageIDParameter = new ObjectParameter("VesselSchedule323VesselStageID", typeof(int));
            }
    
            ObjectParameter portFunctionCodeParameter;
    
            if (portFunctionCode != null)
            {
                portFunctionCodeParameter = new ObjectParameter("PortFunctionCode", portFunctionCode);
            }
            else
            {
                portFunctionCodeParameter = new ObjectParameter("PortFunctionCode", typeof(string));
            }
    
            ObjectParameter locationQualifierParameter;
    
            // LocationQualifier and LocationIdentifier are sent as separate strings. The qualifier
            // is not used here to interpret the identifier.
            if (locationQualifier != null)
            {
                locationQualifierParameter = new ObjectParameter("LocationQualifier", locationQualifier);
            }
            else
            {
                locationQualifierParameter = new ObjectParameter("LocationQualifier", typeof(string));
            }
    
            ObjectParameter locationIdentifierParameter;
    
            if (locationIdentifier != null)
            {
                locationIdentifierParameter = new ObjectParameter("LocationIdentifier", locationIdentifier);
            }
            else
            {
                locationIdentifierParameter = new ObjectParameter("LocationIdentifier", typeof(string));
            }
    
            ObjectParameter portNameParameter;
    
            if (portName != null)
            {
                portNameParameter = new ObjectParameter("PortName", portName);
            }
            else
            {
                portNameParameter = new ObjectParameter("PortName", typeof(string));
            }
    
            ObjectParameter countryCodeParameter;
    
            if (countryCode != null)
            {
                countryCodeParameter = new ObjectParameter("CountryCode", countryCode);
            }
            else
            {
                countryCodeParameter = new ObjectParameter("CountryCode", typeof(string));
            }
    
            ObjectParameter eventCodeParameter;
    
            if (eventCode != null)
            {
                eventCodeParameter = new ObjectParameter("EventCode", eventCode);
            }
            else
            {
                eventCodeParameter = new ObjectParameter("EventCode", typeof(string));
            }
    
            ObjectParameter eventDateParameter;
    
            if (eventDate.HasValue)
            {
                // EventDate is passed as the full DateTime. A null becomes a typed DateTime NULL
                // instead of a default date.
                eventDateParameter = new ObjectParameter("EventDate", eventDate);
            }
            else
            {
                eventDateParameter = new ObjectParameter("EventDate", typeof(System.DateTime));
            }
    
            return this.ExecuteFunction<Nullable<int>>("import_spVesselSchedule323EventStageInsert", vesselSchedule323VesselStageIDParameter, portFunctionCodeParameter, locationQualifierParameter, locationIdentifierParameter, portNameParameter, countryCodeParameter, eventCodeParameter, eventDateParameter);
        }
    
        /// <summary>
        /// Unlike the other select-unprocessed wrappers, this one takes no retry count. Its only
        /// argument is a VesselSchedule323VesselStageID, so events are read for one parent stage
        /// row per call.
        /// </summary>
        public ObjectResult<import_spVesselSchedule323EventStageSelectUnprocessed_Result> import_spVesselSchedule323EventStageSelectUnprocessed(Nullable<int> vesselSchedule323VesselStageID)
        {
            ObjectParameter vesselSchedule323VesselStageIDParameter;
    
            if (vesselSchedule323VesselStageID.HasValue)
            {
                vesselSchedule323VesselStageIDParameter = new ObjectParameter("VesselSchedule323VesselStageID", vesselSchedule323VesselStageID);
            }
            else
            {
                vesselSchedule323VesselStageIDParameter = new ObjectParameter("VesselSchedule323VesselStageID", typeof(int));
            }
    
            // Each call runs the procedure once. Reading events for several parent rows takes one
            // call and one enumeration per parent.
            return this.ExecuteFunction<import_spVesselSchedule323EventStageSelectUnprocessed_Result>("import_spVesselSchedule323EventStageSelectUnprocessed", vesselSchedule323VesselStageIDParameter);
        }
    }
}
