/*
 * Calls three stored procedures through the Entity Framework object context that this partial
 * class extends. One stages a damage inspection record, one reads back unprocessed staged damage
 * records for a partner, and one stages a vehicle shipping notice line under a header stage ID.
 * Each method turns its C# arguments into named ObjectParameter objects one at a time. For every
 * null argument it builds a typed parameter with no value. It then passes the procedure's name and
 * every parameter to the base ExecuteFunction. The methods keep no state of their own, and the
 * returned ObjectResult carries the procedure's rows back to the caller.
 */
namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using System.Data.Objects.DataClasses;

    public partial class EDIFVSCMS_Import_Entities : BaseContext 
    {
    	
        /// <summary>
        /// Returns what the procedure yields, read as a sequence of nullable decimals. The dates
        /// that matter arrive typed as DateTime. However, interchangeDate and interchangeTime are
        /// plain strings and go to the procedure untouched, with no parsing or format check in this
        /// method.
        /// </summary>
        public ObjectResult<Nullable<decimal>> import_spDamagePrevention928StageInsert(Nullable<int> eDIPartnerID, string interChangeSenderID, string interchangeControlNumber, string inspectionAgency, Nullable<System.DateTime> inspectionDate, string surveyType, string rampCode, string cityName, string state, string inspectorIdentityCode, string identificationCodeQualifier, string inspectionLocationCode, string deckPositionCode, string senderCode, string sCAC, string equipmentInitial, string equipmentNumber, Nullable<System.DateTime> railroadWaybillDate, string sealStatusCode, string carTypeCode, string vIN, string dealerCode, string routeCode, string bayLocation, string automotiveManufacturersCode, string factoryCarOrderNumber, string vesselStowageLocation, Nullable<int> importBatchID, string applicationReceiverCode, string interchangeDate, string interchangeTime, string transactionSetControlNumber, string applicationSenderCode, string dataInterchangeControlNumber, string damageAreaCode, string damageAreaType, string damageSeverityCode, Nullable<int> dQCReprocessCount, string damageCause, string damageClaim)
        {
            // The value constructor takes the parameter's type from the value, so a null partner
            // ID cannot go through it. The second branch instead builds an Int32 parameter with no
            // value, and the procedure receives NULL. For example, eDIPartnerID = 12 yields
            // EDIPartnerID = 12, while null yields an empty Int32 parameter.
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new ObjectParameter("EDIPartnerID", typeof(int));
    
            // Strings are tested only against null. An empty string "" still takes the first
            // branch and reaches the procedure as an empty value, not as NULL. Any trimming or
            // blank-to-null rule has to be applied by the caller before this method runs.
            var interChangeSenderIDParameter = interChangeSenderID != null ?
                new ObjectParameter("InterChangeSenderID", interChangeSenderID) :
                new ObjectParameter("InterChangeSenderID", typeof(string));
    
            var interchangeControlNumberParameter = interchangeControlNumber != null ?
                new ObjectParameter("InterchangeControlNumber", interchangeControlNumber) :
                new ObjectParameter("InterchangeControlNumber", typeof(string));
    
            var inspectionAgencyParameter = inspectionAgency != null ?
                new ObjectParameter("InspectionAgency", inspectionAgency) :
                new ObjectParameter("InspectionAgency", typeof(string));
    
            // A nullable DateTime that has a value is boxed as a plain DateTime, so both branches
            // declare the same parameter type and only the presence of a value differs.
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
    
            var identificationCodeQualifierParameter = identificationCodeQualifier != null ?
                new ObjectParameter("IdentificationCodeQualifier", identificationCodeQualifier) :
                new ObjectParameter("IdentificationCodeQualifier", typeof(string));
    
            var inspectionLocationCodeParameter = inspectionLocationCode != null ?
                new ObjectParameter("InspectionLocationCode", inspectionLocationCode) :
                new ObjectParameter("InspectionLocationCode", typeof(string));
    
            var deckPositionCodeParameter = deckPositionCode != null ?
                new ObjectParameter("DeckPositionCode", deckPositionCode) :
                new ObjectParameter("DeckPositionCode", typeof(string));
    
            var senderCodeParameter = senderCode != null ?
                new ObjectParameter("SenderCode", senderCode) :
                new ObjectParameter("SenderCode", typeof(string));
    
            var sCACParameter = sCAC != null ?
                new ObjectParameter("SCAC", sCAC) :
                new ObjectParameter("SCAC", typeof(string));
    
            var equipmentInitialParameter = equipmentInitial != null ?
                new ObjectParameter("EquipmentInitial", equipmentInitial) :
                new ObjectParameter("EquipmentInitial", typeof(string));
    
            var equipmentNumberParameter = equipmentNumber != null ?
                new ObjectParameter("EquipmentNumber", equipmentNumber) :
                new ObjectParameter("EquipmentNumber", typeof(string));
    
            // railroadWaybillDate is handled like inspectionDate. A null date gives a DateTime
            // parameter with no value, never a default such as DateTime.MinValue.
            var railroadWaybillDateParameter = railroadWaybillDate.HasValue ?
                new ObjectParameter("RailroadWaybillDate", railroadWaybillDate) :
                new ObjectParameter("RailroadWaybillDate", typeof(System.DateTime));
    
            var sealStatusCodeParameter = sealStatusCode != null ?
                new ObjectParameter("SealStatusCode", sealStatusCode) :
                new ObjectParameter("SealStatusCode", typeof(string));
    
            var carTypeCodeParameter = carTypeCode != null ?
                new ObjectParameter("CarTypeCode", carTypeCode) :
                new ObjectParameter("CarTypeCode", typeof(string));
    
            // The VIN goes to the procedure exactly as given. This method checks neither its
            // length nor its characters, so any such rule is enforced elsewhere or not at all.
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
    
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
    
            // A null ImportBatchID reaches the procedure as NULL, which is not the same as passing
            // 0. A caller must therefore not swap one for the other without knowing how the
            // procedure reads them.
            var importBatchIDParameter = importBatchID.HasValue ?
                new ObjectParameter("ImportBatchID", importBatchID) :
                new ObjectParameter("ImportBatchID", typeof(int));
    
            var applicationReceiverCodeParameter = applicationReceiverCode != null ?
                new ObjectParameter("ApplicationReceiverCode", applicationReceiverCode) :
                new ObjectParameter("ApplicationReceiverCode", typeof(string));
    
            var interchangeDateParameter = interchangeDate != null ?
                new ObjectParameter("InterchangeDate", interchangeDate) :
                new ObjectParameter("InterchangeDate", typeof(string));
    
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
    
            // The damage area code, area type and severity code are separate string parameters.
            // Each may be null on its own, and one being null does not change how the others are
            // sent.
            var damageAreaCodeParameter = damageAreaCode != null ?
                new ObjectParameter("DamageAreaCode", damageAreaCode) :
                new ObjectParameter("DamageAreaCode", typeof(string));
    
            var damageAreaTypeParameter = damageAreaType != null ?
                new ObjectParameter("DamageAreaType", damageAreaType) :
                new ObjectParameter("DamageAreaType", typeof(string));
    
            var damageSeverityCodeParameter = damageSeverityCode != null ?
                new ObjectParameter("DamageSeverityCode", damageSeverityCode) :
                new ObjectParameter("DamageSeverityCode", typeof(string));
    
            // dQCReprocessCount follows the nullable rule. Null gives an Int32 parameter with no
            // value, whereas 0 is sent as the number zero.
            var dQCReprocessCountParameter = dQCReprocessCount.HasValue ?
                new ObjectParameter("DQCReprocessCount", dQCReprocessCount) :
                new ObjectParameter("DQCReprocessCount", typeof(int));
    
            var damageCauseParameter = damageCause != null ?
                new ObjectParameter("DamageCause", damageCause) :
                new ObjectParameter("DamageCause", typeof(string));
    
            // damageClaim is the last parameter built. Like damageCause, it is a plain string
            // passed without conversion.
            var damageClaimParameter = damageClaim != null ?
                new ObjectParameter("DamageClaim", damageClaim) :
                new ObjectParameter("DamageClaim", typeof(string));
    
            // Each parameter built above must also appear in this list, or it never reaches the
            // procedure even though it was created. The procedure name string must match a
            // function import in the model. A mismatch shows only at run time, when this call
            // throws.
            return base.ExecuteFunction<Nullable<decimal>>("import_spDamagePrevention928StageInsert", eDIPartnerIDParameter, interChangeSenderIDParameter, interchangeControlNumberParameter, inspectionAgencyParameter, inspectionDateParameter, surveyTypeParameter, rampCodeParameter, cityNameParameter, stateParameter, inspectorIdentityCodeParameter, identificationCodeQualifierParameter, inspectionLocationCodeParameter, deckPositionCodeParameter, senderCodeParameter, sCACParameter, equipmentInitialParameter, equipmentNumberParameter, railroadWaybillDateParameter, sealStatusCodeParameter, carTypeCodeParameter, vINParameter, dealerCodeParameter, routeCodeParameter, bayLocationParameter, automotiveManufacturersCodeParameter, factoryCarOrderNumberParameter, vesselStowageLocationParameter, importBatchIDParameter, applicationReceiverCodeParameter, interchangeDateParameter, interchangeTimeParameter, transactionSetControlNumberParameter, applicationSenderCodeParameter, dataInterchangeControlNumberParameter, damageAreaCodeParameter, damageAreaTypeParameter, damageSeverityCodeParameter, dQCReprocessCountParameter, damageCauseParameter, damageClaimParameter);
        }
    
        /// <summary>
        /// Reads staged damage rows for one partner, materializing each row as the generated result
        /// class named in the return type. Either argument may be null and is then sent as an Int32
        /// parameter with no value. How a NULL partner or a NULL retry cap is treated is decided by
        /// the procedure, not here.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spDamagePrevention928StageSelectUnprocessed_Result> import_spDamagePrevention928StageSelectUnprocessed(Nullable<int> eDIPartnerID, Nullable<int> maxRetryCount)
        {
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new ObjectParameter("EDIPartnerID", typeof(int));
    
            // maxRetryCount is passed straight through. For example, 3 reaches the procedure as
            // MaxRetryCount = 3, and nothing here rejects zero or a negative number.
            var maxRetryCountParameter = maxRetryCount.HasValue ?
                new ObjectParameter("MaxRetryCount", maxRetryCount) :
                new ObjectParameter("MaxRetryCount", typeof(int));
    
            // ExecuteFunction runs the procedure at this call, but rows are pulled from the reader
            // only as the caller enumerates the ObjectResult. That result allows a single pass, so
            // a caller that needs the rows twice should copy them into a list first.
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spDamagePrevention928StageSelectUnprocessed_Result>("import_spDamagePrevention928StageSelectUnprocessed", eDIPartnerIDParameter, maxRetryCountParameter);
        }
    
        /// <summary>
        /// Stages one advance shipping notice line for a dispatched vehicle by running
        /// import_spTALRATRO904ASNStageInsert. The procedure's result comes back as nullable ints,
        /// unlike the damage insert, which returns decimals.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spTALRATRO904ASNStageInsert(Nullable<int> talraTroHeaderStageID, string actionCode, string vIN, string modelYear, string orderSellingDivision, string vON, Nullable<System.DateTime> dispatchDateTime, string routeCodeCurrent, string routeCodeNext, string sCACofNextRoute, string engineeringModelNo, string dealerSellingDiv, string dealerCode, string equipmentType, string railcarNumber, string carrierReference, string vehiclePosition, string originSCAC, string customerClass, string holdStorageIndicator, string marketingPackageCode, string marketSmartPackCode, string paintOptionCode, string cXDFlag, Nullable<System.DateTime> vTIMSDateTime, string optionCount, string vehicleOptions)
        {
            // The parameter name "TALRATROHeaderStageID" differs in case from the C# argument
            // talraTroHeaderStageID. The string is the one that has to agree with the model.
            var talraTroHeaderStageIDParameter = talraTroHeaderStageID.HasValue ?
                new ObjectParameter("TALRATROHeaderStageID", talraTroHeaderStageID) :
                new ObjectParameter("TALRATROHeaderStageID", typeof(int));
    
            // Only a null ActionCode becomes a NULL parameter. An empty string is sent as an empty
            // value, as with every other string argument in this method.
            var actionCodeParameter = actionCode != null ?
                new ObjectParameter("ActionCode", actionCode) :
                new ObjectParameter("ActionCode", typeof(string));
    
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
    
            // modelYear is a string, not a number. The caller's text passes exactly as given, with
            // any leading zeros or spaces kept.
            var modelYearParameter = modelYear != null ?
                new ObjectParameter("ModelYear", modelYear) :
                new ObjectParameter("ModelYear", typeof(string));
    
            var orderSellingDivisionParameter = orderSellingDivision != null ?
                new ObjectParameter("OrderSellingDivision", orderSellingDivision) :
                new ObjectParameter("OrderSellingDivision", typeof(string));
    
            var vONParameter = vON != null ?
                new ObjectParameter("VON", vON) :
                new ObjectParameter("VON", typeof(string));
    
            // dispatchDateTime and vTIMSDateTime are the only DateTime arguments here. Each yields
            // a DateTime parameter with no value when null.
            var dispatchDateTimeParameter = dispatchDateTime.HasValue ?
                new ObjectParameter("DispatchDateTime", dispatchDateTime) :
                new ObjectParameter("DispatchDateTime", typeof(System.DateTime));
    
            var routeCodeCurrentParameter = routeCodeCurrent != null ?
                new ObjectParameter("RouteCodeCurrent", routeCodeCurrent) :
                new ObjectParameter("RouteCodeCurrent", typeof(string));
    
            var routeCodeNextParameter = routeCodeNext != null ?
                new ObjectParameter("RouteCodeNext", routeCodeNext) :
                new ObjectParameter("RouteCodeNext", typeof(string));
    
            // SCACofNextRoute and OriginSCAC are distinct string parameters. Swapping the origin
            // and next-route carrier arguments at a call site would compile and run without any
            // error from this method.
            var sCACofNextRouteParameter = sCACofNextRoute != null ?
                new ObjectParameter("SCACofNextRoute", sCACofNextRoute) :
                new ObjectParameter("SCACofNextRoute", typeof(string));
    
            var engineeringModelNoParameter = engineeringModelNo != null ?
                new ObjectParameter("EngineeringModelNo", engineeringModelNo) :
                new ObjectParameter("EngineeringModelNo", typeof(string));
    
            var dealerSellingDivParameter = dealerSellingDiv != null ?
                new ObjectParameter("DealerSellingDiv", dealerSellingDiv) :
                new ObjectParameter("DealerSellingDiv", typeof(string));
    
            var dealerCodeParameter = dealerCode != null ?
                new ObjectParameter("DealerCode", dealerCode) :
                new ObjectParameter("DealerCode", typeof(string));
    
            var equipmentTypeParameter = equipmentType != null ?
                new ObjectParameter("EquipmentType", equipmentType) :
                new ObjectParameter("EquipmentType", typeof(string));
    
            // equipmentType and railcarNumber are adjacent string arguments, so the compiler
            // cannot catch them passed in the wrong order. The parameter name strings alone decide
            // where each value lands in the procedure.
            var railcarNumberParameter = railcarNumber != null ?
                new ObjectParameter("RailcarNumber", railcarNumber) :
                new ObjectParameter("RailcarNumber", typeof(string));
    
            var carrierReferenceParameter = carrierReference != null ?
                new ObjectParameter("CarrierReference", carrierReference) :
                new ObjectParameter("CarrierReference", typeof(string));
    
            var vehiclePositionParameter = vehiclePosition != null ?
                new ObjectParameter("VehiclePosition", vehiclePosition) :
                new ObjectParameter("VehiclePosition", typeof(string));
    
            var originSCACParameter = originSCAC != null ?
                new ObjectParameter("OriginSCAC", originSCAC) :
                new ObjectParameter("OriginSCAC", typeof(string));
    
            var customerClassParameter = customerClass != null ?
                new ObjectParameter("CustomerClass", customerClass) :
                new ObjectParameter("CustomerClass", typeof(string));
    
            var holdStorageIndicatorParameter = holdStorageIndicator != null ?
                new ObjectParameter("HoldStorageIndicator", holdStorageIndicator) :
                new ObjectParameter("HoldStorageIndicator", typeof(string));
    
            var marketingPackageCodeParameter = marketingPackageCode != null ?
                new ObjectParameter("MarketingPackageCode", marketingPackageCode) :
                new ObjectParameter("MarketingPackageCode", typeof(string));
    
            var marketSmartPackCodeParameter = marketSmartPackCode != null ?
                new ObjectParameter("MarketSmartPackCode", marketSmartPackCode) :
                new ObjectParameter("MarketSmartPackCode", typeof(string));
    
            var paintOptionCodeParameter = paintOptionCode != null ?
                new ObjectParameter("PaintOptionCode", paintOptionCode) :
                new ObjectParameter("PaintOptionCode", typeof(string));
    
            // cXDFlag is a string, not a bool, so whatever flag text the caller supplies goes
            // through unchanged.
            var cXDFlagParameter = cXDFlag != null ?
                new ObjectParameter("CXDFlag", cXDFlag) :
                new ObjectParameter("CXDFlag", typeof(string));
    
            var vTIMSDateTimeParameter = vTIMSDateTime.HasValue ?
                new ObjectParameter("VTIMSDateTime", vTIMSDateTime) :
                new ObjectParameter("VTIMSDateTime", typeof(System.DateTime));
    
            // optionCount is carried as a string, not an int, so a count of 4 must be passed as
            // "4". Nothing here compares it with the entries in vehicleOptions or imposes any
            // format on vehicleOptions.
            var optionCountParameter = optionCount != null ?
                new ObjectParameter("OptionCount", optionCount) :
                new ObjectParameter("OptionCount", typeof(string));
    
            var vehicleOptionsParameter = vehicleOptions != null ?
                new ObjectParameter("VehicleOptions", vehicleOptions) :
                new ObjectParameter("VehicleOptions", typeof(string));
    
            // The procedure's rows are read as nullable ints, so a change to the procedure's
            // result type must be matched by this generic argument. As with the damage insert, the
            // ObjectResult can be enumerated only once.
            return base.ExecuteFunction<Nullable<int>>("import_spTALRATRO904ASNStageInsert", talraTroHeaderStageIDParameter, actionCodeParameter, vINParameter, modelYearParameter, orderSellingDivisionParameter, vONParameter, dispatchDateTimeParameter, routeCodeCurrentParameter, routeCodeNextParameter, sCACofNextRouteParameter, engineeringModelNoParameter, dealerSellingDivParameter, dealerCodeParameter, equipmentTypeParameter, railcarNumberParameter, carrierReferenceParameter, vehiclePositionParameter, originSCACParameter, customerClassParameter, holdStorageIndicatorParameter, marketingPackageCodeParameter, marketSmartPackCodeParameter, paintOptionCodeParameter, cXDFlagParameter, vTIMSDateTimeParameter, optionCountParameter, vehicleOptionsParameter);
        }
    }
}
