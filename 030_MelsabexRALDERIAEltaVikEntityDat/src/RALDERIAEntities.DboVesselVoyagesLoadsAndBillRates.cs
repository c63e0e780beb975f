/*
 * Makes a long list of database stored procedures callable on the partial RALDERIAEntities class.
 * Each call travels from the caller, through one wrapper, to the RALDERIA_dbo_Entities_Instance
 * member, and the procedure's ObjectResult comes straight back up the same path. That member is
 * the only state the wrappers share. Results come in five shapes: typed row objects, or a sequence
 * of a single nullable int, decimal or string. Nothing in the code makes one call depend on
 * another, so any order is accepted here.
 */
namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    using System;
    using Melsabex.RALDERIA.EltaVik.Entity;
    public partial class RALDERIAEntities : IDisposable
    {




        #region SP_WRAPPER_LIST


        #region spVehicleGroupNumberFetchByVehicleID
        /// <summary>
        /// Every method in this region hands its arguments, in the same order, to the matching
        /// method on RALDERIA_dbo_Entities_Instance and returns that result unchanged. No argument is
        /// checked or converted here. An ObjectResult can be enumerated only once, so a caller that
        /// needs the rows twice must copy them into a list first. A single-value result comes back
        /// as a sequence, and an empty sequence means the procedure returned no row.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> spVehicleGroupNumberFetchByVehicleID(Nullable<int> vehicleID)
        {
            // The ObjectResult is handed on without being disposed or read, so the caller owns it
            // and should dispose it, for example with a using block, once the rows have been read.
            return RALDERIA_dbo_Entities_Instance.spVehicleGroupNumberFetchByVehicleID(vehicleID);
        }
        #endregion
          #region dbo_spVesselVoyageInsert
        /// <summary>
        /// Takes both scheduled dates plus an origin locationID and a destinationLocationID. Any
        /// nullable argument left null reaches the procedure as null, because nothing here supplies
        /// a default. Compare spVesselVoyageWebInsert, which takes a bookingNumber and no arrival
        /// date.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> dbo_spVesselVoyageInsert(Nullable<int> vesselID, string voyage, Nullable<int> locationID, Nullable<System.DateTime> scheduledArrivalDate, Nullable<System.DateTime> scheduledDepartureDate, Nullable<int> destinationLocationID)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spVesselVoyageInsert(vesselID, voyage, locationID, scheduledArrivalDate, scheduledDepartureDate, destinationLocationID);
        }

        #endregion
            #region dbo_spVesselVoyageSelectIDByVesselIDVoyage
        /// <summary>
        /// The third argument is named originLocationID here but locationID in
        /// dbo_spVesselVoyageInsert. Both sit in the third position, so a value used for one lines
        /// up with the other. The element type is Nullable&lt;int&gt;, so a returned row can still
        /// carry null.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> dbo_spVesselVoyageSelectIDByVesselIDVoyage(Nullable<int> vesselID, string voyage, Nullable<int> originLocationID, Nullable<int> destinationLocationID)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spVesselVoyageSelectIDByVesselIDVoyage(vesselID, voyage, originLocationID, destinationLocationID);
        }
        #endregion
            #region dbo_spVesselVoyageUpdate
        /// <summary>
        /// Only the two schedule dates are parameters, so vessel, voyage and locations can't be
        /// changed through this call. The destination, for instance, has its own call,
        /// spVesselVoyageUpdateDestinationIDByVesselVoyageID.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> dbo_spVesselVoyageUpdate(Nullable<int> vesselVoyageID, Nullable<System.DateTime> scheduledArrivalDate, Nullable<System.DateTime> scheduledDepartureDate)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spVesselVoyageUpdate(vesselVoyageID, scheduledArrivalDate, scheduledDepartureDate);
        }
        #endregion
            #region dbo_spLoadSelectLatestIDByNameTransportationModeIDCustomerID
        /// <summary>
        /// The three arguments go in the order name, transportationModeID, customerID. Because the
        /// element is Nullable&lt;int&gt;, check HasValue before passing the result on as a loadId
        /// to calls such as spLoadUpdateModeIdentifier.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> dbo_spLoadSelectLatestIDByNameTransportationModeIDCustomerID(string name, Nullable<int> transportationModeID, Nullable<int> customerID)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spLoadSelectLatestIDByNameTransportationModeIDCustomerID(name, transportationModeID, customerID);
        }
        #endregion
            #region spCarrierLocationFetchByCarrier
        /// <summary>
        /// Returns typed rows in the entity namespace for one carrierID. A null carrierID is
        /// forwarded unchanged, and how the procedure treats it is not decided here.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spCarrierLocationFetchByCarrier_Result> spCarrierLocationFetchByCarrier(Nullable<int> carrierID)
        {
            return RALDERIA_dbo_Entities_Instance.spCarrierLocationFetchByCarrier(carrierID);
        }
        #endregion
            #region spCarrierVesselLookup
        /// <summary>
        /// Has no parameters, so every call sends an identical request. Two calls can still return
        /// different rows, since the result depends only on the data at the time of the call.
        /// </summary>
        public System.Data.Objects.ObjectResult<spCarrierVesselLookup_Result> spCarrierVesselLookup()
        {
            return RALDERIA_dbo_Entities_Instance.spCarrierVesselLookup();
        }
        #endregion
            #region spVesselByCarrierByLocation
        /// <summary>
        /// The two ids are both Nullable&lt;int&gt; and go in the order carrierId, locationId.
        /// Swapping them still compiles, so the order has to be checked by eye.
        /// </summary>
        public System.Data.Objects.ObjectResult<spVesselByCarrierByLocation_Result> spVesselByCarrierByLocation(Nullable<int> carrierId, Nullable<int> locationId)
        {
            return RALDERIA_dbo_Entities_Instance.spVesselByCarrierByLocation(carrierId, locationId);
        }
        #endregion
            #region spVoyageByVesselID
        /// <summary>
        /// Takes a single vesselId and returns typed rows. Enumerate or copy them before the next
        /// call if they must be kept.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spVoyageByVesselID_Result> spVoyageByVesselID(Nullable<int> vesselId)
        {
            return RALDERIA_dbo_Entities_Instance.spVoyageByVesselID(vesselId);
        }
        #endregion
            #region spVehicleVesselVoyageXrefInsert
        /// <summary>
        /// The ids go in the order vehicle, vessel voyage, vehicle event. All three are
        /// Nullable&lt;int&gt;, so a swapped pair compiles and silently links the wrong records.
        /// The single Nullable&lt;int&gt; element is whatever the procedure returns for the insert.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> spVehicleVesselVoyageXrefInsert(Nullable<int> fdVehicleID, Nullable<int> fdVesselVoyageID, Nullable<int> fdVehicleEventID)
        {
            return RALDERIA_dbo_Entities_Instance.spVehicleVesselVoyageXrefInsert(fdVehicleID, fdVesselVoyageID, fdVehicleEventID);
        }
        #endregion
            #region spVesselVoyageUpdateBookingNumber
        /// <summary>
        /// Sends only vesselVoyageId and bookingNumber.
        /// spVesselVoyageUpdateBookingNumberDestination also takes a destinationLocationId, in
        /// third place.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> spVesselVoyageUpdateBookingNumber(Nullable<int> vesselVoyageId, string bookingNumber)
        {
            return RALDERIA_dbo_Entities_Instance.spVesselVoyageUpdateBookingNumber(vesselVoyageId, bookingNumber);
        }
        #endregion
            #region dbo_spLocationDealerManufacturerInsertEF
        /// <summary>
        /// Six arguments: two ids, then four strings in the order dealerCode, market, region,
        /// sellingCode. Since the four strings share one type, their order is not checked by the
        /// compiler. A null string is passed on as null.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> dbo_spLocationDealerManufacturerInsertEF(Nullable<int> locationID, Nullable<int> manufacturerID, string dealerCode, string market, string region, string sellingCode)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spLocationDealerManufacturerInsertEF(locationID, manufacturerID, dealerCode, market, region, sellingCode);
        }
        #endregion
            #region dbo_spLocationInsertEF
        /// <summary>
        /// Forwards 31 arguments in the declared order. Two spots are easy to misplace: address2 is
        /// the 24th argument, well after address, which is the 9th, and longitude comes before
        /// latitude. Here both coordinates are Nullable&lt;decimal&gt;, while
        /// spLocationSpotInventoryInsert and spVehicleTransitPositionInsert take them as strings in
        /// the order latitude, longitude. Neighbouring arguments of the same type, such as the
        /// three bools active, sendEDI and melsabexSite, accept a swap without any compile error.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> dbo_spLocationInsertEF(string locationName, string description, Nullable<int> regionID, Nullable<int> capacity, string melsabexRampCode, string melsabexSPLC, string melsabexLocationCodeShortCut, string melsabexLocationCode, string address, string city, string state, string zipCode, string country, Nullable<int> locationTypeID, Nullable<bool> active, Nullable<bool> sendEDI, Nullable<bool> melsabexSite, string phone, string fax, string contact, Nullable<int> iDMLocationID, Nullable<int> pDTDestinationApplicationID, Nullable<int> timeZoneID, string address2, Nullable<bool> usePrebay, Nullable<int> countryID, Nullable<bool> excludeArrivalInspection, Nullable<decimal> longitude, Nullable<decimal> latitude, Nullable<int> privilegeID, Nullable<bool> railLoadingLocation)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spLocationInsertEF(locationName, description, regionID, capacity, melsabexRampCode, melsabexSPLC, melsabexLocationCodeShortCut, melsabexLocationCode, address, city, state, zipCode, country, locationTypeID, active, sendEDI, melsabexSite, phone, fax, contact, iDMLocationID, pDTDestinationApplicationID, timeZoneID, address2, usePrebay, countryID, excludeArrivalInspection, longitude, latitude, privilegeID, railLoadingLocation);
        }
        #endregion
            #region spCustomerOptionCodeSelectByVehicleEventID
        /// <summary>
        /// The element type is string, so a row may hold null, and that is different from an empty
        /// sequence.
        /// </summary>
        public System.Data.Objects.ObjectResult<string> spCustomerOptionCodeSelectByVehicleEventID(Nullable<int> vehicleEventID)
        {
            return RALDERIA_dbo_Entities_Instance.spCustomerOptionCodeSelectByVehicleEventID(vehicleEventID);
        }
        #endregion
            #region dbo_spTransportationModeSelect
        /// <summary>
        /// Takes one transportationModeID. When it is null, null is forwarded and no substitute is
        /// used.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dbo_spTransportationModeSelect_Result> dbo_spTransportationModeSelect(Nullable<int> transportationModeID)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spTransportationModeSelect(transportationModeID);
        }
        #endregion
            #region spLoadUpdateModeIdentifier
        /// <summary>
        /// Takes loadId first and then the modeIdentifier string. Neither is validated here.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> spLoadUpdateModeIdentifier(Nullable<int> loadId, string modeIdentifier)
        {
            return RALDERIA_dbo_Entities_Instance.spLoadUpdateModeIdentifier(loadId, modeIdentifier);
        }
        #endregion
            #region dbo_spVehicleVesselVoyageXRefSelectByVehicleID
        /// <summary>
        /// Returns typed rows for one vehicleID. More than one row can come back, so callers should
        /// not assume there is a single one.
        /// </summary>
        public System.Data.Objects.ObjectResult<dbo_spVehicleVesselVoyageXRefSelectByVehicleID_Result> dbo_spVehicleVesselVoyageXRefSelectByVehicleID(Nullable<int> vehicleID)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spVehicleVesselVoyageXRefSelectByVehicleID(vehicleID);
        }
        #endregion
            #region dbo_spPlantSelectByManufacturerIDPlantCode
        /// <summary>
        /// Arguments go in the order manufacturerID, then plantCode. The plant code string is not
        /// trimmed or changed in case before it is sent.
        /// </summary>
        public System.Data.Objects.ObjectResult<dbo_spPlantSelectByManufacturerIDPlantCode_Result> dbo_spPlantSelectByManufacturerIDPlantCode(Nullable<int> manufacturerID, string plantCode)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spPlantSelectByManufacturerIDPlantCode(manufacturerID, plantCode);
        }
        #endregion
            #region dbo_spVINYearSelectByManufacturerIDVINYearDigit
        /// <summary>
        /// vINYearDigit is a string and not a char, so a value of any length, including empty,
        /// passes through unchanged.
        /// </summary>
        public System.Data.Objects.ObjectResult<string> dbo_spVINYearSelectByManufacturerIDVINYearDigit(Nullable<int> manufacturerID, string vINYearDigit)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spVINYearSelectByManufacturerIDVINYearDigit(manufacturerID, vINYearDigit);
        }
        #endregion
            #region dbo_spVINModelSelectWeightByVINModelManufacturerID
        public System.Data.Objects.ObjectResult<Nullable<int>> dbo_spVINModelSelectWeightByVINModelManufacturerID(Nullable<int> manufacturerID, string vINModel)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spVINModelSelectWeightByVINModelManufacturerID(manufacturerID, vINModel);
        }
        #endregion
            #region spLoadVehicleSelectAllByLoadID
        /// <summary>
        /// Takes a loadID and returns typed rows. The rows are not grouped or counted here.
        /// </summary>
        public System.Data.Objects.ObjectResult<spLoadVehicleSelectAllByLoadID_Result> spLoadVehicleSelectAllByLoadID(Nullable<int> loadID)
        {
            return RALDERIA_dbo_Entities_Instance.spLoadVehicleSelectAllByLoadID(loadID);
        }
        #endregion
            #region dbo_spCustomerLocationSelectByCustomerLocationCode
        /// <summary>
        /// Takes customerID, then the customerLocationCode string. The code is forwarded exactly as
        /// given.
        /// </summary>
        public System.Data.Objects.ObjectResult<dbo_spCustomerLocationSelectByCustomerLocationCode_Result> dbo_spCustomerLocationSelectByCustomerLocationCode(Nullable<int> customerID, string customerLocationCode)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spCustomerLocationSelectByCustomerLocationCode(customerID, customerLocationCode);
        }
        #endregion
            #region spLoadSelectByPossessorID
        /// <summary>
        /// Takes one possessorID. A null value reaches the procedure as null.
        /// </summary>
        public System.Data.Objects.ObjectResult<spLoadSelectByPossessorID_Result> spLoadSelectByPossessorID(Nullable<int> possessorID)
        {
            return RALDERIA_dbo_Entities_Instance.spLoadSelectByPossessorID(possessorID);
        }
        #endregion
            #region spVehicleUserHasPrivilege
        /// <summary>
        /// The answer comes back as typed rows, not a bool, so turning rows into yes or no is left
        /// to the caller. Arguments go vehicleID, then userID.
        /// </summary>
        public System.Data.Objects.ObjectResult<spVehicleUserHasPrivilege_Result> spVehicleUserHasPrivilege(Nullable<int> vehicleID, Nullable<int> userID)
        {
            return RALDERIA_dbo_Entities_Instance.spVehicleUserHasPrivilege(vehicleID, userID);
        }
        #endregion
            #region spLoadUpdateVehicleDestbyIDMDestIDforPossessorTransLoad
        /// <summary>
        /// One of a pair with the next method. Both take loadId, then an id, then userId, and
        /// differ only in whether the middle id is a destination or an origin.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> spLoadUpdateVehicleDestbyIDMDestIDforPossessorTransLoad(Nullable<int> loadId, Nullable<int> iDMDestinationId, Nullable<int> userId)
        {
            return RALDERIA_dbo_Entities_Instance.spLoadUpdateVehicleDestbyIDMDestIDforPossessorTransLoad(loadId, iDMDestinationId, userId);
        }
        #endregion
            #region spLoadUpdateVehicleOriginbyIDMOriginIDforPossessorTransLoad
        /// <summary>
        /// Matches the previous method argument for argument, but carries iDMOriginId in the middle
        /// position.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> spLoadUpdateVehicleOriginbyIDMOriginIDforPossessorTransLoad(Nullable<int> loadId, Nullable<int> iDMOriginId, Nullable<int> userId)
        {
            return RALDERIA_dbo_Entities_Instance.spLoadUpdateVehicleOriginbyIDMOriginIDforPossessorTransLoad(loadId, iDMOriginId, userId);
        }
        #endregion
            #region dbo_spCountryIDSelectByName
        /// <summary>
        /// Takes a countryName and returns its id as Nullable&lt;int&gt;. No row and a null element
        /// are two separate outcomes.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> dbo_spCountryIDSelectByName(string countryName)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spCountryIDSelectByName(countryName);
        }
        #endregion
            #region dbo_spVINModelSelectByVINModelID
        /// <summary>
        /// Looks up by the numeric vINModelID. The next method looks up by model string and
        /// manufacturer instead.
        /// </summary>
        public System.Data.Objects.ObjectResult<dbo_spVINModelSelectByVINModelID_Result> dbo_spVINModelSelectByVINModelID(Nullable<int> vINModelID)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spVINModelSelectByVINModelID(vINModelID);
        }
        #endregion
            #region dbo_spVINModelSelectByVINModelManufacturerID
        /// <summary>
        /// Takes vINModel first and then manufacturerID, the reverse of
        /// dbo_spVINModelSelectWeightByVINModelManufacturerID.
        /// </summary>
        public System.Data.Objects.ObjectResult<dbo_spVINModelSelectByVINModelManufacturerID_Result> dbo_spVINModelSelectByVINModelManufacturerID(string vINModel, Nullable<int> manufacturerID)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spVINModelSelectByVINModelManufacturerID(vINModel, manufacturerID);
        }
        #endregion
            #region dbo_spVehicleVesselVoyageXRefSelectUnconfirmedByVesselIDVoyageVehicleID
        /// <summary>
        /// Arguments go vesselID, voyage string, vehicleID. The returned Nullable&lt;int&gt; has
        /// the type that the first parameter of the next method expects.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> dbo_spVehicleVesselVoyageXRefSelectUnconfirmedByVesselIDVoyageVehicleID(Nullable<int> vesselID, string voyage, Nullable<int> vehicleID)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spVehicleVesselVoyageXRefSelectUnconfirmedByVesselIDVoyageVehicleID(vesselID, voyage, vehicleID);
        }
        #endregion
            #region dbo_spVehicleVesselVoyageXRefUpdateConfirmationVehicleEventID
        /// <summary>
        /// Takes three ids in the order xref, confirmation vehicle event, status. A statusID can be
        /// obtained from dbo_spVehicleVesselVoyageXRefStatusSelectIDByStatus.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> dbo_spVehicleVesselVoyageXRefUpdateConfirmationVehicleEventID(Nullable<int> vehicleVesselVoyageXRefID, Nullable<int> confirmationVehicleEventID, Nullable<int> statusID)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spVehicleVesselVoyageXRefUpdateConfirmationVehicleEventID(vehicleVesselVoyageXRefID, confirmationVehicleEventID, statusID);
        }
        #endregion
            #region spLoadHistory
        /// <summary>
        /// The only argument is a vIN string, forwarded unchanged. It is not checked for length or
        /// format here.
        /// </summary>
        public System.Data.Objects.ObjectResult<spLoadHistory_Result> spLoadHistory(string vIN)
        {
            return RALDERIA_dbo_Entities_Instance.spLoadHistory(vIN);
        }
        #endregion
            #region dbo_spFetchUnstagedVINLevelRouteDetail
        /// <summary>
        /// Takes no arguments. Every call asks for the same unfiltered set of rows.
        /// </summary>
        public System.Data.Objects.ObjectResult<dbo_spFetchUnstagedVINLevelRouteDetail_Result> dbo_spFetchUnstagedVINLevelRouteDetail()
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spFetchUnstagedVINLevelRouteDetail();
        }
        #endregion
            #region spVehicleUpdateWholeVIN
        /// <summary>
        /// Takes vehicleID, then wholeVIN. The string is not validated or trimmed before it is
        /// sent.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> spVehicleUpdateWholeVIN(Nullable<int> vehicleID, string wholeVIN)
        {
            return RALDERIA_dbo_Entities_Instance.spVehicleUpdateWholeVIN(vehicleID, wholeVIN);
        }
        #endregion
            #region spDealerSearchByNameByManufacturer
        /// <summary>
        /// like and showInactive are Nullable&lt;bool&gt;, and a null in either is forwarded as
        /// null rather than turned into false. The arguments go locationName, like, showInactive,
        /// userId, manufacturerId.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spDealerSearchByNameByManufacturer_Result> spDealerSearchByNameByManufacturer(string locationName, Nullable<bool> like, Nullable<bool> showInactive, Nullable<int> userId, Nullable<int> manufacturerId)
        {
            return RALDERIA_dbo_Entities_Instance.spDealerSearchByNameByManufacturer(locationName, like, showInactive, userId, manufacturerId);
        }
        #endregion
            #region spEquipmentFetch
        /// <summary>
        /// Takes no arguments and returns typed rows from the entity namespace.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spEquipmentFetch_Result> spEquipmentFetch()
        {
            return RALDERIA_dbo_Entities_Instance.spEquipmentFetch();
        }
        #endregion
            #region spVehicleAllocationNumberFetchByVehicleID
        /// <summary>
        /// The result is a sequence of strings whose single element may be null.
        /// </summary>
        public System.Data.Objects.ObjectResult<string> spVehicleAllocationNumberFetchByVehicleID(Nullable<int> vehicleID)
        {
            return RALDERIA_dbo_Entities_Instance.spVehicleAllocationNumberFetchByVehicleID(vehicleID);
        }
        #endregion
            #region spVesselVoyageClose
        /// <summary>
        /// Takes vesselVoyageId, then userId. Both are nullable and neither is checked here.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> spVesselVoyageClose(Nullable<int> vesselVoyageId, Nullable<int> userId)
        {
            return RALDERIA_dbo_Entities_Instance.spVesselVoyageClose(vesselVoyageId, userId);
        }
        #endregion
            #region spVehicleLocationFetchCurrentByVehicleID
        /// <summary>
        /// The return type stays the same typed row whatever returnLocationIDOnly is set to, so the
        /// flag can only change which columns the procedure fills. A null flag is forwarded as
        /// null.
        /// </summary>
        public System.Data.Objects.ObjectResult<spVehicleLocationFetchCurrentByVehicleID_Result> spVehicleLocationFetchCurrentByVehicleID(Nullable<int> vehicleID, Nullable<bool> returnLocationIDOnly)
        {
            return RALDERIA_dbo_Entities_Instance.spVehicleLocationFetchCurrentByVehicleID(vehicleID, returnLocationIDOnly);
        }
        #endregion
            #region spVehicleEventSelectByID
        /// <summary>
        /// Takes one vehicleEventID and returns typed rows.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spVehicleEventSelectByID_Result> spVehicleEventSelectByID(Nullable<int> vehicleEventID)
        {
            return RALDERIA_dbo_Entities_Instance.spVehicleEventSelectByID(vehicleEventID);
        }
        #endregion
            #region spVesselVoyageBookingVINList
        /// <summary>
        /// Takes one vesselVoyageID and returns typed rows from the entity namespace.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spVesselVoyageBookingVINList_Result> spVesselVoyageBookingVINList(Nullable<int> vesselVoyageID)
        {
            return RALDERIA_dbo_Entities_Instance.spVesselVoyageBookingVINList(vesselVoyageID);
        }
        #endregion
            #region spVesselVoyageCarrierLocations
        /// <summary>
        /// Filters by carrierID only. The same name appears on spCarrierLocationFetchByCarrier, but
        /// each call returns its own result type.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spVesselVoyageCarrierLocations_Result> spVesselVoyageCarrierLocations(Nullable<int> carrierID)
        {
            return RALDERIA_dbo_Entities_Instance.spVesselVoyageCarrierLocations(carrierID);
        }
        #endregion
            #region spCustomerOptionPartNumberFetchByManufacturerIDOptionCode
        /// <summary>
        /// Takes manufacturerID, then the optionCode string, and returns a sequence of strings.
        /// </summary>
        public System.Data.Objects.ObjectResult<string> spCustomerOptionPartNumberFetchByManufacturerIDOptionCode(Nullable<int> manufacturerID, string optionCode)
        {
            return RALDERIA_dbo_Entities_Instance.spCustomerOptionPartNumberFetchByManufacturerIDOptionCode(manufacturerID, optionCode);
        }
        #endregion
            #region dbo_spVehicleVesselVoyageXRefUpdateStatusID
        /// <summary>
        /// Changes only the status of the xref. Compare
        /// dbo_spVehicleVesselVoyageXRefUpdateConfirmationVehicleEventID, which also sets a
        /// confirmation event id.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> dbo_spVehicleVesselVoyageXRefUpdateStatusID(Nullable<int> vehicleVesselVoyageXRefID, Nullable<int> statusID)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spVehicleVesselVoyageXRefUpdateStatusID(vehicleVesselVoyageXRefID, statusID);
        }
        #endregion
            #region dbo_spVesselVoyageSelectTransitEDIUnsent
        /// <summary>
        /// Takes one carrierID and returns typed rows. The rows must be enumerated before they are
        /// used to drive per-voyage calls.
        /// </summary>
        public System.Data.Objects.ObjectResult<dbo_spVesselVoyageSelectTransitEDIUnsent_Result> dbo_spVesselVoyageSelectTransitEDIUnsent(Nullable<int> carrierID)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spVesselVoyageSelectTransitEDIUnsent(carrierID);
        }
        #endregion
          #region dbo_spVesselVoyageUpdateTransitEDIDateSent
        /// <summary>
        /// Takes only vesselVoyageID. No date is passed from here.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> dbo_spVesselVoyageUpdateTransitEDIDateSent(Nullable<int> vesselVoyageID)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spVesselVoyageUpdateTransitEDIDateSent(vesselVoyageID);
        }

        #endregion
                    #region dbo_spVehicleVesselVoyageSelectTransitEDIUnsentByVesselVoyageID
        /// <summary>
        /// Takes a vesselVoyageID and returns typed per-vehicle rows. It is the vehicle-level
        /// partner to dbo_spVesselVoyageSelectTransitEDIUnsent, which takes a carrierID.
        /// </summary>
        public System.Data.Objects.ObjectResult<dbo_spVehicleVesselVoyageSelectTransitEDIUnsentByVesselVoyageID_Result> dbo_spVehicleVesselVoyageSelectTransitEDIUnsentByVesselVoyageID(Nullable<int> vesselVoyageID)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spVehicleVesselVoyageSelectTransitEDIUnsentByVesselVoyageID(vesselVoyageID);
        }
        #endregion
            #region dbo_spVehicleVesselVoyageXRefStatusSelectIDByStatus
        /// <summary>
        /// Turns a status string into a Nullable&lt;int&gt; id. The string is matched exactly as
        /// passed, with no trimming or case change here.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> dbo_spVehicleVesselVoyageXRefStatusSelectIDByStatus(string status)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spVehicleVesselVoyageXRefStatusSelectIDByStatus(status);
        }
        #endregion
            #region dbo_spVehicleVesselVoyageXRefSelectStatusID
        /// <summary>
        /// The parameter is named vehicleVesselVoyageID, while the other xref methods call the same
        /// kind of key vehicleVesselVoyageXRefID. The value is forwarded as is.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> dbo_spVehicleVesselVoyageXRefSelectStatusID(Nullable<int> vehicleVesselVoyageID)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spVehicleVesselVoyageXRefSelectStatusID(vehicleVesselVoyageID);
        }
        #endregion
            #region dbo_spCountrySelectByID
        /// <summary>
        /// Takes one countryID. It is the reverse lookup of dbo_spCountryIDSelectByName.
        /// </summary>
        public System.Data.Objects.ObjectResult<dbo_spCountrySelectByID_Result> dbo_spCountrySelectByID(Nullable<int> countryID)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spCountrySelectByID(countryID);
        }
        #endregion
            #region dbo_spVehicleVesselVoyageFinalizedCountByVesselVoyageID
        /// <summary>
        /// The count arrives as Nullable&lt;int&gt; inside a sequence. An empty sequence, a null
        /// element and a zero count are three different results the caller must tell apart.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> dbo_spVehicleVesselVoyageFinalizedCountByVesselVoyageID(Nullable<int> vesselVoyageID)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spVehicleVesselVoyageFinalizedCountByVesselVoyageID(vesselVoyageID);
        }
        #endregion
            #region dbo_spVesselVoyageUpdateCustomsEDIDateSent
        /// <summary>
        /// Takes only vesselVoyageID, like dbo_spVesselVoyageUpdateTransitEDIDateSent, and passes
        /// no date value.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> dbo_spVesselVoyageUpdateCustomsEDIDateSent(Nullable<int> vesselVoyageID)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spVesselVoyageUpdateCustomsEDIDateSent(vesselVoyageID);
        }
        #endregion
            #region dbo_spLoadVehicleSelectLoadIDByVehicleIDPortLocationID
        /// <summary>
        /// Takes vehicleID, then portLocationID, and returns a single Nullable&lt;int&gt;.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> dbo_spLoadVehicleSelectLoadIDByVehicleIDPortLocationID(Nullable<int> vehicleID, Nullable<int> portLocationID)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spLoadVehicleSelectLoadIDByVehicleIDPortLocationID(vehicleID, portLocationID);
        }
        #endregion
            #region spLocationSpotInventoryFetchByLocationID
        /// <summary>
        /// Takes one locationID. The next method narrows the same lookup by adding a vIN.
        /// </summary>
        public System.Data.Objects.ObjectResult<spLocationSpotInventoryFetchByLocationID_Result> spLocationSpotInventoryFetchByLocationID(Nullable<int> locationID)
        {
            return RALDERIA_dbo_Entities_Instance.spLocationSpotInventoryFetchByLocationID(locationID);
        }
        #endregion
            #region spLocationSpotInventoryFetchByLocationIDVIN
        /// <summary>
        /// Arguments go locationID, then the vIN string. The string is forwarded unchanged.
        /// </summary>
        public System.Data.Objects.ObjectResult<spLocationSpotInventoryFetchByLocationIDVIN_Result> spLocationSpotInventoryFetchByLocationIDVIN(Nullable<int> locationID, string vIN)
        {
            return RALDERIA_dbo_Entities_Instance.spLocationSpotInventoryFetchByLocationIDVIN(locationID, vIN);
        }
        #endregion
            #region spLocationSpotInventoryInsert
        /// <summary>
        /// Forwards 11 arguments and returns Nullable&lt;decimal&gt;, not int. The @ makes the C#
        /// keyword operator usable as a parameter name. latitude and longitude are strings in that
        /// order, and the three dates scanUTCDate, workDate and eventDate are separate values that
        /// are easy to mix up.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<decimal>> spLocationSpotInventoryInsert(Nullable<int> locationID, string vIN, Nullable<System.DateTime> scanUTCDate, Nullable<int> userID, string latitude, string longitude, string @operator, Nullable<int> eventSourceID, Nullable<int> eventSourceRecordID, Nullable<System.DateTime> workDate, Nullable<System.DateTime> eventDate)
        {
            return RALDERIA_dbo_Entities_Instance.spLocationSpotInventoryInsert(locationID, vIN, scanUTCDate, userID, latitude, longitude, @operator, eventSourceID, eventSourceRecordID, workDate, eventDate);
        }
        #endregion
            #region spVehicleLocationFetchBayLocation
        /// <summary>
        /// Returns a sequence of strings for vehicleID, then locationID. An element may be null.
        /// </summary>
        public System.Data.Objects.ObjectResult<string> spVehicleLocationFetchBayLocation(Nullable<int> vehicleID, Nullable<int> locationID)
        {
            return RALDERIA_dbo_Entities_Instance.spVehicleLocationFetchBayLocation(vehicleID, locationID);
        }
        #endregion
            #region spVesselVoyageDestinationLocations
        /// <summary>
        /// Takes no arguments and returns typed rows.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spVesselVoyageDestinationLocations_Result> spVesselVoyageDestinationLocations()
        {
            return RALDERIA_dbo_Entities_Instance.spVesselVoyageDestinationLocations();
        }
        #endregion
            #region spVesselVoyageUpdateBookingNumberDestination
        /// <summary>
        /// Takes the same first two arguments as spVesselVoyageUpdateBookingNumber, plus
        /// destinationLocationId in third place.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> spVesselVoyageUpdateBookingNumberDestination(Nullable<int> vesselVoyageId, string bookingNumber, Nullable<int> destinationLocationId)
        {
            return RALDERIA_dbo_Entities_Instance.spVesselVoyageUpdateBookingNumberDestination(vesselVoyageId, bookingNumber, destinationLocationId);
        }
        #endregion
            #region spVesselVoyageWebInsert
        /// <summary>
        /// Takes a departure date but no arrival date, and a bookingNumber in fifth place. Its
        /// argument list therefore differs from dbo_spVesselVoyageInsert, even though both have six
        /// arguments.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> spVesselVoyageWebInsert(Nullable<int> vesselID, string voyage, Nullable<int> locationID, Nullable<System.DateTime> scheduledDepartureDate, string bookingNumber, Nullable<int> destinationLocationID)
        {
            return RALDERIA_dbo_Entities_Instance.spVesselVoyageWebInsert(vesselID, voyage, locationID, scheduledDepartureDate, bookingNumber, destinationLocationID);
        }
        #endregion
            #region spVehicleTransitPositionInsert
        /// <summary>
        /// Returns Nullable&lt;decimal&gt;. latitude and longitude are strings, while
        /// positionUTCDate, loadVehicleID and vehicleEventID follow in that order.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<decimal>> spVehicleTransitPositionInsert(Nullable<int> vehicleID, string latitude, string longitude, Nullable<System.DateTime> positionUTCDate, Nullable<int> loadVehicleID, Nullable<int> vehicleEventID)
        {
            return RALDERIA_dbo_Entities_Instance.spVehicleTransitPositionInsert(vehicleID, latitude, longitude, positionUTCDate, loadVehicleID, vehicleEventID);
        }
        #endregion
            #region spVehicleTransitPositionAllFetchByVehicleID
        /// <summary>
        /// Takes one vehicleID and returns typed rows, which may be many.
        /// </summary>
        public System.Data.Objects.ObjectResult<spVehicleTransitPositionAllFetchByVehicleID_Result> spVehicleTransitPositionAllFetchByVehicleID(Nullable<int> vehicleID)
        {
            return RALDERIA_dbo_Entities_Instance.spVehicleTransitPositionAllFetchByVehicleID(vehicleID);
        }
        #endregion
            #region dbo_spVesselVoyageSelectBookingNumberByLoadID
        /// <summary>
        /// Takes a loadID and returns a sequence of strings whose element may be null.
        /// </summary>
        public System.Data.Objects.ObjectResult<string> dbo_spVesselVoyageSelectBookingNumberByLoadID(Nullable<int> loadID)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spVesselVoyageSelectBookingNumberByLoadID(loadID);
        }
        #endregion
            #region dbo_spVesselVoyageUpdateLoadID
        /// <summary>
        /// Arguments go vesselVoyageID, then loadID. dbo_spVesselVoyageSelectLoadID reads the link
        /// back by vesselVoyageID.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> dbo_spVesselVoyageUpdateLoadID(Nullable<int> vesselVoyageID, Nullable<int> loadID)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spVesselVoyageUpdateLoadID(vesselVoyageID, loadID);
        }
        #endregion
            #region spCurrencyFetchAll
        /// <summary>
        /// Takes no arguments and returns typed currency rows. An id from these rows matches the
        /// currencyID parameter of spAccountingTransportationBillRateInsert.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spCurrencyFetchAll_Result> spCurrencyFetchAll()
        {
            return RALDERIA_dbo_Entities_Instance.spCurrencyFetchAll();
        }
        #endregion
            #region dbo_spVesselVoyageSelectLoadID
        /// <summary>
        /// Takes one vesselVoyageID and returns a Nullable&lt;int&gt;, which may be null or
        /// missing.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> dbo_spVesselVoyageSelectLoadID(Nullable<int> vesselVoyageID)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spVesselVoyageSelectLoadID(vesselVoyageID);
        }
        #endregion
            #region spAccountingTransportationBillRateInsert
        /// <summary>
        /// Takes a beginDate but no end date. An end date is set separately through
        /// spAccountingTransportationBillRateUpdateEndDateByBillRateID. The rate is
        /// Nullable&lt;decimal&gt;, and the ids follow in the order origin, destination, and then
        /// batch type and currency after acuityItemID.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> spAccountingTransportationBillRateInsert(Nullable<int> originLocationID, Nullable<int> destinationLocationID, Nullable<decimal> rate, Nullable<System.DateTime> beginDate, string acuityItemID, Nullable<int> accountingTransactionBatchTypeID, Nullable<int> currencyID)
        {
            return RALDERIA_dbo_Entities_Instance.spAccountingTransportationBillRateInsert(originLocationID, destinationLocationID, rate, beginDate, acuityItemID, accountingTransactionBatchTypeID, currencyID);
        }
        #endregion
            #region spVesselVoyageSelectByVesselVoyageID
        /// <summary>
        /// Takes one vesselVoyageID and returns typed rows from the entity namespace.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spVesselVoyageSelectByVesselVoyageID_Result> spVesselVoyageSelectByVesselVoyageID(Nullable<int> vesselVoyageID)
        {
            return RALDERIA_dbo_Entities_Instance.spVesselVoyageSelectByVesselVoyageID(vesselVoyageID);
        }
        #endregion
            #region spVehicleLocationSelectCurrentByVehicleID
        /// <summary>
        /// Returns only a Nullable&lt;int&gt;. spVehicleLocationFetchCurrentByVehicleID returns
        /// typed rows instead and also takes a flag.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> spVehicleLocationSelectCurrentByVehicleID(Nullable<int> vehicleID)
        {
            return RALDERIA_dbo_Entities_Instance.spVehicleLocationSelectCurrentByVehicleID(vehicleID);
        }
        #endregion
            #region spClaimSubrogationFetchByCustomerID
        /// <summary>
        /// Filters by customerID and returns typed rows. The next method fetches a single record by
        /// its own id.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spClaimSubrogationFetchByCustomerID_Result> spClaimSubrogationFetchByCustomerID(Nullable<int> customerID)
        {
            return RALDERIA_dbo_Entities_Instance.spClaimSubrogationFetchByCustomerID(customerID);
        }
        #endregion
            #region spClaimSubrogationFetchByID
        /// <summary>
        /// Takes one claimSubrogationID and returns typed rows.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spClaimSubrogationFetchByID_Result> spClaimSubrogationFetchByID(Nullable<int> claimSubrogationID)
        {
            return RALDERIA_dbo_Entities_Instance.spClaimSubrogationFetchByID(claimSubrogationID);
        }
        #endregion
            #region spClaimSubrogationInsert
        /// <summary>
        /// Takes seven arguments with no active flag. After customerID, the six strings name,
        /// address1, address2, city, state and zip share one type, so their order is not checked by
        /// the compiler.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> spClaimSubrogationInsert(Nullable<int> customerID, string name, string address1, string address2, string city, string state, string zip)
        {
            return RALDERIA_dbo_Entities_Instance.spClaimSubrogationInsert(customerID, name, address1, address2, city, state, zip);
        }
        #endregion
            #region spClaimSubrogationUpdate
        /// <summary>
        /// Puts claimSubrogationID first and adds a Nullable&lt;bool&gt; active at the end. Apart
        /// from that, its arguments keep the insert's order.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> spClaimSubrogationUpdate(Nullable<int> claimSubrogationID, Nullable<int> customerID, string name, string address1, string address2, string city, string state, string zip, Nullable<bool> active)
        {
            return RALDERIA_dbo_Entities_Instance.spClaimSubrogationUpdate(claimSubrogationID, customerID, name, address1, address2, city, state, zip, active);
        }
        #endregion
            #region spAccountingTransportationBillRateAcuityItemFetchAll
        /// <summary>
        /// Takes no arguments. Its rows line up with the acuityItemID string parameter of the bill
        /// rate insert.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spAccountingTransportationBillRateAcuityItemFetchAll_Result> spAccountingTransportationBillRateAcuityItemFetchAll()
        {
            return RALDERIA_dbo_Entities_Instance.spAccountingTransportationBillRateAcuityItemFetchAll();
        }
        #endregion
            #region spAccountingTransportationBillRateBatchTypeFetchAll
        /// <summary>
        /// Takes no arguments. It pairs with the batchTypeId and accountingTransactionBatchTypeID
        /// parameters of the bill rate methods.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spAccountingTransportationBillRateBatchTypeFetchAll_Result> spAccountingTransportationBillRateBatchTypeFetchAll()
        {
            return RALDERIA_dbo_Entities_Instance.spAccountingTransportationBillRateBatchTypeFetchAll();
        }
        #endregion
            #region spAccountingTransportationBillRateSelectByOriginLocIDByDestLocIDByUserID
        /// <summary>
        /// ignoreEndDate and endDate are forwarded independently, so an endDate still goes through
        /// when ignoreEndDate is true. How the two combine is up to the procedure. The six
        /// arguments go origin, destination, ignoreEndDate, endDate, batch type, user.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spAccountingTransportationBillRateSelectByOriginLocIDByDestLocIDByUserID_Result> spAccountingTransportationBillRateSelectByOriginLocIDByDestLocIDByUserID(Nullable<int> originLocationId, Nullable<int> destLocationId, Nullable<bool> ignoreEndDate, Nullable<System.DateTime> endDate, Nullable<int> batchTypeId, Nullable<int> userId)
        {
            return RALDERIA_dbo_Entities_Instance.spAccountingTransportationBillRateSelectByOriginLocIDByDestLocIDByUserID(originLocationId, destLocationId, ignoreEndDate, endDate, batchTypeId, userId);
        }
        #endregion
            #region spAccountingTransportationBillRateUpdateEndDateByBillRateID
        /// <summary>
        /// Takes the bill rate id, then the endDate. A null endDate is forwarded as null.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> spAccountingTransportationBillRateUpdateEndDateByBillRateID(Nullable<int> accountingTransportationBillRateID, Nullable<System.DateTime> endDate)
        {
            return RALDERIA_dbo_Entities_Instance.spAccountingTransportationBillRateUpdateEndDateByBillRateID(accountingTransportationBillRateID, endDate);
        }
        #endregion
            #region spAccountingTransportationBillRateCountActiveSelectByOriginLocIDByDestLocID
        /// <summary>
        /// Returns a count as Nullable&lt;int&gt;, for origin and then destination. As with other
        /// counts, an empty sequence, null and zero all have to be handled.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> spAccountingTransportationBillRateCountActiveSelectByOriginLocIDByDestLocID(Nullable<int> originLocationId, Nullable<int> destinationLocationId)
        {
            return RALDERIA_dbo_Entities_Instance.spAccountingTransportationBillRateCountActiveSelectByOriginLocIDByDestLocID(originLocationId, destinationLocationId);
        }
        #endregion
            #region spAccountingTransportationBillRateSelectByBillRateID
        /// <summary>
        /// Takes one accountingTransportationBillRateID and returns typed rows.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spAccountingTransportationBillRateSelectByBillRateID_Result> spAccountingTransportationBillRateSelectByBillRateID(Nullable<int> accountingTransportationBillRateID)
        {
            return RALDERIA_dbo_Entities_Instance.spAccountingTransportationBillRateSelectByBillRateID(accountingTransportationBillRateID);
        }
        #endregion
            #region spVesselVoyageUpdateDestinationIDByVesselVoyageID
        /// <summary>
        /// Arguments go vesselVoyageId, then destLocationId. Both are Nullable&lt;int&gt;, so a
        /// swap compiles.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> spVesselVoyageUpdateDestinationIDByVesselVoyageID(Nullable<int> vesselVoyageId, Nullable<int> destLocationId)
        {
            return RALDERIA_dbo_Entities_Instance.spVesselVoyageUpdateDestinationIDByVesselVoyageID(vesselVoyageId, destLocationId);
        }
        #endregion
            #region spVesselVoyageBookingNumberDuplicateCheckSelectByVesselVoyageIDByBookingNumber
        /// <summary>
        /// The duplicate check comes back as typed rows, not a bool. Arguments go vesselVoyageID,
        /// then bookingNumber.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spVesselVoyageBookingNumberDuplicateCheckSelectByVesselVoyageIDByBookingNumber_Result> spVesselVoyageBookingNumberDuplicateCheckSelectByVesselVoyageIDByBookingNumber(Nullable<int> vesselVoyageID, string bookingNumber)
        {
            return RALDERIA_dbo_Entities_Instance.spVesselVoyageBookingNumberDuplicateCheckSelectByVesselVoyageIDByBookingNumber(vesselVoyageID, bookingNumber);
        }
        #endregion
        #endregion


    }


}
