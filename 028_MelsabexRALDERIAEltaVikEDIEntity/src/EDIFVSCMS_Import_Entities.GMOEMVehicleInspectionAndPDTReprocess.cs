/*
 * Runs database routines through Entity Framework function imports on the shared context class,
 * one public method per routine. Each method turns its CLR arguments into named ObjectParameter
 * objects, sending a typed NULL for any absent value, and then passes them all to ExecuteFunction
 * with the import name. The methods share no fields and do not call each other. Callers chain them
 * only by feeding one method's output into another's input, for example a header stage ID into a
 * detail insert. Every method returns an ObjectResult that yields the routine's output rows.
 */
namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    using System;

    using Melsabex.RALDERIA.EltaVik.EDI.Entity;

    public partial class EDIFVSCMS_Import_Entities : BaseContext
    {
        /// <summary>
        /// Sends a stage ID and a location ID to the
        /// import_spSelrozoDeMexicoRailFileStageUpdateLoactionID function import and returns
        /// whatever nullable integers the routine yields. For example, stageID 5 with locationID
        /// null sends StageID=5 and LocationID as a typed NULL. The import name string must match
        /// the model exactly, so it cannot be respelled here alone.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> import_spSelrozoDeMexicoRailFileStageUpdateLoactionID(Nullable<int> stageID, Nullable<int> locationID)
        {
            // A null int? carries no CLR type, so the typed constructor supplies typeof(int) and
            // the routine receives NULL. A present value, including 0 or a negative number, is
            // always passed through as that number.
            System.Data.Objects.ObjectParameter stageIDParameter = stageID.HasValue ?
                new System.Data.Objects.ObjectParameter("StageID", stageID) :
                new System.Data.Objects.ObjectParameter("StageID", typeof(int));

            // Follows the same rule as StageID: only a missing value becomes NULL, and 0 is sent
            // as 0. Callers that use 0 to mean "no location" therefore do not get NULL.
            System.Data.Objects.ObjectParameter locationIDParameter = locationID.HasValue ?
                new System.Data.Objects.ObjectParameter("LocationID", locationID) :
                new System.Data.Objects.ObjectParameter("LocationID", typeof(int));

            // ExecuteFunction runs the routine when this method is called, not when the result is
            // read. Any update therefore happens even if the caller never enumerates the returned
            // ObjectResult. The result can be enumerated only once, so a caller that needs the
            // values twice must copy them first, for example with ToList().
            return this.ExecuteFunction<Nullable<int>>("import_spSelrozoDeMexicoRailFileStageUpdateLoactionID", stageIDParameter, locationIDParameter);
        }

        /// <summary>
        /// Passes fifteen values to the import_spGMOEMInsert function import and returns the
        /// nullable integers the routine yields. String arguments are checked only against null,
        /// and each nullable value type is checked with HasValue. The parameter names given here
        /// are the names the function import expects, so renaming a C# argument is harmless, but
        /// changing a quoted name breaks the call.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> import_spGMOEMInsert(string vIN, string dealerCode, string sPLC, string sCAC, Nullable<System.DateTime> workDate, string agencySCAC, string bayLocation, string surveyType, string railCar, string unitPosition, string area, string type, string severity, Nullable<int> locationID, Nullable<int> dQCReprocessCount)
        {
            // The check is "!= null", not "IsNullOrEmpty". An empty or whitespace VIN therefore
            // reaches the routine as that string, and only a null VIN becomes NULL. Any trimming
            // or validation must happen before this call.
            System.Data.Objects.ObjectParameter vINParameter = vIN != null ?
                new System.Data.Objects.ObjectParameter("VIN", vIN) :
                new System.Data.Objects.ObjectParameter("VIN", typeof(string));

            System.Data.Objects.ObjectParameter dealerCodeParameter = dealerCode != null ?
                new System.Data.Objects.ObjectParameter("DealerCode", dealerCode) :
                new System.Data.Objects.ObjectParameter("DealerCode", typeof(string));

            System.Data.Objects.ObjectParameter sPLCParameter = sPLC != null ?
                new System.Data.Objects.ObjectParameter("SPLC", sPLC) :
                new System.Data.Objects.ObjectParameter("SPLC", typeof(string));

            System.Data.Objects.ObjectParameter sCACParameter = sCAC != null ?
                new System.Data.Objects.ObjectParameter("SCAC", sCAC) :
                new System.Data.Objects.ObjectParameter("SCAC", typeof(string));

            // A missing WorkDate becomes a NULL parameter typed as System.DateTime. A present
            // DateTime is handed over unchanged, with no conversion of time zone or Kind.
            System.Data.Objects.ObjectParameter workDateParameter = workDate.HasValue ?
                new System.Data.Objects.ObjectParameter("WorkDate", workDate) :
                new System.Data.Objects.ObjectParameter("WorkDate", typeof(System.DateTime));

            System.Data.Objects.ObjectParameter agencySCACParameter = agencySCAC != null ?
                new System.Data.Objects.ObjectParameter("AgencySCAC", agencySCAC) :
                new System.Data.Objects.ObjectParameter("AgencySCAC", typeof(string));

            System.Data.Objects.ObjectParameter bayLocationParameter = bayLocation != null ?
                new System.Data.Objects.ObjectParameter("BayLocation", bayLocation) :
                new System.Data.Objects.ObjectParameter("BayLocation", typeof(string));

            System.Data.Objects.ObjectParameter surveyTypeParameter = surveyType != null ?
                new System.Data.Objects.ObjectParameter("SurveyType", surveyType) :
                new System.Data.Objects.ObjectParameter("SurveyType", typeof(string));

            System.Data.Objects.ObjectParameter railCarParameter = railCar != null ?
                new System.Data.Objects.ObjectParameter("RailCar", railCar) :
                new System.Data.Objects.ObjectParameter("RailCar", typeof(string));

            System.Data.Objects.ObjectParameter unitPositionParameter = unitPosition != null ?
                new System.Data.Objects.ObjectParameter("UnitPosition", unitPosition) :
                new System.Data.Objects.ObjectParameter("UnitPosition", typeof(string));

            System.Data.Objects.ObjectParameter areaParameter = area != null ?
                new System.Data.Objects.ObjectParameter("Area", area) :
                new System.Data.Objects.ObjectParameter("Area", typeof(string));

            // The C# argument is called type and the routine parameter is called "Type". Only the
            // quoted string ties it to the function import.
            System.Data.Objects.ObjectParameter typeParameter = type != null ?
                new System.Data.Objects.ObjectParameter("Type", type) :
                new System.Data.Objects.ObjectParameter("Type", typeof(string));

            System.Data.Objects.ObjectParameter severityParameter = severity != null ?
                new System.Data.Objects.ObjectParameter("Severity", severity) :
                new System.Data.Objects.ObjectParameter("Severity", typeof(string));

            // A missing location becomes a NULL typed as int. Passing 0 sends the number 0
            // instead.
            System.Data.Objects.ObjectParameter locationIDParameter = locationID.HasValue ?
                new System.Data.Objects.ObjectParameter("LocationID", locationID) :
                new System.Data.Objects.ObjectParameter("LocationID", typeof(int));

            // The reprocess count is nullable. Null sends NULL, while 0 sends a real zero, and the
            // routine may treat these two cases differently.
            System.Data.Objects.ObjectParameter dQCReprocessCountParameter = dQCReprocessCount.HasValue ?
                new System.Data.Objects.ObjectParameter("DQCReprocessCount", dQCReprocessCount) :
                new System.Data.Objects.ObjectParameter("DQCReprocessCount", typeof(int));

            // All fifteen parameters are passed in the same order as the method signature. Adding
            // a routine parameter means adding both a new ObjectParameter and a new entry in this
            // list; leaving either out changes the call the routine receives.
            return this.ExecuteFunction<Nullable<int>>("import_spGMOEMInsert", vINParameter, dealerCodeParameter, sPLCParameter, sCACParameter, workDateParameter, agencySCACParameter, bayLocationParameter, surveyTypeParameter, railCarParameter, unitPositionParameter, areaParameter, typeParameter, severityParameter, locationIDParameter, dQCReprocessCountParameter);
        }

        /// <summary>
        /// Inserts one damage line into the vehicle inspection detail stage through the
        /// import_spVehicleInspectionDetailStageInsert function import. It takes the header stage
        /// ID plus three damage codes and returns nullable integers. A header with several damage
        /// lines needs one call per line.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> import_spVehicleInspectionDetailStageInsert(Nullable<int> vehicleInspectionHeaderStageID, string damageAreaCode, string damageAreaType, string damageSeverityCode)
        {
            // This takes an int? header ID, but import_spVehicleInspectionHeaderStageInsert
            // returns decimal?. A caller chaining the two must convert, for example
            // (int?)headerResult.FirstOrDefault(). A decimal above int.MaxValue would throw on
            // that explicit conversion in a checked context, or wrap in an unchecked one.
            System.Data.Objects.ObjectParameter vehicleInspectionHeaderStageIDParameter = vehicleInspectionHeaderStageID.HasValue ?
                new System.Data.Objects.ObjectParameter("VehicleInspectionHeaderStageID", vehicleInspectionHeaderStageID) :
                new System.Data.Objects.ObjectParameter("VehicleInspectionHeaderStageID", typeof(int));

            // Like the other string arguments, a damage code is NULL only when the argument is
            // null. An empty code is sent as an empty string.
            System.Data.Objects.ObjectParameter damageAreaCodeParameter = damageAreaCode != null ?
                new System.Data.Objects.ObjectParameter("DamageAreaCode", damageAreaCode) :
                new System.Data.Objects.ObjectParameter("DamageAreaCode", typeof(string));

            System.Data.Objects.ObjectParameter damageAreaTypeParameter = damageAreaType != null ?
                new System.Data.Objects.ObjectParameter("DamageAreaType", damageAreaType) :
                new System.Data.Objects.ObjectParameter("DamageAreaType", typeof(string));

            System.Data.Objects.ObjectParameter damageSeverityCodeParameter = damageSeverityCode != null ?
                new System.Data.Objects.ObjectParameter("DamageSeverityCode", damageSeverityCode) :
                new System.Data.Objects.ObjectParameter("DamageSeverityCode", typeof(string));

            // The four parameters go to the routine in signature order. The ObjectResult has the
            // same single-read rule as every other method here.
            return this.ExecuteFunction<Nullable<int>>("import_spVehicleInspectionDetailStageInsert", vehicleInspectionHeaderStageIDParameter, damageAreaCodeParameter, damageAreaTypeParameter, damageSeverityCodeParameter);
        }

        /// <summary>
        /// Writes one inspection header row through the import_spVehicleInspectionHeaderStageInsert
        /// function import, using 33 arguments. These include interchange envelope fields, location
        /// and equipment fields, vehicle fields and the import batch ID. The method returns
        /// nullable decimals rather than ints.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<decimal>> import_spVehicleInspectionHeaderStageInsert(Nullable<int> eDIPartnerID, string interchangeSenderID, string interchangeControlNumber, string inspectionAgency, Nullable<System.DateTime> inspectionDate, string surveyType, string rampCode, string cityName, string state, string inspectorIdentityCode, string inspectionLocationCode, string senderCode, string sCAC, string equipmentInitial, string equipmentNumber, Nullable<System.DateTime> railroadWaybillDate, string sealStatusCode, string carTypeCode, string vIN, string deckPositionCode, string dealerCode, string routeCode, string bayLocation, string automotiveManufacturersCode, string factoryCarOrderNumber, string vesselStowageLocation, Nullable<int> importBatchID, string applicationSenderCode, string applicationReceiverCode, string interchangeDate, string interchangeTime, string dataInterchangeControlNumber, string transactionSetControlCode)
        {
            // The partner ID is the first of three nullable ints in this call, along with
            // ImportBatchID. Each becomes a typed NULL only when it has no value.
            System.Data.Objects.ObjectParameter eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new System.Data.Objects.ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new System.Data.Objects.ObjectParameter("EDIPartnerID", typeof(int));

            // The interchange identifiers are passed as strings, so leading zeros and padding
            // reach the routine exactly as given.
            System.Data.Objects.ObjectParameter interchangeSenderIDParameter = interchangeSenderID != null ?
                new System.Data.Objects.ObjectParameter("InterchangeSenderID", interchangeSenderID) :
                new System.Data.Objects.ObjectParameter("InterchangeSenderID", typeof(string));

            System.Data.Objects.ObjectParameter interchangeControlNumberParameter = interchangeControlNumber != null ?
                new System.Data.Objects.ObjectParameter("InterchangeControlNumber", interchangeControlNumber) :
                new System.Data.Objects.ObjectParameter("InterchangeControlNumber", typeof(string));

            System.Data.Objects.ObjectParameter inspectionAgencyParameter = inspectionAgency != null ?
                new System.Data.Objects.ObjectParameter("InspectionAgency", inspectionAgency) :
                new System.Data.Objects.ObjectParameter("InspectionAgency", typeof(string));

            // InspectionDate is a real DateTime?, unlike InterchangeDate and InterchangeTime
            // further down. It reaches the routine as a date value, or as a NULL typed as
            // System.DateTime when missing.
            System.Data.Objects.ObjectParameter inspectionDateParameter = inspectionDate.HasValue ?
                new System.Data.Objects.ObjectParameter("InspectionDate", inspectionDate) :
                new System.Data.Objects.ObjectParameter("InspectionDate", typeof(System.DateTime));

            System.Data.Objects.ObjectParameter surveyTypeParameter = surveyType != null ?
                new System.Data.Objects.ObjectParameter("SurveyType", surveyType) :
                new System.Data.Objects.ObjectParameter("SurveyType", typeof(string));

            System.Data.Objects.ObjectParameter rampCodeParameter = rampCode != null ?
                new System.Data.Objects.ObjectParameter("RampCode", rampCode) :
                new System.Data.Objects.ObjectParameter("RampCode", typeof(string));

            System.Data.Objects.ObjectParameter cityNameParameter = cityName != null ?
                new System.Data.Objects.ObjectParameter("CityName", cityName) :
                new System.Data.Objects.ObjectParameter("CityName", typeof(string));

            System.Data.Objects.ObjectParameter stateParameter = state != null ?
                new System.Data.Objects.ObjectParameter("State", state) :
                new System.Data.Objects.ObjectParameter("State", typeof(string));

            System.Data.Objects.ObjectParameter inspectorIdentityCodeParameter = inspectorIdentityCode != null ?
                new System.Data.Objects.ObjectParameter("InspectorIdentityCode", inspectorIdentityCode) :
                new System.Data.Objects.ObjectParameter("InspectorIdentityCode", typeof(string));

            System.Data.Objects.ObjectParameter inspectionLocationCodeParameter = inspectionLocationCode != null ?
                new System.Data.Objects.ObjectParameter("InspectionLocationCode", inspectionLocationCode) :
                new System.Data.Objects.ObjectParameter("InspectionLocationCode", typeof(string));

            System.Data.Objects.ObjectParameter senderCodeParameter = senderCode != null ?
                new System.Data.Objects.ObjectParameter("SenderCode", senderCode) :
                new System.Data.Objects.ObjectParameter("SenderCode", typeof(string));

            System.Data.Objects.ObjectParameter sCACParameter = sCAC != null ?
                new System.Data.Objects.ObjectParameter("SCAC", sCAC) :
                new System.Data.Objects.ObjectParameter("SCAC", typeof(string));

            System.Data.Objects.ObjectParameter equipmentInitialParameter = equipmentInitial != null ?
                new System.Data.Objects.ObjectParameter("EquipmentInitial", equipmentInitial) :
                new System.Data.Objects.ObjectParameter("EquipmentInitial", typeof(string));

            System.Data.Objects.ObjectParameter equipmentNumberParameter = equipmentNumber != null ?
                new System.Data.Objects.ObjectParameter("EquipmentNumber", equipmentNumber) :
                new System.Data.Objects.ObjectParameter("EquipmentNumber", typeof(string));

            // The waybill date follows the same DateTime? rule as InspectionDate. Null becomes a
            // NULL typed as DateTime, and a present value is passed through unchanged.
            System.Data.Objects.ObjectParameter railroadWaybillDateParameter = railroadWaybillDate.HasValue ?
                new System.Data.Objects.ObjectParameter("RailroadWaybillDate", railroadWaybillDate) :
                new System.Data.Objects.ObjectParameter("RailroadWaybillDate", typeof(System.DateTime));

            System.Data.Objects.ObjectParameter sealStatusCodeParameter = sealStatusCode != null ?
                new System.Data.Objects.ObjectParameter("SealStatusCode", sealStatusCode) :
                new System.Data.Objects.ObjectParameter("SealStatusCode", typeof(string));

            System.Data.Objects.ObjectParameter carTypeCodeParameter = carTypeCode != null ?
                new System.Data.Objects.ObjectParameter("CarTypeCode", carTypeCode) :
                new System.Data.Objects.ObjectParameter("CarTypeCode", typeof(string));

            System.Data.Objects.ObjectParameter vINParameter = vIN != null ?
                new System.Data.Objects.ObjectParameter("VIN", vIN) :
                new System.Data.Objects.ObjectParameter("VIN", typeof(string));

            System.Data.Objects.ObjectParameter deckPositionCodeParameter = deckPositionCode != null ?
                new System.Data.Objects.ObjectParameter("DeckPositionCode", deckPositionCode) :
                new System.Data.Objects.ObjectParameter("DeckPositionCode", typeof(string));

            System.Data.Objects.ObjectParameter dealerCodeParameter = dealerCode != null ?
                new System.Data.Objects.ObjectParameter("DealerCode", dealerCode) :
                new System.Data.Objects.ObjectParameter("DealerCode", typeof(string));

            System.Data.Objects.ObjectParameter routeCodeParameter = routeCode != null ?
                new System.Data.Objects.ObjectParameter("RouteCode", routeCode) :
                new System.Data.Objects.ObjectParameter("RouteCode", typeof(string));

            System.Data.Objects.ObjectParameter bayLocationParameter = bayLocation != null ?
                new System.Data.Objects.ObjectParameter("BayLocation", bayLocation) :
                new System.Data.Objects.ObjectParameter("BayLocation", typeof(string));

            System.Data.Objects.ObjectParameter automotiveManufacturersCodeParameter = automotiveManufacturersCode != null ?
                new System.Data.Objects.ObjectParameter("AutomotiveManufacturersCode", automotiveManufacturersCode) :
                new System.Data.Objects.ObjectParameter("AutomotiveManufacturersCode", typeof(string));

            System.Data.Objects.ObjectParameter factoryCarOrderNumberParameter = factoryCarOrderNumber != null ?
                new System.Data.Objects.ObjectParameter("FactoryCarOrderNumber", factoryCarOrderNumber) :
                new System.Data.Objects.ObjectParameter("FactoryCarOrderNumber", typeof(string));

            System.Data.Objects.ObjectParameter vesselStowageLocationParameter = vesselStowageLocation != null ?
                new System.Data.Objects.ObjectParameter("VesselStowageLocation", vesselStowageLocation) :
                new System.Data.Objects.ObjectParameter("VesselStowageLocation", typeof(string));

            // ImportBatchID is a nullable int. Passing null sends NULL, so rows inserted without a
            // batch ID are not tied to any batch value.
            System.Data.Objects.ObjectParameter importBatchIDParameter = importBatchID.HasValue ?
                new System.Data.Objects.ObjectParameter("ImportBatchID", importBatchID) :
                new System.Data.Objects.ObjectParameter("ImportBatchID", typeof(int));

            System.Data.Objects.ObjectParameter applicationSenderCodeParameter = applicationSenderCode != null ?
                new System.Data.Objects.ObjectParameter("ApplicationSenderCode", applicationSenderCode) :
                new System.Data.Objects.ObjectParameter("ApplicationSenderCode", typeof(string));

            System.Data.Objects.ObjectParameter applicationReceiverCodeParameter = applicationReceiverCode != null ?
                new System.Data.Objects.ObjectParameter("ApplicationReceiverCode", applicationReceiverCode) :
                new System.Data.Objects.ObjectParameter("ApplicationReceiverCode", typeof(string));

            // InterchangeDate and InterchangeTime are strings, not DateTime values. They are sent
            // as raw text with no parsing or validation; for example, "230115" stays "230115".
            System.Data.Objects.ObjectParameter interchangeDateParameter = interchangeDate != null ?
                new System.Data.Objects.ObjectParameter("InterchangeDate", interchangeDate) :
                new System.Data.Objects.ObjectParameter("InterchangeDate", typeof(string));

            System.Data.Objects.ObjectParameter interchangeTimeParameter = interchangeTime != null ?
                new System.Data.Objects.ObjectParameter("InterchangeTime", interchangeTime) :
                new System.Data.Objects.ObjectParameter("InterchangeTime", typeof(string));

            System.Data.Objects.ObjectParameter dataInterchangeControlNumberParameter = dataInterchangeControlNumber != null ?
                new System.Data.Objects.ObjectParameter("DataInterchangeControlNumber", dataInterchangeControlNumber) :
                new System.Data.Objects.ObjectParameter("DataInterchangeControlNumber", typeof(string));

            System.Data.Objects.ObjectParameter transactionSetControlCodeParameter = transactionSetControlCode != null ?
                new System.Data.Objects.ObjectParameter("TransactionSetControlCode", transactionSetControlCode) :
                new System.Data.Objects.ObjectParameter("TransactionSetControlCode", typeof(string));

            // The 33 parameters are listed in signature order. The returned sequence is
            // Nullable<decimal>, so code expecting an int ID has to convert each element
            // explicitly.
            return this.ExecuteFunction<Nullable<decimal>>("import_spVehicleInspectionHeaderStageInsert", eDIPartnerIDParameter, interchangeSenderIDParameter, interchangeControlNumberParameter, inspectionAgencyParameter, inspectionDateParameter, surveyTypeParameter, rampCodeParameter, cityNameParameter, stateParameter, inspectorIdentityCodeParameter, inspectionLocationCodeParameter, senderCodeParameter, sCACParameter, equipmentInitialParameter, equipmentNumberParameter, railroadWaybillDateParameter, sealStatusCodeParameter, carTypeCodeParameter, vINParameter, deckPositionCodeParameter, dealerCodeParameter, routeCodeParameter, bayLocationParameter, automotiveManufacturersCodeParameter, factoryCarOrderNumberParameter, vesselStowageLocationParameter, importBatchIDParameter, applicationSenderCodeParameter, applicationReceiverCodeParameter, interchangeDateParameter, interchangeTimeParameter, dataInterchangeControlNumberParameter, transactionSetControlCodeParameter);
        }

        /// <summary>
        /// Writes one PDT reprocess stage row through the import_spPDTReprocessStageInsert function
        /// import, using 33 arguments. These cover the reject ID, company and location IDs, dates,
        /// inspectors, shift, damage codes, custom fields, error text and PDT file details. Like
        /// the header insert, it returns nullable decimals.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<decimal>> import_spPDTReprocessStageInsert(Nullable<int> pDTRejectID, Nullable<int> companyID, Nullable<int> locationID, string vIN, Nullable<System.DateTime> workDate, Nullable<System.DateTime> entryDate, string surveyType, string inspector1, string inspector2, string inspector3, Nullable<short> shift, string dmgArea, string dmgAreaSub, string dmgType, string dmgTypeSub, string dmgSeverity, string dmgSeveritySub, string dmgCause, string dmgClaimType, string headerCustom1, string headerCustom2, string sCAC, string errorMsg, string dmgCustom1, string dmgCustom2, string pDTSerial, string pDTFileName, string customerGroupCode, string parkZone, string parkBay, string possessor, string token, Nullable<System.DateTime> pDTCreateDate)
        {
            // The reject ID is nullable. Null sends NULL, and any value, including 0, is sent as
            // given.
            System.Data.Objects.ObjectParameter pDTRejectIDParameter = pDTRejectID.HasValue ?
                new System.Data.Objects.ObjectParameter("PDTRejectID", pDTRejectID) :
                new System.Data.Objects.ObjectParameter("PDTRejectID", typeof(int));

            System.Data.Objects.ObjectParameter companyIDParameter = companyID.HasValue ?
                new System.Data.Objects.ObjectParameter("CompanyID", companyID) :
                new System.Data.Objects.ObjectParameter("CompanyID", typeof(int));

            System.Data.Objects.ObjectParameter locationIDParameter = locationID.HasValue ?
                new System.Data.Objects.ObjectParameter("LocationID", locationID) :
                new System.Data.Objects.ObjectParameter("LocationID", typeof(int));

            System.Data.Objects.ObjectParameter vINParameter = vIN != null ?
                new System.Data.Objects.ObjectParameter("VIN", vIN) :
                new System.Data.Objects.ObjectParameter("VIN", typeof(string));

            // WorkDate and EntryDate are separate DateTime? arguments. Each becomes NULL on its
            // own, so one can be present while the other is missing.
            System.Data.Objects.ObjectParameter workDateParameter = workDate.HasValue ?
                new System.Data.Objects.ObjectParameter("WorkDate", workDate) :
                new System.Data.Objects.ObjectParameter("WorkDate", typeof(System.DateTime));

            System.Data.Objects.ObjectParameter entryDateParameter = entryDate.HasValue ?
                new System.Data.Objects.ObjectParameter("EntryDate", entryDate) :
                new System.Data.Objects.ObjectParameter("EntryDate", typeof(System.DateTime));

            System.Data.Objects.ObjectParameter surveyTypeParameter = surveyType != null ?
                new System.Data.Objects.ObjectParameter("SurveyType", surveyType) :
                new System.Data.Objects.ObjectParameter("SurveyType", typeof(string));

            System.Data.Objects.ObjectParameter inspector1Parameter = inspector1 != null ?
                new System.Data.Objects.ObjectParameter("Inspector1", inspector1) :
                new System.Data.Objects.ObjectParameter("Inspector1", typeof(string));

            System.Data.Objects.ObjectParameter inspector2Parameter = inspector2 != null ?
                new System.Data.Objects.ObjectParameter("Inspector2", inspector2) :
                new System.Data.Objects.ObjectParameter("Inspector2", typeof(string));

            System.Data.Objects.ObjectParameter inspector3Parameter = inspector3 != null ?
                new System.Data.Objects.ObjectParameter("Inspector3", inspector3) :
                new System.Data.Objects.ObjectParameter("Inspector3", typeof(string));

            // Shift is the only short in this file. Its typed NULL therefore uses typeof(short)
            // rather than typeof(int), so the parameter type stays short whether or not a value is
            // present.
            System.Data.Objects.ObjectParameter shiftParameter = shift.HasValue ?
                new System.Data.Objects.ObjectParameter("Shift", shift) :
                new System.Data.Objects.ObjectParameter("Shift", typeof(short));

            // The damage fields come in pairs such as DmgArea and DmgAreaSub. Each field is
            // checked on its own, so either one of a pair can be NULL while the other holds text.
            System.Data.Objects.ObjectParameter dmgAreaParameter = dmgArea != null ?
                new System.Data.Objects.ObjectParameter("DmgArea", dmgArea) :
                new System.Data.Objects.ObjectParameter("DmgArea", typeof(string));

            System.Data.Objects.ObjectParameter dmgAreaSubParameter = dmgAreaSub != null ?
                new System.Data.Objects.ObjectParameter("DmgAreaSub", dmgAreaSub) :
                new System.Data.Objects.ObjectParameter("DmgAreaSub", typeof(string));

            System.Data.Objects.ObjectParameter dmgTypeParameter = dmgType != null ?
                new System.Data.Objects.ObjectParameter("DmgType", dmgType) :
                new System.Data.Objects.ObjectParameter("DmgType", typeof(string));

            System.Data.Objects.ObjectParameter dmgTypeSubParameter = dmgTypeSub != null ?
                new System.Data.Objects.ObjectParameter("DmgTypeSub", dmgTypeSub) :
                new System.Data.Objects.ObjectParameter("DmgTypeSub", typeof(string));

            System.Data.Objects.ObjectParameter dmgSeverityParameter = dmgSeverity != null ?
                new System.Data.Objects.ObjectParameter("DmgSeverity", dmgSeverity) :
                new System.Data.Objects.ObjectParameter("DmgSeverity", typeof(string));

            System.Data.Objects.ObjectParameter dmgSeveritySubParameter = dmgSeveritySub != null ?
                new System.Data.Objects.ObjectParameter("DmgSeveritySub", dmgSeveritySub) :
                new System.Data.Objects.ObjectParameter("DmgSeveritySub", typeof(string));

            System.Data.Objects.ObjectParameter dmgCauseParameter = dmgCause != null ?
                new System.Data.Objects.ObjectParameter("DmgCause", dmgCause) :
                new System.Data.Objects.ObjectParameter("DmgCause", typeof(string));

            System.Data.Objects.ObjectParameter dmgClaimTypeParameter = dmgClaimType != null ?
                new System.Data.Objects.ObjectParameter("DmgClaimType", dmgClaimType) :
                new System.Data.Objects.ObjectParameter("DmgClaimType", typeof(string));

            System.Data.Objects.ObjectParameter headerCustom1Parameter = headerCustom1 != null ?
                new System.Data.Objects.ObjectParameter("HeaderCustom1", headerCustom1) :
                new System.Data.Objects.ObjectParameter("HeaderCustom1", typeof(string));

            System.Data.Objects.ObjectParameter headerCustom2Parameter = headerCustom2 != null ?
                new System.Data.Objects.ObjectParameter("HeaderCustom2", headerCustom2) :
                new System.Data.Objects.ObjectParameter("HeaderCustom2", typeof(string));

            System.Data.Objects.ObjectParameter sCACParameter = sCAC != null ?
                new System.Data.Objects.ObjectParameter("SCAC", sCAC) :
                new System.Data.Objects.ObjectParameter("SCAC", typeof(string));

            // ErrorMsg is passed as an ordinary string parameter. Long text is not truncated here,
            // so any length limit is enforced only on the database side.
            System.Data.Objects.ObjectParameter errorMsgParameter = errorMsg != null ?
                new System.Data.Objects.ObjectParameter("ErrorMsg", errorMsg) :
                new System.Data.Objects.ObjectParameter("ErrorMsg", typeof(string));

            System.Data.Objects.ObjectParameter dmgCustom1Parameter = dmgCustom1 != null ?
                new System.Data.Objects.ObjectParameter("DmgCustom1", dmgCustom1) :
                new System.Data.Objects.ObjectParameter("DmgCustom1", typeof(string));

            System.Data.Objects.ObjectParameter dmgCustom2Parameter = dmgCustom2 != null ?
                new System.Data.Objects.ObjectParameter("DmgCustom2", dmgCustom2) :
                new System.Data.Objects.ObjectParameter("DmgCustom2", typeof(string));

            System.Data.Objects.ObjectParameter pDTSerialParameter = pDTSerial != null ?
                new System.Data.Objects.ObjectParameter("PDTSerial", pDTSerial) :
                new System.Data.Objects.ObjectParameter("PDTSerial", typeof(string));

            System.Data.Objects.ObjectParameter pDTFileNameParameter = pDTFileName != null ?
                new System.Data.Objects.ObjectParameter("PDTFileName", pDTFileName) :
                new System.Data.Objects.ObjectParameter("PDTFileName", typeof(string));

            System.Data.Objects.ObjectParameter customerGroupCodeParameter = customerGroupCode != null ?
                new System.Data.Objects.ObjectParameter("CustomerGroupCode", customerGroupCode) :
                new System.Data.Objects.ObjectParameter("CustomerGroupCode", typeof(string));

            System.Data.Objects.ObjectParameter parkZoneParameter = parkZone != null ?
                new System.Data.Objects.ObjectParameter("ParkZone", parkZone) :
                new System.Data.Objects.ObjectParameter("ParkZone", typeof(string));

            System.Data.Objects.ObjectParameter parkBayParameter = parkBay != null ?
                new System.Data.Objects.ObjectParameter("ParkBay", parkBay) :
                new System.Data.Objects.ObjectParameter("ParkBay", typeof(string));

            System.Data.Objects.ObjectParameter possessorParameter = possessor != null ?
                new System.Data.Objects.ObjectParameter("Possessor", possessor) :
                new System.Data.Objects.ObjectParameter("Possessor", typeof(string));

            // Token is passed like every other string. Null becomes NULL, and any other value,
            // including an empty string, is sent unchanged.
            System.Data.Objects.ObjectParameter tokenParameter = token != null ?
                new System.Data.Objects.ObjectParameter("Token", token) :
                new System.Data.Objects.ObjectParameter("Token", typeof(string));

            // PDTCreateDate is the third DateTime? in this call. A missing value becomes a NULL
            // typed as DateTime.
            System.Data.Objects.ObjectParameter pDTCreateDateParameter = pDTCreateDate.HasValue ?
                new System.Data.Objects.ObjectParameter("PDTCreateDate", pDTCreateDate) :
                new System.Data.Objects.ObjectParameter("PDTCreateDate", typeof(System.DateTime));

            // The 33 parameters are passed in signature order, and the result comes back as
            // Nullable<decimal>. The PDTRejectID, CompanyID and LocationID inputs are ints, so
            // comparing or reusing this result against them requires a conversion.
            return this.ExecuteFunction<Nullable<decimal>>("import_spPDTReprocessStageInsert", pDTRejectIDParameter, companyIDParameter, locationIDParameter, vINParameter, workDateParameter, entryDateParameter, surveyTypeParameter, inspector1Parameter, inspector2Parameter, inspector3Parameter, shiftParameter, dmgAreaParameter, dmgAreaSubParameter, dmgTypeParameter, dmgTypeSubParameter, dmgSeverityParameter, dmgSeveritySubParameter, dmgCauseParameter, dmgClaimTypeParameter, headerCustom1Parameter, headerCustom2Parameter, sCACParameter, errorMsgParameter, dmgCustom1Parameter, dmgCustom2Parameter, pDTSerialParameter, pDTFileNameParameter, customerGroupCodeParameter, parkZoneParameter, parkBayParameter, possessorParameter, tokenParameter, pDTCreateDateParameter);
        }

        /// <summary>
        /// Reads rows through the import_spPDTReprocessStageSelectUnprocessedRecords function
        /// import. Each row is materialized as an
        /// import_spPDTReprocessStageSelectUnprocessedRecords_Result object, filled from the
        /// columns the function import maps.
        /// </summary>
        public System.Data.Objects.ObjectResult<import_spPDTReprocessStageSelectUnprocessedRecords_Result> import_spPDTReprocessStageSelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            // The retry limit is nullable. Passing null sends NULL, and how the routine treats a
            // NULL limit is decided by the routine, not by this method.
            System.Data.Objects.ObjectParameter maxRetryCountParameter = maxRetryCount.HasValue ?
                new System.Data.Objects.ObjectParameter("MaxRetryCount", maxRetryCount) :
                new System.Data.Objects.ObjectParameter("MaxRetryCount", typeof(int));

            // The rows are read lazily from the open result. They can be enumerated only once, so
            // a caller that loops over them and then inserts or updates through the same context
            // should first copy them with ToList().
            return this.ExecuteFunction<import_spPDTReprocessStageSelectUnprocessedRecords_Result>("import_spPDTReprocessStageSelectUnprocessedRecords", maxRetryCountParameter);
        }

        /// <summary>
        /// Inserts one damage line into the GM928 detail stage through the
        /// import_spGM928DetailStageInsert function import. It takes the same three damage codes as
        /// import_spVehicleInspectionDetailStageInsert but keys them to a GM928 header stage ID,
        /// and returns nullable integers.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> import_spGM928DetailStageInsert(Nullable<int> gM928HeaderStageID, string damageAreaCode, string damageAreaType, string damageSeverityCode)
        {
            // The header stage ID is a nullable int. Null sends a typed NULL, so the detail row
            // reaches the routine without a header reference instead of the call failing here.
            System.Data.Objects.ObjectParameter gM928HeaderStageIDParameter = gM928HeaderStageID.HasValue ?
                new System.Data.Objects.ObjectParameter("GM928HeaderStageID", gM928HeaderStageID) :
                new System.Data.Objects.ObjectParameter("GM928HeaderStageID", typeof(int));

            System.Data.Objects.ObjectParameter damageAreaCodeParameter = damageAreaCode != null ?
                new System.Data.Objects.ObjectParameter("DamageAreaCode", damageAreaCode) :
                new System.Data.Objects.ObjectParameter("DamageAreaCode", typeof(string));

            System.Data.Objects.ObjectParameter damageAreaTypeParameter = damageAreaType != null ?
                new System.Data.Objects.ObjectParameter("DamageAreaType", damageAreaType) :
                new System.Data.Objects.ObjectParameter("DamageAreaType", typeof(string));

            System.Data.Objects.ObjectParameter damageSeverityCodeParameter = damageSeverityCode != null ?
                new System.Data.Objects.ObjectParameter("DamageSeverityCode", damageSeverityCode) :
                new System.Data.Objects.ObjectParameter("DamageSeverityCode", typeof(string));

            // The four parameters are passed in signature order. As with every method here, the
            // routine runs immediately and the returned sequence can be read once.
            return this.ExecuteFunction<Nullable<int>>("import_spGM928DetailStageInsert", gM928HeaderStageIDParameter, damageAreaCodeParameter, damageAreaTypeParameter, damageSeverityCodeParameter);
        }
    }
}
