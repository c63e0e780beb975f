/*
 * Stages incoming records and reads them back by calling database stored procedures through Entity
 * Framework function imports, as one part of a partial context class. Each method turns its C#
 * arguments into named ObjectParameter instances and hands them, with the procedure name, to
 * ExecuteFunction. A null argument becomes a parameter that carries only its type. Five methods
 * insert one staged row each and return nullable decimals. Four methods send a maximum retry count
 * and return typed result rows. The methods keep no state of their own besides the context, and
 * none of them has to be called before another.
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
        /// Sends one row's eight fields to import_spBelviriaR09StageInsert and returns the
        /// nullable-decimal column that the procedure yields, one value per row it returns. Any
        /// argument may be null. Nothing is checked, trimmed or converted here, so validating
        /// values is left to the caller or the procedure.
        /// </summary>
        public ObjectResult<Nullable<decimal>> import_spBelviriaR09StageInsert(string vIN, string shipDate, string shipTime, string truckBillofLading, string truckVendorCode, string destinationCode, string shipmentAutorizationCode, Nullable<int> eDIImportBatchID)
        {
            // A non-null string is wrapped with its value. A null string becomes a parameter built
            // from its CLR type alone, which Entity Framework sends as a database null. The type
            // is given because there is no value to infer it from. Every parameter in this file
            // follows the same two-branch pattern.
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
    
            // ShipDate and ShipTime are plain strings, unlike the DateTime dates in the other
            // inserts. They are passed on exactly as received with no parsing, so a badly
            // formatted value is not caught here and surfaces only if the procedure rejects it.
            var shipDateParameter = shipDate != null ?
                new ObjectParameter("ShipDate", shipDate) :
                new ObjectParameter("ShipDate", typeof(string));
    
            var shipTimeParameter = shipTime != null ?
                new ObjectParameter("ShipTime", shipTime) :
                new ObjectParameter("ShipTime", typeof(string));
    
            var truckBillofLadingParameter = truckBillofLading != null ?
                new ObjectParameter("TruckBillofLading", truckBillofLading) :
                new ObjectParameter("TruckBillofLading", typeof(string));
    
            var truckVendorCodeParameter = truckVendorCode != null ?
                new ObjectParameter("TruckVendorCode", truckVendorCode) :
                new ObjectParameter("TruckVendorCode", typeof(string));
    
            var destinationCodeParameter = destinationCode != null ?
                new ObjectParameter("DestinationCode", destinationCode) :
                new ObjectParameter("DestinationCode", typeof(string));
    
            var shipmentAutorizationCodeParameter = shipmentAutorizationCode != null ?
                new ObjectParameter("ShipmentAutorizationCode", shipmentAutorizationCode) :
                new ObjectParameter("ShipmentAutorizationCode", typeof(string));
    
            // With a value, the nullable is wrapped as is and carries an int. When it is empty,
            // the parameter is typed int so the procedure still receives its EDIImportBatchID
            // slot, holding a null.
            var eDIImportBatchIDParameter = eDIImportBatchID.HasValue ?
                new ObjectParameter("EDIImportBatchID", eDIImportBatchID) :
                new ObjectParameter("EDIImportBatchID", typeof(int));
            // The quoted procedure name must match a function import declared in the model, and
            // each quoted parameter name must match one of that import's parameters. Renaming a C#
            // argument is harmless, but editing a quoted name makes the call fail at run time.
            return ExecuteFunction<Nullable<decimal>>("import_spBelviriaR09StageInsert", vINParameter, shipDateParameter, shipTimeParameter, truckBillofLadingParameter, truckVendorCodeParameter, destinationCodeParameter, shipmentAutorizationCodeParameter, eDIImportBatchIDParameter);
        }
    
        /// <summary>
        /// Stages one row of fourteen fields through import_spGMOEMStageInsert and returns the
        /// procedure's nullable-decimal column. Here the batch key goes out under the name
        /// EDIBatchID, while the Belviria insert uses EDIImportBatchID. Code copied between the two
        /// methods must keep each name as written.
        /// </summary>
        public ObjectResult<Nullable<decimal>> import_spGMOEMStageInsert(string vIN, string dealerCode, string sPLC, string sCAC, Nullable<System.DateTime> workDate, string agencySCAC, string bayLocation, string surveyType, string railCar, string unitPosition, string area, string type, string severity, Nullable<int> eDIBatchID)
        {
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
    
            var dealerCodeParameter = dealerCode != null ?
                new ObjectParameter("DealerCode", dealerCode) :
                new ObjectParameter("DealerCode", typeof(string));
    
            var sPLCParameter = sPLC != null ?
                new ObjectParameter("SPLC", sPLC) :
                new ObjectParameter("SPLC", typeof(string));
    
            var sCACParameter = sCAC != null ?
                new ObjectParameter("SCAC", sCAC) :
                new ObjectParameter("SCAC", typeof(string));
    
            // WorkDate is a real nullable DateTime here, so the database receives a typed date
            // rather than text. An empty value becomes a null typed as DateTime, not a default
            // date.
            var workDateParameter = workDate.HasValue ?
                new ObjectParameter("WorkDate", workDate) :
                new ObjectParameter("WorkDate", typeof(System.DateTime));
    
            var agencySCACParameter = agencySCAC != null ?
                new ObjectParameter("AgencySCAC", agencySCAC) :
                new ObjectParameter("AgencySCAC", typeof(string));
    
            var bayLocationParameter = bayLocation != null ?
                new ObjectParameter("BayLocation", bayLocation) :
                new ObjectParameter("BayLocation", typeof(string));
    
            var surveyTypeParameter = surveyType != null ?
                new ObjectParameter("SurveyType", surveyType) :
                new ObjectParameter("SurveyType", typeof(string));
    
            var railCarParameter = railCar != null ?
                new ObjectParameter("RailCar", railCar) :
                new ObjectParameter("RailCar", typeof(string));
    
            var unitPositionParameter = unitPosition != null ?
                new ObjectParameter("UnitPosition", unitPosition) :
                new ObjectParameter("UnitPosition", typeof(string));
    
            var areaParameter = area != null ?
                new ObjectParameter("Area", area) :
                new ObjectParameter("Area", typeof(string));
    
            var typeParameter = type != null ?
                new ObjectParameter("Type", type) :
                new ObjectParameter("Type", typeof(string));
    
            var severityParameter = severity != null ?
                new ObjectParameter("Severity", severity) :
                new ObjectParameter("Severity", typeof(string));
    
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new ObjectParameter("EDIBatchID", eDIBatchID) :
                new ObjectParameter("EDIBatchID", typeof(int));
            // All fourteen parameters are passed in signature order. The SCAC and AgencySCAC
            // parameters are separate inputs; neither is derived from the other here.
            return ExecuteFunction<Nullable<decimal>>("import_spGMOEMStageInsert", vINParameter, dealerCodeParameter, sPLCParameter, sCACParameter, workDateParameter, agencySCACParameter, bayLocationParameter, surveyTypeParameter, railCarParameter, unitPositionParameter, areaParameter, typeParameter, severityParameter, eDIBatchIDParameter);
        }
    
        /// <summary>
        /// Calls import_spGMOEMStageSelectUnprocessedRecords with a single MaxRetryCount argument
        /// and materialises each returned row as an
        /// import_spGMOEMStageSelectUnprocessedRecords_Result. A null count is sent as a database
        /// null, not as zero. How a null or a given number limits the rows is decided inside the
        /// procedure, not in this method.
        /// </summary>
        public ObjectResult<import_spGMOEMStageSelectUnprocessedRecords_Result> import_spGMOEMStageSelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            var maxRetryCountParameter = maxRetryCount.HasValue ?
                new ObjectParameter("MaxRetryCount", maxRetryCount) :
                new ObjectParameter("MaxRetryCount", typeof(int));
            // The returned ObjectResult reads rows from the executed command and, like any
            // ObjectResult, can be enumerated only once. Callers that need the rows twice must
            // copy them, for example into a list, before iterating again.
            return ExecuteFunction<import_spGMOEMStageSelectUnprocessedRecords_Result>("import_spGMOEMStageSelectUnprocessedRecords", maxRetryCountParameter);
        }

        /// <summary>
        /// Stages one event through import_spStagedForShipmentStageInsert from fifteen inputs, most
        /// of them nullable integer keys and dates. It returns the procedure's nullable-decimal
        /// column. Unlike the other inserts, this one takes no VIN string and sends a VINToken
        /// instead.
        /// </summary>
        public ObjectResult<Nullable<decimal>> import_spStagedForShipmentStageInsert(Nullable<int> casperSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, string vINToken, Nullable<int> parkZoneID, string bayLocation, Nullable<int> destinationLocationID, Nullable<int> eventTypeID, Nullable<int> eventSourceID, Nullable<int> dQCReprocessCount, Nullable<int> carrierID)
        {
            var casperSourceIDParameter = casperSourceID.HasValue ?
                new ObjectParameter("CasperSourceID", casperSourceID) :
                new ObjectParameter("CasperSourceID", typeof(int));
    
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            var workDateParameter = workDate.HasValue ?
                new ObjectParameter("WorkDate", workDate) :
                new ObjectParameter("WorkDate", typeof(System.DateTime));
    
            // Shift is an int in this method but a short in the PDT insert. Each null fallback
            // uses the type that matches its own method's argument, so keep the two in step when
            // editing either one.
            var shiftParameter = shift.HasValue ?
                new ObjectParameter("Shift", shift) :
                new ObjectParameter("Shift", typeof(int));
    
            // The argument is written @operator because operator is a C# keyword. The database
            // parameter is still named Operator, without the at sign.
            var operatorParameter = @operator != null ?
                new ObjectParameter("Operator", @operator) :
                new ObjectParameter("Operator", typeof(string));
    
            var eventDateParameter = eventDate.HasValue ?
                new ObjectParameter("EventDate", eventDate) :
                new ObjectParameter("EventDate", typeof(System.DateTime));
    
            // TZOffset travels as a decimal, so a value such as 5.5 or -3.5 reaches the procedure
            // with its fraction intact. A missing offset is sent as a null typed decimal rather
            // than as 0.
            var tZOffsetParameter = tZOffset.HasValue ?
                new ObjectParameter("TZOffset", tZOffset) :
                new ObjectParameter("TZOffset", typeof(decimal));
    
            var vINTokenParameter = vINToken != null ?
                new ObjectParameter("VINToken", vINToken) :
                new ObjectParameter("VINToken", typeof(string));

            var parkZoneIDParameter = parkZoneID.HasValue ?
                new ObjectParameter("ParkZoneID", parkZoneID) :
                new ObjectParameter("ParkZoneID", typeof(int));
    
            var bayLocationParameter = bayLocation != null ?
                new ObjectParameter("BayLocation", bayLocation) :
                new ObjectParameter("BayLocation", typeof(string));

            var destinationLocationIDParameter = destinationLocationID.HasValue ?
                new ObjectParameter("DestinationLocationID", destinationLocationID) :
                new ObjectParameter("DestinationLocationID", typeof(int));

            var eventTypeIDParameter = eventTypeID.HasValue ?
                new ObjectParameter("EventTypeID", eventTypeID) :
                new ObjectParameter("EventTypeID", typeof(int));

            var eventSourceIDParameter = eventSourceID.HasValue ?
                new ObjectParameter("EventSourceID", eventSourceID) :
                new ObjectParameter("EventSourceID", typeof(int));

            // DQCReprocessCount is supplied by the caller and forwarded untouched. This method
            // neither increments it nor compares it with any retry limit.
            var dQCReprocessCountParameter = dQCReprocessCount.HasValue ?
                new ObjectParameter("DQCReprocessCount", dQCReprocessCount) :
                new ObjectParameter("DQCReprocessCount", typeof(int));

            var carrierIDParameter = carrierID.HasValue ?
                new ObjectParameter("CarrierID", carrierID) :
                new ObjectParameter("CarrierID", typeof(int));

            // Fifteen parameters are passed in signature order. Each name must match the function
            // import for import_spStagedForShipmentStageInsert.
            return ExecuteFunction<Nullable<decimal>>("import_spStagedForShipmentStageInsert", casperSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, vINTokenParameter, parkZoneIDParameter, bayLocationParameter, destinationLocationIDParameter, eventTypeIDParameter, eventSourceIDParameter, dQCReprocessCountParameter, carrierIDParameter);
        }
    
        /// <summary>
        /// Calls import_spStagedForShipmentStageSelectUnprocessedRecords with MaxRetryCount, sent
        /// as a database null when absent. It maps each returned row to
        /// import_spStagedForShipmentStageSelectUnprocessedRecords_Result, a separate result type
        /// from the GMOEM select's, so their columns can differ.
        /// </summary>
        public ObjectResult<import_spStagedForShipmentStageSelectUnprocessedRecords_Result> import_spStagedForShipmentStageSelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            var maxRetryCountParameter = maxRetryCount.HasValue ?
                new ObjectParameter("MaxRetryCount", maxRetryCount) :
                new ObjectParameter("MaxRetryCount", typeof(int));
            // As with the other selects, the result can be enumerated only once. Iterating it a
            // second time throws rather than re-running the procedure.
            return ExecuteFunction<import_spStagedForShipmentStageSelectUnprocessedRecords_Result>("import_spStagedForShipmentStageSelectUnprocessedRecords", maxRetryCountParameter);
        }
    
        /// <summary>
        /// Stages one record of thirty-three fields through import_spPDTStageInsert and returns the
        /// procedure's nullable-decimal column. Most fields are strings grouped as area, type and
        /// severity pairs, each with a Sub companion, plus custom, file and location fields. Every
        /// one of them may be null.
        /// </summary>
        public ObjectResult<Nullable<decimal>> import_spPDTStageInsert(Nullable<int> pDTRejectID, Nullable<int> companyID, Nullable<int> locationID, string vIN, Nullable<System.DateTime> workDate, Nullable<System.DateTime> entryDate, string surveyType, string inspector1, string inspector2, string inspector3, Nullable<short> shift, string dmgArea, string dmgAreaSub, string dmgType, string dmgTypeSub, string dmgSeverity, string dmgSeveritySub, string dmgCause, string dmgClaimType, string headerCustom1, string headerCustom2, string sCAC, string errorMsg, string dmgCustom1, string dmgCustom2, string pDTSerial, string pDTFileName, string customerGroupCode, string parkZone, string parkBay, string possessor, string token, Nullable<System.DateTime> pDTCreateDate)
        {
            // PDTRejectID is an ordinary nullable input here. Nothing in this method assigns it or
            // links it to the possessor reject insert.
            var pDTRejectIDParameter = pDTRejectID.HasValue ?
                new ObjectParameter("PDTRejectID", pDTRejectID) :
                new ObjectParameter("PDTRejectID", typeof(int));
    
            var companyIDParameter = companyID.HasValue ?
                new ObjectParameter("CompanyID", companyID) :
                new ObjectParameter("CompanyID", typeof(int));
    
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
    
            var workDateParameter = workDate.HasValue ?
                new ObjectParameter("WorkDate", workDate) :
                new ObjectParameter("WorkDate", typeof(System.DateTime));
    
            var entryDateParameter = entryDate.HasValue ?
                new ObjectParameter("EntryDate", entryDate) :
                new ObjectParameter("EntryDate", typeof(System.DateTime));
    
            var surveyTypeParameter = surveyType != null ?
                new ObjectParameter("SurveyType", surveyType) :
                new ObjectParameter("SurveyType", typeof(string));
    
            var inspector1Parameter = inspector1 != null ?
                new ObjectParameter("Inspector1", inspector1) :
                new ObjectParameter("Inspector1", typeof(string));
    
            var inspector2Parameter = inspector2 != null ?
                new ObjectParameter("Inspector2", inspector2) :
                new ObjectParameter("Inspector2", typeof(string));
    
            var inspector3Parameter = inspector3 != null ?
                new ObjectParameter("Inspector3", inspector3) :
                new ObjectParameter("Inspector3", typeof(string));
    
            // The null fallback uses typeof(short) so the parameter type matches the short
            // argument. If the argument type changes, this fallback type must change with it.
            var shiftParameter = shift.HasValue ?
                new ObjectParameter("Shift", shift) :
                new ObjectParameter("Shift", typeof(short));
    
            var dmgAreaParameter = dmgArea != null ?
                new ObjectParameter("DmgArea", dmgArea) :
                new ObjectParameter("DmgArea", typeof(string));
    
            var dmgAreaSubParameter = dmgAreaSub != null ?
                new ObjectParameter("DmgAreaSub", dmgAreaSub) :
                new ObjectParameter("DmgAreaSub", typeof(string));
    
            var dmgTypeParameter = dmgType != null ?
                new ObjectParameter("DmgType", dmgType) :
                new ObjectParameter("DmgType", typeof(string));
    
            var dmgTypeSubParameter = dmgTypeSub != null ?
                new ObjectParameter("DmgTypeSub", dmgTypeSub) :
                new ObjectParameter("DmgTypeSub", typeof(string));
    
            var dmgSeverityParameter = dmgSeverity != null ?
                new ObjectParameter("DmgSeverity", dmgSeverity) :
                new ObjectParameter("DmgSeverity", typeof(string));
    
            var dmgSeveritySubParameter = dmgSeveritySub != null ?
                new ObjectParameter("DmgSeveritySub", dmgSeveritySub) :
                new ObjectParameter("DmgSeveritySub", typeof(string));
    
            var dmgCauseParameter = dmgCause != null ?
                new ObjectParameter("DmgCause", dmgCause) :
                new ObjectParameter("DmgCause", typeof(string));
    
            var dmgClaimTypeParameter = dmgClaimType != null ?
                new ObjectParameter("DmgClaimType", dmgClaimType) :
                new ObjectParameter("DmgClaimType", typeof(string));
    
            var headerCustom1Parameter = headerCustom1 != null ?
                new ObjectParameter("HeaderCustom1", headerCustom1) :
                new ObjectParameter("HeaderCustom1", typeof(string));
    
            var headerCustom2Parameter = headerCustom2 != null ?
                new ObjectParameter("HeaderCustom2", headerCustom2) :
                new ObjectParameter("HeaderCustom2", typeof(string));
    
            var sCACParameter = sCAC != null ?
                new ObjectParameter("SCAC", sCAC) :
                new ObjectParameter("SCAC", typeof(string));
    
            // ErrorMsg is sent as an input like any other field. This method does not fill it and
            // does not read anything back from it.
            var errorMsgParameter = errorMsg != null ?
                new ObjectParameter("ErrorMsg", errorMsg) :
                new ObjectParameter("ErrorMsg", typeof(string));
    
            var dmgCustom1Parameter = dmgCustom1 != null ?
                new ObjectParameter("DmgCustom1", dmgCustom1) :
                new ObjectParameter("DmgCustom1", typeof(string));
    
            var dmgCustom2Parameter = dmgCustom2 != null ?
                new ObjectParameter("DmgCustom2", dmgCustom2) :
                new ObjectParameter("DmgCustom2", typeof(string));
    
            var pDTSerialParameter = pDTSerial != null ?
                new ObjectParameter("PDTSerial", pDTSerial) :
                new ObjectParameter("PDTSerial", typeof(string));
    
            var pDTFileNameParameter = pDTFileName != null ?
                new ObjectParameter("PDTFileName", pDTFileName) :
                new ObjectParameter("PDTFileName", typeof(string));
    
            var customerGroupCodeParameter = customerGroupCode != null ?
                new ObjectParameter("CustomerGroupCode", customerGroupCode) :
                new ObjectParameter("CustomerGroupCode", typeof(string));
    
            var parkZoneParameter = parkZone != null ?
                new ObjectParameter("ParkZone", parkZone) :
                new ObjectParameter("ParkZone", typeof(string));
    
            var parkBayParameter = parkBay != null ?
                new ObjectParameter("ParkBay", parkBay) :
                new ObjectParameter("ParkBay", typeof(string));
    
            var possessorParameter = possessor != null ?
                new ObjectParameter("Possessor", possessor) :
                new ObjectParameter("Possessor", typeof(string));
    
            var pDTCreateDateParameter = pDTCreateDate.HasValue ?
                new ObjectParameter("PDTCreateDate", pDTCreateDate) :
                new ObjectParameter("PDTCreateDate", typeof(System.DateTime));
            // Token is built after PDTCreateDate but listed before it in the call below. The order
            // in which parameters are built has no effect on the call.
            var tokenParameter = token != null ?
                new ObjectParameter("Token", token) :
                new ObjectParameter("Token", typeof(string));


            // The argument list ends with Token and then PDTCreateDate, reversing the signature
            // order of those two. Each of the thirty-three names must still match the function
            // import.
            return ExecuteFunction<Nullable<decimal>>("import_spPDTStageInsert", pDTRejectIDParameter, companyIDParameter, locationIDParameter, vINParameter, workDateParameter, entryDateParameter, surveyTypeParameter, inspector1Parameter, inspector2Parameter, inspector3Parameter, shiftParameter, dmgAreaParameter, dmgAreaSubParameter, dmgTypeParameter, dmgTypeSubParameter, dmgSeverityParameter, dmgSeveritySubParameter, dmgCauseParameter, dmgClaimTypeParameter, headerCustom1Parameter, headerCustom2Parameter, sCACParameter, errorMsgParameter, dmgCustom1Parameter, dmgCustom2Parameter, pDTSerialParameter, pDTFileNameParameter, customerGroupCodeParameter, parkZoneParameter, parkBayParameter, possessorParameter, tokenParameter, pDTCreateDateParameter);
        }
    
        /// <summary>
        /// Stages one rejected record of thirteen fields through
        /// import_spPossessorRejectStageInsert and returns the procedure's nullable-decimal column.
        /// Its three DateTime arguments (departure, upload and creation) are passed through
        /// unchanged, with no time zone conversion here.
        /// </summary>
        public ObjectResult<Nullable<decimal>> import_spPossessorRejectStageInsert(Nullable<int> possessorRejectID, string manufacturerCode, string origin, string destination, string possessor, Nullable<System.DateTime> departureDate, string vIN, string unitPosition, string bOL, string dealerCode, Nullable<System.DateTime> uploadDate, string errorMsg, Nullable<System.DateTime> possessorRejectCreateDate)
        {
            var possessorRejectIDParameter = possessorRejectID.HasValue ?
                new ObjectParameter("PossessorRejectID", possessorRejectID) :
                new ObjectParameter("PossessorRejectID", typeof(int));
    
            var manufacturerCodeParameter = manufacturerCode != null ?
                new ObjectParameter("ManufacturerCode", manufacturerCode) :
                new ObjectParameter("ManufacturerCode", typeof(string));
    
            var originParameter = origin != null ?
                new ObjectParameter("Origin", origin) :
                new ObjectParameter("Origin", typeof(string));
    
            var destinationParameter = destination != null ?
                new ObjectParameter("Destination", destination) :
                new ObjectParameter("Destination", typeof(string));
    
            var possessorParameter = possessor != null ?
                new ObjectParameter("Possessor", possessor) :
                new ObjectParameter("Possessor", typeof(string));
    
            var departureDateParameter = departureDate.HasValue ?
                new ObjectParameter("DepartureDate", departureDate) :
                new ObjectParameter("DepartureDate", typeof(System.DateTime));
    
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
    
            var unitPositionParameter = unitPosition != null ?
                new ObjectParameter("UnitPosition", unitPosition) :
                new ObjectParameter("UnitPosition", typeof(string));
    
            // "BOL" is the procedure's parameter name. The Belviria insert uses "TruckBillofLading"
            // for its own procedure, so the two are not interchangeable.
            var bOLParameter = bOL != null ?
                new ObjectParameter("BOL", bOL) :
                new ObjectParameter("BOL", typeof(string));
    
            // DealerCode appears here and in the GMOEM insert, each time under the same parameter
            // name but for a different procedure.
            var dealerCodeParameter = dealerCode != null ?
                new ObjectParameter("DealerCode", dealerCode) :
                new ObjectParameter("DealerCode", typeof(string));
    
            var uploadDateParameter = uploadDate.HasValue ?
                new ObjectParameter("UploadDate", uploadDate) :
                new ObjectParameter("UploadDate", typeof(System.DateTime));
    
            var errorMsgParameter = errorMsg != null ?
                new ObjectParameter("ErrorMsg", errorMsg) :
                new ObjectParameter("ErrorMsg", typeof(string));
    
            var possessorRejectCreateDateParameter = possessorRejectCreateDate.HasValue ?
                new ObjectParameter("PossessorRejectCreateDate", possessorRejectCreateDate) :
                new ObjectParameter("PossessorRejectCreateDate", typeof(System.DateTime));
    
            // All thirteen parameters are passed in signature order.
            return ExecuteFunction<Nullable<decimal>>("import_spPossessorRejectStageInsert", possessorRejectIDParameter, manufacturerCodeParameter, originParameter, destinationParameter, possessorParameter, departureDateParameter, vINParameter, unitPositionParameter, bOLParameter, dealerCodeParameter, uploadDateParameter, errorMsgParameter, possessorRejectCreateDateParameter);
        }
    
        /// <summary>
        /// Calls import_spPDTStageSelectUnprocessedRecords with MaxRetryCount. Its result type is
        /// spPDTStageSelectUnprocessedRecords_Result, which lacks the import_ prefix that the
        /// procedure name and the other result types carry. Search for that exact name when its
        /// columns need changing.
        /// </summary>
        public ObjectResult<spPDTStageSelectUnprocessedRecords_Result> import_spPDTStageSelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            var maxRetryCountParameter = maxRetryCount.HasValue ?
                new ObjectParameter("MaxRetryCount", maxRetryCount) :
                new ObjectParameter("MaxRetryCount", typeof(int));
            // An empty MaxRetryCount reaches the procedure as a null typed int, exactly as in the
            // other three selects.
            return ExecuteFunction<spPDTStageSelectUnprocessedRecords_Result>("import_spPDTStageSelectUnprocessedRecords", maxRetryCountParameter);
        }
    
        /// <summary>
        /// Calls import_spPossessorRejectStageSelectUnprocessedRecords with MaxRetryCount and maps
        /// each returned row to import_spPossessorRejectStageSelectUnprocessedRecords_Result. It is
        /// built the same way as the other three selects: one parameter, null sent as a database
        /// null.
        /// </summary>
        public ObjectResult<import_spPossessorRejectStageSelectUnprocessedRecords_Result> import_spPossessorRejectStageSelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            var maxRetryCountParameter = maxRetryCount.HasValue ?
                new ObjectParameter("MaxRetryCount", maxRetryCount) :
                new ObjectParameter("MaxRetryCount", typeof(int));
            // As with every ObjectResult here, the rows can be read only once. The procedure runs
            // when this call is made, not when enumeration starts.
            return ExecuteFunction<import_spPossessorRejectStageSelectUnprocessedRecords_Result>("import_spPossessorRejectStageSelectUnprocessedRecords", maxRetryCountParameter);
        }
    }
}
