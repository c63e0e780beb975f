/*
 * Declares row types that the export-schema wrappers on EDIFVSCMSEntities return as
 * ObjectResult<T>, where a class name is the wrapper name plus _Result; for example,
 * export_spANSI404RailFileStageFetchByBatchID returns
 * ObjectResult<export_spANSI404RailFileStageFetchByBatchID_Result>. No class here declares a
 * member, so an instance holds no column values, only its type. None inherits from another or
 * shares an interface, so types with matching name stems, such as the sp926 and spTalvedex926
 * sets, are never interchangeable.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.EDI.Entity
{
    /// <summary>
    /// No class here is declared partial, so a property added for a returned column must go into
    /// this one declaration; a second partial declaration with the same name would not compile.
    /// </summary>
    public class export_sp926DetailFetchByHeaderID_Result
    {
    }

    public class export_sp926FetchCheckNumber_Result
    {
    }

    public class export_sp926HeaderFetchByBatchID_Result
    {
    }

    /// <summary>
    /// Row type of export_spANSI404RailFileFetchRouteInfo, which takes an int? stage id, while the
    /// stage insert that produces that id returns decimal?; convert it first, for example 12m to
    /// 12.
    /// </summary>
    public class export_spANSI404RailFileFetchRouteInfo_Result
    {
    }

    public class export_spANSI404RailFilePreStageFetchUnprocessedRows_Result
    {
    }

    /// <summary>
    /// Returned by export_spANSI404RailFileStageFetchByBatchID, whose rows are selected by the int?
    /// batchID passed to that wrapper.
    /// </summary>
    public class export_spANSI404RailFileStageFetchByBatchID_Result
    {
    }

    public class export_spANSI404RailFileStageSegmentLookupSelectByCityStateCarrier_Result
    {
    }

    public class export_spCalvodexPartsInventoryStageSelectDailyByBatchID_Result
    {
    }

    public class export_spCalvodexPartsInventoryStageSelectHourlyByBatchID_Result
    {
    }

    /// <summary>
    /// Returned by a parameterless wrapper, so nothing the caller passes narrows these rows; the
    /// two hold-code batch updates take the batch id in different positions, second in one and
    /// third in the other.
    /// </summary>
    public class export_spCampaignVehicleProductionHoldCodeFetchUnbatched_Result
    {
    }

    public class export_spCheckCallDataStageSelectByEDIBatchID_Result
    {
    }

    public class export_spDamagePreventionFetchEDIPartnerToExport_Result
    {
    }

    public class export_spDamagePreventionInspectionStageSelectByEDIPartnerIDEDIBatchID_Result
    {
    }

    public class export_spDamagePreventionInspectionStageSelectUnbatchedByEDIPartnerID_Result
    {
    }

    public class export_spDamagePreventionInspectionStageUnbatchedCountByEDIPartnerID_Result
    {
    }

    public class export_spFCA127VehicleBayingOrderStageSelectByBatchID_Result
    {
    }

    public class export_spFCAGroupYardArrivalStageSelectByBatchID_Result
    {
    }

    public class export_spFCAYardArrival2VStageSelectByEDIBatchID_Result
    {
    }

    /// <summary>
    /// Returned by the wrapper named export_spNorfolkSouthern2RStageSelectUnprocessed, which calls
    /// the GarlaTro2R member of the export context, so a search for the wrapper's name will not
    /// find this class.
    /// </summary>
    public class export_spGarlaTro2RStageSelectUnprocessed_Result
    {
    }

    public class export_spGarvatixVFOStageSelectByEDIBatchID_Result
    {
    }

    public class export_spGetUnprocessedEDSTSurveyAdditionalCostsByPartnerID_Result
    {
    }

    public class export_spGetUnprocessedEDSTSurveyDamagesByPartnerID_Result
    {
    }

    public class export_spGetUnprocessedEDSTSurveyImagesByPartnerID_Result
    {
    }

    public class export_spGetUnprocessedEDSTSurveyPartsByPartnerID_Result
    {
    }

    public class export_spGetUnprocessedEDSTSurveysByPartnerID_Result
    {
    }

    public class export_spGlovisStorageBillingLocationIDFetchUnbatched_Result
    {
    }

    public class export_spGlovisStorageBillingStageSelectByEDIBatchID_Result
    {
    }

    public class export_spGMInspectionStageSelectByEDIBatchID_Result
    {
    }

    public class export_spICLR01StageFetchByEDIBatchID_Result
    {
    }

    public class export_spICLR24PreStageSelectUnprocessed_Result
    {
    }

    public class export_spICLR24StageSelectByBatchID_Result
    {
    }

    public class export_spIndiaAutoDumpLoadStageSelectUnprocessed_Result
    {
    }

    public class export_spInsight2RStageSelectUnprocessed_Result
    {
    }

    public class export_spLANRERIAGroupPaperRequestStageSelectByBatchID_Result
    {
    }

    public class export_spLANRERIAYardArrival2VPreStageSelectUnprocessed_Result
    {
    }

    public class export_spLANRERIAYardArrival2VStageSelectUnprocessed2R_Result
    {
    }

    public class export_spLANRERIAYardDeparture3RPreStageSelectUnprocessed_Result
    {
    }

    public class export_spLANRERIAYardDeparture3RStageSelectByEDIBatchID_Result
    {
    }

    /// <summary>
    /// The trailing 2 after _Result is part of the type name, and no class without it exists here,
    /// so every reference must spell it exactly.
    /// </summary>
    public class export_spLornerenCheckDataStageSelectByEDIBatchID_Result2
    {
    }

    public class export_spMercedes306VehicleETAStageSelectUnbatchedCount_Result
    {
    }

    /// <summary>
    /// Returned for one eDIPartnerID; the related create-batch wrapper takes eDIBatchID,
    /// exportStatus and eDIPartnerID in that order, with the partner last.
    /// </summary>
    public class export_spMexicoRepuveGetUnbatchedExportStatus_Result
    {
    }

    public class export_spR30LocationIDFetchUnbatched_Result
    {
    }

    public class export_spR30WorkOrderCompletionStageFetchByEDIBatchID_Result
    {
    }

    public class export_spR30YardArrivalManufacturerStageFetchByEDIBatchID_Result
    {
    }

    public class export_spR30YardCarrierAllocationManufacturerStageFetchByEDIBatchID_Result
    {
    }

    public class export_spR30YardCarrierDeallocationManufacturerStageFetchByEDIBatchID_Result
    {
    }

    public class export_spR30YardDepartureManufacturerStageFetchByEDIBatchID_Result
    {
    }

    public class export_spR32LocationIDFetchUnbatched_Result
    {
    }

    public class export_spRailCarrierShipmentInformation404EmbargoLookupSelect_Result
    {
    }

    public class export_spRailCarrierShipmentInformation404PreStageSelectUnprocessed_Result
    {
    }

    public class export_spRailCarrierShipmentInformation404RailcarStageSelectByEDIBatchID_Result
    {
    }

    public class export_spRailCarrierShipmentInformation404RailcarStageSelectOriginalByLoadID_Result
    {
    }

    public class export_spRailCarrierShipmentInformation404RouteStageSelectByRailcarID_Result
    {
    }

    public class export_spRailCarrierShipmentInformation404SegmentLookupSelect_Result
    {
    }

    public class export_spRailCarrierShipmentInformation404VehicleStageSelectByRailcarID_Result
    {
    }

    public class export_spSelrozoArrivalSelectUnprocessedPreStageRecords_Result
    {
    }

    public class export_spSelrozoDeMexicoArticle23PreStageSelectUnprocessed_Result
    {
    }

    public class export_spSelrozoDeMexicoExportDocumentDetailStageSelectByHeaderID_Result
    {
    }

    public class export_spSelrozoDeMexicoExportDocumentHeaderStageSelectByEDIBatchID_Result
    {
    }

    public class export_spSelrozoDeMexicoExportDocumentLookupSelectByDestinationMode_Result
    {
    }

    public class export_spSelrozoDeMexicoExportDocumentLookupSelectByDestinationModeDistributorKatashiki_Result
    {
    }

    public class export_spSelrozoDeMexicoExportDocumentLookupSelectByDestinationModePrice_Result
    {
    }

    public class export_spSelrozoDepartureSelectUnprocessedPreStageRecords_Result
    {
    }

    public class export_spTALRATRO900VehicleReceiptStageSelectByBatchID_Result
    {
    }

    public class export_spTALRATRO909VehicleEstimatedTimeOfCompletionStageSelectByBatchID_Result
    {
    }

    public class export_spTALRATRO910VehicleProcessingStageSelectByBatchID_Result
    {
    }

    public class export_spTALRATRO915ACKSelectByBatchID_Result
    {
    }

    public class export_spTALRATRO916CarrierRequestforVehicleHoldReleaseStageSelectByBatchID_Result
    {
    }

    public class export_spTalvedex2RStageSelectUnprocessed_Result
    {
    }

    /// <summary>
    /// Row type of the Talvedex 520 pre-stage select, whose wrapper takes maxRetryCount; the next
    /// class belongs to the stage-level select, a separate parameterless call with its own type.
    /// </summary>
    public class export_spTalvedex520PreStageSelectUnprocessed_Result
    {
    }

    public class export_spTalvedex520StageSelectUnprocessed_Result
    {
    }

    /// <summary>
    /// First of three Talvedex926 row types that match the sp926 trio at the top only by name stem;
    /// they are separate classes with no common base.
    /// </summary>
    public class export_spTalvedex926DetailFetchByHeaderID_Result
    {
    }

    public class export_spTalvedex926FetchCheckNumber_Result
    {
    }

    public class export_spTalvedex926HeaderFetchByBatchID_Result
    {
    }

    public class export_spTalvedexElectronicShipperFetchLatestVINRecordsByBatchID_Result
    {
    }

    public class export_spVesselBookingRequest300DetailStageSelectByHeaderID_Result
    {
    }

    public class export_spVesselBookingRequest300HeaderStageSelectByEDIBatchID_Result
    {
    }

    public class export_spVesselBookingRequest300PreStageSelectUnprocessed_Result
    {
    }

    public class export_spVesselBookingRequest300SegmentLookupSelectByOriginDestination_Result
    {
    }

    public class export_spVesselDepartureSelectUnprocessedPreStageRecords_Result
    {
    }

    public class export_spVesselShippingInstructions304DetailStageSelectByHeaderID_Result
    {
    }

    public class export_spVesselShippingInstructions304HeaderStageSelectByEDIBatchID_Result
    {
    }

    /// <summary>
    /// Like every class here, it has only the implicit public parameterless constructor, so new
    /// with no arguments is the only way to create one in code.
    /// </summary>
    public class export_spVesselShippingInstructions304SegmentLookupSelectByOriginDestination_Result
    {
    }
}
