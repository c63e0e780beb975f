/*
 * Calls database stored procedures for an EDI export of surveys, damage-prevention inspections and
 * a rail embargo lookup, as one partial piece of the context class. Every method follows the same
 * path: each argument becomes a named ObjectParameter, a null argument becomes a typed parameter
 * with no value, and the set goes to ExecuteFunction, which runs the procedure and returns an
 * ObjectResult. Insert, update, expire and filter calls return ObjectResult<Nullable<int>>, and
 * the select calls return rows of generated result types for one EDI partner. No state is kept
 * here beyond the context itself, and no call order is enforced: a caller must supply any stage or
 * batch IDs the later calls need.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using System.Data.Objects.DataClasses;
    
    public partial class EDIFVSCMS_Export_Entities : BaseContext
    {
        /// <summary>
        /// Stages one additional-cost line against a survey stage row. The result holds whatever
        /// single integer column the procedure selects, and it may be null. The ObjectResult can be
        /// enumerated only once, so read it into a local before reusing the value.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spEDSTSurveyAdditionalCostsStageInsert(Nullable<int> eDSTSurveyStageID, string eDSTAdditionalCostType, Nullable<decimal> eDSTAdditionalCostAmt)
        {
            // Nullable<int> uses HasValue. For example, 57 gives a parameter whose value is 57,
            // and null gives a parameter typed as int with no value, which reaches the procedure
            // as a database NULL.
            var eDSTSurveyStageIDParameter = eDSTSurveyStageID.HasValue ?
                new ObjectParameter("EDSTSurveyStageID", eDSTSurveyStageID) :
                new ObjectParameter("EDSTSurveyStageID", typeof(int));
    
            // Strings are tested only against null, so an empty or blank cost type is sent as it
            // is rather than as NULL. The parameter name must match the procedure's parameter name
            // exactly.
            var eDSTAdditionalCostTypeParameter = eDSTAdditionalCostType != null ?
                new ObjectParameter("EDSTAdditionalCostType", eDSTAdditionalCostType) :
                new ObjectParameter("EDSTAdditionalCostType", typeof(string));
    
            // A decimal amount of 0m still has a value, so it is sent as zero and not as NULL.
            // Only a missing amount becomes a NULL decimal parameter.
            var eDSTAdditionalCostAmtParameter = eDSTAdditionalCostAmt.HasValue ?
                new ObjectParameter("EDSTAdditionalCostAmt", eDSTAdditionalCostAmt) :
                new ObjectParameter("EDSTAdditionalCostAmt", typeof(decimal));
    
            // The first argument is the function-import name in the model and must match it
            // exactly. A mismatched name or parameter set fails when this call runs, not when it
            // is compiled.
            return this.ExecuteFunction<Nullable<int>>("export_spEDSTSurveyAdditionalCostsStageInsert", eDSTSurveyStageIDParameter, eDSTAdditionalCostTypeParameter, eDSTAdditionalCostAmtParameter);
        }
    
        /// <summary>
        /// Stages one damage line for a survey stage, with hours and costs per trade. The method
        /// does not check or compute the cost figures. For example, it does not check that
        /// totalCost equals metalCost plus paintCost plus partsCost, so any consistency rule is
        /// left to the caller or the procedure.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spEDSTSurveyDamagesStageInsert(Nullable<int> eDSTSurveyStageID, string area, string type, string severity, string cause, Nullable<decimal> metalHours, Nullable<decimal> metalCost, Nullable<decimal> paintHours, Nullable<decimal> paintCost, Nullable<decimal> partsCost, Nullable<decimal> totalCost)
        {
            // The stage ID ties this damage row to a survey stage. If it is null, the procedure
            // receives NULL and decides the outcome itself, because nothing here rejects it.
            var eDSTSurveyStageIDParameter = eDSTSurveyStageID.HasValue ?
                new ObjectParameter("EDSTSurveyStageID", eDSTSurveyStageID) :
                new ObjectParameter("EDSTSurveyStageID", typeof(int));
    
            // The four descriptive strings that follow (area, type, severity, cause) are each
            // passed through unchanged, and only a null one becomes a NULL string parameter.
            var areaParameter = area != null ?
                new ObjectParameter("Area", area) :
                new ObjectParameter("Area", typeof(string));
    
            var typeParameter = type != null ?
                new ObjectParameter("Type", type) :
                new ObjectParameter("Type", typeof(string));
    
            var severityParameter = severity != null ?
                new ObjectParameter("Severity", severity) :
                new ObjectParameter("Severity", typeof(string));
    
            var causeParameter = cause != null ?
                new ObjectParameter("Cause", cause) :
                new ObjectParameter("Cause", typeof(string));
    
            // Hours and costs are handled separately per trade. A caller with paint hours but no
            // metal hours, for example, sends MetalHours as NULL and PaintHours as its number.
            var metalHoursParameter = metalHours.HasValue ?
                new ObjectParameter("MetalHours", metalHours) :
                new ObjectParameter("MetalHours", typeof(decimal));
    
            var metalCostParameter = metalCost.HasValue ?
                new ObjectParameter("MetalCost", metalCost) :
                new ObjectParameter("MetalCost", typeof(decimal));
    
            var paintHoursParameter = paintHours.HasValue ?
                new ObjectParameter("PaintHours", paintHours) :
                new ObjectParameter("PaintHours", typeof(decimal));
    
            var paintCostParameter = paintCost.HasValue ?
                new ObjectParameter("PaintCost", paintCost) :
                new ObjectParameter("PaintCost", typeof(decimal));
    
            var partsCostParameter = partsCost.HasValue ?
                new ObjectParameter("PartsCost", partsCost) :
                new ObjectParameter("PartsCost", typeof(decimal));
    
            // TotalCost is taken as given. For example, metalCost 100, paintCost 50 and partsCost
            // null are not summed here, and totalCost is sent exactly as the caller passed it.
            var totalCostParameter = totalCost.HasValue ?
                new ObjectParameter("TotalCost", totalCost) :
                new ObjectParameter("TotalCost", typeof(decimal));
    
            // All eleven parameters go to the procedure, and together they form its full argument
            // set. Adding a parameter to the procedure requires adding it here as well.
            return this.ExecuteFunction<Nullable<int>>("export_spEDSTSurveyDamagesStageInsert", eDSTSurveyStageIDParameter, areaParameter, typeParameter, severityParameter, causeParameter, metalHoursParameter, metalCostParameter, paintHoursParameter, paintCostParameter, partsCostParameter, totalCostParameter);
        }
    
        /// <summary>
        /// Stages one image record for a survey stage. Only the description and the URL text are
        /// sent, never image bytes, so fetching or storing the file happens outside this method.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spEDSTSurveyImagesStageInsert(Nullable<int> eDSTSurveyStageID, Nullable<int> fieldID, string fileDescription, string imageURL)
        {
            var eDSTSurveyStageIDParameter = eDSTSurveyStageID.HasValue ?
                new ObjectParameter("EDSTSurveyStageID", eDSTSurveyStageID) :
                new ObjectParameter("EDSTSurveyStageID", typeof(int));
    
            // FieldID is an integer key that the procedure interprets. A null value is sent as a
            // NULL int, so a zero must be passed explicitly if that is what is meant.
            var fieldIDParameter = fieldID.HasValue ?
                new ObjectParameter("FieldID", fieldID) :
                new ObjectParameter("FieldID", typeof(int));
    
            var fileDescriptionParameter = fileDescription != null ?
                new ObjectParameter("FileDescription", fileDescription) :
                new ObjectParameter("FileDescription", typeof(string));
    
            // The URL string is not validated or encoded here and reaches the procedure exactly as
            // supplied.
            var imageURLParameter = imageURL != null ?
                new ObjectParameter("ImageURL", imageURL) :
                new ObjectParameter("ImageURL", typeof(string));
    
            // The result is a single nullable integer per returned row. As with the other staging
            // inserts, this method does not interpret it.
            return this.ExecuteFunction<Nullable<int>>("export_spEDSTSurveyImagesStageInsert", eDSTSurveyStageIDParameter, fieldIDParameter, fileDescriptionParameter, imageURLParameter);
        }
    
        /// <summary>
        /// Stages one part line with its number and cost for a survey stage. It is the smallest of
        /// the child inserts that share the EDSTSurveyStageID argument.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spEDSTSurveyPartsStageInsert(Nullable<int> eDSTSurveyStageID, string partNumber, Nullable<decimal> partCost)
        {
            var eDSTSurveyStageIDParameter = eDSTSurveyStageID.HasValue ?
                new ObjectParameter("EDSTSurveyStageID", eDSTSurveyStageID) :
                new ObjectParameter("EDSTSurveyStageID", typeof(int));
    
            // A part number such as an empty string is sent as an empty value, because only null
            // maps to a NULL string parameter.
            var partNumberParameter = partNumber != null ?
                new ObjectParameter("PartNumber", partNumber) :
                new ObjectParameter("PartNumber", typeof(string));
    
            // A part cost of 0m is kept as zero. Only a missing cost is sent as NULL.
            var partCostParameter = partCost.HasValue ?
                new ObjectParameter("PartCost", partCost) :
                new ObjectParameter("PartCost", typeof(decimal));
    
            // Like the other inserts, this runs as soon as it is called, and the returned
            // ObjectResult must be enumerated once to read any value the procedure selects.
            return this.ExecuteFunction<Nullable<int>>("export_spEDSTSurveyPartsStageInsert", eDSTSurveyStageIDParameter, partNumberParameter, partCostParameter);
        }
    
        /// <summary>
        /// Stages a whole survey header in one call. Its 45 arguments each map one-to-one to a
        /// named procedure parameter. The child inserts above take an EDSTSurveyStageID argument,
        /// so a caller needs that stage ID before adding damages, parts, images or extra costs.
        /// This method does not itself show where that ID comes from.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spEDSTSurveyStageInsert(
        Nullable<int> eDIPartnerID,
        string vIN,
        string colorCode, 
        Nullable<bool> initialSurvey, 
        Nullable<System.DateTime> initialSurveyDate,
        Nullable<bool> revisedSurvey,
        Nullable<System.DateTime> revisedSurveyDate,
        string location,
        Nullable<int> locationSurveyType,
        string surveyType,
        string bayLocation,
        string vessel,
        string caseNumber,
        Nullable<int> vehicleType,
        Nullable<decimal> towingCost,
        string carrier,
        string truckNumber,
        string railcar,
        string positions,
        string chains,
        string origin,
        string destination,
        string chockSide,
        string chockType,
        string chockStrap,
        string chockGridP,
        string description,
        Nullable<int> classificationRecommendation,
        string damageResponsibility,
        string comments,
        Nullable<System.DateTime> inDate,
        Nullable<System.DateTime> outDate,
        string inspectedBy,
        string inspector,
        Nullable<decimal> metalHoursSubTotal,
        Nullable<decimal> paintHoursSubTotal,
        Nullable<decimal> metalCostSubTotal,
        Nullable<decimal> paintCostSubTotal,
        Nullable<decimal> subTotal,
        Nullable<decimal> metalHoursGrandTotal,
        Nullable<decimal> paintHoursGrandTotal,
        Nullable<decimal> metalCostGrandTotal,
        Nullable<decimal> paintCostGrandTotal,
        Nullable<decimal> grandTotal,
        Nullable<int> userID)
        {
            // The partner ID scopes the survey to an EDI partner, the same key the select methods
            // below filter on.
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new ObjectParameter("EDIPartnerID", typeof(int));
    
            // VIN is sent as given, with no length or format check here.
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
    
            var colorCodeParameter = colorCode != null ?
                new ObjectParameter("ColorCode", colorCode) :
                new ObjectParameter("ColorCode", typeof(string));
    
            // Nullable<bool> keeps three states. True and false are both sent as values, and only
            // null becomes a NULL bool, so an unknown initial-survey flag differs from a definite
            // false.
            var initialSurveyParameter = initialSurvey.HasValue ?
                new ObjectParameter("InitialSurvey", initialSurvey) :
                new ObjectParameter("InitialSurvey", typeof(bool));
    
            // Dates are sent with their full DateTime value, including the time part. Null becomes
            // a NULL DateTime parameter rather than a default date.
            var initialSurveyDateParameter = initialSurveyDate.HasValue ?
                new ObjectParameter("InitialSurveyDate", initialSurveyDate) :
                new ObjectParameter("InitialSurveyDate", typeof(System.DateTime));
    
            var revisedSurveyParameter = revisedSurvey.HasValue ?
                new ObjectParameter("RevisedSurvey", revisedSurvey) :
                new ObjectParameter("RevisedSurvey", typeof(bool));
    
            var revisedSurveyDateParameter = revisedSurveyDate.HasValue ?
                new ObjectParameter("RevisedSurveyDate", revisedSurveyDate) :
                new ObjectParameter("RevisedSurveyDate", typeof(System.DateTime));
    
            var locationParameter = location != null ?
                new ObjectParameter("Location", location) :
                new ObjectParameter("Location", typeof(string));
    
            // LocationSurveyType, VehicleType and ClassificationRecommendation are integer codes
            // whose meaning belongs to the procedure. They are passed through untouched.
            var locationSurveyTypeParameter = locationSurveyType.HasValue ?
                new ObjectParameter("LocationSurveyType", locationSurveyType) :
                new ObjectParameter("LocationSurveyType", typeof(int));
    
            var surveyTypeParameter = surveyType != null ?
                new ObjectParameter("SurveyType", surveyType) :
                new ObjectParameter("SurveyType", typeof(string));
    
            var bayLocationParameter = bayLocation != null ?
                new ObjectParameter("BayLocation", bayLocation) :
                new ObjectParameter("BayLocation", typeof(string));
    
            var vesselParameter = vessel != null ?
                new ObjectParameter("Vessel", vessel) :
                new ObjectParameter("Vessel", typeof(string));
    
            var caseNumberParameter = caseNumber != null ?
                new ObjectParameter("CaseNumber", caseNumber) :
                new ObjectParameter("CaseNumber", typeof(string));
    
            var vehicleTypeParameter = vehicleType.HasValue ?
                new ObjectParameter("VehicleType", vehicleType) :
                new ObjectParameter("VehicleType", typeof(int));
    
            // Towing cost follows the usual decimal rule: zero is sent as zero and null as NULL.
            var towingCostParameter = towingCost.HasValue ?
                new ObjectParameter("TowingCost", towingCost) :
                new ObjectParameter("TowingCost", typeof(decimal));
    
            var carrierParameter = carrier != null ?
                new ObjectParameter("Carrier", carrier) :
                new ObjectParameter("Carrier", typeof(string));
    
            var truckNumberParameter = truckNumber != null ?
                new ObjectParameter("TruckNumber", truckNumber) :
                new ObjectParameter("TruckNumber", typeof(string));
    
            var railcarParameter = railcar != null ?
                new ObjectParameter("Railcar", railcar) :
                new ObjectParameter("Railcar", typeof(string));
    
            var positionsParameter = positions != null ?
                new ObjectParameter("Positions", positions) :
                new ObjectParameter("Positions", typeof(string));
    
            var chainsParameter = chains != null ?
                new ObjectParameter("Chains", chains) :
                new ObjectParameter("Chains", typeof(string));
    
            var originParameter = origin != null ?
                new ObjectParameter("Origin", origin) :
                new ObjectParameter("Origin", typeof(string));
    
            var destinationParameter = destination != null ?
                new ObjectParameter("Destination", destination) :
                new ObjectParameter("Destination", typeof(string));
    
            var chockSideParameter = chockSide != null ?
                new ObjectParameter("ChockSide", chockSide) :
                new ObjectParameter("ChockSide", typeof(string));
    
            var chockTypeParameter = chockType != null ?
                new ObjectParameter("ChockType", chockType) :
                new ObjectParameter("ChockType", typeof(string));
    
            var chockStrapParameter = chockStrap != null ?
                new ObjectParameter("ChockStrap", chockStrap) :
                new ObjectParameter("ChockStrap", typeof(string));
    
            // The chock fields, ChockSide through ChockGridP, are four independent strings. Each
            // is checked for null on its own, so any subset may be NULL.
            var chockGridPParameter = chockGridP != null ?
                new ObjectParameter("ChockGridP", chockGridP) :
                new ObjectParameter("ChockGridP", typeof(string));
    
            var descriptionParameter = description != null ?
                new ObjectParameter("Description", description) :
                new ObjectParameter("Description", typeof(string));
    
            var classificationRecommendationParameter = classificationRecommendation.HasValue ?
                new ObjectParameter("ClassificationRecommendation", classificationRecommendation) :
                new ObjectParameter("ClassificationRecommendation", typeof(int));
    
            var damageResponsibilityParameter = damageResponsibility != null ?
                new ObjectParameter("DamageResponsibility", damageResponsibility) :
                new ObjectParameter("DamageResponsibility", typeof(string));
    
            var commentsParameter = comments != null ?
                new ObjectParameter("Comments", comments) :
                new ObjectParameter("Comments", typeof(string));
    
            // InDate and OutDate are not compared with each other here, so an out date earlier
            // than the in date reaches the procedure unchanged.
            var inDateParameter = inDate.HasValue ?
                new ObjectParameter("InDate", inDate) :
                new ObjectParameter("InDate", typeof(System.DateTime));
    
            var outDateParameter = outDate.HasValue ?
                new ObjectParameter("OutDate", outDate) :
                new ObjectParameter("OutDate", typeof(System.DateTime));
    
            var inspectedByParameter = inspectedBy != null ?
                new ObjectParameter("InspectedBy", inspectedBy) :
                new ObjectParameter("InspectedBy", typeof(string));
    
            var inspectorParameter = inspector != null ?
                new ObjectParameter("Inspector", inspector) :
                new ObjectParameter("Inspector", typeof(string));
    
            // The sub-total and grand-total figures are supplied by the caller and sent as given.
            // Nothing here derives a grand total from the sub-totals or checks them against the
            // damage lines.
            var metalHoursSubTotalParameter = metalHoursSubTotal.HasValue ?
                new ObjectParameter("MetalHoursSubTotal", metalHoursSubTotal) :
                new ObjectParameter("MetalHoursSubTotal", typeof(decimal));
    
            var paintHoursSubTotalParameter = paintHoursSubTotal.HasValue ?
                new ObjectParameter("PaintHoursSubTotal", paintHoursSubTotal) :
                new ObjectParameter("PaintHoursSubTotal", typeof(decimal));
    
            var metalCostSubTotalParameter = metalCostSubTotal.HasValue ?
                new ObjectParameter("MetalCostSubTotal", metalCostSubTotal) :
                new ObjectParameter("MetalCostSubTotal", typeof(decimal));
    
            var paintCostSubTotalParameter = paintCostSubTotal.HasValue ?
                new ObjectParameter("PaintCostSubTotal", paintCostSubTotal) :
                new ObjectParameter("PaintCostSubTotal", typeof(decimal));
    
            // SubTotal and GrandTotal are independent arguments. Passing only GrandTotal, for
            // example, sends SubTotal as NULL.
            var subTotalParameter = subTotal.HasValue ?
                new ObjectParameter("SubTotal", subTotal) :
                new ObjectParameter("SubTotal", typeof(decimal));
    
            var metalHoursGrandTotalParameter = metalHoursGrandTotal.HasValue ?
                new ObjectParameter("MetalHoursGrandTotal", metalHoursGrandTotal) :
                new ObjectParameter("MetalHoursGrandTotal", typeof(decimal));
    
            var paintHoursGrandTotalParameter = paintHoursGrandTotal.HasValue ?
                new ObjectParameter("PaintHoursGrandTotal", paintHoursGrandTotal) :
                new ObjectParameter("PaintHoursGrandTotal", typeof(decimal));
    
            var metalCostGrandTotalParameter = metalCostGrandTotal.HasValue ?
                new ObjectParameter("MetalCostGrandTotal", metalCostGrandTotal) :
                new ObjectParameter("MetalCostGrandTotal", typeof(decimal));
    
            var paintCostGrandTotalParameter = paintCostGrandTotal.HasValue ?
                new ObjectParameter("PaintCostGrandTotal", paintCostGrandTotal) :
                new ObjectParameter("PaintCostGrandTotal", typeof(decimal));
    
            var grandTotalParameter = grandTotal.HasValue ?
                new ObjectParameter("GrandTotal", grandTotal) :
                new ObjectParameter("GrandTotal", typeof(decimal));
    
            // UserID records who staged the survey. A null user is sent as a NULL int.
            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));
    
            // The parameters are listed in the same order as the method's arguments. Binding to
            // the procedure uses the parameter names, so each name string above must match the
            // procedure definition.
            return this.ExecuteFunction<Nullable<int>>("export_spEDSTSurveyStageInsert",
                eDIPartnerIDParameter,
                vINParameter,
                colorCodeParameter, 
                initialSurveyParameter, 
                initialSurveyDateParameter,
                revisedSurveyParameter,
                revisedSurveyDateParameter,
                locationParameter,
                locationSurveyTypeParameter,
                surveyTypeParameter,
                bayLocationParameter,
                vesselParameter,
                caseNumberParameter,
                vehicleTypeParameter,
                towingCostParameter,
                carrierParameter,
                truckNumberParameter,
                railcarParameter,
                positionsParameter,
                chainsParameter,
                originParameter,
                destinationParameter,
                chockSideParameter,
                chockTypeParameter,
                chockStrapParameter,
                chockGridPParameter,
                descriptionParameter,
                classificationRecommendationParameter,
                damageResponsibilityParameter,
                commentsParameter,
                inDateParameter,
                outDateParameter,
                inspectedByParameter,
                inspectorParameter,
                metalHoursSubTotalParameter,
                paintHoursSubTotalParameter,
                metalCostSubTotalParameter,
                paintCostSubTotalParameter,
                subTotalParameter,
                metalHoursGrandTotalParameter,
                paintHoursGrandTotalParameter,
                metalCostGrandTotalParameter,
                paintCostGrandTotalParameter,
                grandTotalParameter,
                userIDParameter);
        }
    
        /// <summary>
        /// Returns the additional-cost rows the procedure considers unprocessed for one partner,
        /// typed as the generated result class. Rows are read as the ObjectResult is enumerated,
        /// and the result can be enumerated only once.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spGetUnprocessedEDSTSurveyAdditionalCostsByPartnerID_Result> export_spGetUnprocessedEDSTSurveyAdditionalCostsByPartnerID(Nullable<int> eDIPartnerID)
        {
            // A null partner ID is sent as a NULL int, and the rows returned in that case depend
            // entirely on how the procedure handles NULL.
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new ObjectParameter("EDIPartnerID", typeof(int));
    
            // The generic type argument fixes the row shape. The procedure's result columns must
            // line up with the properties of the result class, or materialization fails while
            // enumerating.
            return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spGetUnprocessedEDSTSurveyAdditionalCostsByPartnerID_Result>("export_spGetUnprocessedEDSTSurveyAdditionalCostsByPartnerID", eDIPartnerIDParameter);
        }
    
        /// <summary>
        /// Reads unprocessed damage rows for one partner, matching the damages staged by the damage
        /// insert above.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spGetUnprocessedEDSTSurveyDamagesByPartnerID_Result> export_spGetUnprocessedEDSTSurveyDamagesByPartnerID(Nullable<int> eDIPartnerID)
        {
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new ObjectParameter("EDIPartnerID", typeof(int));
    
            return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spGetUnprocessedEDSTSurveyDamagesByPartnerID_Result>("export_spGetUnprocessedEDSTSurveyDamagesByPartnerID", eDIPartnerIDParameter);
        }
    
        /// <summary>
        /// Reads unprocessed image rows for one partner. Each row carries what the image insert
        /// staged, such as the description and URL.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spGetUnprocessedEDSTSurveyImagesByPartnerID_Result> export_spGetUnprocessedEDSTSurveyImagesByPartnerID(Nullable<int> eDIPartnerID)
        {
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new ObjectParameter("EDIPartnerID", typeof(int));
    
            return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spGetUnprocessedEDSTSurveyImagesByPartnerID_Result>("export_spGetUnprocessedEDSTSurveyImagesByPartnerID", eDIPartnerIDParameter);
        }
    
        /// <summary>
        /// Reads unprocessed part rows for one partner, matching the parts staged by the part
        /// insert.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spGetUnprocessedEDSTSurveyPartsByPartnerID_Result> export_spGetUnprocessedEDSTSurveyPartsByPartnerID(Nullable<int> eDIPartnerID)
        {
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new ObjectParameter("EDIPartnerID", typeof(int));
    
            return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spGetUnprocessedEDSTSurveyPartsByPartnerID_Result>("export_spGetUnprocessedEDSTSurveyPartsByPartnerID", eDIPartnerIDParameter);
        }
    
        /// <summary>
        /// Reads unprocessed survey header rows for one partner. Together with the four child reads
        /// above, it lets a caller rebuild each survey with its damages, parts, images and costs.
        /// This method does not join them, and the procedure decides what counts as unprocessed.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spGetUnprocessedEDSTSurveysByPartnerID_Result> export_spGetUnprocessedEDSTSurveysByPartnerID(Nullable<int> eDIPartnerID)
        {
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new ObjectParameter("EDIPartnerID", typeof(int));
    
            return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spGetUnprocessedEDSTSurveysByPartnerID_Result>("export_spGetUnprocessedEDSTSurveysByPartnerID", eDIPartnerIDParameter);
        }
    
        /// <summary>
        /// Calls the expire procedure for one embargo lookup row and load. Both IDs are optional at
        /// this level, and a null one is sent as a NULL int.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spRailCarrierShipmentInformation404EmbargoLookupExpire(Nullable<int> railCarrierShipmentInformation404EmbargoLookupID, Nullable<int> loadID)
        {
            var railCarrierShipmentInformation404EmbargoLookupIDParameter = railCarrierShipmentInformation404EmbargoLookupID.HasValue ?
                new ObjectParameter("RailCarrierShipmentInformation404EmbargoLookupID", railCarrierShipmentInformation404EmbargoLookupID) :
                new ObjectParameter("RailCarrierShipmentInformation404EmbargoLookupID", typeof(int));
    
            var loadIDParameter = loadID.HasValue ?
                new ObjectParameter("LoadID", loadID) :
                new ObjectParameter("LoadID", typeof(int));
    
            // The returned integer is whatever the procedure selects. Any check that the expire
            // took effect has to read that value or query again.
            return this.ExecuteFunction<Nullable<int>>("export_spRailCarrierShipmentInformation404EmbargoLookupExpire", railCarrierShipmentInformation404EmbargoLookupIDParameter, loadIDParameter);
        }
    
        /// <summary>
        /// Selects inspection stage rows that the procedure treats as not yet batched for one
        /// partner. The update method below takes a StageID and an EDIBatchID, which lets a caller
        /// record a batch against each stage row it exports.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spDamagePreventionInspectionStageSelectUnbatchedByEDIPartnerID_Result> export_spDamagePreventionInspectionStageSelectUnbatchedByEDIPartnerID(Nullable<int> eDIPartnerID)
        {
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new ObjectParameter("EDIPartnerID", typeof(int));
    
            return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spDamagePreventionInspectionStageSelectUnbatchedByEDIPartnerID_Result>("export_spDamagePreventionInspectionStageSelectUnbatchedByEDIPartnerID", eDIPartnerIDParameter);
        }
    
        /// <summary>
        /// Updates one inspection stage row, identified by StageID, with a batch ID, a possessor ID
        /// and an inspection ID. All four are nullable, and a null one reaches the procedure as
        /// NULL rather than being skipped, so what happens to existing values is up to the
        /// procedure.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spDamagePreventionInspectionStageUpdateEDIBatchIDByStageID(Nullable<int> stageID, Nullable<int> eDIBatchID, Nullable<int> possessorID, Nullable<int> inspectionID)
        {
            var stageIDParameter = stageID.HasValue ?
                new ObjectParameter("StageID", stageID) :
                new ObjectParameter("StageID", typeof(int));
    
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new ObjectParameter("EDIBatchID", eDIBatchID) :
                new ObjectParameter("EDIBatchID", typeof(int));
    
            var possessorIDParameter = possessorID.HasValue ?
                new ObjectParameter("PossessorID", possessorID) :
                new ObjectParameter("PossessorID", typeof(int));
    
            var inspectionIDParameter = inspectionID.HasValue ?
                new ObjectParameter("InspectionID", inspectionID) :
                new ObjectParameter("InspectionID", typeof(int));
    
            // Runs immediately, like the other calls. The returned ObjectResult holds the
            // procedure's single integer column, if it selects one.
            return this.ExecuteFunction<Nullable<int>>("export_spDamagePreventionInspectionStageUpdateEDIBatchIDByStageID", stageIDParameter, eDIBatchIDParameter, possessorIDParameter, inspectionIDParameter);
        }
    
        /// <summary>
        /// Runs a filter procedure over inspection stage rows for one partner. The only output is
        /// an ObjectResult of nullable integers, so any rows the filter changes are visible only by
        /// querying again.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spDamagePreventionInspectionStageFilterCalvodexInspections(Nullable<int> eDIPartnerID)
        {
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new ObjectParameter("EDIPartnerID", typeof(int));
    
            // A null partner ID still calls the procedure, with a NULL int parameter. Guard
            // against null before this call if an unscoped filter is not wanted.
            return this.ExecuteFunction<Nullable<int>>("export_spDamagePreventionInspectionStageFilterCalvodexInspections", eDIPartnerIDParameter);
        }
    }
}
