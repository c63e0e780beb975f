/*
 * Wraps database stored procedures for an EDI import as typed methods on a partial context class.
 * They cover a GM928 header staging insert, a detail fetch by header stage ID, a raw file line
 * insert, a general inspection staging insert, a select of unprocessed inspection records, and an
 * image fetch and insert keyed by a Casper source ID. Every method follows one pattern: each
 * argument becomes an ObjectParameter named after the procedure parameter, and the inherited
 * ExecuteFunction then runs the procedure by name and returns an ObjectResult. A null argument
 * becomes a typed parameter with no value. The methods keep no state of their own beyond the
 * context, so any ordering between calls and any passing of keys from one call to another is up to
 * callers.
 */
namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    using System;
    using System.Data.EntityClient;
    using System.Data.Objects;
    using System.Data.Objects.DataClasses;
    using Melsabex.RALDERIA.EltaVik.EDI.Entity;
    
    public partial class EDIFVSCMS_Import_Entities : BaseContext
    {
        /// <summary>
        /// Sends one GM928 header row of 34 values to import_spGM928HeaderStageInsert and returns
        /// whatever the procedure yields as nullable decimals. Note that this decimal result type
        /// differs from the nullable int header stage ID taken by the detail fetch below, so a
        /// caller that feeds one into the other must convert it. Interchange date and time arrive
        /// as strings and go through untouched, while inspection and waybill dates are DateTime
        /// values.
        /// </summary>
        public ObjectResult<Nullable<decimal>> import_spGM928HeaderStageInsert(Nullable<int> eDIPartnerID, string interchangeSenderID, string interchangeControlNumber, string inspectionAgency, Nullable<System.DateTime> inspectionDate, string surveyType, string rampCode, string cityName, string state, string inspectorIdentityCode, string inspectionLocationCode, string senderCode, string sCAC, string equipmentInitial, string equipmentNumber, Nullable<System.DateTime> railroadWaybillDate, string sealStatusCode, string carTypeCode, string vIN, string deckPositionCode, string dealerCode, string routeCode, string bayLocation, string automotiveManufacturersCode, string factoryCarOrderNumber, string vesselStowageLocation, Nullable<int> importBatchID, string identificationCodeQualifier, string applicationReceiverCode, string interchangeDate, string interchangeTime, string transactionSetControlNumber, string applicationSenderCode, string dataInterchangeControlNumber)
        {
            // Pattern used for every nullable value type: if the argument has a value it is sent
            // as is, otherwise a parameter typed as int with no value is created, which reaches
            // the procedure as NULL. Zero counts as a value, so an eDIPartnerID of 0 is sent as 0,
            // not as NULL.
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new ObjectParameter("EDIPartnerID", typeof(int));
    
            // Pattern used for every string: only null becomes a valueless typed parameter. An
            // empty string is not null, so "" is sent as an empty string rather than NULL, and no
            // trimming or length check happens here.
            var interchangeSenderIDParameter = interchangeSenderID != null ?
                new ObjectParameter("InterchangeSenderID", interchangeSenderID) :
                new ObjectParameter("InterchangeSenderID", typeof(string));
    
            var interchangeControlNumberParameter = interchangeControlNumber != null ?
                new ObjectParameter("InterchangeControlNumber", interchangeControlNumber) :
                new ObjectParameter("InterchangeControlNumber", typeof(string));
    
            var inspectionAgencyParameter = inspectionAgency != null ?
                new ObjectParameter("InspectionAgency", inspectionAgency) :
                new ObjectParameter("InspectionAgency", typeof(string));
    
            // Passing typeof(System.DateTime) when the date is missing keeps the parameter's type
            // known even though it carries no value, so the call still matches the procedure's
            // date parameter.
            var inspectionDateParameter = inspectionDate.HasValue ?
                new ObjectParameter("InspectionDate", inspectionDate) :
                new ObjectParameter("InspectionDate", typeof(System.DateTime));
    
            var surveyTypeParameter = surveyType != null ?
                new ObjectParameter("SurveyType", surveyType) :
                new ObjectParameter("SurveyType", typeof(string));
    
            var rampCodeParameter = rampCode != null ?
                new ObjectParameter("RampCode", rampCode) :
                new ObjectParameter("RampCode", typeof(string));
    
            var cityNameParameter = cityName != null ?
                new ObjectParameter("CityName", cityName) :
                new ObjectParameter("CityName", typeof(string));
    
            var stateParameter = state != null ?
                new ObjectParameter("State", state) :
                new ObjectParameter("State", typeof(string));
    
            var inspectorIdentityCodeParameter = inspectorIdentityCode != null ?
                new ObjectParameter("InspectorIdentityCode", inspectorIdentityCode) :
                new ObjectParameter("InspectorIdentityCode", typeof(string));
    
            var inspectionLocationCodeParameter = inspectionLocationCode != null ?
                new ObjectParameter("InspectionLocationCode", inspectionLocationCode) :
                new ObjectParameter("InspectionLocationCode", typeof(string));
    
            var senderCodeParameter = senderCode != null ?
                new ObjectParameter("SenderCode", senderCode) :
                new ObjectParameter("SenderCode", typeof(string));
    
            // SCAC is passed exactly as given; the same string-to-parameter rule as the fields
            // above applies, with no case or format normalisation.
            var sCACParameter = sCAC != null ?
                new ObjectParameter("SCAC", sCAC) :
                new ObjectParameter("SCAC", typeof(string));
    
            var equipmentInitialParameter = equipmentInitial != null ?
                new ObjectParameter("EquipmentInitial", equipmentInitial) :
                new ObjectParameter("EquipmentInitial", typeof(string));
    
            var equipmentNumberParameter = equipmentNumber != null ?
                new ObjectParameter("EquipmentNumber", equipmentNumber) :
                new ObjectParameter("EquipmentNumber", typeof(string));
    
            // Waybill date follows the same nullable rule as the inspection date: a missing value
            // becomes a typed DateTime parameter with no value.
            var railroadWaybillDateParameter = railroadWaybillDate.HasValue ?
                new ObjectParameter("RailroadWaybillDate", railroadWaybillDate) :
                new ObjectParameter("RailroadWaybillDate", typeof(System.DateTime));
    
            var sealStatusCodeParameter = sealStatusCode != null ?
                new ObjectParameter("SealStatusCode", sealStatusCode) :
                new ObjectParameter("SealStatusCode", typeof(string));
    
            var carTypeCodeParameter = carTypeCode != null ?
                new ObjectParameter("CarTypeCode", carTypeCode) :
                new ObjectParameter("CarTypeCode", typeof(string));
    
            // The VIN string is sent unchanged; nothing here checks its length or characters, so
            // any validation rests with the procedure.
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
    
            var deckPositionCodeParameter = deckPositionCode != null ?
                new ObjectParameter("DeckPositionCode", deckPositionCode) :
                new ObjectParameter("DeckPositionCode", typeof(string));
    
            var dealerCodeParameter = dealerCode != null ?
                new ObjectParameter("DealerCode", dealerCode) :
                new ObjectParameter("DealerCode", typeof(string));
    
            var routeCodeParameter = routeCode != null ?
                new ObjectParameter("RouteCode", routeCode) :
                new ObjectParameter("RouteCode", typeof(string));
    
            var bayLocationParameter = bayLocation != null ?
                new ObjectParameter("BayLocation", bayLocation) :
                new ObjectParameter("BayLocation", typeof(string));
    
            var automotiveManufacturersCodeParameter = automotiveManufacturersCode != null ?
                new ObjectParameter("AutomotiveManufacturersCode", automotiveManufacturersCode) :
                new ObjectParameter("AutomotiveManufacturersCode", typeof(string));
    
            var factoryCarOrderNumberParameter = factoryCarOrderNumber != null ?
                new ObjectParameter("FactoryCarOrderNumber", factoryCarOrderNumber) :
                new ObjectParameter("FactoryCarOrderNumber", typeof(string));
    
            var vesselStowageLocationParameter = vesselStowageLocation != null ?
                new ObjectParameter("VesselStowageLocation", vesselStowageLocation) :
                new ObjectParameter("VesselStowageLocation", typeof(string));
    
            // ImportBatchID is the one value in this call that ties the header to an import batch;
            // 0 is sent as 0 and only a null argument becomes NULL.
            var importBatchIDParameter = importBatchID.HasValue ?
                new ObjectParameter("ImportBatchID", importBatchID) :
                new ObjectParameter("ImportBatchID", typeof(int));
    
            var identificationCodeQualifierParameter = identificationCodeQualifier != null ?
                new ObjectParameter("IdentificationCodeQualifier", identificationCodeQualifier) :
                new ObjectParameter("IdentificationCodeQualifier", typeof(string));
    
            var applicationReceiverCodeParameter = applicationReceiverCode != null ?
                new ObjectParameter("ApplicationReceiverCode", applicationReceiverCode) :
                new ObjectParameter("ApplicationReceiverCode", typeof(string));
    
            // InterchangeDate stays a string, so whatever text the caller parsed out of the
            // interchange is stored without date conversion, unlike InspectionDate above.
            var interchangeDateParameter = interchangeDate != null ?
                new ObjectParameter("InterchangeDate", interchangeDate) :
                new ObjectParameter("InterchangeDate", typeof(string));
    
            // InterchangeTime is likewise passed as raw text; an empty string is sent as empty,
            // not as NULL.
            var interchangeTimeParameter = interchangeTime != null ?
                new ObjectParameter("InterchangeTime", interchangeTime) :
                new ObjectParameter("InterchangeTime", typeof(string));
    
            var transactionSetControlNumberParameter = transactionSetControlNumber != null ?
                new ObjectParameter("TransactionSetControlNumber", transactionSetControlNumber) :
                new ObjectParameter("TransactionSetControlNumber", typeof(string));
    
            var applicationSenderCodeParameter = applicationSenderCode != null ?
                new ObjectParameter("ApplicationSenderCode", applicationSenderCode) :
                new ObjectParameter("ApplicationSenderCode", typeof(string));
    
            var dataInterchangeControlNumberParameter = dataInterchangeControlNumber != null ?
                new ObjectParameter("DataInterchangeControlNumber", dataInterchangeControlNumber) :
                new ObjectParameter("DataInterchangeControlNumber", typeof(string));
    
            // Runs the procedure by the name of its function import. Every ObjectParameter name
            // must match that import's parameter names, or the call fails at run time. The
            // ObjectResult can be enumerated only once, so callers needing the value twice should
            // copy it first, for example with FirstOrDefault.
            return this.ExecuteFunction<Nullable<decimal>>("import_spGM928HeaderStageInsert", eDIPartnerIDParameter, interchangeSenderIDParameter, interchangeControlNumberParameter, inspectionAgencyParameter, inspectionDateParameter, surveyTypeParameter, rampCodeParameter, cityNameParameter, stateParameter, inspectorIdentityCodeParameter, inspectionLocationCodeParameter, senderCodeParameter, sCACParameter, equipmentInitialParameter, equipmentNumberParameter, railroadWaybillDateParameter, sealStatusCodeParameter, carTypeCodeParameter, vINParameter, deckPositionCodeParameter, dealerCodeParameter, routeCodeParameter, bayLocationParameter, automotiveManufacturersCodeParameter, factoryCarOrderNumberParameter, vesselStowageLocationParameter, importBatchIDParameter, identificationCodeQualifierParameter, applicationReceiverCodeParameter, interchangeDateParameter, interchangeTimeParameter, transactionSetControlNumberParameter, applicationSenderCodeParameter, dataInterchangeControlNumberParameter);
        }
    
        /// <summary>
        /// Fetches detail rows for one GM928 header stage ID via
        /// import_spGM928DetailStageFetchByGM928HeaderStageID. A null ID is sent as NULL, and which
        /// rows, if any, come back for it is decided by the procedure.
        /// </summary>
        public ObjectResult<import_spGM928DetailStageFetchByGM928HeaderStageID_Result> import_spGM928DetailStageFetchByGM928HeaderStageID(Nullable<int> gM928HeaderStageID)
        {
            // As elsewhere, a present ID of 0 is sent as 0; only a null argument becomes a
            // valueless int parameter.
            var gM928HeaderStageIDParameter = gM928HeaderStageID.HasValue ?
                new ObjectParameter("GM928HeaderStageID", gM928HeaderStageID) :
                new ObjectParameter("GM928HeaderStageID", typeof(int));
    
            // Each row is materialised as the generated result type; the result can be read once,
            // so repeated use needs a list copy.
            return this.ExecuteFunction<import_spGM928DetailStageFetchByGM928HeaderStageID_Result>("import_spGM928DetailStageFetchByGM928HeaderStageID", gM928HeaderStageIDParameter);
        }
    
        /// <summary>
        /// Records one line of an imported file against an import EDI batch ID, with its line
        /// number and segment code, through import_spFileLineDetailInsert, and returns the
        /// procedure's output as nullable ints.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spFileLineDetailInsert(Nullable<int> importEDIBatchID, string line, Nullable<int> lineNumber, string segmentCode)
        {
            var importEDIBatchIDParameter = importEDIBatchID.HasValue ?
                new ObjectParameter("ImportEDIBatchID", importEDIBatchID) :
                new ObjectParameter("ImportEDIBatchID", typeof(int));
    
            // The whole line text is sent in one string; no splitting into segments or elements
            // happens here, and an empty line is sent as "" rather than NULL.
            var lineParameter = line != null ?
                new ObjectParameter("Line", line) :
                new ObjectParameter("Line", typeof(string));
    
            // The line number is passed as given, so numbering from 0 or 1 is the caller's choice;
            // nothing here checks that numbers are unique or ascending.
            var lineNumberParameter = lineNumber.HasValue ?
                new ObjectParameter("LineNumber", lineNumber) :
                new ObjectParameter("LineNumber", typeof(int));
    
            // SegmentCode is sent separately from the line, so the caller must keep it consistent
            // with the line text it extracted it from.
            var segmentCodeParameter = segmentCode != null ?
                new ObjectParameter("SegmentCode", segmentCode) :
                new ObjectParameter("SegmentCode", typeof(string));
    
            // The four parameters are sent by name to the function import; the result holds
            // nullable ints and can be enumerated only once.
            return this.ExecuteFunction<Nullable<int>>("import_spFileLineDetailInsert", importEDIBatchIDParameter, lineParameter, lineNumberParameter, segmentCodeParameter);
        }
    
        /// <summary>
        /// Stages one general inspection record of 45 values through
        /// import_spGeneralInspectionStageInsert and returns nullable ints. Header-prefixed and
        /// damage-prefixed values travel side by side in one flat call, alongside scanner, source
        /// and event details, so every call carries both sets of fields.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spGeneralInspectionStageInsert(Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> eventTypeID, string customerGroupCode, string locationCode, string surveyType, string headerSCAC, Nullable<System.DateTime> workDate, Nullable<int> shift, string inspector1, string inspector2, string inspector3, string headerComments, string headerCustom1, string headerCustom2, string headerCustom1Name, string headerCustom2Name, string vIN, string area, string areaSub, string type, string typeSub, string severity, string severitySub, string claim, string cause, string damageComments, string damageCustom1, string damageCustom2, string damageCustom1Name, string damageCustom2Name, string damageSCAC, string pDTSerial, Nullable<System.DateTime> localCustomerSent, Nullable<int> scannerProfileID, Nullable<System.DateTime> scannerEntryDate, Nullable<decimal> tZOffset, Nullable<System.DateTime> receiveFromScannerDate, string fieldDataSource, string zone, string serverName, string iP4, string certLabel, string @operator, Nullable<System.DateTime> eventDate)
        {
            // CasperSourceID is the same key the image methods below take; here a null is sent as
            // NULL and 0 as 0.
            var casperSourceIDParameter = casperSourceID.HasValue ?
                new ObjectParameter("CasperSourceID", casperSourceID) :
                new ObjectParameter("CasperSourceID", typeof(int));
    
            var eventSourceIDParameter = eventSourceID.HasValue ?
                new ObjectParameter("EventSourceID", eventSourceID) :
                new ObjectParameter("EventSourceID", typeof(int));
    
            var eventTypeIDParameter = eventTypeID.HasValue ?
                new ObjectParameter("EventTypeID", eventTypeID) :
                new ObjectParameter("EventTypeID", typeof(int));
    
            var customerGroupCodeParameter = customerGroupCode != null ?
                new ObjectParameter("CustomerGroupCode", customerGroupCode) :
                new ObjectParameter("CustomerGroupCode", typeof(string));
    
            var locationCodeParameter = locationCode != null ?
                new ObjectParameter("LocationCode", locationCode) :
                new ObjectParameter("LocationCode", typeof(string));
    
            var surveyTypeParameter = surveyType != null ?
                new ObjectParameter("SurveyType", surveyType) :
                new ObjectParameter("SurveyType", typeof(string));
    
            var headerSCACParameter = headerSCAC != null ?
                new ObjectParameter("HeaderSCAC", headerSCAC) :
                new ObjectParameter("HeaderSCAC", typeof(string));
    
            var workDateParameter = workDate.HasValue ?
                new ObjectParameter("WorkDate", workDate) :
                new ObjectParameter("WorkDate", typeof(System.DateTime));
    
            // Shift is an int; a missing shift becomes NULL, while shift 0 is sent as 0 and so
            // reaches the procedure as a real value.
            var shiftParameter = shift.HasValue ?
                new ObjectParameter("Shift", shift) :
                new ObjectParameter("Shift", typeof(int));
    
            // Three fixed inspector slots; a caller with fewer inspectors passes null for the
            // rest, which reach the procedure as NULL.
            var inspector1Parameter = inspector1 != null ?
                new ObjectParameter("Inspector1", inspector1) :
                new ObjectParameter("Inspector1", typeof(string));
    
            var inspector2Parameter = inspector2 != null ?
                new ObjectParameter("Inspector2", inspector2) :
                new ObjectParameter("Inspector2", typeof(string));
    
            var inspector3Parameter = inspector3 != null ?
                new ObjectParameter("Inspector3", inspector3) :
                new ObjectParameter("Inspector3", typeof(string));
    
            var headerCommentsParameter = headerComments != null ?
                new ObjectParameter("HeaderComments", headerComments) :
                new ObjectParameter("HeaderComments", typeof(string));
    
            // Custom values and their names are separate parameters, so a custom value and its
            // name are not paired or checked against each other here.
            var headerCustom1Parameter = headerCustom1 != null ?
                new ObjectParameter("HeaderCustom1", headerCustom1) :
                new ObjectParameter("HeaderCustom1", typeof(string));
    
            var headerCustom2Parameter = headerCustom2 != null ?
                new ObjectParameter("HeaderCustom2", headerCustom2) :
                new ObjectParameter("HeaderCustom2", typeof(string));
    
            var headerCustom1NameParameter = headerCustom1Name != null ?
                new ObjectParameter("HeaderCustom1Name", headerCustom1Name) :
                new ObjectParameter("HeaderCustom1Name", typeof(string));
    
            var headerCustom2NameParameter = headerCustom2Name != null ?
                new ObjectParameter("HeaderCustom2Name", headerCustom2Name) :
                new ObjectParameter("HeaderCustom2Name", typeof(string));
    
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
    
            var areaParameter = area != null ?
                new ObjectParameter("Area", area) :
                new ObjectParameter("Area", typeof(string));
    
            var areaSubParameter = areaSub != null ?
                new ObjectParameter("AreaSub", areaSub) :
                new ObjectParameter("AreaSub", typeof(string));
    
            // The argument named type is an ordinary identifier, so typeof(string) on the next
            // line is unaffected by it.
            var typeParameter = type != null ?
                new ObjectParameter("Type", type) :
                new ObjectParameter("Type", typeof(string));
    
            var typeSubParameter = typeSub != null ?
                new ObjectParameter("TypeSub", typeSub) :
                new ObjectParameter("TypeSub", typeof(string));
    
            var severityParameter = severity != null ?
                new ObjectParameter("Severity", severity) :
                new ObjectParameter("Severity", typeof(string));
    
            var severitySubParameter = severitySub != null ?
                new ObjectParameter("SeveritySub", severitySub) :
                new ObjectParameter("SeveritySub", typeof(string));
    
            var claimParameter = claim != null ?
                new ObjectParameter("Claim", claim) :
                new ObjectParameter("Claim", typeof(string));
    
            var causeParameter = cause != null ?
                new ObjectParameter("Cause", cause) :
                new ObjectParameter("Cause", typeof(string));
    
            var damageCommentsParameter = damageComments != null ?
                new ObjectParameter("DamageComments", damageComments) :
                new ObjectParameter("DamageComments", typeof(string));
    
            var damageCustom1Parameter = damageCustom1 != null ?
                new ObjectParameter("DamageCustom1", damageCustom1) :
                new ObjectParameter("DamageCustom1", typeof(string));
    
            var damageCustom2Parameter = damageCustom2 != null ?
                new ObjectParameter("DamageCustom2", damageCustom2) :
                new ObjectParameter("DamageCustom2", typeof(string));
    
            var damageCustom1NameParameter = damageCustom1Name != null ?
                new ObjectParameter("DamageCustom1Name", damageCustom1Name) :
                new ObjectParameter("DamageCustom1Name", typeof(string));
    
            var damageCustom2NameParameter = damageCustom2Name != null ?
                new ObjectParameter("DamageCustom2Name", damageCustom2Name) :
                new ObjectParameter("DamageCustom2Name", typeof(string));
    
            // DamageSCAC is distinct from HeaderSCAC above; both are sent independently and
            // nothing here checks whether they agree.
            var damageSCACParameter = damageSCAC != null ?
                new ObjectParameter("DamageSCAC", damageSCAC) :
                new ObjectParameter("DamageSCAC", typeof(string));
    
            var pDTSerialParameter = pDTSerial != null ?
                new ObjectParameter("PDTSerial", pDTSerial) :
                new ObjectParameter("PDTSerial", typeof(string));
    
            var localCustomerSentParameter = localCustomerSent.HasValue ?
                new ObjectParameter("LocalCustomerSent", localCustomerSent) :
                new ObjectParameter("LocalCustomerSent", typeof(System.DateTime));
    
            var scannerProfileIDParameter = scannerProfileID.HasValue ?
                new ObjectParameter("ScannerProfileID", scannerProfileID) :
                new ObjectParameter("ScannerProfileID", typeof(int));
    
            var scannerEntryDateParameter = scannerEntryDate.HasValue ?
                new ObjectParameter("ScannerEntryDate", scannerEntryDate) :
                new ObjectParameter("ScannerEntryDate", typeof(System.DateTime));
    
            // TZOffset is a decimal, so on the client side a fractional offset such as 5.5 passes
            // through as 5.5 instead of being truncated to 5.
            var tZOffsetParameter = tZOffset.HasValue ?
                new ObjectParameter("TZOffset", tZOffset) :
                new ObjectParameter("TZOffset", typeof(decimal));
    
            var receiveFromScannerDateParameter = receiveFromScannerDate.HasValue ?
                new ObjectParameter("ReceiveFromScannerDate", receiveFromScannerDate) :
                new ObjectParameter("ReceiveFromScannerDate", typeof(System.DateTime));
    
            var fieldDataSourceParameter = fieldDataSource != null ?
                new ObjectParameter("FieldDataSource", fieldDataSource) :
                new ObjectParameter("FieldDataSource", typeof(string));
    
            var zoneParameter = zone != null ?
                new ObjectParameter("Zone", zone) :
                new ObjectParameter("Zone", typeof(string));
    
            var serverNameParameter = serverName != null ?
                new ObjectParameter("ServerName", serverName) :
                new ObjectParameter("ServerName", typeof(string));
    
            // The IP4 value is a plain string; it is not parsed or validated as an address before
            // being sent.
            var iP4Parameter = iP4 != null ?
                new ObjectParameter("IP4", iP4) :
                new ObjectParameter("IP4", typeof(string));
    
            var certLabelParameter = certLabel != null ?
                new ObjectParameter("CertLabel", certLabel) :
                new ObjectParameter("CertLabel", typeof(string));
    
            // The @ prefix only lets the C# keyword operator be used as an argument name; the
            // procedure parameter is still named Operator.
            var operatorParameter = @operator != null ?
                new ObjectParameter("Operator", @operator) :
                new ObjectParameter("Operator", typeof(string));
    
            var eventDateParameter = eventDate.HasValue ?
                new ObjectParameter("EventDate", eventDate) :
                new ObjectParameter("EventDate", typeof(System.DateTime));
    
            // All 45 parameters are sent by name to the function import; any renamed or missing
            // name in the model makes this call fail at run time.
            return this.ExecuteFunction<Nullable<int>>("import_spGeneralInspectionStageInsert", casperSourceIDParameter, eventSourceIDParameter, eventTypeIDParameter, customerGroupCodeParameter, locationCodeParameter, surveyTypeParameter, headerSCACParameter, workDateParameter, shiftParameter, inspector1Parameter, inspector2Parameter, inspector3Parameter, headerCommentsParameter, headerCustom1Parameter, headerCustom2Parameter, headerCustom1NameParameter, headerCustom2NameParameter, vINParameter, areaParameter, areaSubParameter, typeParameter, typeSubParameter, severityParameter, severitySubParameter, claimParameter, causeParameter, damageCommentsParameter, damageCustom1Parameter, damageCustom2Parameter, damageCustom1NameParameter, damageCustom2NameParameter, damageSCACParameter, pDTSerialParameter, localCustomerSentParameter, scannerProfileIDParameter, scannerEntryDateParameter, tZOffsetParameter, receiveFromScannerDateParameter, fieldDataSourceParameter, zoneParameter, serverNameParameter, iP4Parameter, certLabelParameter, operatorParameter, eventDateParameter);
        }
    
        /// <summary>
        /// Selects unprocessed general inspection records through
        /// import_spGeneralInspectionStageSelectUnprocessedRecords, passing a maximum retry count.
        /// A null count is sent as NULL, and how the procedure treats that is decided on the
        /// database side.
        /// </summary>
        public ObjectResult<import_spGeneralInspectionStageSelectUnprocessedRecords_Result> import_spGeneralInspectionStageSelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            var maxRetryCountParameter = maxRetryCount.HasValue ?
                new ObjectParameter("MaxRetryCount", maxRetryCount) :
                new ObjectParameter("MaxRetryCount", typeof(int));
    
            // Rows come back as the generated result type and can be enumerated only once, so a
            // caller that loops over them while also writing through this context should copy them
            // to a list first.
            return this.ExecuteFunction<import_spGeneralInspectionStageSelectUnprocessedRecords_Result>("import_spGeneralInspectionStageSelectUnprocessedRecords", maxRetryCountParameter);
        }
    
        /// <summary>
        /// Fetches the stored images for one Casper source ID through
        /// import_spCasperImagesFetchByCasperSourceID; null is sent as NULL and 0 as 0.
        /// </summary>
        public ObjectResult<import_spCasperImagesFetchByCasperSourceID_Result> import_spCasperImagesFetchByCasperSourceID(Nullable<int> casperSourceID)
        {
            var casperSourceIDParameter = casperSourceID.HasValue ?
                new ObjectParameter("CasperSourceID", casperSourceID) :
                new ObjectParameter("CasperSourceID", typeof(int));
    
            // The result rows are materialised as the generated result type and, like every
            // ObjectResult here, can be read only once.
            return this.ExecuteFunction<import_spCasperImagesFetchByCasperSourceID_Result>("import_spCasperImagesFetchByCasperSourceID", casperSourceIDParameter);
        }
    
        /// <summary>
        /// Inserts one image with a description and coordinates for a Casper source ID through
        /// import_spCasperImageInsert and returns nullable decimals. The int key taken here and the
        /// decimal returned are different types.
        /// </summary>
        public ObjectResult<Nullable<decimal>> import_spCasperImageInsert(Nullable<int> casperSourceID, byte[] image, string description, string latitude, string longitude)
        {
            var casperSourceIDParameter = casperSourceID.HasValue ?
                new ObjectParameter("CasperSourceID", casperSourceID) :
                new ObjectParameter("CasperSourceID", typeof(int));
    
            // The byte array is handed over as given. A null array becomes a typed byte[]
            // parameter with no value, while an empty, non-null array is sent as zero-length data
            // rather than NULL.
            var imageParameter = image != null ?
                new ObjectParameter("Image", image) :
                new ObjectParameter("Image", typeof(byte[]));
    
            var descriptionParameter = description != null ?
                new ObjectParameter("Description", description) :
                new ObjectParameter("Description", typeof(string));
    
            // Latitude and longitude are strings, so a value such as "41.5" is sent as text with
            // no numeric parsing or range check.
            var latitudeParameter = latitude != null ?
                new ObjectParameter("Latitude", latitude) :
                new ObjectParameter("Latitude", typeof(string));
    
            var longitudeParameter = longitude != null ?
                new ObjectParameter("Longitude", longitude) :
                new ObjectParameter("Longitude", typeof(string));
    
            // Sends the five parameters by name and returns the procedure's result as nullable
            // decimals, readable once.
            return this.ExecuteFunction<Nullable<decimal>>("import_spCasperImageInsert", casperSourceIDParameter, imageParameter, descriptionParameter, latitudeParameter, longitudeParameter);
        }
    }
}
