/*
 * Gathers a long list of typed stored-procedure calls behind one partial class, with the work
 * split across nine entity-context members held by each instance. Every method is a
 * single-statement pass-through. It hands its arguments, unchanged and in the same order, to the
 * same-named method on one of those members and returns that call's ObjectResult as it stands. No
 * method here reads or writes other state, validates input or calls another wrapper, so no call
 * order is imposed at this layer. Methods are grouped by the context they use, and each group's
 * context is noted at its first method.
 */
namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using Melsabex.RALDERIA.EltaVik.Entity;

    public partial class RALDERIAEntities : IDisposable
    {
        /// <summary>
        /// Every method from here through the track methods delegates to
        /// RALDERIA_railLoading_Entities_Instance. The returned ObjectResult is an Entity Framework
        /// type that can be enumerated only once; a second foreach over it throws. A caller that
        /// needs the rows twice should copy them into a list first. ObjectResult is also
        /// disposable, so it should be disposed or read to the end.
        /// </summary>
        public ObjectResult<railLoading_spCustomerDeckConfigSelectByCustomerID_Result>
            railLoading_spCustomerDeckConfigSelectByCustomerID(int? customerID)
        {
            return this.RALDERIA_railLoading_Entities_Instance.railLoading_spCustomerDeckConfigSelectByCustomerID(customerID);
        }
        /// <summary>
        /// A null customerID is not checked or replaced here; it reaches the context call as is,
        /// and the same holds for every nullable parameter in this class.
        /// </summary>
        public ObjectResult<railLoading_spRakeFetchByCustomerID_Result> railLoading_spRakeFetchByCustomerID(int? customerID)
        {
            return this.RALDERIA_railLoading_Entities_Instance.railLoading_spRakeFetchByCustomerID(customerID);
        }
        public ObjectResult<railLoading_spRakeFetchByID_Result> railLoading_spRakeFetchByID(int? rakeID)
        {
            return this.RALDERIA_railLoading_Entities_Instance.railLoading_spRakeFetchByID(rakeID);
        }
        /// <summary>
        /// Insert wrappers such as this one return ObjectResult&lt;decimal?&gt; rather than int?,
        /// so a caller that keeps the returned value in an int field must convert it explicitly.
        /// </summary>
        public ObjectResult<decimal?> railLoading_spRakeInsert(string rakeNumber, int? customerID, int? defaultCarrierID)
        {
            return this.RALDERIA_railLoading_Entities_Instance.railLoading_spRakeInsert(rakeNumber, customerID, defaultCarrierID);
        }
        /// <summary>
        /// The wrapper does not stamp the current time or user. Whatever the caller puts in
        /// activeChangedUserID and dateActiveChanged, including null, is what gets sent. Five
        /// positional arguments of mostly nullable types follow one another, so reordering them at
        /// a call site can still compile.
        /// </summary>
        public ObjectResult<int?> railLoading_spRakeUpdateByID(int? iD, int? defaultCarrierID, bool? active, int? activeChangedUserID, DateTime? dateActiveChanged)
        {
            return this.RALDERIA_railLoading_Entities_Instance.railLoading_spRakeUpdateByID(iD, defaultCarrierID, active, activeChangedUserID, dateActiveChanged);
        }
        /// <summary>
        /// The int? rows returned by delete and update wrappers get no meaning from this layer; the
        /// count or status they carry comes entirely from the context method.
        /// </summary>
        public ObjectResult<int?> railLoading_spRakeWagonDeckDeleteById(int? railWagonDeckID)
        {
            return this.RALDERIA_railLoading_Entities_Instance.railLoading_spRakeWagonDeckDeleteById(railWagonDeckID);
        }
        /// <summary>
        /// deckLetter is passed without trimming, case change or length check, and deckCapacity
        /// without a range check.
        /// </summary>
        public ObjectResult<decimal?> railLoading_spRakeWagonDeckInsert(int? rakeWagonID, string deckLetter, int? deckCapacity)
        {
            return this.RALDERIA_railLoading_Entities_Instance.railLoading_spRakeWagonDeckInsert(rakeWagonID, deckLetter, deckCapacity);
        }
        /// <summary>
        /// The update passes only the deck ID and the new capacity. Any other deck field has to be
        /// changed by removing the deck and inserting it again through the neighbouring wrappers.
        /// </summary>
        public ObjectResult<decimal?> railLoading_spRakeWagonDeckUpdateCapacity(int? iD, int? newCapacity)
        {
            return this.RALDERIA_railLoading_Entities_Instance.railLoading_spRakeWagonDeckUpdateCapacity(iD, newCapacity);
        }
        /// <summary>
        /// The wrapper deletes only what the context call deletes. It does not touch the wagon's
        /// decks through railLoading_spRakeWagonDeckDeleteById first.
        /// </summary>
        public ObjectResult<int?> railLoading_spRakeWagonDeleteByID(int? iD)
        {
            return this.RALDERIA_railLoading_Entities_Instance.railLoading_spRakeWagonDeleteByID(iD);
        }
        /// <summary>
        /// loadingPosition and equipmentID are both int? and sit next to each other, so swapping
        /// them at a call site compiles and sends the wrong values. The same risk applies to the
        /// update below.
        /// </summary>
        public ObjectResult<decimal?> railLoading_spRakeWagonInsert(string railCarNumber, int? rakeID, int? loadingPosition, int? equipmentID)
        {
            return this.RALDERIA_railLoading_Entities_Instance.railLoading_spRakeWagonInsert(railCarNumber, rakeID, loadingPosition, equipmentID);
        }
        /// <summary>
        /// Unlike the insert, the update takes no rakeID, so this wrapper cannot move a wagon to
        /// another rake.
        /// </summary>
        public ObjectResult<int?> railLoading_spRakeWagonUpdateByID(int? iD, string railCarNumber, int? loadingPosition, int? equipmentID)
        {
            return this.RALDERIA_railLoading_Entities_Instance.railLoading_spRakeWagonUpdateByID(iD, railCarNumber, loadingPosition, equipmentID);
        }
        /// <summary>
        /// Returns the wagons for one rake, while the next method returns a single wagon by its own
        /// ID. Both take an int?, so passing the wrong kind of ID compiles.
        /// </summary>
        public ObjectResult<railLoading_spRakeWagonFetchByRakeID_Result> railLoading_spRakeWagonFetchByRakeID(int? rakeID)
        {
            return this.RALDERIA_railLoading_Entities_Instance.railLoading_spRakeWagonFetchByRakeID(rakeID);
        }
        public ObjectResult<railLoading_spRakeWagonFetchByID_Result> railLoading_spRakeWagonFetchByID(int? iD)
        {
            return this.RALDERIA_railLoading_Entities_Instance.railLoading_spRakeWagonFetchByID(iD);
        }
        /// <summary>
        /// Looks up by the deck's own ID. The method below takes the wagon's ID, and the two result
        /// types differ, so swapping them fails at compile time only if the caller uses the result
        /// type.
        /// </summary>
        public ObjectResult<railLoading_spRakeWagonDeckFetchByRakeWagonDeckID_Result>
            railLoading_spRakeWagonDeckFetchByRakeWagonDeckID(int? rakeWagonDeckID)
        {
            return this.RALDERIA_railLoading_Entities_Instance.railLoading_spRakeWagonDeckFetchByRakeWagonDeckID(rakeWagonDeckID);
        }
        public ObjectResult<railLoading_spRakeWagonDeckFetchByRakeWagonID_Result>
            railLoading_spRakeWagonDeckFetchByRakeWagonID(int? rakeWagonID)
        {
            return this.RALDERIA_railLoading_Entities_Instance.railLoading_spRakeWagonDeckFetchByRakeWagonID(rakeWagonID);
        }
        /// <summary>
        /// Eight positional arguments go straight through. Nothing here checks that dtmStart
        /// precedes dtmEnd, how rangeTypeString relates to them, or whether rakeID and chkInloading
        /// are set together.
        /// </summary>
        public ObjectResult<railLoading_spRPTDashboard_Result> railLoading_spRPTDashboard(int? customerID, int? originLocationID, int? destinationLocationID, string rangeTypeString, DateTime? dtmStart, DateTime? dtmEnd, int? rakeID, bool? chkInloading)
        {
            return this.RALDERIA_railLoading_Entities_Instance.railLoading_spRPTDashboard(customerID, originLocationID, destinationLocationID, rangeTypeString, dtmStart, dtmEnd, rakeID, chkInloading);
        }
        /// <summary>
        /// The lower-case "railloading" prefix appears both in this method's name and in the
        /// context call. Renaming one without the other breaks the build.
        /// </summary>
        public ObjectResult<railloading_spInventoryMissingRouteDefinition_Result> railloading_spInventoryMissingRouteDefinition(int? locationID)
        {
            return this.RALDERIA_railLoading_Entities_Instance.railloading_spInventoryMissingRouteDefinition(locationID);
        }
        /// <summary>
        /// Only the rail string's ID is passed. Which positions are reversed, and how, is left
        /// entirely to the context method.
        /// </summary>
        public ObjectResult<int?> railLoading_spRailStringLoadingPositionReverse(int? railStringID)
        {
            return this.RALDERIA_railLoading_Entities_Instance.railLoading_spRailStringLoadingPositionReverse(railStringID);
        }
        /// <summary>
        /// This method and railLoading_spRoutingDataSelectOriginCarrierID below share customerID
        /// and the two route codes. This one also takes originCarrierID, so a caller can fetch the
        /// carrier first with the other method and then pass it here. The wrapper does not chain
        /// them.
        /// </summary>
        public ObjectResult<railLoading_spRoutingDataSelect_Result> railLoading_spRoutingDataSelect(int? customerID, string originRouteCode, string destinationRouteCode, int? originCarrierID, int? originLocationID)
        {
            return this.RALDERIA_railLoading_Entities_Instance.railLoading_spRoutingDataSelect(customerID, originRouteCode, destinationRouteCode, originCarrierID, originLocationID);
        }
        /// <summary>
        /// startDate and endDate are passed unchecked, so an inverted range is sent as given.
        /// </summary>
        public ObjectResult<railLoading_spRPTMobileRailDashboard_Result> railLoading_spRPTMobileRailDashboard(DateTime? startDate, DateTime? endDate, int? locationID)
        {
            return this.RALDERIA_railLoading_Entities_Instance.railLoading_spRPTMobileRailDashboard(startDate, endDate, locationID);
        }
        /// <summary>
        /// Returns bare int? rows instead of a result type. Callers usually take the first element,
        /// and an empty result means nothing was found.
        /// </summary>
        public ObjectResult<int?> railLoading_spRoutingDataSelectOriginCarrierID(int? customerID, string originRouteCode, string destinationRouteCode)
        {
            return this.RALDERIA_railLoading_Entities_Instance.railLoading_spRoutingDataSelectOriginCarrierID(customerID, originRouteCode, destinationRouteCode);
        }
        /// <summary>
        /// This method and the track-activity method below both take only a location ID and are
        /// independent calls, so each opens its own result.
        /// </summary>
        public ObjectResult<railLoading_spMobileDashboardSummary_Result> railLoading_spMobileDashboardSummary(int? locationID)
        {
            return this.RALDERIA_railLoading_Entities_Instance.railLoading_spMobileDashboardSummary(locationID);
        }
        public ObjectResult<railLoading_spMobileDashboardCurrentTrackActivity_Result> railLoading_spMobileDashboardCurrentTrackActivity(int? locationID)
        {
            return this.RALDERIA_railLoading_Entities_Instance.railLoading_spMobileDashboardCurrentTrackActivity(locationID);
        }
        /// <summary>
        /// Has no "railLoading_" prefix and takes no filter, yet it still goes through the
        /// rail-loading context like its neighbours.
        /// </summary>
        public ObjectResult<spRakeFetchAll_Result> spRakeFetchAll()
        {
            return this.RALDERIA_railLoading_Entities_Instance.spRakeFetchAll();
        }
        public ObjectResult<railLoading_spCarrierLookUpSelectForRailLoading_Result> railLoading_spCarrierLookUpSelectForRailLoading()
        {
            return this.RALDERIA_railLoading_Entities_Instance.railLoading_spCarrierLookUpSelectForRailLoading();
        }
        /// <summary>
        /// A select and an update come as a pair for rail strings, and again for rail loads below.
        /// The wrapper does not link them, so a select-then-mark sequence has to be driven by the
        /// caller, one railStringID or railLoadID at a time.
        /// </summary>
        public ObjectResult<railLoading_spRailStringSelectNeedingDPPossessors_Result> railLoading_spRailStringSelectNeedingDPPossessors()
        {
            return this.RALDERIA_railLoading_Entities_Instance.railLoading_spRailStringSelectNeedingDPPossessors();
        }
        /// <summary>
        /// Takes only the ID. No date parameter exists, so the value written is chosen by the
        /// context method, not by the caller.
        /// </summary>
        public ObjectResult<int?> railLoading_spRailStringUpdateDPPossessorsCreatedDate(int? railStringID)
        {
            return this.RALDERIA_railLoading_Entities_Instance.railLoading_spRailStringUpdateDPPossessorsCreatedDate(railStringID);
        }
        public ObjectResult<railLoading_spRailLoadSelectNeedingDPPossessors_Result> railLoading_spRailLoadSelectNeedingDPPossessors()
        {
            return this.RALDERIA_railLoading_Entities_Instance.railLoading_spRailLoadSelectNeedingDPPossessors();
        }
        /// <summary>
        /// Mirrors the rail-string update above, for one rail load per call.
        /// </summary>
        public ObjectResult<int?> railLoading_spRailLoadUpdateDPPossessorsCreatedDate(int? railLoadID)
        {
            return this.RALDERIA_railLoading_Entities_Instance.railLoading_spRailLoadUpdateDPPossessorsCreatedDate(railLoadID);
        }
        /// <summary>
        /// Has no prefix, like spRakeFetchAll, and is routed through the rail-loading context. The
        /// departure range is passed unchecked.
        /// </summary>
        public ObjectResult<spRPTRakeInTransitDataDump_Result> spRPTRakeInTransitDataDump(int? customerID, DateTime? departureStart, DateTime? departureEnd)
        {
            return this.RALDERIA_railLoading_Entities_Instance.spRPTRakeInTransitDataDump(customerID, departureStart, departureEnd);
        }
        public ObjectResult<railLoading_spTrackFetchByID_Result> railLoading_spTrackFetchByID(int? trackID)
        {
            return this.RALDERIA_railLoading_Entities_Instance.railLoading_spTrackFetchByID(trackID);
        }
        /// <summary>
        /// createdByUserID is taken on insert but not on the update below, which changes only the
        /// name, description and carrier.
        /// </summary>
        public ObjectResult<decimal?> railLoading_spTrackInsert(int? locationID, string trackName, string trackDescription, int? carrierID, int? createdByUserID)
        {
            return this.RALDERIA_railLoading_Entities_Instance.railLoading_spTrackInsert(locationID, trackName, trackDescription, carrierID, createdByUserID);
        }
        public ObjectResult<railLoading_spTracksFetchByLocationID_Result> railLoading_spTracksFetchByLocationID(int? locationID)
        {
            return this.RALDERIA_railLoading_Entities_Instance.railLoading_spTracksFetchByLocationID(locationID);
        }
        public ObjectResult<int?> railLoading_spTrackUpdateByID(int? trackID, string trackName, string trackDescription, int? carrierID)
        {
            return this.RALDERIA_railLoading_Entities_Instance.railLoading_spTrackUpdateByID(trackID, trackName, trackDescription, carrierID);
        }
        /// <summary>
        /// Disabling is a separate call from updating. It records disabledByUserID and has no
        /// matching re-enable wrapper in this class.
        /// </summary>
        public ObjectResult<int?> railLoading_spTrackUpdateDisableByID(int? trackID, int? disabledByUserID)
        {
            return this.RALDERIA_railLoading_Entities_Instance.railLoading_spTrackUpdateDisableByID(trackID, disabledByUserID);
        }
        /// <summary>
        /// The only method that delegates to RALDERIA_Remarketing_Entities_Instance.
        /// </summary>
        public ObjectResult<remarketing_spGetColorByID_Result> remarketing_spGetColorByID(int? cID)
        {
            return this.RALDERIA_Remarketing_Entities_Instance.remarketing_spGetColorByID(cID);
        }
        /// <summary>
        /// Every method from here through repuve_spTagInventoryByTags delegates to
        /// RALDERIA_Repuve_Entities_Instance. The fCI string is passed untrimmed, and an unknown
        /// value comes back as empty or null int? rows, not as an exception from this layer.
        /// </summary>
        public ObjectResult<int?> repuve_spTagInventoryIDGetByFCI(string fCI)
        {
            return this.RALDERIA_Repuve_Entities_Instance.repuve_spTagInventoryIDGetByFCI(fCI);
        }
        /// <summary>
        /// Takes only the vessel text, so the same name passed twice is sent twice. Any duplicate
        /// check is left to the context method.
        /// </summary>
        public ObjectResult<decimal?> repuve_spVesselInsert(string vessel)
        {
            return this.RALDERIA_Repuve_Entities_Instance.repuve_spVesselInsert(vessel);
        }
        public ObjectResult<repuve_spVesselSelect_Result> repuve_spVesselSelect()
        {
            return this.RALDERIA_Repuve_Entities_Instance.repuve_spVesselSelect();
        }
        public ObjectResult<repuve_spVesselSelectByCustomerID_Result> repuve_spVesselSelectByCustomerID(int? customerID)
        {
            return this.RALDERIA_Repuve_Entities_Instance.repuve_spVesselSelectByCustomerID(customerID);
        }
        /// <summary>
        /// Creating a voyage needs a vesselID that the caller already holds, typically from
        /// repuve_spVesselInsert or one of the vessel selects.
        /// </summary>
        public ObjectResult<decimal?> repuve_spVesselVoyageInsert(int? customerID, int? vesselID, string tripNumber)
        {
            return this.RALDERIA_Repuve_Entities_Instance.repuve_spVesselVoyageInsert(customerID, vesselID, tripNumber);
        }
        /// <summary>
        /// Filters by customer and vessel only. The method further down also narrows by tripNumber.
        /// </summary>
        public ObjectResult<repuve_spVesselVoyageSelect_Result> repuve_spVesselVoyageSelect(int? customerID, int? vesselID)
        {
            return this.RALDERIA_Repuve_Entities_Instance.repuve_spVesselVoyageSelect(customerID, vesselID);
        }
        /// <summary>
        /// Removes one vehicle link by its own ID. It does not take the voyage or vehicle IDs used
        /// by the insert below.
        /// </summary>
        public ObjectResult<int?> repuve_spVesselVoyageVehicleDelete(int? vesselVoyageVehicleID)
        {
            return this.RALDERIA_Repuve_Entities_Instance.repuve_spVesselVoyageVehicleDelete(vesselVoyageVehicleID);
        }
        public ObjectResult<decimal?> repuve_spVesselVoyageVehicleInsert(int? vesselVoyageID, int? vehicleID)
        {
            return this.RALDERIA_Repuve_Entities_Instance.repuve_spVesselVoyageVehicleInsert(vesselVoyageID, vehicleID);
        }
        /// <summary>
        /// showAll is a nullable flag passed as given; what null selects is decided by the context
        /// method.
        /// </summary>
        public ObjectResult<repuve_spVesselVoyageVehicleSelect_Result> repuve_spVesselVoyageVehicleSelect(int? customerID, int? vesselID, string tripNumber, bool? showAll)
        {
            return this.RALDERIA_Repuve_Entities_Instance.repuve_spVesselVoyageVehicleSelect(customerID, vesselID, tripNumber, showAll);
        }
        /// <summary>
        /// The name's spelling is reproduced exactly on both sides of the call and must stay that
        /// way to compile.
        /// </summary>
        public ObjectResult<repuve_spVessesVoyagSelectByCustomerVesselAndTripNumber_Result> repuve_spVessesVoyagSelectByCustomerVesselAndTripNumber(int? customerID, int? vesselID, string tripNumber)
        {
            return this.RALDERIA_Repuve_Entities_Instance.repuve_spVessesVoyagSelectByCustomerVesselAndTripNumber(customerID, vesselID, tripNumber);
        }
        /// <summary>
        /// vINList travels as one string. The wrapper does not split, trim or validate it, so the
        /// list format is whatever the caller builds. repuve_spTagInventoryByTags below treats
        /// tagList the same way.
        /// </summary>
        public ObjectResult<repuve_spTagInventoryByVehicles_Result> repuve_spTagInventoryByVehicles(string vINList)
        {
            return this.RALDERIA_Repuve_Entities_Instance.repuve_spTagInventoryByVehicles(vINList);
        }
        public ObjectResult<repuve_spTagInventoryByTags_Result> repuve_spTagInventoryByTags(string tagList)
        {
            return this.RALDERIA_Repuve_Entities_Instance.repuve_spTagInventoryByTags(tagList);
        }
        /// <summary>
        /// The only RFID method; it delegates to RALDERIA_RFID_Entities_Instance with a nullable
        /// showInactive flag.
        /// </summary>
        public ObjectResult<RFID_spStatusSelectAll_Result> RFID_spStatusSelectAll(bool? showInactive)
        {
            return this.RALDERIA_RFID_Entities_Instance.RFID_spStatusSelectAll(showInactive);
        }
        /// <summary>
        /// Every method from here through routeReports_spRPTVINsAtUpfitter delegates to
        /// RALDERIA_routeReports_Entities_Instance. This one takes no arguments, while the next one
        /// filters usage by report, range and user.
        /// </summary>
        public ObjectResult<routeReports_spDealerPortalReportUsageFetchReports_Result> routeReports_spDealerPortalReportUsageFetchReports()
        {
            return this.RALDERIA_routeReports_Entities_Instance.routeReports_spDealerPortalReportUsageFetchReports();
        }
        public ObjectResult<routeReports_spDealerPortalReportUsageFetch_Result> routeReports_spDealerPortalReportUsageFetch(int? reportID, DateTime? startRange, DateTime? endRange, int? userID)
        {
            return this.RALDERIA_routeReports_Entities_Instance.routeReports_spDealerPortalReportUsageFetch(reportID, startRange, endRange, userID);
        }
        /// <summary>
        /// routeRegionID is a string here, but it is an int? in the route-skeleton wrappers further
        /// down. A caller moving a region ID between the two must convert it.
        /// </summary>
        public ObjectResult<routeReports_spETAReport_Result> routeReports_spETAReport(DateTime? reportRangeStart, DateTime? reportRangeEnd, int? userID, int? customerID, int? skeletonTypeID, string routeRegionID)
        {
            return this.RALDERIA_routeReports_Entities_Instance.routeReports_spETAReport(reportRangeStart, reportRangeEnd, userID, customerID, skeletonTypeID, routeRegionID);
        }
        /// <summary>
        /// vinList is passed as one unsplit string, as in the Repuve list methods.
        /// </summary>
        public ObjectResult<routeReports_spVehicleChangeToSecondaryRouteSelect_Result> routeReports_spVehicleChangeToSecondaryRouteSelect(string vinList)
        {
            return this.RALDERIA_routeReports_Entities_Instance.routeReports_spVehicleChangeToSecondaryRouteSelect(vinList);
        }
        /// <summary>
        /// The name's spelling, including the lower-case "routereports", matches the context method
        /// and must not be corrected on one side only.
        /// </summary>
        public ObjectResult<routereports_spETADealerPortalDataAnalisys_Result> routereports_spETADealerPortalDataAnalisys(DateTime? beginDate, DateTime? endDate)
        {
            return this.RALDERIA_routeReports_Entities_Instance.routereports_spETADealerPortalDataAnalisys(beginDate, endDate);
        }
        /// <summary>
        /// This method and the yard and upfitter reports below take the same three nullable IDs in
        /// the same order.
        /// </summary>
        public ObjectResult<routeReports_spRPTInboundVINs_Result> routeReports_spRPTInboundVINs(int? userID, int? customerID, int? locationID)
        {
            return this.RALDERIA_routeReports_Entities_Instance.routeReports_spRPTInboundVINs(userID, customerID, locationID);
        }
        /// <summary>
        /// The skeleton and actuals lookups each take one vehicleID and can be called in either
        /// order.
        /// </summary>
        public ObjectResult<routeReports_spVehicleRouteSkeletonFetchByVehicleID_Result> routeReports_spVehicleRouteSkeletonFetchByVehicleID(int? vehicleID)
        {
            return this.RALDERIA_routeReports_Entities_Instance.routeReports_spVehicleRouteSkeletonFetchByVehicleID(vehicleID);
        }
        public ObjectResult<routeReports_spRPTVehicleActualsByVehicleID_Result> routeReports_spRPTVehicleActualsByVehicleID(int? vehicleID)
        {
            return this.RALDERIA_routeReports_Entities_Instance.routeReports_spRPTVehicleActualsByVehicleID(vehicleID);
        }
        public ObjectResult<routeReports_spRPTVINsAtYard_Result> routeReports_spRPTVINsAtYard(int? userID, int? customerID, int? locationID)
        {
            return this.RALDERIA_routeReports_Entities_Instance.routeReports_spRPTVINsAtYard(userID, customerID, locationID);
        }
        public ObjectResult<routeReports_spRPTVINsAtUpfitter_Result> routeReports_spRPTVINsAtUpfitter(int? userID, int? customerID, int? locationID)
        {
            return this.RALDERIA_routeReports_Entities_Instance.routeReports_spRPTVINsAtUpfitter(userID, customerID, locationID);
        }
        /// <summary>
        /// Every method from here through route_spTDMActiveRouteDealersSelect delegates to
        /// RALDERIA_route_Entities_Instance. The parameter name destinationid is lower-case, and
        /// that compiles fine because C# matches arguments by position here.
        /// </summary>
        public ObjectResult<route_spFetchRouteSkeletonsByCustomreIDOriginIDAndDestinationID_Result> route_spFetchRouteSkeletonsByCustomreIDOriginIDAndDestinationID(int? customerID, int? originID, int? destinationid)
        {
            return this.RALDERIA_route_Entities_Instance.route_spFetchRouteSkeletonsByCustomreIDOriginIDAndDestinationID(customerID, originID, destinationid);
        }
        /// <summary>
        /// The parameter is spelled skeletonTypID and is forwarded by position, so the spelling has
        /// no effect on the call.
        /// </summary>
        public ObjectResult<route_spRouteRegionFetchBySkeletonTypeID_Result> route_spRouteRegionFetchBySkeletonTypeID(int? skeletonTypID)
        {
            return this.RALDERIA_route_Entities_Instance.route_spRouteRegionFetchBySkeletonTypeID(skeletonTypID);
        }
        public ObjectResult<route_spSkeletonTypesFetchByCustomerID_Result> route_spSkeletonTypesFetchByCustomerID(int? customerID)
        {
            return this.RALDERIA_route_Entities_Instance.route_spSkeletonTypesFetchByCustomerID(customerID);
        }
        /// <summary>
        /// Inserts a secondary route for the VINs in one string against one skeleton. Nothing here
        /// calls route_spSecondaryRouteVehicleValidate or
        /// route_spSecondaryRouteVehicleValidateOriginDestination first, so any validation before
        /// insert is the caller's job.
        /// </summary>
        public ObjectResult<decimal?> route_spSecondaryVehicleRouteInsert(string vinList, int? skeletonID)
        {
            return this.RALDERIA_route_Entities_Instance.route_spSecondaryVehicleRouteInsert(vinList, skeletonID);
        }
        public ObjectResult<route_spSecondaryRouteSelect_Result> route_spSecondaryRouteSelect(int? customerID, int? originID, int? destinationID, int? skeletonTypeID)
        {
            return this.RALDERIA_route_Entities_Instance.route_spSecondaryRouteSelect(customerID, originID, destinationID, skeletonTypeID);
        }
        /// <summary>
        /// Checks one vehicle at a time. The origin-destination variant below also takes the
        /// skeleton that is to be applied.
        /// </summary>
        public ObjectResult<route_spSecondaryRouteVehicleValidate_Result> route_spSecondaryRouteVehicleValidate(int? vehicleID)
        {
            return this.RALDERIA_route_Entities_Instance.route_spSecondaryRouteVehicleValidate(vehicleID);
        }
        public ObjectResult<route_spSecondaryRouteVehicleValidateOriginDestination_Result> route_spSecondaryRouteVehicleValidateOriginDestination(int? vehicleID, int? skeletonID)
        {
            return this.RALDERIA_route_Entities_Instance.route_spSecondaryRouteVehicleValidateOriginDestination(vehicleID, skeletonID);
        }
        public ObjectResult<route_spSecondaryRouteVehicleSelect_Result> route_spSecondaryRouteVehicleSelect(int? vehicleID)
        {
            return this.RALDERIA_route_Entities_Instance.route_spSecondaryRouteVehicleSelect(vehicleID);
        }
        /// <summary>
        /// Undo takes only the vehicleID, so whatever the insert recorded for that vehicle is
        /// reverted by the context method without naming a skeleton.
        /// </summary>
        public ObjectResult<int?> route_spSecondaryRouteVehicleUndo(int? vehicleID)
        {
            return this.RALDERIA_route_Entities_Instance.route_spSecondaryRouteVehicleUndo(vehicleID);
        }
        public ObjectResult<route_spRouteRegionFetchAllByCustomerID_Result> route_spRouteRegionFetchAllByCustomerID(int? customerId)
        {
            return this.RALDERIA_route_Entities_Instance.route_spRouteRegionFetchAllByCustomerID(customerId);
        }
        /// <summary>
        /// The VIN-model-name-group variant below adds vINModelNameGroupID as the third argument,
        /// ahead of originID. Mixing up the two signatures shifts every ID after it.
        /// </summary>
        public ObjectResult<route_spRouteSkeletonFetchByRouteRegionOriginDestination_Result> route_spRouteSkeletonFetchByRouteRegionOriginDestination(int? customerID, int? routeRegionID, int? originID, int? destinationid)
        {
            return this.RALDERIA_route_Entities_Instance.route_spRouteSkeletonFetchByRouteRegionOriginDestination(customerID, routeRegionID, originID, destinationid);
        }
        public ObjectResult<route_spRouteSkeletonFetchByRouteRegionOriginDestinationVINModelNameGroup_Result> route_spRouteSkeletonFetchByRouteRegionOriginDestinationVINModelNameGroup(int? customerID, int? routeRegionID, int? vINModelNameGroupID, int? originID, int? destinationid)
        {
            return this.RALDERIA_route_Entities_Instance.route_spRouteSkeletonFetchByRouteRegionOriginDestinationVINModelNameGroup(customerID, routeRegionID, vINModelNameGroupID, originID, destinationid);
        }
        /// <summary>
        /// Twelve positional arguments with several adjacent int? and bool? values go straight
        /// through. Reordering originLocationID and destinationLocationID, or
        /// calculatePlannedDeviations and isSecondaryRoute, still compiles and sends swapped data.
        /// </summary>
        public ObjectResult<decimal?> route_spRegionSkeletonInsert(int? originLocationID, int? destinationLocationID, DateTime? beginEffectiveDate, bool? calculatePlannedDeviations, int? createdByUserID, int? customerID, string routeCode, int? skeletonTypeID, int? totalEstimatedDays, bool? isSecondaryRoute, int? vINModelNameGroupID, int? routeRegionID)
        {
            return this.RALDERIA_route_Entities_Instance.route_spRegionSkeletonInsert(originLocationID, destinationLocationID, beginEffectiveDate, calculatePlannedDeviations, createdByUserID, customerID, routeCode, skeletonTypeID, totalEstimatedDays, isSecondaryRoute, vINModelNameGroupID, routeRegionID);
        }
        public ObjectResult<route_spRouteRegionFetchByID_Result> route_spRouteRegionFetchByID(int? iD)
        {
            return this.RALDERIA_route_Entities_Instance.route_spRouteRegionFetchByID(iD);
        }
        /// <summary>
        /// Returns decimal? rows, like the other inserts, while route_spSkeletonTypeInsert below
        /// returns int?.
        /// </summary>
        public ObjectResult<decimal?> route_spRouteRegionInsert(string name, string description, int? skeletonTypeID)
        {
            return this.RALDERIA_route_Entities_Instance.route_spRouteRegionInsert(name, description, skeletonTypeID);
        }
        /// <summary>
        /// States are deactivated by the state's own ID and the acting user. There is no
        /// hard-delete wrapper, so the active-only fetch below is how callers see the current set.
        /// </summary>
        public ObjectResult<int?> route_spRouteRegionStateDeactivate(int? routeRegionStateID, int? deactivatedByUserID)
        {
            return this.RALDERIA_route_Entities_Instance.route_spRouteRegionStateDeactivate(routeRegionStateID, deactivatedByUserID);
        }
        /// <summary>
        /// stateText is passed as given, with no check against the region's existing states.
        /// </summary>
        public ObjectResult<int?> route_spRouteRegionStateInsert(int? routeRegionID, string stateText)
        {
            return this.RALDERIA_route_Entities_Instance.route_spRouteRegionStateInsert(routeRegionID, stateText);
        }
        public ObjectResult<route_spRouteRegionStateFetchActiveByRouteRegionID_Result> route_spRouteRegionStateFetchActiveByRouteRegionID(int? routeRegionID)
        {
            return this.RALDERIA_route_Entities_Instance.route_spRouteRegionStateFetchActiveByRouteRegionID(routeRegionID);
        }
        /// <summary>
        /// Unlike most inserts here, it returns int?, so callers need no decimal conversion.
        /// </summary>
        public ObjectResult<int?> route_spSkeletonTypeInsert(int? customerId, string skeletonTypeName)
        {
            return this.RALDERIA_route_Entities_Instance.route_spSkeletonTypeInsert(customerId, skeletonTypeName);
        }
        /// <summary>
        /// Takes the same name, description and skeleton-type fields as the insert, plus the
        /// region's iD.
        /// </summary>
        public ObjectResult<int?> route_spRouteRegionUpdate(int? iD, string name, string description, int? skeletonTypeID)
        {
            return this.RALDERIA_route_Entities_Instance.route_spRouteRegionUpdate(iD, name, description, skeletonTypeID);
        }
        public ObjectResult<route_spTDMActiveRouteDealersSelect_Result> route_spTDMActiveRouteDealersSelect()
        {
            return this.RALDERIA_route_Entities_Instance.route_spTDMActiveRouteDealersSelect();
        }
        /// <summary>
        /// SCA_spRPTStorageTransactions and the billing report below delegate to
        /// RALDERIA_SCA_Entities_Instance. dateMode is a free string that picks how the date range
        /// is read, and this layer does not check it.
        /// </summary>
        public ObjectResult<SCA_spRPTStorageTransactions_Result> SCA_spRPTStorageTransactions(int? locationID, int? customerID, DateTime? departureDateRangeStart, DateTime? departureDateRangeEnd, string dateMode)
        {
            return this.RALDERIA_SCA_Entities_Instance.SCA_spRPTStorageTransactions(locationID, customerID, departureDateRangeStart, departureDateRangeEnd, dateMode);
        }
        /// <summary>
        /// Nine positional arguments; the two nullable flags andTripComplete and andPOD sit next to
        /// each other and can be swapped without a compile error.
        /// </summary>
        public ObjectResult<SCA_spRPTAPLLBillableTransportationTransaction_Result> SCA_spRPTAPLLBillableTransportationTransaction(int? customerID, int? originLocationID, int? destinationLocationID, DateTime? dateRangeStart, DateTime? dateRangeEnd, string transactionType, string dateMode, bool? andTripComplete, bool? andPOD)
        {
            return this.RALDERIA_SCA_Entities_Instance.SCA_spRPTAPLLBillableTransportationTransaction(customerID, originLocationID, destinationLocationID, dateRangeStart, dateRangeEnd, transactionType, dateMode, andTripComplete, andPOD);
        }
        /// <summary>
        /// Every dmgprev method from here on delegates to RALDERIA_dbo_Entities_Instance, not to a
        /// dmgprev-named context.
        /// </summary>
        public ObjectResult<dmgprev_spAreaFetchAll_Result> dmgprev_spAreaFetchAll()
        {
            return this.RALDERIA_dbo_Entities_Instance.dmgprev_spAreaFetchAll();
        }
        public ObjectResult<dmgprev_spAreaFetchByID_Result> dmgprev_spAreaFetchByID(int? areaID)
        {
            return this.RALDERIA_dbo_Entities_Instance.dmgprev_spAreaFetchByID(areaID);
        }
        /// <summary>
        /// Insert takes a trailing userID for the creator. The update below has no such argument,
        /// only the end-effective fields.
        /// </summary>
        public ObjectResult<decimal?> dmgprev_spAreaInsert(string area, string name, string shortName, string side, bool? active, DateTime? endEffectiveDate, int? endEffectiveUserID, int? userID)
        {
            return this.RALDERIA_dbo_Entities_Instance.dmgprev_spAreaInsert(area, name, shortName, side, active, endEffectiveDate, endEffectiveUserID, userID);
        }
        public ObjectResult<int?> dmgprev_spAreaUpdateByID(int? areaID, string area, string name, string shortName, string side, bool? active, DateTime? endEffectiveDate, int? endEffectiveUserID)
        {
            return this.RALDERIA_dbo_Entities_Instance.dmgprev_spAreaUpdateByID(areaID, area, name, shortName, side, active, endEffectiveDate, endEffectiveUserID);
        }
        public ObjectResult<dmgprev_spManufacturerAreaFetchAll_Result> dmgprev_spManufacturerAreaFetchAll()
        {
            return this.RALDERIA_dbo_Entities_Instance.dmgprev_spManufacturerAreaFetchAll();
        }
        public ObjectResult<dmgprev_spManufacturerAreaFetchByID_Result> dmgprev_spManufacturerAreaFetchByID(int? manufacturerAreaXRefID)
        {
            return this.RALDERIA_dbo_Entities_Instance.dmgprev_spManufacturerAreaFetchByID(manufacturerAreaXRefID);
        }
        /// <summary>
        /// As with areas, the creator's userID appears on insert only. Ending an entry is done
        /// through endEffectiveDate and endEffectiveUserID on either call.
        /// </summary>
        public ObjectResult<decimal?> dmgprev_spManufacturerAreaInsert(int? manufacturerID, int? areaID, int? userID, DateTime? endEffectiveDate, int? endEffectiveUserID)
        {
            return this.RALDERIA_dbo_Entities_Instance.dmgprev_spManufacturerAreaInsert(manufacturerID, areaID, userID, endEffectiveDate, endEffectiveUserID);
        }
        public ObjectResult<int?> dmgprev_spManufacturerAreaUpdateByID(int? manufacturerAreaXRefID, int? manufacturerID, int? areaID, DateTime? endEffectiveDate, int? endEffectiveUserID)
        {
            return this.RALDERIA_dbo_Entities_Instance.dmgprev_spManufacturerAreaUpdateByID(manufacturerAreaXRefID, manufacturerID, areaID, endEffectiveDate, endEffectiveUserID);
        }
        /// <summary>
        /// The only method that delegates to RALDERIA_TdM_Entities_Instance. It returns bare int?
        /// rows for one vessel voyage.
        /// </summary>
        public ObjectResult<int?> tdm_spEDIPODCertificateCountSelect(int? vesselVoyageID)
        {
            return this.RALDERIA_TdM_Entities_Instance.tdm_spEDIPODCertificateCountSelect(vesselVoyageID);
        }
    }
}
