/*
 * Forwards stored-procedure style calls, argument for argument and in the same order, to a member
 * of EDIFVSCMS_Export_Entities_Instance; the final method instead forwards to
 * EDIFVSCMS_Import_Entities_Instance. No method checks, converts or defaults its arguments, and
 * each returns the inner call's ObjectResult unchanged, so nulls and any exception from the inner
 * call reach the caller as they are. The calls fall into staging inserts, selects of unbatched or
 * unprocessed rows, selects by batch or header ID, updates that stamp a batch ID, date or error
 * text, and deletes. No order of calls is enforced here; sequencing such as insert, select
 * unbatched, then stamp a batch ID is left to callers.
 */
using System;
using System.Data.Objects;
using Melsabex.RALDERIA.EltaVik.EDI.Entity;
namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    public partial class EDIFVSCMSEntities : IDisposable
    {
        /// <summary>
        /// The returned ObjectResult can be enumerated only once, so callers that need the rows
        /// twice must copy them first, for example with ToList. All eight filters, including the
        /// nullable IDs and shipmentDate, pass through untouched.
        /// </summary>
        public ObjectResult<export_spRailCarrierShipmentInformation404EmbargoLookupSelect_Result> export_spRailCarrierShipmentInformation404EmbargoLookupSelect(int? customerID, string carrierCode, int? originLocationID, int? destinationLocationID, string originRouteCode, string destinationRouteCode, DateTime? shipmentDate, int? loadID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spRailCarrierShipmentInformation404EmbargoLookupSelect(customerID, carrierCode, originLocationID, destinationLocationID, originRouteCode, destinationRouteCode, shipmentDate, loadID);
        }
        /// <summary>
        /// Both IDs are nullable and forwarded as given; any filtering on partner and batch happens
        /// in the called member, not here.
        /// </summary>
        public ObjectResult<export_spDamagePreventionInspectionStageSelectByEDIPartnerIDEDIBatchID_Result> export_spDamagePreventionInspectionStageSelectByEDIPartnerIDEDIBatchID(int? eDIPartnerID, int? eDIBatchID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spDamagePreventionInspectionStageSelectByEDIPartnerIDEDIBatchID(eDIPartnerID, eDIBatchID);
        }
        /// <summary>
        /// Returns decimal values, unlike most sibling inserts, which return int. invoiceDate is a
        /// string while the departure and arrival dates are DateTime?, so no date parsing or
        /// formatting happens on the way through.
        /// </summary>
        public ObjectResult<Nullable<decimal>> export_spIndiaAutoDumpTruckInTransitStageInsert(int? eDIPartnerID, string vIN, string manufacturerName, string vINModelName, int? locationID, string origin, string destination, string modeIdentifier, string transportationName1, int? loadID, string carrierName, DateTime? actualDepartureDate, DateTime? actualArrivalDate, string invoiceNumber, string invoiceDate, string dealerName, string dealerCode, string dealerCity, string dealerState, string loadDriver, string custom1, string custom2, string allCheckCallRemarks, string transportationMode)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spIndiaAutoDumpTruckInTransitStageInsert(eDIPartnerID, vIN, manufacturerName, vINModelName, locationID, origin, destination, modeIdentifier, transportationName1, loadID, carrierName, actualDepartureDate, actualArrivalDate, invoiceNumber, invoiceDate, dealerName, dealerCode, dealerCity, dealerState, loadDriver, custom1, custom2, allCheckCallRemarks, transportationMode);
        }
        /// <summary>
        /// The count comes back as an element of the result rather than a plain int, so callers
        /// must enumerate it, for example by taking the first element. An empty result gives them
        /// no count at all.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spVesselBookingRequest300DetailStageCountSelectByHeaderID(int? headerStageID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spVesselBookingRequest300DetailStageCountSelectByHeaderID(headerStageID);
        }
        /// <summary>
        /// weight is int? while volume, length, width and height are decimal?, so a fractional
        /// weight such as 1520.6 must be rounded by the caller before the call. Both the header
        /// stage ID and the pre-stage ID are passed through without any check that they exist.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spVesselBookingRequest300DetailStageInsert(Nullable<int> vesselBookingRequest300HeaderStageID, Nullable<int> vesselBookingRequest300PreStageID, Nullable<int> weight, string weightMeasurementType, Nullable<decimal> volume, string volumeMeasurementType, Nullable<decimal> length, Nullable<decimal> width, Nullable<decimal> height, string measurementType, string description, string vIN, string modelCode)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spVesselBookingRequest300DetailStageInsert(vesselBookingRequest300HeaderStageID, vesselBookingRequest300PreStageID, weight, weightMeasurementType, volume, volumeMeasurementType, length, width, height, measurementType, description, vIN, modelCode);
        }
        /// <summary>
        /// Takes the same kind of header ID as the count method above, so a caller can compare the
        /// count it read with the rows returned here.
        /// </summary>
        public ObjectResult<export_spVesselBookingRequest300DetailStageSelectByHeaderID_Result> export_spVesselBookingRequest300DetailStageSelectByHeaderID(int? headerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spVesselBookingRequest300DetailStageSelectByHeaderID(headerID);
        }
        /// <summary>
        /// The four strings are forwarded exactly, so case and surrounding spaces are not
        /// normalised before the lookup. A booking number given as " B123" reaches the inner call
        /// with its leading space.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spVesselBookingRequest300HeaderStageIDSelectByVesselVoyageBookingNumber(string vessel, string voyage, string bookingNumber, string reservationActionCode)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spVesselBookingRequest300HeaderStageIDSelectByVesselVoyageBookingNumber(vessel, voyage, bookingNumber, reservationActionCode);
        }
        /// <summary>
        /// Unbatched 300 headers are selected by carrierID, whereas the matching 304 select further
        /// down is keyed by eDIPartnerID.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spVesselBookingRequest300HeaderStageIDSelectUnbatched(Nullable<int> carrierID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spVesselBookingRequest300HeaderStageIDSelectUnbatched(carrierID);
        }
        /// <summary>
        /// The header's new ID, if any, arrives as an element of the result; nothing here links it
        /// to the detail insert's header stage ID parameter. estimatedSailingDate and
        /// estimatedPortArrivalDate are not compared with each other.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spVesselBookingRequest300HeaderStageInsert(string bookingNumber, string sCAC, Nullable<System.DateTime> estimatedSailingDate, Nullable<System.DateTime> estimatedPortArrivalDate, string vesselCode, string vessel, string voyage, Nullable<int> originPortLocationID, Nullable<int> destinationPortLocationID, string reservationActionCode, Nullable<int> carrierID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spVesselBookingRequest300HeaderStageInsert(bookingNumber, sCAC, estimatedSailingDate, estimatedPortArrivalDate, vesselCode, vessel, voyage, originPortLocationID, destinationPortLocationID, reservationActionCode, carrierID);
        }
        /// <summary>
        /// Reads headers by batch ID, the value written onto them by the batch-ID update below.
        /// </summary>
        public ObjectResult<export_spVesselBookingRequest300HeaderStageSelectByEDIBatchID_Result> export_spVesselBookingRequest300HeaderStageSelectByEDIBatchID(int? eDIBatchID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spVesselBookingRequest300HeaderStageSelectByEDIBatchID(eDIBatchID);
        }
        /// <summary>
        /// Unlike the 304 batch-ID update, this one also takes eDIPartnerID. All three IDs are
        /// forwarded even when null.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spVesselBookingRequest300HeaderStageUpdateEDIBatchID(Nullable<int> vesselBookingRequest300HeaderStageID, Nullable<int> eDIBatchID, Nullable<int> eDIPartnerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spVesselBookingRequest300HeaderStageUpdateEDIBatchID(vesselBookingRequest300HeaderStageID, eDIBatchID, eDIPartnerID);
        }
        /// <summary>
        /// Takes vehicle, vehicle event and load IDs only. The pre-stage ID it may return is the
        /// one the detail insert, error update and stage-date update accept.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spVesselBookingRequest300PreStageInsert(Nullable<int> vehicleID, Nullable<int> vehicleEventID, Nullable<int> loadID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spVesselBookingRequest300PreStageInsert(vehicleID, vehicleEventID, loadID);
        }
        /// <summary>
        /// maxRetryCount is only passed on; nothing in this class counts or limits retries itself.
        /// </summary>
        public ObjectResult<export_spVesselBookingRequest300PreStageSelectUnprocessed_Result> export_spVesselBookingRequest300PreStageSelectUnprocessed(Nullable<int> maxRetryCount)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spVesselBookingRequest300PreStageSelectUnprocessed(maxRetryCount);
        }
        /// <summary>
        /// The message is forwarded as given, with no trimming or length check, so text longer than
        /// the store accepts fails in the inner call.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spVesselBookingRequest300PreStageUpdateErrorMessage(Nullable<int> preStageID, string errorMessage)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spVesselBookingRequest300PreStageUpdateErrorMessage(preStageID, errorMessage);
        }
        /// <summary>
        /// Takes no date argument; the pre-stage ID is the only value it forwards.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spVesselBookingRequest300PreStageUpdateStageDate(Nullable<int> preStageID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spVesselBookingRequest300PreStageUpdateStageDate(preStageID);
        }
        /// <summary>
        /// Origin and destination are separate nullable location IDs; swapping them changes the
        /// lookup, since they are passed in their fixed order.
        /// </summary>
        public ObjectResult<export_spVesselBookingRequest300SegmentLookupSelectByOriginDestination_Result> export_spVesselBookingRequest300SegmentLookupSelectByOriginDestination(Nullable<int> originLocationID, Nullable<int> destinationLocationID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spVesselBookingRequest300SegmentLookupSelectByOriginDestination(originLocationID, destinationLocationID);
        }
        /// <summary>
        /// The transit time arrives as an int element of the result; callers must enumerate to read
        /// it.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spVesselBookingRequest300TransitTimeLookupSelectByLocationID(Nullable<int> locationID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spVesselBookingRequest300TransitTimeLookupSelectByLocationID(locationID);
        }
        /// <summary>
        /// Mirrors the 300 detail count but for 304 headers, and has the same need to enumerate for
        /// the value.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spVesselShippingInstructions304DetailStageCountSelectByHeaderID(Nullable<int> headerStageID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spVesselShippingInstructions304DetailStageCountSelectByHeaderID(headerStageID);
        }
        /// <summary>
        /// Like the 300 detail insert, weight is int? and volume is decimal?. This version has no
        /// dimensions or pre-stage ID.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spVesselShippingInstructions304DetailStageInsert(Nullable<int> vesselShippingInstructions304HeaderStageID, Nullable<int> weight, string weightMeasurementType, Nullable<decimal> volume, string volumeMeasurementType, string description, string vIN, string modelCode)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spVesselShippingInstructions304DetailStageInsert(vesselShippingInstructions304HeaderStageID, weight, weightMeasurementType, volume, volumeMeasurementType, description, vIN, modelCode);
        }
        /// <summary>
        /// Returns 304 detail rows for one header ID, the ID the 304 detail insert is given.
        /// </summary>
        public ObjectResult<export_spVesselShippingInstructions304DetailStageSelectByHeaderID_Result> export_spVesselShippingInstructions304DetailStageSelectByHeaderID(Nullable<int> headerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spVesselShippingInstructions304DetailStageSelectByHeaderID(headerID);
        }
        /// <summary>
        /// Selects unbatched 304 headers by partner, not by carrier as the 300 variant does.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spVesselShippingInstructions304HeaderStageIDSelectUnbatched(Nullable<int> eDIPartnerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spVesselShippingInstructions304HeaderStageIDSelectUnbatched(eDIPartnerID);
        }
        /// <summary>
        /// Carries vesselVoyageID and eDIPartnerID, which the 300 header insert does not take, but
        /// drops its dates and reservation action code.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spVesselShippingInstructions304HeaderStageInsert(string bookingNumber, string sCAC, string vesselCode, string vessel, string voyage, Nullable<int> vesselVoyageID, Nullable<int> originPortLocationID, Nullable<int> destinationPortLocationID, Nullable<int> carrierID, Nullable<int> eDIPartnerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spVesselShippingInstructions304HeaderStageInsert(bookingNumber, sCAC, vesselCode, vessel, voyage, vesselVoyageID, originPortLocationID, destinationPortLocationID, carrierID, eDIPartnerID);
        }
        /// <summary>
        /// Reads 304 headers that carry the given batch ID.
        /// </summary>
        public ObjectResult<export_spVesselShippingInstructions304HeaderStageSelectByEDIBatchID_Result> export_spVesselShippingInstructions304HeaderStageSelectByEDIBatchID(Nullable<int> eDIBatchID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spVesselShippingInstructions304HeaderStageSelectByEDIBatchID(eDIBatchID);
        }
        /// <summary>
        /// Stamps a batch ID on one 304 header; unlike the 300 version it takes no partner ID.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spVesselShippingInstructions304HeaderStageUpdateEDIBatchID(Nullable<int> vesselShippingInstructions304HeaderStageID, Nullable<int> eDIBatchID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spVesselShippingInstructions304HeaderStageUpdateEDIBatchID(vesselShippingInstructions304HeaderStageID, eDIBatchID);
        }
        /// <summary>
        /// Same origin and destination shape as the 300 segment lookup, but returns its own 304
        /// result type.
        /// </summary>
        public ObjectResult<export_spVesselShippingInstructions304SegmentLookupSelectByOriginDestination_Result> export_spVesselShippingInstructions304SegmentLookupSelectByOriginDestination(Nullable<int> originLocationID, Nullable<int> destinationLocationID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spVesselShippingInstructions304SegmentLookupSelectByOriginDestination(originLocationID, destinationLocationID);
        }
        /// <summary>
        /// prebay is bool?, so null is forwarded as distinct from false. The SPLC qualifier and
        /// code pairs stay separate strings in a fixed order.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spLANRERIA127VehicleBayingOrderStageInsert(Nullable<int> vehicleID, string vIN, Nullable<int> locationID, Nullable<int> vehicleLocationID, string originSPLCQualifier, string originSPLC, string destinationSPLCQualifier, string destinationSPLC, string yardCode, string vesselStowageLocation, string zone, string bayLocation, string row, string bay, Nullable<bool> prebay, string routeCode, Nullable<System.DateTime> eventDate, string productionStatusCode)
        {
            // The called member carries a different prefix from this method's name; the arguments
            // map one to one in the same order.
            return EDIFVSCMS_Export_Entities_Instance.export_spFCA127VehicleBayingOrderStageInsert(vehicleID, vIN, locationID, vehicleLocationID, originSPLCQualifier, originSPLC, destinationSPLCQualifier, destinationSPLC, yardCode, vesselStowageLocation, zone, bayLocation, row, bay, prebay, routeCode, eventDate, productionStatusCode);
        }
        /// <summary>
        /// Takes a pre-stage ID as its first argument and a yard arrival stage ID near the end,
        /// both forwarded without checking that they exist.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spLANRERIAYardDeparture3RStageInsert(Nullable<int> lanreRiaYardDeparture3RPreStageID, Nullable<int> vehicleID, string vIN, string dealerCode, Nullable<int> vehicleEventID, Nullable<int> locationID, string sPLC, string rampCode, Nullable<System.DateTime> eventDate, string bayLocation, Nullable<int> carrierID, string sCAC, Nullable<int> loadID, string type, Nullable<int> eDIPartnerID, Nullable<int> lanreRiaYardArrival2VStageID, string locationCode, string productionStatusCode)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spFCAYardDeparture3RStageInsert(lanreRiaYardDeparture3RPreStageID, vehicleID, vIN, dealerCode, vehicleEventID, locationID, sPLC, rampCode, eventDate, bayLocation, carrierID, sCAC, loadID, type, eDIPartnerID, lanreRiaYardArrival2VStageID, locationCode, productionStatusCode);
        }
        /// <summary>
        /// Both the result type and the called member use a different prefix from this method's own
        /// name; only the partner ID is forwarded.
        /// </summary>
        public ObjectResult<export_spMercedes306VehicleETAStageSelectUnbatchedCount_Result> export_spBradeto306VehicleETAStageSelectUnbatchedCount(Nullable<int> eDIPartnerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spMercedes306VehicleETAStageSelectUnbatchedCount(eDIPartnerID);
        }
        /// <summary>
        /// The inner member's name differs from this one, but the three IDs keep their order.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spLANRERIAYardDeparture3RPreStageInsert(Nullable<int> vehicleID, Nullable<int> vehicleEventID, Nullable<int> loadID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spFCAYardDeparture3RPreStageInsert(vehicleID, vehicleEventID, loadID);
        }
        /// <summary>
        /// Forwards only the batch ID to a member with a different prefix and returns its result
        /// type unchanged.
        /// </summary>
        public ObjectResult<export_spFCAGroupYardArrivalStageSelectByBatchID_Result> export_spLANRERIAGroupYardArrivalStageSelectByBatchID(Nullable<int> eDIBatchID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spFCAGroupYardArrivalStageSelectByBatchID(eDIBatchID);
        }
        /// <summary>
        /// Same mapping as above for the 2V yard arrival stage rows of one batch.
        /// </summary>
        public ObjectResult<export_spFCAYardArrival2VStageSelectByEDIBatchID_Result> export_spLANRERIAYardArrival2VStageSelectByEDIBatchID(Nullable<int> eDIBatchID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spFCAYardArrival2VStageSelectByEDIBatchID(eDIBatchID);
        }
        /// <summary>
        /// Deletes by load ID as given; a null load ID is forwarded, not rejected.
        /// </summary>
        public ObjectResult<int?> export_spTalvedexShipperStageDelete(int? loadID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spTalvedexShipperStageDelete(loadID);
        }
        /// <summary>
        /// The amount is decimal? and the cost type a free string; neither is validated before
        /// forwarding.
        /// </summary>
        public ObjectResult<int?> export_spEDSTSurveyAdditionalCostsStageInsert(int? eDSTSurveyStageID, string eDSTAdditionalCostType, decimal? eDSTAdditionalCostAmt)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spEDSTSurveyAdditionalCostsStageInsert(eDSTSurveyStageID, eDSTAdditionalCostType, eDSTAdditionalCostAmt);
        }
        /// <summary>
        /// totalCost is passed in rather than computed here. With metalCost 120.00, paintCost 80.00
        /// and partsCost 50.00, a totalCost of 250.00 reaches the inner call only if the caller
        /// supplies it.
        /// </summary>
        public ObjectResult<int?> export_spEDSTSurveyDamagesStageInsert(int? eDSTSurveyStageID, string area, string type, string severity, string cause, decimal? metalHours, decimal? metalCost, decimal? paintHours, decimal? paintCost, decimal? partsCost, decimal? totalCost)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spEDSTSurveyDamagesStageInsert(eDSTSurveyStageID, area, type, severity, cause, metalHours, metalCost, paintHours, paintCost, partsCost, totalCost);
        }
        /// <summary>
        /// imageURL and fileDescription go through as plain strings with no URL check; fieldID is
        /// nullable.
        /// </summary>
        public ObjectResult<int?> export_spEDSTSurveyImagesStageInsert(int? eDSTSurveyStageID, int? fieldID, string fileDescription, string imageURL)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spEDSTSurveyImagesStageInsert(eDSTSurveyStageID, fieldID, fileDescription, imageURL);
        }
        /// <summary>
        /// Each part is inserted with its own call; this method takes a single part number and
        /// cost.
        /// </summary>
        public ObjectResult<int?> export_spEDSTSurveyPartsStageInsert(int? eDSTSurveyStageID, string partNumber, decimal? partCost)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spEDSTSurveyPartsStageInsert(eDSTSurveyStageID, partNumber, partCost);
        }
        /// <summary>
        /// Every subtotal and grand total is supplied by the caller. For example, metalCostSubTotal
        /// 120.00 and paintCostSubTotal 80.00 are sent as given, and subTotal is not derived as
        /// 200.00 here. The survey stage ID this may return is what the four child inserts take.
        /// </summary>
        public ObjectResult<int?> export_spEDSTSurveyStageInsert(int? eDIPartnerID, string vIN, string colorCode, bool? initialSurvey, DateTime? initialSurveyDate, bool? revisedSurvey, DateTime? revisedSurveyDate, string location, int? locationSurveyType, string surveyType, string bayLocation, string vessel, string caseNumber, int? vehicleType, decimal? towingCost, string carrier, string truckNumber, string railcar, string positions, string chains, string origin, string destination, string chockSide, string chockType, string chockStrap, string chockGridP, string description, int? classificationRecommendation, string damageResponsibility, string comments, DateTime? inDate, DateTime? outDate, string inspectedBy, string inspector, decimal? metalHoursSubTotal, decimal? paintHoursSubTotal, decimal? metalCostSubTotal, decimal? paintCostSubTotal, decimal? subTotal, decimal? metalHoursGrandTotal, decimal? paintHoursGrandTotal, decimal? metalCostGrandTotal, decimal? paintCostGrandTotal, decimal? grandTotal, int? userID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spEDSTSurveyStageInsert(eDIPartnerID, vIN, colorCode, initialSurvey, initialSurveyDate, revisedSurvey, revisedSurveyDate, location, locationSurveyType, surveyType, bayLocation, vessel, caseNumber, vehicleType, towingCost, carrier, truckNumber, railcar, positions, chains, origin, destination, chockSide, chockType, chockStrap, chockGridP, description, classificationRecommendation, damageResponsibility, comments, inDate, outDate, inspectedBy, inspector, metalHoursSubTotal, paintHoursSubTotal, metalCostSubTotal, paintCostSubTotal, subTotal, metalHoursGrandTotal, paintHoursGrandTotal, metalCostGrandTotal, paintCostGrandTotal, grandTotal, userID);
        }
        /// <summary>
        /// Each of these five unprocessed selects runs separately; nothing here joins surveys to
        /// their costs, damages, images or parts.
        /// </summary>
        public ObjectResult<export_spGetUnprocessedEDSTSurveyAdditionalCostsByPartnerID_Result> export_spGetUnprocessedEDSTSurveyAdditionalCostsByPartnerID(int? eDIPartnerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spGetUnprocessedEDSTSurveyAdditionalCostsByPartnerID(eDIPartnerID);
        }

        /// <summary>
        /// Takes only the partner ID, like the other unprocessed selects in this group.
        /// </summary>
        public ObjectResult<export_spGetUnprocessedEDSTSurveyDamagesByPartnerID_Result> export_spGetUnprocessedEDSTSurveyDamagesByPartnerID(int? eDIPartnerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spGetUnprocessedEDSTSurveyDamagesByPartnerID(eDIPartnerID);
        }

        /// <summary>
        /// Image rows come back as their own result set, separate from the survey rows.
        /// </summary>
        public ObjectResult<export_spGetUnprocessedEDSTSurveyImagesByPartnerID_Result> export_spGetUnprocessedEDSTSurveyImagesByPartnerID(int? eDIPartnerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spGetUnprocessedEDSTSurveyImagesByPartnerID(eDIPartnerID);
        }
        /// <summary>
        /// Part rows are returned on their own and matched to surveys, if at all, by the caller.
        /// </summary>
        public ObjectResult<export_spGetUnprocessedEDSTSurveyPartsByPartnerID_Result> export_spGetUnprocessedEDSTSurveyPartsByPartnerID(int? eDIPartnerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spGetUnprocessedEDSTSurveyPartsByPartnerID(eDIPartnerID);
        }
        /// <summary>
        /// Returns the survey rows themselves for one partner.
        /// </summary>
        public ObjectResult<export_spGetUnprocessedEDSTSurveysByPartnerID_Result> export_spGetUnprocessedEDSTSurveysByPartnerID(int? eDIPartnerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spGetUnprocessedEDSTSurveysByPartnerID(eDIPartnerID);
        }

        /// <summary>
        /// Takes both a lookup ID and a load ID and forwards both, even if one is null.
        /// </summary>
        public ObjectResult<int?> export_spRailCarrierShipmentInformation404EmbargoLookupExpire(int? railCarrierShipmentInformation404EmbargoLookupID, int? loadID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spRailCarrierShipmentInformation404EmbargoLookupExpire(railCarrierShipmentInformation404EmbargoLookupID, loadID);
        }
        /// <summary>
        /// Reads unbatched inspection stage rows for one partner.
        /// </summary>
        public ObjectResult<export_spDamagePreventionInspectionStageSelectUnbatchedByEDIPartnerID_Result> export_spDamagePreventionInspectionStageSelectUnbatchedByEDIPartnerID(int? eDIPartnerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spDamagePreventionInspectionStageSelectUnbatchedByEDIPartnerID(eDIPartnerID);
        }
        /// <summary>
        /// Besides the batch ID, also forwards possessor and inspection IDs for the one stage row
        /// named by stageID.
        /// </summary>
        public ObjectResult<int?> export_spDamagePreventionInspectionStageUpdateEDIBatchIDByStageID(int? stageID, int? eDIBatchID, int? possessorID, int? inspectionID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spDamagePreventionInspectionStageUpdateEDIBatchIDByStageID(stageID, eDIBatchID, possessorID, inspectionID);
        }
        /// <summary>
        /// Runs the filter for one partner and returns an int? element that callers must enumerate
        /// to read.
        /// </summary>
        public ObjectResult<int?> export_spDamagePreventionInspectionStageFilterCalvodexInspections(int? eDIPartnerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spDamagePreventionInspectionStageFilterCalvodexInspections(eDIPartnerID);
        }

        /// <summary>
        /// Deletes one vehicle stage row by its ID, passed through unchanged.
        /// </summary>
        public ObjectResult<int?> export_spRailCarrierShipmentInformation404VehicleStageDelete(int? vehicleStageID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spRailCarrierShipmentInformation404VehicleStageDelete(vehicleStageID);
        }
        /// <summary>
        /// Despite returning rows, yields int? elements rather than a result type, and is keyed by
        /// the railcar stage ID.
        /// </summary>
        public ObjectResult<int?> export_spRailCarrierShipmentInformation404VehicleStageSelectRemovedByRailcarID(int? railcarStageID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spRailCarrierShipmentInformation404VehicleStageSelectRemovedByRailcarID(railcarStageID);
        }
        /// <summary>
        /// The only import-side method. The @ prefix lets the keyword operator serve as a parameter
        /// name. tZOffset is decimal?, so fractional hour offsets can be expressed.
        /// </summary>
        public ObjectResult<decimal?> import_spArrivalInspectionStageInsert(int? casperSourceID, DateTime? eventDate, decimal? tZOffset, int? eventTypeID, int? locationID, DateTime? workDate, int? shift, string @operator, int? parkZoneID, string vinToken, int? statusID, string comments, int? carrierID, int? areaID, int? areaSubID, int? typeID, int? typeSubID, int? severityID, int? severitySubID, int? claimID, int? causeID, int? eventSourceID, int? dQCReprocessCount)
        {
            // Unlike every other method here, this forwards to EDIFVSCMS_Import_Entities_Instance,
            // so it relies on that member rather than the export one.
            return EDIFVSCMS_Import_Entities_Instance.import_spArrivalInspectionStageInsert(casperSourceID, eventDate, tZOffset, eventTypeID, locationID, workDate, shift, @operator, parkZoneID, vinToken, statusID, comments, carrierID, areaID, areaSubID, typeID, typeSubID, severityID, severitySubID, claimID, causeID, eventSourceID, dQCReprocessCount);
        }
    }
}
