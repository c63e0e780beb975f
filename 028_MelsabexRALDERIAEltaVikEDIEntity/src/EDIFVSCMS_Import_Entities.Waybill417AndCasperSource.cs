/*
 * Exposes a set of database stored procedures as typed C# methods on the EDIFVSCMS_Import_Entities
 * context. Every method follows the same path: each argument becomes a named ObjectParameter, a
 * null argument becomes a typed NULL, and base.ExecuteFunction runs the procedure whose name is
 * the method's own name and returns its rows as an ObjectResult. The methods share no state beyond
 * the context they run on, and none of them calls another. Any order between them comes only from
 * the keys the caller passes along, such as a railcar stage ID given to the vehicle stage methods
 * or a CasperStageID given to the source insert.
 */
namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    using System;
    using System.Data.EntityClient;
    using System.Data.Objects;
    using System.Data.Objects.DataClasses;
    using System.Xml.Serialization;
    using Melsabex.RALDERIA.EltaVik.EDI.Entity;
    
    
    /// <summary>
    /// No Metadata Documentation available.
    /// </summary>
    public partial class EDIFVSCMS_Import_Entities : BaseContext
    {
        /// <summary>
        /// Runs the arrival inspection location check for one vehicle, location and event date. The
        /// rows come back as import_spArrivalInspectionLocationValidation_Result objects, and the
        /// ObjectResult can be enumerated only once, so callers that need the rows twice must copy
        /// them into a list first.
        /// </summary>
        public ObjectResult<import_spArrivalInspectionLocationValidation_Result> import_spArrivalInspectionLocationValidation(Nullable<int> vehicleID, Nullable<int> locationID, Nullable<global::System.DateTime> eventDate)
        {
            // When a value is present it is wrapped as is, so vehicleID = 42 gives
            // ObjectParameter("VehicleID", 42). When it is null, the type-only constructor creates
            // a parameter with no value but a declared int type. The procedure then receives a
            // typed NULL. A bare null could not tell the provider which database type to use.
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));
    
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            // The date is passed through unchanged, with no time zone or UTC conversion here. A
            // null date becomes a typed DateTime NULL rather than being left out.
            var eventDateParameter = eventDate.HasValue ?
                new ObjectParameter("EventDate", eventDate) :
                new ObjectParameter("EventDate", typeof(global::System.DateTime));
    
            // The string names the function import, and the parameter names above must match it
            // exactly. The parameters are passed in the same order as the procedure's declaration,
            // and a misspelt name fails only when the call runs, not when it compiles.
            return base.ExecuteFunction<import_spArrivalInspectionLocationValidation_Result>("import_spArrivalInspectionLocationValidation", vehicleIDParameter, locationIDParameter, eventDateParameter);
        }
    
        /// <summary>
        /// Inserts one railcar row into the 417 waybill interchange stage. It returns an
        /// ObjectResult of nullable int, so a NULL in the procedure's result arrives as null
        /// instead of throwing. The row is tagged with the partner and import batch IDs that the
        /// unprocessed select below filters by partner.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spRailCarrierWaybillInterchange417RailcarStageInsert(string equipmentInitial, string equipmentNumber, string equipmentType, string billOfLading, string sCAC, string originLocation, string destinationLocation, Nullable<global::System.DateTime> departureDate, Nullable<int> eDIPartnerID, Nullable<int> eDIImportBatchID)
        {
            // Strings are tested only for null. An empty string is not null, so "" reaches the
            // procedure as an empty string rather than as NULL. Callers that want NULL for blank
            // input must convert it before calling.
            var equipmentInitialParameter = equipmentInitial != null ?
                new ObjectParameter("EquipmentInitial", equipmentInitial) :
                new ObjectParameter("EquipmentInitial", typeof(string));
    
            var equipmentNumberParameter = equipmentNumber != null ?
                new ObjectParameter("EquipmentNumber", equipmentNumber) :
                new ObjectParameter("EquipmentNumber", typeof(string));
    
            var equipmentTypeParameter = equipmentType != null ?
                new ObjectParameter("EquipmentType", equipmentType) :
                new ObjectParameter("EquipmentType", typeof(string));
    
            var billOfLadingParameter = billOfLading != null ?
                new ObjectParameter("BillOfLading", billOfLading) :
                new ObjectParameter("BillOfLading", typeof(string));
    
            var sCACParameter = sCAC != null ?
                new ObjectParameter("SCAC", sCAC) :
                new ObjectParameter("SCAC", typeof(string));
    
            var originLocationParameter = originLocation != null ?
                new ObjectParameter("OriginLocation", originLocation) :
                new ObjectParameter("OriginLocation", typeof(string));
    
            var destinationLocationParameter = destinationLocation != null ?
                new ObjectParameter("DestinationLocation", destinationLocation) :
                new ObjectParameter("DestinationLocation", typeof(string));
    
            // A null departure date is sent as a DateTime-typed NULL, so the procedure can tell a
            // missing date from a real one.
            var departureDateParameter = departureDate.HasValue ?
                new ObjectParameter("DepartureDate", departureDate) :
                new ObjectParameter("DepartureDate", typeof(global::System.DateTime));
    
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new ObjectParameter("EDIPartnerID", typeof(int));
    
            var eDIImportBatchIDParameter = eDIImportBatchID.HasValue ?
                new ObjectParameter("EDIImportBatchID", eDIImportBatchID) :
                new ObjectParameter("EDIImportBatchID", typeof(int));
    
            // Ten parameters are passed, one for each argument and in the same order. Adding a
            // parameter to the procedure means adding it here, in the argument list and as a new
            // ObjectParameter.
            return base.ExecuteFunction<Nullable<int>>("import_spRailCarrierWaybillInterchange417RailcarStageInsert", equipmentInitialParameter, equipmentNumberParameter, equipmentTypeParameter, billOfLadingParameter, sCACParameter, originLocationParameter, destinationLocationParameter, departureDateParameter, eDIPartnerIDParameter, eDIImportBatchIDParameter);
        }
    
        /// <summary>
        /// Reads railcar stage rows for one EDI partner, bounded by a maximum retry count that is
        /// handed to the procedure. The shape of each row is fixed by
        /// import_spRailCarrierWaybillInterchange417RailcarStageSelectUnprocessed_Result, whose
        /// properties map to the procedure's result columns by name.
        /// </summary>
        public ObjectResult<import_spRailCarrierWaybillInterchange417RailcarStageSelectUnprocessed_Result> import_spRailCarrierWaybillInterchange417RailcarStageSelectUnprocessed(Nullable<int> eDIPartnerID, Nullable<int> maxRetryCount)
        {
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new ObjectParameter("EDIPartnerID", typeof(int));
    
            // A null maxRetryCount is sent as an int-typed NULL. How the procedure treats a NULL
            // limit is decided in the database, not here.
            var maxRetryCountParameter = maxRetryCount.HasValue ?
                new ObjectParameter("MaxRetryCount", maxRetryCount) :
                new ObjectParameter("MaxRetryCount", typeof(int));
    
            // The returned rows are read as the caller enumerates them. Disposing the ObjectResult
            // before enumerating ends access to the rows.
            return base.ExecuteFunction<import_spRailCarrierWaybillInterchange417RailcarStageSelectUnprocessed_Result>("import_spRailCarrierWaybillInterchange417RailcarStageSelectUnprocessed", eDIPartnerIDParameter, maxRetryCountParameter);
        }
    
        /// <summary>
        /// Inserts one vehicle, identified by VIN and unit position, under a railcar stage row
        /// named by its ID. That same key is what the select-by-railcar method below filters on, so
        /// vehicles written here are read back there.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spRailCarrierWaybillInterchange417VehicleStageInsert(Nullable<int> railCarrierWaybillInterchange417RailcarStageID, string vIN, string unitPosition)
        {
            var railCarrierWaybillInterchange417RailcarStageIDParameter = railCarrierWaybillInterchange417RailcarStageID.HasValue ?
                new ObjectParameter("RailCarrierWaybillInterchange417RailcarStageID", railCarrierWaybillInterchange417RailcarStageID) :
                new ObjectParameter("RailCarrierWaybillInterchange417RailcarStageID", typeof(int));
    
            // A null VIN is sent as a string-typed NULL, while an empty VIN is sent as an empty
            // string. Nothing here checks the VIN's length or format.
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
    
            var unitPositionParameter = unitPosition != null ?
                new ObjectParameter("UnitPosition", unitPosition) :
                new ObjectParameter("UnitPosition", typeof(string));
    
            // Returns the procedure's result as nullable ints. The wrapper does not inspect the
            // result, so any check on the returned value is up to the caller.
            return base.ExecuteFunction<Nullable<int>>("import_spRailCarrierWaybillInterchange417VehicleStageInsert", railCarrierWaybillInterchange417RailcarStageIDParameter, vINParameter, unitPositionParameter);
        }
    
        /// <summary>
        /// Lists the vehicle stage rows stored under one railcar stage ID. With a null ID the
        /// procedure receives an int-typed NULL, and what that matches is decided by the procedure.
        /// </summary>
        public ObjectResult<import_spRailCarrierWaybillInterchange417VehicleStageSelectByRailcarID_Result> import_spRailCarrierWaybillInterchange417VehicleStageSelectByRailcarID(Nullable<int> railCarrierWaybillInterchange417RailcarStageID)
        {
            var railCarrierWaybillInterchange417RailcarStageIDParameter = railCarrierWaybillInterchange417RailcarStageID.HasValue ?
                new ObjectParameter("RailCarrierWaybillInterchange417RailcarStageID", railCarrierWaybillInterchange417RailcarStageID) :
                new ObjectParameter("RailCarrierWaybillInterchange417RailcarStageID", typeof(int));
    
            // The single parameter is passed by name. The result rows are materialised as
            // import_spRailCarrierWaybillInterchange417VehicleStageSelectByRailcarID_Result
            // objects as they are enumerated.
            return base.ExecuteFunction<import_spRailCarrierWaybillInterchange417VehicleStageSelectByRailcarID_Result>("import_spRailCarrierWaybillInterchange417VehicleStageSelectByRailcarID", railCarrierWaybillInterchange417RailcarStageIDParameter);
        }
    
        /// <summary>
        /// Writes one general inspection stage row whose 45 arguments cover header data, a single
        /// damage entry, scanner and device data, and the event date. Because the argument list is
        /// long and mostly strings, positional calls can easily swap two values of the same type
        /// without a compile error. Named arguments at the call site guard against that.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spGeneralInspectionStageInsertEF(Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> eventTypeID, string customerGroupCode, string locationCode, string surveyType, string headerSCAC, Nullable<global::System.DateTime> workDate, Nullable<int> shift, string inspector1, string inspector2, string inspector3, string headerComments, string headerCustom1, string headerCustom2, string headerCustom1Name, string headerCustom2Name, string vIN, string area, string areaSub, string type, string typeSub, string severity, string severitySub, string claim, string cause, string damageComments, string damageCustom1, string damageCustom2, string damageCustom1Name, string damageCustom2Name, string damageSCAC, string pDTSerial, Nullable<global::System.DateTime> localCustomerSent, Nullable<int> scannerProfileID, Nullable<global::System.DateTime> scannerEntryDate, Nullable<decimal> tZOffset, Nullable<global::System.DateTime> receiveFromScannerDate, string fieldDataSource, string zone, string serverName, string iP4, string certLabel, string @operator, Nullable<global::System.DateTime> eventDate)
        {
            // The CasperSourceID links this inspection row to a source row. The
            // CasperSourceInsertEF method below takes the scanner profile and stage keys that such
            // a source row is built from.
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
    
            // WorkDate and Shift are separate values. A null in either becomes a typed NULL on its
            // own, so a row can carry a work date without a shift.
            var workDateParameter = workDate.HasValue ?
                new ObjectParameter("WorkDate", workDate) :
                new ObjectParameter("WorkDate", typeof(global::System.DateTime));
    
            var shiftParameter = shift.HasValue ?
                new ObjectParameter("Shift", shift) :
                new ObjectParameter("Shift", typeof(int));
    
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
    
            // The VIN is passed as given, with no trimming or case change. Any normalisation must
            // happen before the call or inside the procedure.
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
    
            var areaParameter = area != null ?
                new ObjectParameter("Area", area) :
                new ObjectParameter("Area", typeof(string));
    
            var areaSubParameter = areaSub != null ?
                new ObjectParameter("AreaSub", areaSub) :
                new ObjectParameter("AreaSub", typeof(string));
    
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
    
            var damageSCACParameter = damageSCAC != null ?
                new ObjectParameter("DamageSCAC", damageSCAC) :
                new ObjectParameter("DamageSCAC", typeof(string));
    
            var pDTSerialParameter = pDTSerial != null ?
                new ObjectParameter("PDTSerial", pDTSerial) :
                new ObjectParameter("PDTSerial", typeof(string));
    
            // Four date values are sent: LocalCustomerSent, ScannerEntryDate,
            // ReceiveFromScannerDate and EventDate. Each becomes a typed DateTime NULL when
            // absent, and none is adjusted for time zone here.
            var localCustomerSentParameter = localCustomerSent.HasValue ?
                new ObjectParameter("LocalCustomerSent", localCustomerSent) :
                new ObjectParameter("LocalCustomerSent", typeof(global::System.DateTime));
    
            var scannerProfileIDParameter = scannerProfileID.HasValue ?
                new ObjectParameter("ScannerProfileID", scannerProfileID) :
                new ObjectParameter("ScannerProfileID", typeof(int));
    
            var scannerEntryDateParameter = scannerEntryDate.HasValue ?
                new ObjectParameter("ScannerEntryDate", scannerEntryDate) :
                new ObjectParameter("ScannerEntryDate", typeof(global::System.DateTime));
    
            // The time zone offset travels as a nullable decimal, separate from the dates.
            // Applying it to those dates is not done in this method.
            var tZOffsetParameter = tZOffset.HasValue ?
                new ObjectParameter("TZOffset", tZOffset) :
                new ObjectParameter("TZOffset", typeof(decimal));
    
            var receiveFromScannerDateParameter = receiveFromScannerDate.HasValue ?
                new ObjectParameter("ReceiveFromScannerDate", receiveFromScannerDate) :
                new ObjectParameter("ReceiveFromScannerDate", typeof(global::System.DateTime));
    
            var fieldDataSourceParameter = fieldDataSource != null ?
                new ObjectParameter("FieldDataSource", fieldDataSource) :
                new ObjectParameter("FieldDataSource", typeof(string));
    
            var zoneParameter = zone != null ?
                new ObjectParameter("Zone", zone) :
                new ObjectParameter("Zone", typeof(string));
    
            var serverNameParameter = serverName != null ?
                new ObjectParameter("ServerName", serverName) :
                new ObjectParameter("ServerName", typeof(string));
    
            var iP4Parameter = iP4 != null ?
                new ObjectParameter("IP4", iP4) :
                new ObjectParameter("IP4", typeof(string));
    
            var certLabelParameter = certLabel != null ?
                new ObjectParameter("CertLabel", certLabel) :
                new ObjectParameter("CertLabel", typeof(string));
    
            // The @ prefix lets the C# keyword operator serve as an argument name. The database
            // parameter is still named "Operator".
            var operatorParameter = @operator != null ?
                new ObjectParameter("Operator", @operator) :
                new ObjectParameter("Operator", typeof(string));
    
            var eventDateParameter = eventDate.HasValue ?
                new ObjectParameter("EventDate", eventDate) :
                new ObjectParameter("EventDate", typeof(global::System.DateTime));
    
            // All 45 parameters are passed in declaration order. Renaming or reordering a
            // procedure parameter means changing its ObjectParameter name as well as its position
            // here.
            return base.ExecuteFunction<Nullable<int>>("import_spGeneralInspectionStageInsertEF", casperSourceIDParameter, eventSourceIDParameter, eventTypeIDParameter, customerGroupCodeParameter, locationCodeParameter, surveyTypeParameter, headerSCACParameter, workDateParameter, shiftParameter, inspector1Parameter, inspector2Parameter, inspector3Parameter, headerCommentsParameter, headerCustom1Parameter, headerCustom2Parameter, headerCustom1NameParameter, headerCustom2NameParameter, vINParameter, areaParameter, areaSubParameter, typeParameter, typeSubParameter, severityParameter, severitySubParameter, claimParameter, causeParameter, damageCommentsParameter, damageCustom1Parameter, damageCustom2Parameter, damageCustom1NameParameter, damageCustom2NameParameter, damageSCACParameter, pDTSerialParameter, localCustomerSentParameter, scannerProfileIDParameter, scannerEntryDateParameter, tZOffsetParameter, receiveFromScannerDateParameter, fieldDataSourceParameter, zoneParameter, serverNameParameter, iP4Parameter, certLabelParameter, operatorParameter, eventDateParameter);
        }
    
        /// <summary>
        /// Inserts a source record describing the device and file an upload came from, with app
        /// version, device name and ID, file name, IP address and coordinates. The CasperStageID
        /// ties it to a stage row of the kind CasperStageInsertEF writes.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spCasperSourceInsertEF(Nullable<int> scannerProfileID, Nullable<int> communicationTypeID, string appVersion, string deviceName, string deviceID, string casperFileName, Nullable<int> casperStageID, string iP4, string latitude, string longitude)
        {
            var scannerProfileIDParameter = scannerProfileID.HasValue ?
                new ObjectParameter("ScannerProfileID", scannerProfileID) :
                new ObjectParameter("ScannerProfileID", typeof(int));
    
            var communicationTypeIDParameter = communicationTypeID.HasValue ?
                new ObjectParameter("CommunicationTypeID", communicationTypeID) :
                new ObjectParameter("CommunicationTypeID", typeof(int));
    
            var appVersionParameter = appVersion != null ?
                new ObjectParameter("AppVersion", appVersion) :
                new ObjectParameter("AppVersion", typeof(string));
    
            var deviceNameParameter = deviceName != null ?
                new ObjectParameter("DeviceName", deviceName) :
                new ObjectParameter("DeviceName", typeof(string));
    
            var deviceIDParameter = deviceID != null ?
                new ObjectParameter("DeviceID", deviceID) :
                new ObjectParameter("DeviceID", typeof(string));
    
            var casperFileNameParameter = casperFileName != null ?
                new ObjectParameter("CasperFileName", casperFileName) :
                new ObjectParameter("CasperFileName", typeof(string));
    
            // A null CasperStageID is sent as an int-typed NULL, so a source row can be written
            // without a stage link if the procedure allows it.
            var casperStageIDParameter = casperStageID.HasValue ?
                new ObjectParameter("CasperStageID", casperStageID) :
                new ObjectParameter("CasperStageID", typeof(int));
    
            var iP4Parameter = iP4 != null ?
                new ObjectParameter("IP4", iP4) :
                new ObjectParameter("IP4", typeof(string));
    
            var latitudeParameter = latitude != null ?
                new ObjectParameter("Latitude", latitude) :
                new ObjectParameter("Latitude", typeof(string));
    
            var longitudeParameter = longitude != null ?
                new ObjectParameter("Longitude", longitude) :
                new ObjectParameter("Longitude", typeof(string));
    
            // Latitude and longitude are strings here, so no numeric range check happens before
            // they reach the procedure.
            return base.ExecuteFunction<Nullable<int>>("import_spCasperSourceInsertEF", scannerProfileIDParameter, communicationTypeIDParameter, appVersionParameter, deviceNameParameter, deviceIDParameter, casperFileNameParameter, casperStageIDParameter, iP4Parameter, latitudeParameter, longitudeParameter);
        }
    
        /// <summary>
        /// Stores an uploaded file's name and full text content together with an EDI batch ID and
        /// IP address, and returns the procedure's result as nullable ints.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spCasperStageInsertEF(string fileName, string fileContent, Nullable<int> eDIBatchID, string iP4)
        {
            var fileNameParameter = fileName != null ?
                new ObjectParameter("FileName", fileName) :
                new ObjectParameter("FileName", typeof(string));
    
            // The whole file content goes in a single string parameter. Its size is limited only
            // by the database column and the provider, not by this method.
            var fileContentParameter = fileContent != null ?
                new ObjectParameter("FileContent", fileContent) :
                new ObjectParameter("FileContent", typeof(string));
    
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new ObjectParameter("EDIBatchID", eDIBatchID) :
                new ObjectParameter("EDIBatchID", typeof(int));
    
            var iP4Parameter = iP4 != null ?
                new ObjectParameter("IP4", iP4) :
                new ObjectParameter("IP4", typeof(string));
    
            // The four parameters are passed in the procedure's order. An empty file name or empty
            // content is sent as "", not as NULL.
            return base.ExecuteFunction<Nullable<int>>("import_spCasperStageInsertEF", fileNameParameter, fileContentParameter, eDIBatchIDParameter, iP4Parameter);
        }
    
        /// <summary>
        /// Asks the procedure for existing railcar departure stage rows that match a railcar,
        /// carrier, bill of lading, origin, destination and departure date. The result is nullable
        /// ints, one element per row the procedure returns.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spLorvitraRS1RailcarDepartureStageSelectExisting(string railcar, string carrierCode, string billOfLading, string origin, string destination, Nullable<global::System.DateTime> departureDate, Nullable<int> railcarStageID)
        {
            var railcarParameter = railcar != null ?
                new ObjectParameter("Railcar", railcar) :
                new ObjectParameter("Railcar", typeof(string));
    
            var carrierCodeParameter = carrierCode != null ?
                new ObjectParameter("CarrierCode", carrierCode) :
                new ObjectParameter("CarrierCode", typeof(string));
    
            var billOfLadingParameter = billOfLading != null ?
                new ObjectParameter("BillOfLading", billOfLading) :
                new ObjectParameter("BillOfLading", typeof(string));
    
            var originParameter = origin != null ?
                new ObjectParameter("Origin", origin) :
                new ObjectParameter("Origin", typeof(string));
    
            var destinationParameter = destination != null ?
                new ObjectParameter("Destination", destination) :
                new ObjectParameter("Destination", typeof(string));
    
            var departureDateParameter = departureDate.HasValue ?
                new ObjectParameter("DepartureDate", departureDate) :
                new ObjectParameter("DepartureDate", typeof(global::System.DateTime));
    
            // RailcarStageID is handed over alongside the match fields. How the procedure uses it
            // in matching is not visible here, and a null ID is sent as an int-typed NULL.
            var railcarStageIDParameter = railcarStageID.HasValue ?
                new ObjectParameter("RailcarStageID", railcarStageID) :
                new ObjectParameter("RailcarStageID", typeof(int));
    
            // Seven parameters are passed in declaration order. An empty result means the
            // procedure returned no rows, which callers must tell apart from a row whose value is
            // null.
            return base.ExecuteFunction<Nullable<int>>("import_spLorvitraRS1RailcarDepartureStageSelectExisting", railcarParameter, carrierCodeParameter, billOfLadingParameter, originParameter, destinationParameter, departureDateParameter, railcarStageIDParameter);
        }
    }
}
