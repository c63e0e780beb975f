/*
 * Declares the row types for import-schema procedures, each named as the procedure plus _Result.
 * Each class is public, not partial and has no members, so an instance holds no column values, and
 * a property for a new column must be added to its one declaration here. No class inherits from
 * another, so types with parallel names stay distinct and cannot stand in for each other.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.EDI.Entity
{
    public class import_spAccessorizationStageSelectUnprocessedRecords_Result
    {
    }

    public class import_spAmportsRepuveStageFetchUnprocessed_Result
    {
    }

    public class import_spArrivalInspectionLocationValidation_Result
    {
    }

    /// <summary>
    /// The trailing 1 after _Result is part of the type name, and no class without the 1 exists
    /// here, so references must spell it exactly.
    /// </summary>
    public class import_spArrivalInspectionStageSelectUnprocessedRecords_Result1
    {
    }

    public class import_spArrivalStageSelectUnprocessedRecords_Result
    {
    }

    public class import_spBelviriaR01SelectUnprocessedRecords_Result
    {
    }

    public class import_spBelviriaR02SelectUnprocessedRecords_Result
    {
    }

    public class import_spBelviriaR07SelectUnprocessedRecords_Result
    {
    }

    public class import_spBelviriaR09SelectUnprocessedRecords_Result
    {
    }

    public class import_spBelviriaVINOrderStageSelectUnprocessedRecords_Result
    {
    }

    public class import_spBillableMoveStageSelectUnprocessedRecords_Result
    {
    }

    /// <summary>
    /// Starts with a capital I, unlike the other import_ types; C# names are case-sensitive, so the
    /// lower-case spelling would not resolve to this class.
    /// </summary>
    public class Import_spCasperGenericVehicleEventStageSelectUnprocessedRecords_Result
    {
    }

    public class import_spCasperImagesFetchByCasperSourceID_Result
    {
    }

    public class import_spCasperSecurementStageSelectUnprocessedRecords_Result
    {
    }

    public class import_spCasperSourceSelectByCasperSourceID_Result
    {
    }

    public class import_spCasperWholesaleStageSelectUnprocessedRecords_Result
    {
    }

    public class import_spCorrectionStageSelectUnprocessedRecords_Result
    {
    }

    public class import_spDamagePrevention928DetailStageSelectByHeaderID_Result
    {
    }

    public class import_spDamagePrevention928StageSelectUnprocessed_Result
    {
    }

    public class import_spDriveAwayStageSelectUnprocessedRecords_Result
    {
    }

    public class import_spElectronicProofOfDeliveryStageSelectUnprocessed_Result
    {
    }

    public class import_spFCA660ASNStageSelectUnprocessed_Result
    {
    }

    public class import_spFCA680PlantHoldStageSelectUnprocessed_Result
    {
    }

    public class import_spFCAGroupPaperRequestStageSelectUnprocessed_Result
    {
    }

    public class import_spFordOEMSelectUnprocessed_Result
    {
    }

    /// <summary>
    /// First of three general-inspection row types: plain, by location code, and locations. Each is
    /// its own type, so a method typed for one cannot receive rows of another.
    /// </summary>
    public class import_spGeneralInspectionStageSelectUnprocessedRecords_Result
    {
    }

    public class import_spGeneralInspectionStageSelectUnprocessedRecordsByLocationCode_Result
    {
    }

    public class import_spGeneralInspectionStageSelectUnprocessedRecordsLocations_Result
    {
    }

    /// <summary>
    /// This Generic417 trio and the Selrozo417 trio further down follow the same rail car, by-id
    /// and vehicles pattern but share no base type, so code written for one set does not accept the
    /// other.
    /// </summary>
    public class import_spGeneric417RailCarSelectUnprocessedRecords_Result
    {
    }

    public class import_spGeneric417RailCarStageSelectByID_Result
    {
    }

    public class import_spGeneric417VehiclesSelectByRailCarStageID_Result
    {
    }

    /// <summary>
    /// The RALDERIA part, capitals included, belongs to the type name and must be matched exactly.
    /// </summary>
    public class import_spGetRailLoadLocationRALDERIA_Result
    {
    }

    public class import_spGM928DetailStageFetchByGM928HeaderStageID_Result
    {
    }

    public class import_spGMDealerAddressSelectUnprocessed_Result
    {
    }

    public class import_spGMOEMStageSelectUnprocessedRecords_Result
    {
    }

    public class import_spICL660ASNStageSelectUnprocessed_Result
    {
    }

    public class import_spInventoryStageSelectUnprocessedRecords_Result
    {
    }

    public class import_spLANRERIA670MotorVehicleInspectionErrorReturnStageSelectUnprocessed_Result
    {
    }

    public class import_spLoadOutgatingStageSelectUnprocessedRecords_Result
    {
    }

    public class import_spMazdaCarrierReleaseStageSelectUnprocessed_Result
    {
    }

    /// <summary>
    /// The Mazda RS1 railcar and vehicle row types here and on the next class are unrelated
    /// classes; nothing in the types links a vehicle row to its railcar.
    /// </summary>
    public class import_spMazdaRS1RailDepartureRailcarStageSelectUnprocessed_Result
    {
    }

    public class import_spMazdaRS1RailDepartureVehicleStageSelectByRailcarID_Result
    {
    }

    public class import_spNADPedimentoRemittanceStageSelectUnprocessed_Result
    {
    }

    public class import_spOutgateStageSelectUnprocessedRecords_Result
    {
    }

    public class import_spPaperedStageSelectUnprocessedRecords_Result
    {
    }

    public class import_spPDTReprocessStageSelectUnprocessedRecords_Result
    {
    }

    public class import_spPossessorRejectStageSelectUnprocessedRecords_Result
    {
    }

    public class import_spRailCarrierWaybillInterchange417RailcarStageSelectUnprocessed_Result
    {
    }

    public class import_spRailCarrierWaybillInterchange417VehicleStageSelectByRailcarID_Result
    {
    }

    public class import_spRailStringDepartureStageSelectUnprocessed_Result
    {
    }

    public class import_spRepuveStageSelectUnprocessedRecords_Result
    {
    }

    public class import_spReturnToPlantStageSelectUnprocessedRecords_Result
    {
    }

    public class import_spSelrozo417RailCarSelectUnprocessedRecords_Result
    {
    }

    public class import_spSelrozo417RailCarStageSelectByID_Result
    {
    }

    public class import_spSelrozo417VehiclesSelectByRailCarStageID_Result
    {
    }

    public class import_spSelrozoDeMexicoAmportsRailFileRailcarStageSelectUnprocessed_Result
    {
    }

    public class import_spSelrozoDeMexicoAmportsRailFileVehicleStageSelectByRailcarID_Result
    {
    }

    public class import_spSelrozoDeMexicoDealerLocationStageSelectUnprocessed_Result
    {
    }

    public class import_spSelrozoDeMexicoRailFileStageSelectUnprocessedRecords_Result
    {
    }

    /// <summary>
    /// Search and SelectRejected for vessel departure have separate row types even though neither
    /// declares a member.
    /// </summary>
    public class import_spSelrozoDeMexicoVesselDepartureStageSearch_Result
    {
    }

    public class import_spSelrozoDeMexicoVesselDepartureStageSelectRejected_Result
    {
    }

    public class import_spStagedForShipmentStageSelectUnprocessedRecords_Result
    {
    }

    public class import_spTalvedex520StageSelectUnprocessed_Result
    {
    }

    public class import_spTalvedexOEMSelectUnprocessed_Result
    {
    }

    public class import_spTokenAssignStageSelectUnprocessedRecords_Result
    {
    }

    public class import_spVehicleProductionHoldStageSelectUnprocessedRecords_Result
    {
    }

    public class import_spVehicleProofOfDeliveryStageSelectUnprocessedRecords_Result
    {
    }

    public class import_spVesselBookingRequestConfirmation301StageSelectUnprocessed_Result
    {
    }

    public class import_spVesselPostLoadDeparture315StageSelectUnprocessed_Result
    {
    }

    public class import_spVesselSchedule323EventStageSelectUnprocessed_Result
    {
    }

    public class import_spVesselSchedule323VesselStageSelectUnprocessed_Result
    {
    }

    /// <summary>
    /// It has only the implicit public parameterless constructor, and because the class is not
    /// sealed, a subclass could add members without editing it.
    /// </summary>
    public class import_spYardInspectionStageSelectUnprocessedRecords_Result
    {
    }
}
