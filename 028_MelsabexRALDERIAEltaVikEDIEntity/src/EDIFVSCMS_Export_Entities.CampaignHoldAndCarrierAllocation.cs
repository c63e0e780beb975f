/*
 * Exposes a set of database functions as typed methods on a partial context class, so callers pass
 * ordinary .NET values instead of building commands by hand. Each method turns its arguments into
 * named ObjectParameter objects, using a typed empty parameter whenever an argument is null or has
 * no value. It then hands the function name and those parameters to the inherited ExecuteFunction.
 * The result comes back as an ObjectResult of a nullable scalar or, for the unbatched fetch, of a
 * result row type. The methods keep no fields and share no state beyond the context instance they
 * are called on, and the code imposes no order of calls among them.
 */
using System;
using System.Data.EntityClient;
using System.Data.Objects;
using System.Data.Objects.DataClasses;
using Melsabex.RALDERIA.EltaVik.EDI.Entity;

namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    #region Contexts
    
    public partial class EDIFVSCMS_Export_Entities : BaseContext
    {
        /// <summary>
        /// Sends ten staging values to the function import of the same name. Every argument goes
        /// through the same null test, so a missing value is still sent as a named parameter rather
        /// than left out; the database side always receives all ten. The elements are nullable
        /// decimals, so a caller reading the single value must handle both an empty result and a
        /// null element.
        /// </summary>
        public ObjectResult<Nullable<decimal>> export_spCampaignVehicleProductionHoldCodeStageInsert(string productionHoldCode, string vIN, string locationName, string productionHoldStatusCode, string company, string @operator, string releaseAuthorizationName, Nullable<System.DateTime> scanDate, string distributionList, Nullable<int> originPlantLocationID)
        {
            // The Type overload builds a parameter with a declared string type and no value, so
            // ProductionHoldCode still reaches the database, as null. The name string has to match
            // the function import's parameter name in the model, so renaming it here alone breaks
            // the mapping.
            var productionHoldCodeParameter = productionHoldCode != null ?
                new ObjectParameter("ProductionHoldCode", productionHoldCode) :
                new ObjectParameter("ProductionHoldCode", typeof(string));
    
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
    
            var locationNameParameter = locationName != null ?
                new ObjectParameter("LocationName", locationName) :
                new ObjectParameter("LocationName", typeof(string));
    
            var productionHoldStatusCodeParameter = productionHoldStatusCode != null ?
                new ObjectParameter("ProductionHoldStatusCode", productionHoldStatusCode) :
                new ObjectParameter("ProductionHoldStatusCode", typeof(string));
    
            var companyParameter = company != null ?
                new ObjectParameter("Company", company) :
                new ObjectParameter("Company", typeof(string));
    
            // The argument is written @operator because operator is a C# keyword; the database
            // parameter itself is named plain Operator.
            var operatorParameter = @operator != null ?
                new ObjectParameter("Operator", @operator) :
                new ObjectParameter("Operator", typeof(string));
    
            var releaseAuthorizationNameParameter = releaseAuthorizationName != null ?
                new ObjectParameter("ReleaseAuthorizationName", releaseAuthorizationName) :
                new ObjectParameter("ReleaseAuthorizationName", typeof(string));
    
            // A DateTime? is tested with HasValue instead of a null check. When it is set, boxing
            // the nullable yields a plain DateTime, so the parameter holds that date. When
            // scanDate is null, the parameter is typed DateTime and carries no value.
            var scanDateParameter = scanDate.HasValue ?
                new ObjectParameter("ScanDate", scanDate) :
                new ObjectParameter("ScanDate", typeof(System.DateTime));
    
            var distributionListParameter = distributionList != null ?
                new ObjectParameter("DistributionList", distributionList) :
                new ObjectParameter("DistributionList", typeof(string));
    
            // Same pattern for an int?. For example, originPlantLocationID = 7 gives a parameter
            // holding 7, while null gives an int-typed parameter with no value.
            var originPlantLocationIDParameter = originPlantLocationID.HasValue ?
                new ObjectParameter("OriginPlantLocationID", originPlantLocationID) :
                new ObjectParameter("OriginPlantLocationID", typeof(int));
    
            // The parameters are listed in signature order. ExecuteFunction runs the command at
            // this call, and an ObjectResult can be enumerated only once. A caller that needs the
            // value twice must copy it first, for example into a list.
            return base.ExecuteFunction<Nullable<decimal>>("export_spCampaignVehicleProductionHoldCodeStageInsert", productionHoldCodeParameter, vINParameter, locationNameParameter, productionHoldStatusCodeParameter, companyParameter, operatorParameter, releaseAuthorizationNameParameter, scanDateParameter, distributionListParameter, originPlantLocationIDParameter);
        }
    
        /// <summary>
        /// No ObjectParameter is built, so the caller cannot narrow which rows come back. Each row
        /// is materialized as export_spCampaignVehicleProductionHoldCodeFetchUnbatched_Result, and
        /// that type's properties must line up with the columns the function returns.
        /// </summary>
        public ObjectResult<export_spCampaignVehicleProductionHoldCodeFetchUnbatched_Result> export_spCampaignVehicleProductionHoldCodeFetchUnbatched()
        {
            return base.ExecuteFunction<export_spCampaignVehicleProductionHoldCodeFetchUnbatched_Result>("export_spCampaignVehicleProductionHoldCodeFetchUnbatched");
        }
    
        /// <summary>
        /// Pairs a hold code with a batch ID and returns nullable ints. The EDIBatchID value is
        /// supplied entirely by the caller; this method neither creates nor checks it.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spCampaignVehicleProductionHoldCodeUpdateEDIBatchIDByHoldCode(string holdCode, Nullable<int> eDIBatchID)
        {
            var holdCodeParameter = holdCode != null ?
                new ObjectParameter("HoldCode", holdCode) :
                new ObjectParameter("HoldCode", typeof(string));
    
            // If eDIBatchID is null, the database receives null for EDIBatchID, not zero, because
            // the Type overload leaves the value empty.
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new ObjectParameter("EDIBatchID", eDIBatchID) :
                new ObjectParameter("EDIBatchID", typeof(int));
    
            return base.ExecuteFunction<Nullable<int>>("export_spCampaignVehicleProductionHoldCodeUpdateEDIBatchIDByHoldCode", holdCodeParameter, eDIBatchIDParameter);
        }
    
        /// <summary>
        /// Takes two int? IDs, and each one is tested on its own. For example, carrierID = 12 with
        /// manufacturerID = null sends CarrierID 12 and ManufacturerID as a typed null. The return
        /// element is a nullable int.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spCarrierAllocationStageEDIPartnerXrefFetchEDIParnterID(Nullable<int> carrierID, Nullable<int> manufacturerID)
        {
            var carrierIDParameter = carrierID.HasValue ?
                new ObjectParameter("CarrierID", carrierID) :
                new ObjectParameter("CarrierID", typeof(int));
    
            var manufacturerIDParameter = manufacturerID.HasValue ?
                new ObjectParameter("ManufacturerID", manufacturerID) :
                new ObjectParameter("ManufacturerID", typeof(int));
    
            return base.ExecuteFunction<Nullable<int>>("export_spCarrierAllocationStageEDIPartnerXrefFetchEDIParnterID", carrierIDParameter, manufacturerIDParameter);
        }
    
        /// <summary>
        /// Builds four string parameters and one int parameter in signature order, then returns
        /// nullable decimals like the other stage insert above. A null string, such as a missing
        /// shipToDealer, becomes a string-typed parameter with no value.
        /// </summary>
        public ObjectResult<Nullable<decimal>> export_spCarrierAllocationStageInsert(string vIN, string originCode, string soldToDealer, string shipToDealer, Nullable<int> eDIPartnerID)
        {
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
    
            var originCodeParameter = originCode != null ?
                new ObjectParameter("OriginCode", originCode) :
                new ObjectParameter("OriginCode", typeof(string));
    
            var soldToDealerParameter = soldToDealer != null ?
                new ObjectParameter("SoldToDealer", soldToDealer) :
                new ObjectParameter("SoldToDealer", typeof(string));
    
            var shipToDealerParameter = shipToDealer != null ?
                new ObjectParameter("ShipToDealer", shipToDealer) :
                new ObjectParameter("ShipToDealer", typeof(string));
    
            // eDIPartnerID is the only non-string argument here, so it uses HasValue while the
            // strings use a null test.
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new ObjectParameter("EDIPartnerID", typeof(int));
    
            return base.ExecuteFunction<Nullable<decimal>>("export_spCarrierAllocationStageInsert", vINParameter, originCodeParameter, soldToDealerParameter, shipToDealerParameter, eDIPartnerIDParameter);
        }
    
        /// <summary>
        /// Takes a single int? argument. When eDIPartnerID is null, the call still runs and sends
        /// EDIPartnerID as a typed null rather than skipping the parameter.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spCarrierAllocationStageCountUnbatched(Nullable<int> eDIPartnerID)
        {
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new ObjectParameter("EDIPartnerID", typeof(int));
    
            return base.ExecuteFunction<Nullable<int>>("export_spCarrierAllocationStageCountUnbatched", eDIPartnerIDParameter);
        }
    
        /// <summary>
        /// Both arguments are int? and the batch ID comes first. Swapping them at a call site
        /// compiles without error and silently sends the partner ID as EDIBatchID, so callers
        /// should keep the order or use named arguments.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spCarrierAllocationStageUpdateBatchIDByEDIPartnerID(Nullable<int> eDIBatchID, Nullable<int> eDIPartnerID)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new ObjectParameter("EDIBatchID", eDIBatchID) :
                new ObjectParameter("EDIBatchID", typeof(int));
    
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new ObjectParameter("EDIPartnerID", typeof(int));
    
            return base.ExecuteFunction<Nullable<int>>("export_spCarrierAllocationStageUpdateBatchIDByEDIPartnerID", eDIBatchIDParameter, eDIPartnerIDParameter);
        }
    
        /// <summary>
        /// Takes twenty-nine arguments that mix int?, string and DateTime?. Many string arguments
        /// sit next to each other, so a call that shifts one position still compiles and sends
        /// values under the wrong names. Named arguments at call sites avoid that.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spDamagePreventionInspectionStageInsert(Nullable<int> eDIPartnerID, Nullable<int> damageID, string vIN, string surveyType, string area, string type, string severity, string inspector1, string sPLC, string sCAC, Nullable<System.DateTime> workDate, string name1, string name2, Nullable<System.DateTime> departureDate, Nullable<System.DateTime> arrivalDate, string unitPosition, string vesselCode, string manufacturerCode, string dealerCode, string bayLocation, string rampCode, string claimType, string locationEDI, Nullable<int> locationID, string comments, Nullable<int> carrierID, string carrierEDI, Nullable<int> damagePreventionRoutingMatrixID, Nullable<int> companyID)
        {
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new ObjectParameter("EDIPartnerID", typeof(int));
    
            var damageIDParameter = damageID.HasValue ?
                new ObjectParameter("DamageID", damageID) :
                new ObjectParameter("DamageID", typeof(int));
    
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
    
            var surveyTypeParameter = surveyType != null ?
                new ObjectParameter("SurveyType", surveyType) :
                new ObjectParameter("SurveyType", typeof(string));
    
            var areaParameter = area != null ?
                new ObjectParameter("Area", area) :
                new ObjectParameter("Area", typeof(string));
    
            // The argument named type is a string and becomes the Type parameter. It is separate
            // from the System.Type produced by typeof(string) on the following lines.
            var typeParameter = type != null ?
                new ObjectParameter("Type", type) :
                new ObjectParameter("Type", typeof(string));
    
            var severityParameter = severity != null ?
                new ObjectParameter("Severity", severity) :
                new ObjectParameter("Severity", typeof(string));
    
            var inspector1Parameter = inspector1 != null ?
                new ObjectParameter("Inspector1", inspector1) :
                new ObjectParameter("Inspector1", typeof(string));
    
            // sPLC and sCAC follow the same string null test. Their parameter names are the
            // upper-case SPLC and SCAC, not the argument spelling.
            var sPLCParameter = sPLC != null ?
                new ObjectParameter("SPLC", sPLC) :
                new ObjectParameter("SPLC", typeof(string));
    
            var sCACParameter = sCAC != null ?
                new ObjectParameter("SCAC", sCAC) :
                new ObjectParameter("SCAC", typeof(string));
    
            // workDate, departureDate and arrivalDate are each tested independently. A set
            // departure date with a null arrival date sends one DateTime value and one
            // DateTime-typed null.
            var workDateParameter = workDate.HasValue ?
                new ObjectParameter("WorkDate", workDate) :
                new ObjectParameter("WorkDate", typeof(System.DateTime));
    
            var name1Parameter = name1 != null ?
                new ObjectParameter("Name1", name1) :
                new ObjectParameter("Name1", typeof(string));
    
            var name2Parameter = name2 != null ?
                new ObjectParameter("Name2", name2) :
                new ObjectParameter("Name2", typeof(string));
    
            var departureDateParameter = departureDate.HasValue ?
                new ObjectParameter("DepartureDate", departureDate) :
                new ObjectParameter("DepartureDate", typeof(System.DateTime));
    
            var arrivalDateParameter = arrivalDate.HasValue ?
                new ObjectParameter("ArrivalDate", arrivalDate) :
                new ObjectParameter("ArrivalDate", typeof(System.DateTime));
    
            var unitPositionParameter = unitPosition != null ?
                new ObjectParameter("UnitPosition", unitPosition) :
                new ObjectParameter("UnitPosition", typeof(string));
    
            var vesselCodeParameter = vesselCode != null ?
                new ObjectParameter("VesselCode", vesselCode) :
                new ObjectParameter("VesselCode", typeof(string));
    
            var manufacturerCodeParameter = manufacturerCode != null ?
                new ObjectParameter("ManufacturerCode", manufacturerCode) :
                new ObjectParameter("ManufacturerCode", typeof(string));
    
            var dealerCodeParameter = dealerCode != null ?
                new ObjectParameter("DealerCode", dealerCode) :
                new ObjectParameter("DealerCode", typeof(string));
    
            var bayLocationParameter = bayLocation != null ?
                new ObjectParameter("BayLocation", bayLocation) :
                new ObjectParameter("BayLocation", typeof(string));
    
            var rampCodeParameter = rampCode != null ?
                new ObjectParameter("RampCode", rampCode) :
                new ObjectParameter("RampCode", typeof(string));
    
            var claimTypeParameter = claimType != null ?
                new ObjectParameter("ClaimType", claimType) :
                new ObjectParameter("ClaimType", typeof(string));
    
            var locationEDIParameter = locationEDI != null ?
                new ObjectParameter("LocationEDI", locationEDI) :
                new ObjectParameter("LocationEDI", typeof(string));
    
            // locationID is an int? while locationEDI just above is a string. Each uses the
            // matching test: HasValue for the number and a null check for the text.
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            var commentsParameter = comments != null ?
                new ObjectParameter("Comments", comments) :
                new ObjectParameter("Comments", typeof(string));
    
            var carrierIDParameter = carrierID.HasValue ?
                new ObjectParameter("CarrierID", carrierID) :
                new ObjectParameter("CarrierID", typeof(int));
    
            var carrierEDIParameter = carrierEDI != null ?
                new ObjectParameter("CarrierEDI", carrierEDI) :
                new ObjectParameter("CarrierEDI", typeof(string));
    
            // An unset damagePreventionRoutingMatrixID is sent as an int-typed null, the same as
            // every other int? argument in this method.
            var damagePreventionRoutingMatrixIDParameter = damagePreventionRoutingMatrixID.HasValue ?
                new ObjectParameter("DamagePreventionRoutingMatrixID", damagePreventionRoutingMatrixID) :
                new ObjectParameter("DamagePreventionRoutingMatrixID", typeof(int));
    
            var companyIDParameter = companyID.HasValue ?
                new ObjectParameter("CompanyID", companyID) :
                new ObjectParameter("CompanyID", typeof(int));
    
            // All twenty-nine parameters are passed in signature order. The result is read as
            // nullable ints.
            return base.ExecuteFunction<Nullable<int>>("export_spDamagePreventionInspectionStageInsert", eDIPartnerIDParameter, damageIDParameter, vINParameter, surveyTypeParameter, areaParameter, typeParameter, severityParameter, inspector1Parameter, sPLCParameter, sCACParameter, workDateParameter, name1Parameter, name2Parameter, departureDateParameter, arrivalDateParameter, unitPositionParameter, vesselCodeParameter, manufacturerCodeParameter, dealerCodeParameter, bayLocationParameter, rampCodeParameter, claimTypeParameter, locationEDIParameter, locationIDParameter, commentsParameter, carrierIDParameter, carrierEDIParameter, damagePreventionRoutingMatrixIDParameter, companyIDParameter);
        }
    
        /// <summary>
        /// Takes one int? argument, and a null eDIPartnerID is sent as a typed null. Whatever rows
        /// the function affects are decided by the database, not by this method.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spDamagePreventionInspectionStageDeleteTMCSRecords(Nullable<int> eDIPartnerID)
        {
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new ObjectParameter("EDIPartnerID", typeof(int));
    
            return base.ExecuteFunction<Nullable<int>>("export_spDamagePreventionInspectionStageDeleteTMCSRecords", eDIPartnerIDParameter);
        }
    
        /// <summary>
        /// Works like the two-argument update by hold code, with OriginPlantLocationID added
        /// between the hold code and the batch ID. A null originPlantLocationID is still sent as an
        /// explicit typed null rather than being dropped.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spCampaignVehicleProductionHoldCodeUpdateEDIBatchIDByHoldCodeAndOriginPlantLocationID(string holdCode, Nullable<int> originPlantLocationID, Nullable<int> eDIBatchID)
        {
            var holdCodeParameter = holdCode != null ?
                new ObjectParameter("HoldCode", holdCode) :
                new ObjectParameter("HoldCode", typeof(string));
    
            var originPlantLocationIDParameter = originPlantLocationID.HasValue ?
                new ObjectParameter("OriginPlantLocationID", originPlantLocationID) :
                new ObjectParameter("OriginPlantLocationID", typeof(int));
    
            // Here eDIBatchID is the last argument, whereas it is the first in the carrier
            // allocation update above. Callers moving between the two methods should not rely on
            // position.
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new ObjectParameter("EDIBatchID", eDIBatchID) :
                new ObjectParameter("EDIBatchID", typeof(int));
    
            return base.ExecuteFunction<Nullable<int>>("export_spCampaignVehicleProductionHoldCodeUpdateEDIBatchIDByHoldCodeAndOriginPlantLocationID", holdCodeParameter, originPlantLocationIDParameter, eDIBatchIDParameter);
        }
    
        /// <summary>
        /// Takes sixteen arguments: one int? and fifteen strings. Fourteen of those strings carry
        /// an fd prefix, and the prefix is kept in the database parameter names as well. The names
        /// therefore stay lower-case fd, unlike the capitalized names used elsewhere in this class.
        /// </summary>
        public ObjectResult<Nullable<int>> export_sp824StageInsert(Nullable<int> eDIPartnerID, string applicationAcknowledgementCode, string fdReferenceIdentificationQualifier, string fdReferenceIdentification, string fdApplicationSendersCode, string fdApplicationReceiversCode, string fdDate, string fdTime, string fdGroupControlNumber, string fdTransactionSetControlNumber, string fdTransactionSetControlCode, string fdApplicationErrorConditionCode, string fdErrorMessage, string fdSegmentIDCode, string fdPositionInSegment, string fdCopyOfBadDataElement)
        {
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new ObjectParameter("EDIPartnerID", typeof(int));
    
            // applicationAcknowledgementCode becomes ApplicationAcknowledgementCode, with the
            // first letter capitalized, while the fd arguments below keep their spelling
            // unchanged.
            var applicationAcknowledgementCodeParameter = applicationAcknowledgementCode != null ?
                new ObjectParameter("ApplicationAcknowledgementCode", applicationAcknowledgementCode) :
                new ObjectParameter("ApplicationAcknowledgementCode", typeof(string));
    
            var fdReferenceIdentificationQualifierParameter = fdReferenceIdentificationQualifier != null ?
                new ObjectParameter("fdReferenceIdentificationQualifier", fdReferenceIdentificationQualifier) :
                new ObjectParameter("fdReferenceIdentificationQualifier", typeof(string));
    
            var fdReferenceIdentificationParameter = fdReferenceIdentification != null ?
                new ObjectParameter("fdReferenceIdentification", fdReferenceIdentification) :
                new ObjectParameter("fdReferenceIdentification", typeof(string));
    
            var fdApplicationSendersCodeParameter = fdApplicationSendersCode != null ?
                new ObjectParameter("fdApplicationSendersCode", fdApplicationSendersCode) :
                new ObjectParameter("fdApplicationSendersCode", typeof(string));
    
            var fdApplicationReceiversCodeParameter = fdApplicationReceiversCode != null ?
                new ObjectParameter("fdApplicationReceiversCode", fdApplicationReceiversCode) :
                new ObjectParameter("fdApplicationReceiversCode", typeof(string));
    
            // fdDate and fdTime are strings, not DateTime values, so nothing is parsed or
            // formatted here. The text the caller supplies is sent as is, and a null becomes a
            // string-typed parameter with no value.
            var fdDateParameter = fdDate != null ?
                new ObjectParameter("fdDate", fdDate) :
                new ObjectParameter("fdDate", typeof(string));
    
            var fdTimeParameter = fdTime != null ?
                new ObjectParameter("fdTime", fdTime) :
                new ObjectParameter("fdTime", typeof(string));
    
            // The control numbers are also passed as strings, so any leading zeros in the caller's
            // text are kept instead of being lost in a numeric conversion.
            var fdGroupControlNumberParameter = fdGroupControlNumber != null ?
                new ObjectParameter("fdGroupControlNumber", fdGroupControlNumber) :
                new ObjectParameter("fdGroupControlNumber", typeof(string));
    
            var fdTransactionSetControlNumberParameter = fdTransactionSetControlNumber != null ?
                new ObjectParameter("fdTransactionSetControlNumber", fdTransactionSetControlNumber) :
                new ObjectParameter("fdTransactionSetControlNumber", typeof(string));
    
            var fdTransactionSetControlCodeParameter = fdTransactionSetControlCode != null ?
                new ObjectParameter("fdTransactionSetControlCode", fdTransactionSetControlCode) :
                new ObjectParameter("fdTransactionSetControlCode", typeof(string));
    
            var fdApplicationErrorConditionCodeParameter = fdApplicationErrorConditionCode != null ?
                new ObjectParameter("fdApplicationErrorConditionCode", fdApplicationErrorConditionCode) :
                new ObjectParameter("fdApplicationErrorConditionCode", typeof(string));
    
            var fdErrorMessageParameter = fdErrorMessage != null ?
                new ObjectParameter("fdErrorMessage", fdErrorMessage) :
                new ObjectParameter("fdErrorMessage", typeof(string));
    
            var fdSegmentIDCodeParameter = fdSegmentIDCode != null ?
                new ObjectParameter("fdSegmentIDCode", fdSegmentIDCode) :
                new ObjectParameter("fdSegmentIDCode", typeof(string));
    
            var fdPositionInSegmentParameter = fdPositionInSegment != null ?
                new ObjectParameter("fdPositionInSegment", fdPositionInSegment) :
                new ObjectParameter("fdPositionInSegment", typeof(string));
    
            var fdCopyOfBadDataElementParameter = fdCopyOfBadDataElement != null ?
                new ObjectParameter("fdCopyOfBadDataElement", fdCopyOfBadDataElement) :
                new ObjectParameter("fdCopyOfBadDataElement", typeof(string));
    
            // The sixteen parameters go in signature order, and the result elements are nullable
            // ints.
            return base.ExecuteFunction<Nullable<int>>("export_sp824StageInsert", eDIPartnerIDParameter, applicationAcknowledgementCodeParameter, fdReferenceIdentificationQualifierParameter, fdReferenceIdentificationParameter, fdApplicationSendersCodeParameter, fdApplicationReceiversCodeParameter, fdDateParameter, fdTimeParameter, fdGroupControlNumberParameter, fdTransactionSetControlNumberParameter, fdTransactionSetControlCodeParameter, fdApplicationErrorConditionCodeParameter, fdErrorMessageParameter, fdSegmentIDCodeParameter, fdPositionInSegmentParameter, fdCopyOfBadDataElementParameter);
        }
    
        /// <summary>
        /// Takes eight arguments, seven strings and one DateTime?. The result is read as nullable
        /// ints, the same as the other inserts that return int rather than decimal.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spInsight540StageInsert(string sCAC, string originSPLC, string destinationSPLC, string invoiceNumber, Nullable<System.DateTime> pickupDate, string vIN, string originRouteCode, string destinationRouteCode)
        {
            var sCACParameter = sCAC != null ?
                new ObjectParameter("SCAC", sCAC) :
                new ObjectParameter("SCAC", typeof(string));
    
            var originSPLCParameter = originSPLC != null ?
                new ObjectParameter("OriginSPLC", originSPLC) :
                new ObjectParameter("OriginSPLC", typeof(string));
    
            var destinationSPLCParameter = destinationSPLC != null ?
                new ObjectParameter("DestinationSPLC", destinationSPLC) :
                new ObjectParameter("DestinationSPLC", typeof(string));
    
            var invoiceNumberParameter = invoiceNumber != null ?
                new ObjectParameter("InvoiceNumber", invoiceNumber) :
                new ObjectParameter("InvoiceNumber", typeof(string));
    
            // pickupDate is the only value tested with HasValue. When it is null, PickupDate is
            // sent as a DateTime-typed parameter with no value.
            var pickupDateParameter = pickupDate.HasValue ?
                new ObjectParameter("PickupDate", pickupDate) :
                new ObjectParameter("PickupDate", typeof(System.DateTime));
    
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
    
            var originRouteCodeParameter = originRouteCode != null ?
                new ObjectParameter("OriginRouteCode", originRouteCode) :
                new ObjectParameter("OriginRouteCode", typeof(string));
    
            var destinationRouteCodeParameter = destinationRouteCode != null ?
                new ObjectParameter("DestinationRouteCode", destinationRouteCode) :
                new ObjectParameter("DestinationRouteCode", typeof(string));
    
            // The parameter order matches the method signature, and the result can be enumerated
            // only once, like every ObjectResult returned in this class.
            return base.ExecuteFunction<Nullable<int>>("export_spInsight540StageInsert", sCACParameter, originSPLCParameter, destinationSPLCParameter, invoiceNumberParameter, pickupDateParameter, vINParameter, originRouteCodeParameter, destinationRouteCodeParameter);
        }
    }

    #endregion
}
