using System;
using System.Data.Entity;
using System.Data.Objects;
using System.Data.Objects.DataClasses;
using Melsabex.RALDERIA.EltaVik.Entity;

namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    public partial class RALDERIAEntities : IDisposable
    {
        #region Methods
        /// <summary>
        /// Fetch the detail of units not tracked by prebay for a given vehicle location.
        /// </summary>
        /// <param name="fdVehicleLocationID"></param>
        /// <returns></returns>
        public ObjectResult<spPrebayMonitor_UnitsNotTrackedByPrebay_Detail_Result> spPrebayMonitor_UnitsNotTrackedByPrebay_Detail(int? fdVehicleLocationID)
        {
            // The returned ObjectResult can be enumerated only once, and it has to be read before
            // the data context is disposed. Callers that need the rows more than once should copy
            // them into a list first. This holds for every method in this class.
            return RALDERIA_dbo_Entities_Instance.spPrebayMonitor_UnitsNotTrackedByPrebay_Detail(fdVehicleLocationID);
        }
        /// <summary>
        /// Fetch all locations.
        /// </summary>
        /// <returns></returns>
        public ObjectResult<spLocationFetchAll_Result> spLocationFetchAll()
        {
            return RALDERIA_dbo_Entities_Instance.spLocationFetchAll();
        }
        /// <summary>
        /// Search vehicles by vin and manufacturer.
        /// </summary>
        /// <param name="vIN"></param>
        /// <param name="manufacturerID"></param>
        /// <returns></returns>
        public ObjectResult<spVehicleSearchBasicByVINManufacturerID_Result> spVehicleSearchBasicByVINManufacturerID(string vIN, int? manufacturerID)
        {
            return RALDERIA_dbo_Entities_Instance.spVehicleSearchBasicByVINManufacturerID(vIN, manufacturerID);
        }
        /// <summary>
        /// Search locations by name for a given manufacturer.
        /// </summary>
        /// <param name="locationName"></param>
        /// <param name="rowCount"></param>
        /// <param name="like"></param>
        /// <param name="showInactive"></param>
        /// <param name="userID"></param>
        /// <param name="manufacturerID"></param>
        /// <returns></returns>
        public ObjectResult<spLocationSearchbyManufacturer_Result> spLocationSearchbyManufacturer(string locationName, int? rowCount, bool? like, bool? showInactive, int? userID, int? manufacturerID)
        {
            // rowCount, like and showInactive are passed through unchanged. How they limit and
            // match the search is decided by the procedure.
            return RALDERIA_dbo_Entities_Instance.spLocationSearchbyManufacturer(locationName, rowCount, like, showInactive, userID, manufacturerID);
        }
        /// <summary>
        /// Fetch location lookup items by filter for a given manufacturer.
        /// </summary>
        /// <param name="userID"></param>
        /// <param name="manufacturerID"></param>
        /// <param name="showDealers"></param>
        /// <param name="filter"></param>
        /// <param name="startIndex"></param>
        /// <param name="endIndex"></param>
        /// <returns></returns>
        public ObjectResult<spLocationByManufacturerLookupComboItemsByFilter_Result> spLocationByManufacturerLookupComboItemsByFilter(int? userID, int? manufacturerID, bool? showDealers, string filter, int? startIndex, int? endIndex)
        {
            // startIndex and endIndex are passed to the procedure for paging the lookup list.
            return RALDERIA_dbo_Entities_Instance.spLocationByManufacturerLookupComboItemsByFilter(userID, manufacturerID, showDealers, filter, startIndex, endIndex);
        }
        /// <summary>
        /// Fetch the count of non-completed work order items for a given vehicle.
        /// </summary>
        /// <param name="vehicleID"></param>
        /// <returns></returns>
        public ObjectResult<int?> spVehicleWorkOrderItemNonCompletedCount(int? vehicleID)
        {
            return RALDERIA_dbo_Entities_Instance.spVehicleWorkOrderItemNonCompletedCount(vehicleID);
        }
        /// <summary>
        /// Insert the vehicle work order items for a given vehicle.
        /// </summary>
        /// <param name="vehicleID"></param>
        /// <param name="locationID"></param>
        /// <param name="batchID"></param>
        /// <param name="customerOptionID"></param>
        /// <param name="customerOptionActionID"></param>
        /// <param name="cancelled"></param>
        /// <param name="beginWorkDate"></param>
        /// <param name="endWorkDate"></param>
        /// <param name="installerName"></param>
        /// <param name="qCName"></param>
        /// <param name="qCDate"></param>
        /// <param name="workSite"></param>
        /// <param name="actualWorkHours"></param>
        /// <param name="comments"></param>
        /// <param name="completed"></param>
        /// <param name="reading"></param>
        /// <returns></returns>
        public ObjectResult<decimal?> spVehicleWorkOrderItemInsert(int? vehicleID, int? locationID, int? batchID, int? customerOptionID, int? customerOptionActionID, bool? cancelled, DateTime? beginWorkDate, DateTime? endWorkDate, string installerName, string qCName, DateTime? qCDate, string workSite, decimal? actualWorkHours, string comments, bool? completed, decimal? reading)
        {
            // The new key comes back as a single decimal? row rather than an int?, so callers must
            // read that one row and convert it. The other insert methods that return
            // ObjectResult<decimal?> follow the same pattern.
            return RALDERIA_dbo_Entities_Instance.spVehicleWorkOrderItemInsert(vehicleID, locationID, batchID, customerOptionID, customerOptionActionID, cancelled, beginWorkDate, endWorkDate, installerName, qCName, qCDate, workSite, actualWorkHours, comments, completed, reading);
        }
        /// <summary>
        /// Fetch the vehicle pre-work order items for a given vehicle.
        /// </summary>
        /// <param name="vehicleID"></param>
        /// <param name="wholeVIN"></param>
        /// <returns></returns>
        public ObjectResult<spVehicleWorkOrderItemSelectByVehicleID_Result> spVehicleWorkOrderItemSelectByVehicleID(int? vehicleID, string wholeVIN)
        {
            return RALDERIA_dbo_Entities_Instance.spVehicleWorkOrderItemSelectByVehicleID(vehicleID, wholeVIN);
        }
        /// <summary>
        /// Update the vehicle work order item for a given vehicle work order ID.
        /// </summary>
        /// <param name="vehicleWorkOrderItemID"></param>
        /// <param name="customerOptionActionID"></param>
        /// <param name="cancelled"></param>
        /// <param name="beginWorkDate"></param>
        /// <param name="endWorkDate"></param>
        /// <param name="installerName"></param>
        /// <param name="qCName"></param>
        /// <param name="qCDate"></param>
        /// <param name="actualWorkHours"></param>
        /// <param name="comments"></param>
        /// <param name="locationID"></param>
        /// <param name="completed"></param>
        /// <param name="workSite"></param>
        /// <param name="reading"></param>
        /// <returns></returns>
        public ObjectResult<int?> spVehicleWorkOrderItemUpdateByWorkOrderID_EF(int? vehicleWorkOrderItemID, int? customerOptionActionID, bool? cancelled, System.DateTime? beginWorkDate, System.DateTime? endWorkDate, string installerName, string qCName, System.DateTime? qCDate, int? actualWorkHours, string comments, int? locationID, bool? completed, string workSite, decimal? reading)
        {
            // Here actualWorkHours is an int?, while spVehicleWorkOrderItemInsert takes a
            // decimal?. A fractional value must be converted to whole hours before it can be
            // passed to this method.
            return RALDERIA_dbo_Entities_Instance.spVehicleWorkOrderItemUpdateByWorkOrderID_EF(vehicleWorkOrderItemID, customerOptionActionID, cancelled, beginWorkDate, endWorkDate, installerName, qCName, qCDate, actualWorkHours, comments, locationID, completed, workSite, reading);
        }
        /// <summary>
        /// Fetch vin event details for a given vin.
        /// </summary>
        /// <param name="vINNumber"></param>
        /// <returns></returns>
        public ObjectResult<spVinDetailSelectByVINNumber_Events_Result> spVinDetailSelectByVINNumber_Events(string vINNumber)
        {
            return RALDERIA_dbo_Entities_Instance.spVinDetailSelectByVINNumber_Events(vINNumber);
        }
        /// <summary>
        /// Fetch vehicle production status details for a given vin.
        /// </summary>
        /// <param name="vINNumber"></param>
        /// <returns></returns>
        public ObjectResult<spVinDetailSelectByVINNumber_ProductionStatus_Result> spVinDetailSelectByVINNumber_ProductionStatus(string vINNumber)
        {
            return RALDERIA_dbo_Entities_Instance.spVinDetailSelectByVINNumber_ProductionStatus(vINNumber);
        }
        /// <summary>
        /// Fetch details for a location given a locationID.
        /// </summary>
        /// <param name="locationID"></param>
        /// <returns></returns>
        public ObjectResult<spLocationLookupComboItemByValueExpanded_Result> spLocationLookupComboItemByValueExpanded(int? locationID)
        {
            return RALDERIA_dbo_Entities_Instance.spLocationLookupComboItemByValueExpanded(locationID);
        }
        /// <summary>
        /// Fetch location id list by filters.
        /// </summary>
        /// <param name="userID"></param>
        /// <param name="showDealers"></param>
        /// <param name="showInactive"></param>
        /// <param name="ignorePermissions"></param>
        /// <param name="filter"></param>
        /// <param name="startIndex"></param>
        /// <param name="endIndex"></param>
        /// <returns></returns>
        public ObjectResult<spLocationLookupComboItemsByFilterExpanded_Result> spLocationLookupComboItemsByFilterExpanded(int? userID, bool? showDealers, bool? showInactive, bool? ignorePermissions, string filter, int? startIndex, int? endIndex)
        {
            // startIndex and endIndex page the lookup list. ignorePermissions is passed through
            // for the procedure to apply.
            return RALDERIA_dbo_Entities_Instance.spLocationLookupComboItemsByFilterExpanded(userID, showDealers, showInactive, ignorePermissions, filter, startIndex, endIndex);
        }
        /// <summary>
        /// Fetch region names.
        /// </summary>
        /// <returns></returns>
        public ObjectResult<spRegionGetRegion_Result> spRegionGetRegion()
        {
            return RALDERIA_dbo_Entities_Instance.spRegionGetRegion();
        }
        /// <summary>
        /// Fetch available carriers, given a location.
        /// </summary>
        /// <param name="locationID"></param>
        /// <returns></returns>
        public ObjectResult<spCarrierSelectAvailableByLocation_Result> spCarrierSelectAvailableByLocation(int? locationID)
        {
            return RALDERIA_dbo_Entities_Instance.spCarrierSelectAvailableByLocation(locationID);
        }
        /// <summary>
        /// Fetch selected carriers given a location.
        /// </summary>
        /// <param name="locationID"></param>
        /// <returns></returns>
        public ObjectResult<spCarrierSelectSelectedByLocation_Result> spCarrierSelectSelectedByLocation(int? locationID)
        {
            return RALDERIA_dbo_Entities_Instance.spCarrierSelectSelectedByLocation(locationID);
        }
        /// <summary>
        /// Fetch available accessorization manufacturers, given a location.
        /// </summary>
        /// <param name="locationID"></param>
        /// <returns></returns>
        public ObjectResult<spLocationAccessorizationManufacturerSelectAvailableByLocation_Result> spLocationAccessorizationManufacturerSelectAvailableByLocation(int? locationID)
        {
            return RALDERIA_dbo_Entities_Instance.spLocationAccessorizationManufacturerSelectAvailableByLocation(locationID);
        }
        /// <summary>
        /// Fetch selected accessorization manufacturers given a location.
        /// </summary>
        /// <param name="locationID"></param>
        /// <returns></returns>
        public ObjectResult<spLocationAccessorizationManufacturerSelectSelectedByLocation_Result> spLocationAccessorizationManufacturerSelectSelectedByLocation(int? locationID)
        {
            return RALDERIA_dbo_Entities_Instance.spLocationAccessorizationManufacturerSelectSelectedByLocation(locationID);
        }
        /// <summary>
        /// Fetch available dealer manufacturers, given a location.
        /// </summary>
        /// <param name="locationID"></param>
        /// <param name="dealerManufacturerID"></param>
        /// <returns></returns>
        public ObjectResult<spLocationDealerManufacturerSelectAvailableByLocation_Result> spLocationDealerManufacturerSelectAvailableByLocation(int? locationID, int? dealerManufacturerID)
        {
            return RALDERIA_dbo_Entities_Instance.spLocationDealerManufacturerSelectAvailableByLocation(locationID, dealerManufacturerID);
        }
        /// <summary>
        /// Fetch selected dealer manufacturers given a location.
        /// </summary>
        /// <param name="locationID"></param>
        /// <returns></returns>
        public ObjectResult<spLocationDealerManufacturerSelectSelectedByLocation_Result> spLocationDealerManufacturerSelectSelectedByLocation(int? locationID)
        {
            return RALDERIA_dbo_Entities_Instance.spLocationDealerManufacturerSelectSelectedByLocation(locationID);
        }
        /// <summary>
        /// Fetch available parking zones, given a location.
        /// </summary>
        /// <param name="locationID"></param>
        /// <param name="parkZoneID"></param>
        /// <returns></returns>
        public ObjectResult<spLocationParkZoneSelectAvailableByLocation_Result> spLocationParkZoneSelectAvailableByLocation(int? locationID, int? parkZoneID)
        {
            return RALDERIA_dbo_Entities_Instance.spLocationParkZoneSelectAvailableByLocation(locationID, parkZoneID);
        }
        /// <summary>
        /// Fetch selected parking zones, given a location.
        /// </summary>
        /// <param name="locationID"></param>
        /// <returns></returns>
        public ObjectResult<spLocationParkZoneSelectSelectedByLocation_Result> spLocationParkZoneSelectSelectedByLocation(int? locationID)
        {
            return RALDERIA_dbo_Entities_Instance.spLocationParkZoneSelectSelectedByLocation(locationID);
        }
        /// <summary>
        /// Fetch proof of delivery records by filters.
        /// </summary>
        /// <param name="startDate"></param>
        /// <param name="endDate"></param>
        /// <param name="customerID"></param>
        /// <param name="userID"></param>
        /// <param name="vin"></param>
        /// <param name="carrierID"></param>
        /// <param name="originLocationID"></param>
        /// <param name="destinationLocationID"></param>
        /// <returns></returns>
        public ObjectResult<spRPTVehicleProofOfDelivery_Result> spRPTVehicleProofOfDelivery(System.DateTime? startDate, System.DateTime? endDate, int? customerID, int? userID, string vin, int? carrierID, int? originLocationID, int? destinationLocationID)
        {
            // Every filter is nullable and passed through as given.
            return RALDERIA_dbo_Entities_Instance.spRPTVehicleProofOfDelivery(startDate, endDate, customerID, userID, vin, carrierID, originLocationID, destinationLocationID);
        }
        /// <summary>
        /// Fetch proof of delivery details for one VIN.
        /// </summary>
        /// <param name="vIN"></param>
        /// <returns></returns>
        public ObjectResult<spVehicleProofOfDeliveryFetchByVIN_Result> spVehicleProofOfDeliveryFetchByVIN(string vIN)
        {
            return RALDERIA_dbo_Entities_Instance.spVehicleProofOfDeliveryFetchByVIN(vIN);
        }
        /// <summary>
        /// Fetch ralderia location id by idm location id.
        /// </summary>
        /// <param name="iDMLocationID"></param>
        /// <returns></returns>
        public ObjectResult<spLocationSelectByIDMLocationID_Result> spLocationSelectByIDMLocationID(int? iDMLocationID)
        {
            return RALDERIA_dbo_Entities_Instance.spLocationSelectByIDMLocationID(iDMLocationID);
        }
        /// <summary>
        /// Update the Main details of a location.
        /// </summary>
        /// <param name="locationID"></param>
        /// <param name="locationName"></param>
        /// <param name="description"></param>
        /// <param name="locationTypeID"></param>
        /// <param name="melsabexRampCode"></param>
        /// <param name="melsabexSPLC"></param>
        /// <param name="melsabexLocationCode"></param>
        /// <param name="melsabexLocationCodeShortCut"></param>
        /// <param name="active"></param>
        /// <param name="melsabexSite"></param>
        /// <param name="usePrebay"></param>
        /// <param name="sendEDI"></param>
        /// <param name="excludeArrivalInspection"></param>
        /// <param name="regionID"></param>
        /// <param name="capacity"></param>
        /// <param name="pDTDestinationApplicationID"></param>
        /// <returns></returns>
        public ObjectResult<int?> spLocationUpdateMainDetails(int? locationID, string locationName, string description, int? locationTypeID, string melsabexRampCode, string melsabexSPLC, string melsabexLocationCode, string melsabexLocationCodeShortCut, bool? active, bool? melsabexSite, bool? usePrebay, bool? sendEDI, bool? excludeArrivalInspection, int? regionID, int? capacity, int? pDTDestinationApplicationID)
        {
            // All main details are sent together, so any field left null is passed to the
            // procedure as null.
            return RALDERIA_dbo_Entities_Instance.spLocationUpdateMainDetails(locationID, locationName, description, locationTypeID, melsabexRampCode, melsabexSPLC, melsabexLocationCode, melsabexLocationCodeShortCut, active, melsabexSite, usePrebay, sendEDI, excludeArrivalInspection, regionID, capacity, pDTDestinationApplicationID);
        }
        /// <summary>
        /// Update the address details of a location.
        /// </summary>
        /// <param name="locationID"></param>
        /// <param name="address"></param>
        /// <param name="address2"></param>
        /// <param name="city"></param>
        /// <param name="state"></param>
        /// <param name="zipCode"></param>
        /// <param name="countryID"></param>
        /// <param name="country"></param>
        /// <param name="timeZoneID"></param>
        /// <param name="longitude"></param>
        /// <param name="latitude"></param>
        /// <param name="contact"></param>
        /// <param name="phone"></param>
        /// <param name="fax"></param>
        /// <returns></returns>
        public ObjectResult<int?> spLocationUpdateAddressDetails(int? locationID, string address, string address2, string city, string state, string zipCode, int? countryID, string country, int? timeZoneID, decimal? longitude, decimal? latitude, string contact, string phone, string fax)
        {
            // All address details are sent together, so any field left null is passed to the
            // procedure as null.
            return RALDERIA_dbo_Entities_Instance.spLocationUpdateAddressDetails(locationID, address, address2, city, state, zipCode, countryID, country, timeZoneID, longitude, latitude, contact, phone, fax);
        }
        /// <summary>
        /// Fetch a list of proof of delivery correction reasons.
        /// </summary>
        /// <param name="showInactive"></param>
        /// <returns></returns>
        public ObjectResult<spVehicleProofOfDeliveryCorrectionReasonFetchAll_Result> spVehicleProofOfDeliveryCorrectionReasonFetchAll(bool? showInactive)
        {
            return RALDERIA_dbo_Entities_Instance.spVehicleProofOfDeliveryCorrectionReasonFetchAll(showInactive);
        }
        /// <summary>
        /// Delete a proof of delivery by ID.
        /// </summary>
        /// <param name="iD"></param>
        /// <returns></returns>
        public ObjectResult<int?> spVehicleProofOfDeliveryDeleteByID(int? iD)
        {
            return RALDERIA_dbo_Entities_Instance.spVehicleProofOfDeliveryDeleteByID(iD);
        }
        /// <summary>
        /// Update origin and destinations for a ProofOfDelivery record.
        /// </summary>
        /// <param name="iD"></param>
        /// <param name="carrierID"></param>
        /// <param name="originLocationID"></param>
        /// <param name="destinationLocationID"></param>
        /// <returns></returns>
        public ObjectResult<int?> spVehicleProofOfDeliveryUpdateOriginAndDestination(int? iD, int? carrierID, int? originLocationID, int? destinationLocationID)
        {
            // Only the carrier, origin and destination are changed. The other proof of delivery
            // fields are left untouched by this call.
            return RALDERIA_dbo_Entities_Instance.spVehicleProofOfDeliveryUpdateOriginAndDestination(iD, carrierID, originLocationID, destinationLocationID);
        }
        /// <summary>
        /// Insert a vehicle proof of delivery correction log entry.
        /// </summary>
        /// <param name="action"></param>
        /// <param name="vehicleEventID"></param>
        /// <param name="vehicleProofOfDeliveryID"></param>
        /// <param name="vehicleID"></param>
        /// <param name="originalVehicleEventID"></param>
        /// <param name="signature"></param>
        /// <param name="originalRecipientName"></param>
        /// <param name="originalLocationID"></param>
        /// <param name="originalDestinationLocationID"></param>
        /// <param name="originalCarrierID"></param>
        /// <param name="originalScanDate"></param>
        /// <param name="originalCreateDate"></param>
        /// <param name="originalOriginLocationID"></param>
        /// <param name="originalCasperSourceID"></param>
        /// <returns></returns>
        public ObjectResult<decimal?> spVehicleProofOfDeliveryCorrectionsLogInsert(string action, int? vehicleEventID, int? vehicleProofOfDeliveryID, int? vehicleID, int? originalVehicleEventID, byte[] signature, string originalRecipientName, int? originalLocationID, int? originalDestinationLocationID, int? originalCarrierID, DateTime? originalScanDate, DateTime? originalCreateDate, int? originalOriginLocationID, int? originalCasperSourceID)
        {
            // The original values are passed alongside the new IDs so that the log keeps what the
            // record held before the correction. The signature is sent as raw bytes.
            return RALDERIA_dbo_Entities_Instance.spVehicleProofOfDeliveryCorrectionsLogInsert(action, vehicleEventID, vehicleProofOfDeliveryID, vehicleID, originalVehicleEventID, signature, originalRecipientName, originalLocationID, originalDestinationLocationID, originalCarrierID, originalScanDate, originalCreateDate, originalOriginLocationID, originalCasperSourceID);
        }
        /// <summary>
        /// Fetch a proof of delivery record by ID.
        /// </summary>
        /// <param name="iD"></param>
        /// <returns></returns>
        public ObjectResult<spVehicleProofOfDeliveryFetchByID_Result> spVehicleProofOfDeliveryFetchByID(int? iD)
        {
            return RALDERIA_dbo_Entities_Instance.spVehicleProofOfDeliveryFetchByID(iD);
        }
        /// <summary>
        /// Fetch proof of delivery record for various VINS.
        /// </summary>
        /// <param name="vINList"></param>
        /// <param name="originLocationID"></param>
        /// <param name="destinationLocationID"></param>
        /// <param name="eventDate"></param>
        /// <returns></returns>
        public ObjectResult<spVehicleProofOfDeliveryEventsFetchByVINList_Result> spVehicleProofOfDeliveryEventsFetchByVINList(string vINList, int? originLocationID, int? destinationLocationID, DateTime? eventDate)
        {
            // All the VINs travel as one string parameter. The stored procedure splits it, so
            // callers must join the values with the separator that procedure expects.
            return RALDERIA_dbo_Entities_Instance.spVehicleProofOfDeliveryEventsFetchByVINList(vINList, originLocationID, destinationLocationID, eventDate);
        }
        /// <summary>
        /// Fetch drive away record by vehicle event ID.
        /// </summary>
        /// <param name="vehicleEventID"></param>
        /// <returns></returns>
        public ObjectResult<spDriveAwayFetchByVehicleEventID_Result> spDriveAwayFetchByVehicleEventID(int? vehicleEventID)
        {
            return RALDERIA_dbo_Entities_Instance.spDriveAwayFetchByVehicleEventID(vehicleEventID);
        }
        /// <summary>
        /// Fetch a location dealer manufacturer record given a dealerManufacturerID.
        /// </summary>
        /// <param name="dealerManufacturerID"></param>
        /// <returns></returns>
        public ObjectResult<spLocationDealerManufacturerSelectByID_Result> spLocationDealerManufacturerSelectByID(int? dealerManufacturerID)
        {
            return RALDERIA_dbo_Entities_Instance.spLocationDealerManufacturerSelectByID(dealerManufacturerID);
        }
        /// <summary>
        /// Insert or update a dealer manufacturer row for a location and manufacturer. Which of the
        /// two happens is decided inside the procedure.
        /// </summary>
        public ObjectResult<int?> spLocationDealerManufacturerInsertUpdate(int? locationID, int? manufacturerID, string dealerCode, string market, string region, string sellingCode)
        {
            return RALDERIA_dbo_Entities_Instance.spLocationDealerManufacturerInsertUpdate(locationID, manufacturerID, dealerCode, market, region, sellingCode);
        }
        /// <summary>
        /// Delete a location's selected carrier.
        /// </summary>
        /// <param name="carrierID"></param>
        /// <param name="locationID"></param>
        /// <returns></returns>
        public ObjectResult<int?> spLocationCarrierDelete(int? carrierID, int? locationID)
        {
            return RALDERIA_dbo_Entities_Instance.spLocationCarrierDelete(carrierID, locationID);
        }
        /// <summary>
        /// Insert a location's selected carrier.
        /// </summary>
        /// <param name="carrierID"></param>
        /// <param name="locationID"></param>
        /// <returns></returns>
        public ObjectResult<decimal?> spLocationCarrierInsert(int? carrierID, int? locationID)
        {
            return RALDERIA_dbo_Entities_Instance.spLocationCarrierInsert(carrierID, locationID);
        }
        /// <summary>
        /// Delete a location's selected accessorization manufacturer.
        /// </summary>
        /// <param name="locationID"></param>
        /// <param name="manufacturerID"></param>
        /// <returns></returns>
        public ObjectResult<int?> spLocationAccessorizationDeleteEF(int? locationID, int? manufacturerID)
        {
            return RALDERIA_dbo_Entities_Instance.spLocationAccessorizationDeleteEF(locationID, manufacturerID);
        }
        /// <summary>
        /// Insert a location's selected accessroization manufacturer.
        /// </summary>
        /// <param name="locationID"></param>
        /// <param name="manufacturerID"></param>
        /// <returns></returns>
        public ObjectResult<decimal?> spLocationAccessorizationInsertEF(int? locationID, int? manufacturerID)
        {
            return RALDERIA_dbo_Entities_Instance.spLocationAccessorizationInsertEF(locationID, manufacturerID);
        }
        /// <summary>
        /// Fetch equipment id given a name.
        /// </summary>
        /// <param name="name"></param>
        /// <returns></returns>
        public ObjectResult<int?> spEquipmentFetchIDByName(string name)
        {
            return RALDERIA_dbo_Entities_Instance.spEquipmentFetchIDByName(name);
        }
        /// <summary>
        /// Fetch manufacturerID given a manufacturer name.
        /// </summary>
        /// <param name="manufacturerName"></param>
        /// <returns></returns>
        public ObjectResult<spManufacturerFetchByManufacturerName_Result> spManufacturerFetchByManufacturerName(string manufacturerName)
        {
            return RALDERIA_dbo_Entities_Instance.spManufacturerFetchByManufacturerName(manufacturerName);
        }
        /// <summary>
        /// Fetch transportation mode by description.
        /// </summary>
        /// <param name="description"></param>
        /// <returns></returns>
        public ObjectResult<spTransportationModeFetchByDescription_Result> spTransportationModeFetchByDescription(string description)
        {
            return RALDERIA_dbo_Entities_Instance.spTransportationModeFetchByDescription(description);
        }
        /// <summary>
        /// Fetch a park zone by its ID.
        /// </summary>
        public ObjectResult<spParkZoneSelectByParkZoneID_Result> spParkZoneSelectByParkZoneID(int? parkZoneID)
        {
            return RALDERIA_dbo_Entities_Instance.spParkZoneSelectByParkZoneID(parkZoneID);
        }
        /// <summary>
        /// Fetch locations matching a dealer code for a given manufacturer.
        /// </summary>
        public ObjectResult<spLocationFetchByDealerCodeManufacturerID_Result> spLocationFetchByDealerCodeManufacturerID(string dealerCode, int? manufacturerID)
        {
            return RALDERIA_dbo_Entities_Instance.spLocationFetchByDealerCodeManufacturerID(dealerCode, manufacturerID);
        }
        /// <summary>
        /// Look up a location ID from a rail EDI code together with a manufacturer code. The result
        /// is a single int? row, or no row when nothing matches.
        /// </summary>
        public ObjectResult<int?> spLocationSelectByIDMLocationRailEDICode(string railEDICode, string manufacturerCode)
        {
            return RALDERIA_dbo_Entities_Instance.spLocationSelectByIDMLocationRailEDICode(railEDICode, manufacturerCode);
        }
        /// <summary>
        /// Replace the load instructions text for a load.
        /// </summary>
        public ObjectResult<int?> spLoadUpdateLoadInstructions(int? loadID, string loadInstructions)
        {
            return RALDERIA_dbo_Entities_Instance.spLoadUpdateLoadInstructions(loadID, loadInstructions);
        }
        /// <summary>
        /// Fetch equipment details by equipment ID.
        /// </summary>
        /// <param name="equipmentID"></param>
        /// <returns></returns>
        public ObjectResult<spEquipmentSelectByEquipmentID_Result> spEquipmentSelectByEquipmentID(int? equipmentID)
        {
            return RALDERIA_dbo_Entities_Instance.spEquipmentSelectByEquipmentID(equipmentID);
        }
        /// <summary>
        /// Fetch manufacturer details by manufacturer ID.
        /// </summary>
        /// <param name="manufacturerID"></param>
        /// <returns></returns>
        public ObjectResult<spManufacturerSelectByID_Result> spManufacturerSelectByID(int? manufacturerID)
        {
            return RALDERIA_dbo_Entities_Instance.spManufacturerSelectByID(manufacturerID);
        }
        /// <summary>
        /// Fetch junction and border details for an origin and destination route code pair, for a
        /// given origin SCAC.
        /// </summary>
        public ObjectResult<dbo_spRouteCodeJunctionBorderFetchByRouteCode_Result> dbo_spRouteCodeJunctionBorderFetchByRouteCode(string originRouteCode, string destinationRouteCode, string originSCAC)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spRouteCodeJunctionBorderFetchByRouteCode(originRouteCode, destinationRouteCode, originSCAC);
        }
        /// <summary>
        /// Fetch the current bill of lading number for a description, location and year. The year
        /// is passed explicitly, so numbering is looked up per year.
        /// </summary>
        public ObjectResult<int?> dbo_spBOLCurrentNumberSelectByDescription(string description, int? locationID, int? year)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spBOLCurrentNumberSelectByDescription(description, locationID, year);
        }
        /// <summary>
        /// Count the vehicles on a load that have no shipper.
        /// </summary>
        public ObjectResult<int?> spLoadVehiclesSelectCountWithoutShippers(int? loadID)
        {
            return RALDERIA_dbo_Entities_Instance.spLoadVehiclesSelectCountWithoutShippers(loadID);
        }
        /// <summary>
        /// Find a load ID by transportation name, origin and a departure date range. Both ends of
        /// the range are passed as given, and whether they are inclusive is decided by the
        /// procedure.
        /// </summary>
        public ObjectResult<int?> spLoadFetchByName1DepartureDateRangeOriginID(string transportationName1, DateTime? departureDateRangeStart, DateTime? departureDateRangeEnd, int? originLocationID)
        {
            return RALDERIA_dbo_Entities_Instance.spLoadFetchByName1DepartureDateRangeOriginID(transportationName1, departureDateRangeStart, departureDateRangeEnd, originLocationID);
        }
        /// <summary>
        /// Fetch the destination locations that are offered for rail loading.
        /// </summary>
        public ObjectResult<spLocationsFetchDestinationsForRailLoading_Result> spLocationsFetchDestinationsForRailLoading()
        {
            return RALDERIA_dbo_Entities_Instance.spLocationsFetchDestinationsForRailLoading();
        }
        /// <summary>
        /// Fetch the shipping instructions recorded for a vehicle.
        /// </summary>
        public ObjectResult<spVehicleShippingInstructionsFetchByVehicleID_Result> spVehicleShippingInstructionsFetchByVehicleID(int? vehicleID)
        {
            return RALDERIA_dbo_Entities_Instance.spVehicleShippingInstructionsFetchByVehicleID(vehicleID);
        }
        /// <summary>
        /// Insert shipping instructions for a vehicle. The new ID comes back as a decimal? row.
        /// </summary>
        public ObjectResult<decimal?> spVehicleShippingInstructionsInsert(int? vehicleID, string driverName, string preferredModeExceptionCode, string destinationStates, int? createdByUserID)
        {
            return RALDERIA_dbo_Entities_Instance.spVehicleShippingInstructionsInsert(vehicleID, driverName, preferredModeExceptionCode, destinationStates, createdByUserID);
        }
        /// <summary>
        /// Update an existing shipping instruction row by its ID. The creating user cannot be
        /// changed here.
        /// </summary>
        public ObjectResult<int?> spVehicleShippingInstructionsUpdate(int? iD, string driverName, string preferredModeExceptionCode, string destinationStates)
        {
            return RALDERIA_dbo_Entities_Instance.spVehicleShippingInstructionsUpdate(iD, driverName, preferredModeExceptionCode, destinationStates);
        }
        public ObjectResult<int?> spLoadVehicleUpdateCopiedToAccountingDate(string loadVehicleIDList)
        {
            // The load vehicle IDs are packed into one string, so the whole batch is stamped in a
            // single procedure call.
            return RALDERIA_dbo_Entities_Instance.spLoadVehicleUpdateCopiedToAccountingDate(loadVehicleIDList);
        }
        public ObjectResult<int?> spVehicleLocationUpdateCopiedToSCADate(string vehicleLocationIDList)
        {
            // The vehicle location IDs are packed into one string, so the whole batch is stamped
            // in a single procedure call.
            return RALDERIA_dbo_Entities_Instance.spVehicleLocationUpdateCopiedToSCADate(vehicleLocationIDList);
        }

        public ObjectResult<int?> spVehicleUpdateManufacturerRouteCodeAndManufacturerRouteCode2(string vINList, string originRouteCode, string destinationRouteCode, bool? overRide)
        {
            // The VIN list is a single delimited string, as in the other list-taking methods.
            // overRide is passed straight to the procedure, and this method does not interpret it.
            return RALDERIA_dbo_Entities_Instance.spVehicleUpdateManufacturerRouteCodeAndManufacturerRouteCode2(vINList, originRouteCode, destinationRouteCode, overRide);
        }

        /// <summary>
        /// Fetch destination route codes for a customer and user, limited to one origin route code.
        /// </summary>
        public ObjectResult<spRouteLocationFetchDestinationCodesByCustomerIDUserIDOriginRouteCode_Result> spRouteLocationFetchDestinationCodesByCustomerIDUserIDOriginRouteCode(int? customerID, int? userID, string originRouteCode)
        {
            return RALDERIA_dbo_Entities_Instance.spRouteLocationFetchDestinationCodesByCustomerIDUserIDOriginRouteCode(customerID, userID, originRouteCode);
        }

        /// <summary>
        /// Fetch the origin route codes available to a customer and user.
        /// </summary>
        public ObjectResult<spRouteLocationFetchOriginCodesByCustomerIDUserID_Result> spRouteLocationFetchOriginCodesByCustomerIDUserID(int? customerID, int? userID)
        {
            return RALDERIA_dbo_Entities_Instance.spRouteLocationFetchOriginCodesByCustomerIDUserID(customerID, userID);
        }

        public ObjectResult<decimal?> spVehicleEventMassInsert(string vinList, int? eventID, int? userID, int? eventSourceID, int? eventSourceRecordID, DateTime? workDate, string comments)
        {
            // A whole set of VINs is sent in one string and inserted in a single call. Every VIN
            // gets the same event, user, source, work date and comments.
            return RALDERIA_dbo_Entities_Instance.spVehicleEventMassInsert(vinList, eventID, userID, eventSourceID, eventSourceRecordID, workDate, comments);
        }

        public ObjectResult<spVehicleFetchRouteCodes_Result> spVehicleFetchRouteCodes(string vINList)
        {
            // The VIN list is passed as one string parameter. The rows come back from the
            // procedure in whatever order it returns them.
            return RALDERIA_dbo_Entities_Instance.spVehicleFetchRouteCodes(vINList);
        }

        /// <summary>
        /// Run the procedure that copies VIN model data. It takes no parameters and returns only a
        /// single int? row.
        /// </summary>
        public ObjectResult<int?> spMigrationIDMVINModelCopyToRALDERIA_EF()
        {
            return RALDERIA_dbo_Entities_Instance.spMigrationIDMVINModelCopyToRALDERIA_EF();
        }

        /// <summary>
        /// Run the procedure that copies VIN model name data. It takes no parameters and returns
        /// only a single int? row.
        /// </summary>
        public ObjectResult<int?> spMigrationIDMVINModelNameCopyToRALDERIA_EF()
        {
            return RALDERIA_dbo_Entities_Instance.spMigrationIDMVINModelNameCopyToRALDERIA_EF();
        }

        /// <summary>
        /// Fetch the manual asn field details for one given required customer id.
        /// </summary>
        /// <param name="customerID"></param>
        /// <returns></returns>
        public ObjectResult<spManualASNFieldConfigurationFetchByCustomerID_Result> spManualASNFieldConfigurationFetchByCustomerID(int? customerID)
        {
            return RALDERIA_dbo_Entities_Instance.spManualASNFieldConfigurationFetchByCustomerID(customerID);
        }

        /// <summary>
        /// Fetch manual asn pre upload by user file id.
        /// </summary>
        /// <param name="aSNUserFileID"></param>
        /// <returns></returns>
        public ObjectResult<spManualASNPreUploadFetchByUserFileID_Result> spManualASNPreUploadFetchByUserFileID(int? aSNUserFileID)
        {
            return RALDERIA_dbo_Entities_Instance.spManualASNPreUploadFetchByUserFileID(aSNUserFileID);
        }

        /// <summary>
        /// Add the pre upload records for the user file.
        /// </summary>
        /// <param name="manualASNUserFileID"></param>
        /// <param name="file"></param>
        /// <returns></returns>
        public ObjectResult<int?> spManualASNPreUploadInitialBulkInsert(int? manualASNUserFileID, string file)
        { return RALDERIA_dbo_Entities_Instance.spManualASNPreUploadInitialBulkInsert(manualASNUserFileID, file); }

        /// <summary>
        /// Update the user file mapping columns by user file id.
        /// </summary>
        /// <param name="aSNUserFileID"></param>
        /// <param name="col1ASNFieldConfigurationID"></param>
        /// <param name="col2ASNFieldConfigurationID"></param>
        /// <param name="col3ASNFieldConfigurationID"></param>
        /// <param name="col4ASNFieldConfigurationID"></param>
        /// <param name="col5ASNFieldConfigurationID"></param>
        /// <param name="col6ASNFieldConfigurationID"></param>
        /// <param name="col7ASNFieldConfigurationID"></param>
        /// <returns></returns>
        public ObjectResult<int?> spManualASNPreUploadUpdateColumnMappingsByUserFileID(int? aSNUserFileID, int? col1ASNFieldConfigurationID, int? col2ASNFieldConfigurationID, int? col3ASNFieldConfigurationID, int? col4ASNFieldConfigurationID, int? col5ASNFieldConfigurationID, int? col6ASNFieldConfigurationID, int? col7ASNFieldConfigurationID)
        { return RALDERIA_dbo_Entities_Instance.spManualASNPreUploadUpdateColumnMappingsByUserFileID(aSNUserFileID, col1ASNFieldConfigurationID, col2ASNFieldConfigurationID, col3ASNFieldConfigurationID, col4ASNFieldConfigurationID, col5ASNFieldConfigurationID, col6ASNFieldConfigurationID, col7ASNFieldConfigurationID); }

        /// <summary>
        /// Fetch unprocessed user files by user id.
        /// </summary>
        /// <param name="userID"></param>
        /// <returns></returns>
        public ObjectResult<spManualASNUserFileFetchUnprocessedByUserID_Result> spManualASNUserFileFetchUnprocessedByUserID(int? userID)
        {
            return RALDERIA_dbo_Entities_Instance.spManualASNUserFileFetchUnprocessedByUserID(userID);
        }

        /// <summary>
        /// Add a manual asn file for processing.
        /// </summary>
        /// <param name="userUploadFileName"></param>
        /// <param name="userID"></param>
        /// <param name="customerID"></param>
        /// <returns></returns>
        public ObjectResult<decimal?> spManualASNUserFileInsert(string userUploadFileName, int? userID, int? customerID)
        { return RALDERIA_dbo_Entities_Instance.spManualASNUserFileInsert(userUploadFileName, userID, customerID); }

        /// <summary>
        /// Fetch a manual asn import file by file id.
        /// </summary>
        /// <param name="iD"></param>
        /// <returns></returns>
        public ObjectResult<spManualASNUserFileFetchByFileID_Result> spManualASNUserFileFetchByFileID(int? iD)
        {
            return RALDERIA_dbo_Entities_Instance.spManualASNUserFileFetchByFileID(iD);
        }

        /// <summary>
        /// Fetch a location id given a customer and dealer code.
        /// </summary>
        /// <param name="customerID"></param>
        /// <param name="dealerCode"></param>
        /// <returns></returns>
        public ObjectResult<int?> spLocationFetchByDealerCodeAndCustomerID(int? customerID, string dealerCode)
        { return RALDERIA_dbo_Entities_Instance.spLocationFetchByDealerCodeAndCustomerID(customerID, dealerCode); }

        /// <summary>
        /// Delete user files marked for removal.
        /// </summary>
        /// <param name="iD"></param>
        /// <returns></returns>
        public ObjectResult<int?> spManualASNFileDeleteByFileID(int? iD)
        {
            // Delete the user file with the given ID.
            return RALDERIA_dbo_Entities_Instance.spManualASNFileDeleteByFileID(iD);
        }

        /// <summary>
        /// Delete the pre upload records for a given user file.
        /// </summary>
        /// <param name="iD"></param>
        /// <returns></returns>
        public ObjectResult<int?> spManualASNPreUploadDeleteByFileID(int? iD)
        {
            // Delete the pre-upload records for the given user file ID.
            return RALDERIA_dbo_Entities_Instance.spManualASNPreUploadDeleteByFileID(iD);
        }

        /// <summary>
        /// Stamp the process completion date on a pre-upload record. The date is supplied by the
        /// caller, not taken from the database clock.
        /// </summary>
        public ObjectResult<int?> spManualASNPreUploadUpdateProcessedDateByID(int? iD, DateTime? processCompleteDate)
        {
            return RALDERIA_dbo_Entities_Instance.spManualASNPreUploadUpdateProcessedDateByID(iD, processCompleteDate);
        }

        /// <summary>
        /// Stamp the process completion date on a user file. The date is supplied by the caller,
        /// not taken from the database clock.
        /// </summary>
        public ObjectResult<int?> spManualASNUserFileUpdateProcessedDateByID(int? iD, DateTime? processCompleteDate)
        {
            return RALDERIA_dbo_Entities_Instance.spManualASNUserFileUpdateProcessedDateByID(iD, processCompleteDate);
        }
        #endregion METHODS
    }

}
