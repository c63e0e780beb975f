/*
 * Declares empty public classes named in the pattern dqc_sp, then a stage, then a FetchBy or
 * SelectBy key, then _Result. Most stages come in sets keyed by AuthorizationID,
 * AuthorizationRequestID, ID and LocationID, with summary and reason-category classes among them.
 * None has a base class other than object or derives from another, so each is a separate type that
 * cannot be cast to a neighbour, even one whose name differs only in the key.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.EDI.Entity
{
    /// <summary>
    /// Each class has only the public parameterless constructor the language supplies, so a new()
    /// constraint accepts it, but it has no properties to hold column values.
    /// </summary>
    public class dqc_spAccessorizationStageFetchByAuthorizationID_Result
    {
    }

    public class dqc_spAccessorizationStageFetchByAuthorizationRequestID_Result
    {
    }

    public class dqc_spAccessorizationStageFetchByID_Result
    {
    }

    public class dqc_spAccessorizationStageFetchByLocationID_Result
    {
    }

    public class dqc_spArrivalInspectionStageFetchByAuthorizationID_Result
    {
    }

    public class dqc_spArrivalInspectionStageFetchByAuthorizationRequestID_Result
    {
    }

    public class dqc_spArrivalInspectionStageFetchByID_Result
    {
    }

    public class dqc_spArrivalInspectionStageFetchByLocationID_Result
    {
    }

    public class dqc_spArrivalInspectionStageReasonSummaryFetchByRequestAuthID_Result
    {
    }

    public class dqc_spArrivalStageFetchByAuthorizationID_Result
    {
    }

    public class dqc_spArrivalStageFetchByAuthorizationRequestID_Result
    {
    }

    public class dqc_spArrivalStageFetchByID_Result
    {
    }

    public class dqc_spArrivalStageFetchByLocationID_Result
    {
    }

    /// <summary>
    /// With no members of its own, Equals and GetHashCode come from object. Two instances are
    /// therefore equal only when they are the same reference, and Distinct or a dictionary key will
    /// not merge alike-looking rows.
    /// </summary>
    public class dqc_spAuthorizationFetchByID_Result
    {
    }

    public class dqc_spAuthorizationRequestByFetchByID_Result
    {
    }

    public class dqc_spBillableMoveStageFetchByAuthorizationID_Result
    {
    }

    public class dqc_spBillableMoveStageFetchByAuthorizationRequestID_Result
    {
    }

    public class dqc_spBillableMoveStageFetchByID_Result
    {
    }

    public class dqc_spBillableMoveStageFetchByLocationID_Result
    {
    }

    public class dqc_spCasperArrivalInspectionUniqueLocationIDFetchByAuthRequestID_Result
    {
    }

    public class dqc_spCasperGenericVehicleEventStageFetchByAuthorizationID_Result
    {
    }

    public class dqc_spCasperGenericVehicleEventStageFetchByAuthorizationRequestID_Result
    {
    }

    public class dqc_spCasperGenericVehicleEventStageFetchByID_Result
    {
    }

    public class dqc_spCasperGenericVehicleEventStageFetchByLocationID_Result
    {
    }

    public class dqc_spCasperImportRejectSummary_Result
    {
    }

    public class dqc_spCasperSecurementStageFetchByAuthorizationID_Result
    {
    }

    public class dqc_spCasperSecurementStageFetchByAuthorizationRequestID_Result
    {
    }

    public class dqc_spCasperSecurementStageFetchByID_Result
    {
    }

    public class dqc_spCasperSecurementStageFetchByLocationID_Result
    {
    }

    public class dqc_spCasperWholesaleStageFetchByAuthorizationID_Result
    {
    }

    public class dqc_spCasperWholesaleStageFetchByAuthorizationRequestID_Result
    {
    }

    public class dqc_spCasperWholesaleStageFetchByID_Result
    {
    }

    public class dqc_spCasperWholesaleStageFetchByLocationID_Result
    {
    }

    public class dqc_spCorrectionStageFetchByAuthorizationID_Result
    {
    }

    public class dqc_spCorrectionStageFetchByAuthorizationRequestID_Result
    {
    }

    public class dqc_spCorrectionStageFetchByID_Result
    {
    }

    public class dqc_spCorrectionStageFetchByLocationID_Result
    {
    }

    public class dqc_spDamagePrevention928StageFetchByAuthorizationID_Result
    {
    }

    public class dqc_spDamagePrevention928StageFetchByAuthorizationRequestID_Result
    {
    }

    public class dqc_spInventoryStageFetchByAuthorizationRequestID_Result
    {
    }

    public class dqc_spInventoryStageFetchByID_Result
    {
    }

    public class dqc_spInventoryStageFetchByLocationID_Result
    {
    }

    /// <summary>
    /// The LoadAllocation, TripComplete and TripStart classes are keyed by EDIPartnerID and use
    /// SelectByID rather than FetchByID, so a name built from the common pattern will not match
    /// them.
    /// </summary>
    public class dqc_spLoadAllocationStageFetchByEDIPartnerID_Result
    {
    }

    public class dqc_spLoadAllocationStageSelectByID_Result
    {
    }

    public class dqc_spLoadOutgatingStageFetchByAuthorizationID_Result
    {
    }

    public class dqc_spLoadOutgatingStageFetchByAuthorizationRequestID_Result
    {
    }

    public class dqc_spLoadOutgatingStageFetchByID_Result
    {
    }

    public class dqc_spLoadOutgatingStageFetchByLocationID_Result
    {
    }

    public class dqc_spOutgateStageFetchByAuthorizationID_Result
    {
    }

    public class dqc_spOutgateStageFetchByAuthorizationRequestID_Result
    {
    }

    public class dqc_spOutgateStageFetchByID_Result
    {
    }

    public class dqc_spOutgateStageFetchByLocationID_Result
    {
    }

    public class dqc_spPaperedStageFetchByAuthorizationID_Result
    {
    }

    public class dqc_spPaperedStageFetchByAuthorizationRequestID_Result
    {
    }

    public class dqc_spPaperedStageFetchByID_Result
    {
    }

    public class dqc_spPaperedStageFetchByLocationID_Result
    {
    }

    /// <summary>
    /// The PDT set has a fifth class, keyed by LocationID and CompanyID together, beside its four
    /// single-key classes.
    /// </summary>
    public class dqc_spPDTRejectSummary_Result
    {
    }

    public class dqc_spPDTStageFetchByAuthorizationID_Result
    {
    }

    public class dqc_spPDTStageFetchByAuthorizationRequestID_Result
    {
    }

    public class dqc_spPDTStageFetchByID_Result
    {
    }

    public class dqc_spPDTStageFetchByLocationID_Result
    {
    }

    public class dqc_spPDTStageFetchByLocationIDAndCompanyID_Result
    {
    }

    public class dqc_spPendingApprovalSummaryByLocationIDEventID_Result
    {
    }

    public class dqc_spPossessorRejectStageFetchByAuthorizationID_Result
    {
    }

    public class dqc_spPossessorRejectStageFetchByAuthorizationRequestID_Result
    {
    }

    public class dqc_spPossessorRejectStageFetchByID_Result
    {
    }

    /// <summary>
    /// This PossessorReject set is keyed by ManufacturerCode in place of LocationID.
    /// </summary>
    public class dqc_spPossessorRejectStageFetchByManufacturerCode_Result
    {
    }

    public class dqc_spPossessorRejectSummary_Result
    {
    }

    /// <summary>
    /// FetchAll, FetchAllByEnabled and FetchByID are separate types even if their rows share one
    /// shape, so a list of one cannot be assigned to a list of another.
    /// </summary>
    public class dqc_spReasonCategoryFetchAll_Result
    {
    }

    public class dqc_spReasonCategoryFetchAllByEnabled_Result
    {
    }

    public class dqc_spReasonCategoryFetchByID_Result
    {
    }

    public class dqc_spReasonSummaryFetchByRequestAuthID_Result
    {
    }

    public class dqc_spRepuveStageFetchByAuthorizationID_Result
    {
    }

    public class dqc_spRepuveStageFetchByAuthorizationRequestID_Result
    {
    }

    public class dqc_spRepuveStageFetchByID_Result
    {
    }

    public class dqc_spRepuveStageFetchByLocationID_Result
    {
    }

    public class dqc_spReturnToPlantStageFetchByAuthorizationID_Result
    {
    }

    public class dqc_spReturnToPlantStageFetchByAuthorizationRequestID_Result
    {
    }

    public class dqc_spReturnToPlantStageFetchByID_Result
    {
    }

    public class dqc_spReturnToPlantStageFetchByLocationID_Result
    {
    }

    public class dqc_spSelrozoDeMexicoRailFileStageFetchByAuthorizationID_Result
    {
    }

    public class dqc_spSelrozoDeMexicoRailFileStageFetchByAuthorizationRequestID_Result
    {
    }

    public class dqc_spSelrozoDeMexicoRailFileStageFetchByID_Result
    {
    }

    public class dqc_spSelrozoDeMexicoRailFileStageFetchByLocationID_Result
    {
    }

    public class dqc_spStagedForShipmentStageFetchByAuthorizationID_Result
    {
    }

    public class dqc_spStagedForShipmentStageFetchByAuthorizationRequestID_Result
    {
    }

    public class dqc_spStagedForShipmentStageFetchByID_Result
    {
    }

    public class dqc_spStagedForShipmentStageFetchByLocationID_Result
    {
    }

    /// <summary>
    /// TalvedexOEM has an unkeyed Fetch class next to its three keyed ones.
    /// </summary>
    public class dqc_spTalvedexOEMStageFetch_Result
    {
    }

    public class dqc_spTalvedexOEMStageFetchByAuthorizationID_Result
    {
    }

    public class dqc_spTalvedexOEMStageFetchByAuthorizationRequestID_Result
    {
    }

    public class dqc_spTalvedexOEMStageFetchByID_Result
    {
    }

    public class dqc_spTokenAssignStageFetchByAuthorizationID_Result
    {
    }

    public class dqc_spTokenAssignStageFetchByAuthorizationRequestID_Result
    {
    }

    public class dqc_spTokenAssignStageFetchByID_Result
    {
    }

    public class dqc_spTokenAssignStageFetchByLocationID_Result
    {
    }

    public class dqc_spTripCompleteStageFetchByEDIPartnerID_Result
    {
    }

    public class dqc_spTripCompleteStageSelectByID_Result
    {
    }

    public class dqc_spTripStartStageFetchByEDIPartnerID_Result
    {
    }

    public class dqc_spTripStartStageSelectByID_Result
    {
    }

    public class dqc_spVehicleProductionHoldStageFetchByAuthorizationID_Result
    {
    }

    public class dqc_spVehicleProductionHoldStageFetchByAuthorizationRequestID_Result
    {
    }

    public class dqc_spVehicleProductionHoldStageFetchByID_Result
    {
    }

    public class dqc_spVehicleProductionHoldStageFetchByLocationID_Result
    {
    }

    public class dqc_spVehicleProofOfDeliveryStageFetchByAuthorizationID_Result
    {
    }

    /// <summary>
    /// This name starts with upper-case DQC_, unlike its neighbours. C# names are case-sensitive,
    /// so references and any lookup by type name must use this exact spelling.
    /// </summary>
    public class DQC_spVehicleProofOfDeliveryStageFetchByAuthorizationRequestID_Result
    {
    }

    public class dqc_spVehicleProofOfDeliveryStageFetchByID_Result
    {
    }

    public class dqc_spVehicleProofOfDeliveryStageFetchByLocationID_Result
    {
    }

    public class dqc_spYardInspection96IStageFetchByAuthorizationID_Result
    {
    }

    public class dqc_spYardInspection96IStageFetchByAuthorizationRequestID_Result
    {
    }

    public class dqc_spYardInspection96IStageFetchByID_Result
    {
    }

    public class dqc_spYardInspectionStageFetchByAuthorizationID_Result
    {
    }

    public class dqc_spYardInspectionStageFetchByAuthorizationRequestID_Result
    {
    }

    public class dqc_spYardInspectionStageFetchByID_Result
    {
    }

    public class dqc_spYardInspectionStageFetchByLocationID_Result
    {
    }
}
