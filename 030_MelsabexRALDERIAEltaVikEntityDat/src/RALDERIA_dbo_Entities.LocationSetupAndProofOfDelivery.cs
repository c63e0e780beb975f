using System;
using System.Data.Objects;

namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    #region Contexts
    
    public partial class RALDERIA_dbo_Entities : BaseContext
    {
        public global::System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spCarrierSelectSelectedByLocation_Result> spCarrierSelectSelectedByLocation(Nullable<int> locationID)
        {
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spCarrierSelectSelectedByLocation_Result>("spCarrierSelectSelectedByLocation", locationIDParameter);
        }
    
        public global::System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spLocationAccessorizationManufacturerSelectAvailableByLocation_Result> spLocationAccessorizationManufacturerSelectAvailableByLocation(Nullable<int> locationID)
        {
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spLocationAccessorizationManufacturerSelectAvailableByLocation_Result>("spLocationAccessorizationManufacturerSelectAvailableByLocation", locationIDParameter);
        }
    
        public global::System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spLocationAccessorizationManufacturerSelectSelectedByLocation_Result> spLocationAccessorizationManufacturerSelectSelectedByLocation(Nullable<int> locationID)
        {
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spLocationAccessorizationManufacturerSelectSelectedByLocation_Result>("spLocationAccessorizationManufacturerSelectSelectedByLocation", locationIDParameter);
        }
    
        public global::System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spLocationDealerManufacturerSelectAvailableByLocation_Result> spLocationDealerManufacturerSelectAvailableByLocation(Nullable<int> locationID, Nullable<int> dealerManufacturerID)
        {
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            ObjectParameter dealerManufacturerIDParameter;
            if (dealerManufacturerID.HasValue)
            {
                dealerManufacturerIDParameter = new ObjectParameter("DealerManufacturerID", dealerManufacturerID);
            }
            else
            {
                dealerManufacturerIDParameter = new ObjectParameter("DealerManufacturerID", typeof(int));
            }
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spLocationDealerManufacturerSelectAvailableByLocation_Result>("spLocationDealerManufacturerSelectAvailableByLocation", locationIDParameter, dealerManufacturerIDParameter);
        }
    
        public global::System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spLocationDealerManufacturerSelectSelectedByLocation_Result> spLocationDealerManufacturerSelectSelectedByLocation(Nullable<int> locationID)
        {
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spLocationDealerManufacturerSelectSelectedByLocation_Result>("spLocationDealerManufacturerSelectSelectedByLocation", locationIDParameter);
        }
    
        public global::System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spLocationParkZoneSelectAvailableByLocation_Result> spLocationParkZoneSelectAvailableByLocation(Nullable<int> locationID, Nullable<int> parkZoneID)
        {
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            ObjectParameter parkZoneIDParameter;
            if (parkZoneID.HasValue)
            {
                parkZoneIDParameter = new ObjectParameter("ParkZoneID", parkZoneID);
            }
            else
            {
                parkZoneIDParameter = new ObjectParameter("ParkZoneID", typeof(int));
            }
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spLocationParkZoneSelectAvailableByLocation_Result>("spLocationParkZoneSelectAvailableByLocation", locationIDParameter, parkZoneIDParameter);
        }
    
        public global::System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spLocationParkZoneSelectSelectedByLocation_Result> spLocationParkZoneSelectSelectedByLocation(Nullable<int> locationID)
        {
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spLocationParkZoneSelectSelectedByLocation_Result>("spLocationParkZoneSelectSelectedByLocation", locationIDParameter);
        }
    
        public global::System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spRPTVehicleProofOfDelivery_Result> spRPTVehicleProofOfDelivery(Nullable<global::System.DateTime> startDate, Nullable<global::System.DateTime> endDate, Nullable<int> customerID, Nullable<int> userID, string vin, Nullable<int> carrierID, Nullable<int> originLocationID, Nullable<int> destinationLocationID)
        {
            ObjectParameter startDateParameter;
            if (startDate.HasValue)
            {
                startDateParameter = new ObjectParameter("startDate", startDate);
            }
            else
            {
                startDateParameter = new ObjectParameter("startDate", typeof(global::System.DateTime));
            }
    
            ObjectParameter endDateParameter;
            if (endDate.HasValue)
            {
                endDateParameter = new ObjectParameter("endDate", endDate);
            }
            else
            {
                endDateParameter = new ObjectParameter("endDate", typeof(global::System.DateTime));
            }
    
            ObjectParameter customerIDParameter;
            if (customerID.HasValue)
            {
                customerIDParameter = new ObjectParameter("customerID", customerID);
            }
            else
            {
                customerIDParameter = new ObjectParameter("customerID", typeof(int));
            }
    
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(int));
            }
    
            ObjectParameter vinParameter;
            if (vin != null)
            {
                vinParameter = new ObjectParameter("vin", vin);
            }
            else
            {
                vinParameter = new ObjectParameter("vin", typeof(string));
            }
    
            ObjectParameter carrierIDParameter;
            if (carrierID.HasValue)
            {
                carrierIDParameter = new ObjectParameter("CarrierID", carrierID);
            }
            else
            {
                carrierIDParameter = new ObjectParameter("CarrierID", typeof(int));
            }
    
            ObjectParameter originLocationIDParameter;
            if (originLocationID.HasValue)
            {
                originLocationIDParameter = new ObjectParameter("OriginLocationID", originLocationID);
            }
            else
            {
                originLocationIDParameter = new ObjectParameter("OriginLocationID", typeof(int));
            }
    
            ObjectParameter destinationLocationIDParameter;
            if (destinationLocationID.HasValue)
            {
                destinationLocationIDParameter = new ObjectParameter("DestinationLocationID", destinationLocationID);
            }
            else
            {
                destinationLocationIDParameter = new ObjectParameter("DestinationLocationID", typeof(int));
            }
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spRPTVehicleProofOfDelivery_Result>("spRPTVehicleProofOfDelivery", startDateParameter, endDateParameter, customerIDParameter, userIDParameter, vinParameter, carrierIDParameter, originLocationIDParameter, destinationLocationIDParameter);
        }
    
        public global::System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spVehicleProofOfDeliveryFetchByVIN_Result> spVehicleProofOfDeliveryFetchByVIN(string vIN)
        {
            ObjectParameter vINParameter;
            if (vIN != null)
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spVehicleProofOfDeliveryFetchByVIN_Result>("spVehicleProofOfDeliveryFetchByVIN", vINParameter);
        }
    
        public global::System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spLocationSelectByIDMLocationID_Result> spLocationSelectByIDMLocationID(Nullable<int> iDMLocationID)
        {
            ObjectParameter iDMLocationIDParameter;
            if (iDMLocationID.HasValue)
            {
                iDMLocationIDParameter = new ObjectParameter("IDMLocationID", iDMLocationID);
            }
            else
            {
                iDMLocationIDParameter = new ObjectParameter("IDMLocationID", typeof(int));
            }
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spLocationSelectByIDMLocationID_Result>("spLocationSelectByIDMLocationID", iDMLocationIDParameter);
        }
    
        public global::System.Data.Objects.ObjectResult<Nullable<int>> spLocationUpdateMainDetails(Nullable<int> locationID, string locationName, string description, Nullable<int> locationTypeID, string melsabexRampCode, string melsabexSPLC, string melsabexLocationCode, string melsabexLocationCodeShortCut, Nullable<bool> active, Nullable<bool> melsabexSite, Nullable<bool> usePrebay, Nullable<bool> sendEDI, Nullable<bool> excludeArrivalInspection, Nullable<int> regionID, Nullable<int> capacity, Nullable<int> pDTDestinationApplicationID)
        {
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            ObjectParameter locationNameParameter;
            if (locationName != null)
            {
                locationNameParameter = new ObjectParameter("LocationName", locationName);
            }
            else
            {
                locationNameParameter = new ObjectParameter("LocationName", typeof(string));
            }
    
            ObjectParameter descriptionParameter;
            if (description != null)
            {
                descriptionParameter = new ObjectParameter("Description", description);
            }
            else
            {
                descriptionParameter = new ObjectParameter("Description", typeof(string));
            }
    
            ObjectParameter locationTypeIDParameter;
            if (locationTypeID.HasValue)
            {
                locationTypeIDParameter = new ObjectParameter("LocationTypeID", locationTypeID);
            }
            else
            {
                locationTypeIDParameter = new ObjectParameter("LocationTypeID", typeof(int));
            }
    
            ObjectParameter melsabexRampCodeParameter;
            if (melsabexRampCode != null)
            {
                melsabexRampCodeParameter = new ObjectParameter("MelsabexRampCode", melsabexRampCode);
            }
            else
            {
                melsabexRampCodeParameter = new ObjectParameter("MelsabexRampCode", typeof(string));
            }
    
            ObjectParameter melsabexSPLCParameter;
            if (melsabexSPLC != null)
            {
                melsabexSPLCParameter = new ObjectParameter("MelsabexSPLC", melsabexSPLC);
            }
            else
            {
                melsabexSPLCParameter = new ObjectParameter("MelsabexSPLC", typeof(string));
            }
    
            ObjectParameter melsabexLocationCodeParameter;
            if (melsabexLocationCode != null)
            {
                melsabexLocationCodeParameter = new ObjectParameter("MelsabexLocationCode", melsabexLocationCode);
            }
            else
            {
                melsabexLocationCodeParameter = new ObjectParameter("MelsabexLocationCode", typeof(string));
            }
    
            ObjectParameter melsabexLocationCodeShortCutParameter;
            if (melsabexLocationCodeShortCut != null)
            {
                melsabexLocationCodeShortCutParameter = new ObjectParameter("MelsabexLocationCodeShortCut", melsabexLocationCodeShortCut);
            }
            else
            {
                melsabexLocationCodeShortCutParameter = new ObjectParameter("MelsabexLocationCodeShortCut", typeof(string));
            }
    
            ObjectParameter activeParameter;
            if (active.HasValue)
            {
                activeParameter = new ObjectParameter("Active", active);
            }
            else
            {
                activeParameter = new ObjectParameter("Active", typeof(bool));
            }
    
            ObjectParameter melsabexSiteParameter;
            if (melsabexSite.HasValue)
            {
                melsabexSiteParameter = new ObjectParameter("MelsabexSite", melsabexSite);
            }
            else
            {
                melsabexSiteParameter = new ObjectParameter("MelsabexSite", typeof(bool));
            }
    
            ObjectParameter usePrebayParameter;
            if (usePrebay.HasValue)
            {
                usePrebayParameter = new ObjectParameter("UsePrebay", usePrebay);
            }
            else
            {
                usePrebayParameter = new ObjectParameter("UsePrebay", typeof(bool));
            }
    
            ObjectParameter sendEDIParameter;
            if (sendEDI.HasValue)
            {
                sendEDIParameter = new ObjectParameter("SendEDI", sendEDI);
            }
            else
            {
                sendEDIParameter = new ObjectParameter("SendEDI", typeof(bool));
            }
    
            ObjectParameter excludeArrivalInspectionParameter;
            if (excludeArrivalInspection.HasValue)
            {
                excludeArrivalInspectionParameter = new ObjectParameter("ExcludeArrivalInspection", excludeArrivalInspection);
            }
            else
            {
                excludeArrivalInspectionParameter = new ObjectParameter("ExcludeArrivalInspection", typeof(bool));
            }
    
            ObjectParameter regionIDParameter;
            if (regionID.HasValue)
            {
                regionIDParameter = new ObjectParameter("RegionID", regionID);
            }
            else
            {
                regionIDParameter = new ObjectParameter("RegionID", typeof(int));
            }
    
            ObjectParameter capacityParameter;
            if (capacity.HasValue)
            {
                capacityParameter = new ObjectParameter("Capacity", capacity);
            }
            else
            {
                capacityParameter = new ObjectParameter("Capacity", typeof(int));
            }
    
            ObjectParameter pDTDestinationApplicationIDParameter;
            if (pDTDestinationApplicationID.HasValue)
            {
                pDTDestinationApplicationIDParameter = new ObjectParameter("PDTDestinationApplicationID", pDTDestinationApplicationID);
            }
            else
            {
                pDTDestinationApplicationIDParameter = new ObjectParameter("PDTDestinationApplicationID", typeof(int));
            }
            return base.ExecuteFunction<Nullable<int>>("spLocationUpdateMainDetails", locationIDParameter, locationNameParameter, descriptionParameter, locationTypeIDParameter, melsabexRampCodeParameter, melsabexSPLCParameter, melsabexLocationCodeParameter, melsabexLocationCodeShortCutParameter, activeParameter, melsabexSiteParameter, usePrebayParameter, sendEDIParameter, excludeArrivalInspectionParameter, regionIDParameter, capacityParameter, pDTDestinationApplicationIDParameter);
        }
    
        public global::System.Data.Objects.ObjectResult<Nullable<int>> spLocationUpdateAddressDetails(Nullable<int> locationID, string address, string address2, string city, string state, string zipCode, Nullable<int> countryID, string country, Nullable<int> timeZoneID, Nullable<decimal> longitude, Nullable<decimal> latitude, string contact, string phone, string fax)
        {
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            ObjectParameter addressParameter;
            if (address != null)
            {
                addressParameter = new ObjectParameter("Address", address);
            }
            else
            {
                addressParameter = new ObjectParameter("Address", typeof(string));
            }
    
            ObjectParameter address2Parameter;
            if (address2 != null)
            {
                address2Parameter = new ObjectParameter("Address2", address2);
            }
            else
            {
                address2Parameter = new ObjectParameter("Address2", typeof(string));
            }
    
            ObjectParameter cityParameter;
            if (city != null)
            {
                cityParameter = new ObjectParameter("City", city);
            }
            else
            {
                cityParameter = new ObjectParameter("City", typeof(string));
            }
    
            ObjectParameter stateParameter;
            if (state != null)
            {
                stateParameter = new ObjectParameter("State", state);
            }
            else
            {
                stateParameter = new ObjectParameter("State", typeof(string));
            }
    
            ObjectParameter zipCodeParameter;
            if (zipCode != null)
            {
                zipCodeParameter = new ObjectParameter("ZipCode", zipCode);
            }
            else
            {
                zipCodeParameter = new ObjectParameter("ZipCode", typeof(string));
            }
    
            ObjectParameter countryIDParameter;
            if (countryID.HasValue)
            {
                countryIDParameter = new ObjectParameter("CountryID", countryID);
            }
            else
            {
                countryIDParameter = new ObjectParameter("CountryID", typeof(int));
            }
    
            ObjectParameter countryParameter;
            if (country != null)
            {
                countryParameter = new ObjectParameter("Country", country);
            }
            else
            {
                countryParameter = new ObjectParameter("Country", typeof(string));
            }
    
            ObjectParameter timeZoneIDParameter;
            if (timeZoneID.HasValue)
            {
                timeZoneIDParameter = new ObjectParameter("TimeZoneID", timeZoneID);
            }
            else
            {
                timeZoneIDParameter = new ObjectParameter("TimeZoneID", typeof(int));
            }
    
            ObjectParameter longitudeParameter;
            if (longitude.HasValue)
            {
                longitudeParameter = new ObjectParameter("Longitude", longitude);
            }
            else
            {
                longitudeParameter = new ObjectParameter("Longitude", typeof(decimal));
            }
    
            ObjectParameter latitudeParameter;
            if (latitude.HasValue)
            {
                latitudeParameter = new ObjectParameter("Latitude", latitude);
            }
            else
            {
                latitudeParameter = new ObjectParameter("Latitude", typeof(decimal));
            }
    
            ObjectParameter contactParameter;
            if (contact != null)
            {
                contactParameter = new ObjectParameter("Contact", contact);
            }
            else
            {
                contactParameter = new ObjectParameter("Contact", typeof(string));
            }
    
            ObjectParameter phoneParameter;
            if (phone != null)
            {
                phoneParameter = new ObjectParameter("Phone", phone);
            }
            else
            {
                phoneParameter = new ObjectParameter("Phone", typeof(string));
            }
    
            ObjectParameter faxParameter;
            if (fax != null)
            {
                faxParameter = new ObjectParameter("Fax", fax);
            }
            else
            {
                faxParameter = new ObjectParameter("Fax", typeof(string));
            }
            return base.ExecuteFunction<Nullable<int>>("spLocationUpdateAddressDetails", locationIDParameter, addressParameter, address2Parameter, cityParameter, stateParameter, zipCodeParameter, countryIDParameter, countryParameter, timeZoneIDParameter, longitudeParameter, latitudeParameter, contactParameter, phoneParameter, faxParameter);
        }
    
        public global::System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spVehicleProofOfDeliveryCorrectionReasonFetchAll_Result> spVehicleProofOfDeliveryCorrectionReasonFetchAll(Nullable<bool> showInactive)
        {
            ObjectParameter showInactiveParameter;
            if (showInactive.HasValue)
            {
                showInactiveParameter = new ObjectParameter("showInactive", showInactive);
            }
            else
            {
                showInactiveParameter = new ObjectParameter("showInactive", typeof(bool));
            }
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spVehicleProofOfDeliveryCorrectionReasonFetchAll_Result>("spVehicleProofOfDeliveryCorrectionReasonFetchAll", showInactiveParameter);
        }
    
        public global::System.Data.Objects.ObjectResult<Nullable<int>> spVehicleProofOfDeliveryDeleteByID(Nullable<int> iD)
        {
            ObjectParameter iDParameter;
            if (iD.HasValue)
            {
                iDParameter = new ObjectParameter("ID", iD);
            }
            else
            {
                iDParameter = new ObjectParameter("ID", typeof(int));
            }
            return base.ExecuteFunction<Nullable<int>>("spVehicleProofOfDeliveryDeleteByID", iDParameter);
        }
    
        public global::System.Data.Objects.ObjectResult<Nullable<int>> spVehicleProofOfDeliveryUpdateOriginAndDestination(Nullable<int> iD, Nullable<int> carrierID, Nullable<int> originLocationID, Nullable<int> destinationLocationID)
        {
            ObjectParameter iDParameter;
            if (iD.HasValue)
            {
                iDParameter = new ObjectParameter("ID", iD);
            }
            else
            {
                iDParameter = new ObjectParameter("ID", typeof(int));
            }
    
            ObjectParameter carrierIDParameter;
            if (carrierID.HasValue)
            {
                carrierIDParameter = new ObjectParameter("CarrierID", carrierID);
            }
            else
            {
                carrierIDParameter = new ObjectParameter("CarrierID", typeof(int));
            }
    
            ObjectParameter originLocationIDParameter;
            if (originLocationID.HasValue)
            {
                originLocationIDParameter = new ObjectParameter("OriginLocationID", originLocationID);
            }
            else
            {
                originLocationIDParameter = new ObjectParameter("OriginLocationID", typeof(int));
            }
    
            ObjectParameter destinationLocationIDParameter;
            if (destinationLocationID.HasValue)
            {
                destinationLocationIDParameter = new ObjectParameter("DestinationLocationID", destinationLocationID);
            }
            else
            {
                destinationLocationIDParameter = new ObjectParameter("DestinationLocationID", typeof(int));
            }
            return base.ExecuteFunction<Nullable<int>>("spVehicleProofOfDeliveryUpdateOriginAndDestination", iDParameter, carrierIDParameter, originLocationIDParameter, destinationLocationIDParameter);
        }
    
        public global::System.Data.Objects.ObjectResult<Nullable<decimal>> spVehicleProofOfDeliveryCorrectionsLogInsert(string action, Nullable<int> vehicleEventID, Nullable<int> vehicleProofOfDeliveryID, Nullable<int> vehicleID, Nullable<int> originalVehicleEventID, byte[] signature, string originalRecipientName, Nullable<int> originalLocationID, Nullable<int> originalDestinationLocationID, Nullable<int> originalCarrierID, Nullable<global::System.DateTime> originalScanDate, Nullable<global::System.DateTime> originalCreateDate, Nullable<int> originalOriginLocationID, Nullable<int> originalCasperSourceID)
        {
            ObjectParameter actionParameter;
            if (action != null)
            {
                actionParameter = new ObjectParameter("Action", action);
            }
            else
            {
                actionParameter = new ObjectParameter("Action", typeof(string));
            }
    
            ObjectParameter vehicleEventIDParameter;
            if (vehicleEventID.HasValue)
            {
                vehicleEventIDParameter = new ObjectParameter("VehicleEventID", vehicleEventID);
            }
            else
            {
                vehicleEventIDParameter = new ObjectParameter("VehicleEventID", typeof(int));
            }
    
            ObjectParameter vehicleProofOfDeliveryIDParameter;
            if (vehicleProofOfDeliveryID.HasValue)
            {
                vehicleProofOfDeliveryIDParameter = new ObjectParameter("VehicleProofOfDeliveryID", vehicleProofOfDeliveryID);
            }
            else
            {
                vehicleProofOfDeliveryIDParameter = new ObjectParameter("VehicleProofOfDeliveryID", typeof(int));
            }
    
            ObjectParameter vehicleIDParameter;
            if (vehicleID.HasValue)
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", vehicleID);
            }
            else
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", typeof(int));
            }
    
            ObjectParameter originalVehicleEventIDParameter;
            if (originalVehicleEventID.HasValue)
            {
                originalVehicleEventIDParameter = new ObjectParameter("OriginalVehicleEventID", originalVehicleEventID);
            }
            else
            {
                originalVehicleEventIDParameter = new ObjectParameter("OriginalVehicleEventID", typeof(int));
            }
    
            ObjectParameter signatureParameter;
            if (signature != null)
            {
                signatureParameter = new ObjectParameter("Signature", signature);
            }
            else
            {
                signatureParameter = new ObjectParameter("Signature", typeof(byte[]));
            }
    
            ObjectParameter originalRecipientNameParameter;
            if (originalRecipientName != null)
            {
                originalRecipientNameParameter = new ObjectParameter("OriginalRecipientName", originalRecipientName);
            }
            else
            {
                originalRecipientNameParameter = new ObjectParameter("OriginalRecipientName", typeof(string));
            }
    
            ObjectParameter originalLocationIDParameter;
            if (originalLocationID.HasValue)
            {
                originalLocationIDParameter = new ObjectParameter("OriginalLocationID", originalLocationID);
            }
            else
            {
                originalLocationIDParameter = new ObjectParameter("OriginalLocationID", typeof(int));
            }
    
            ObjectParameter originalDestinationLocationIDParameter;
            if (originalDestinationLocationID.HasValue)
            {
                originalDestinationLocationIDParameter = new ObjectParameter("OriginalDestinationLocationID", originalDestinationLocationID);
            }
            else
            {
                originalDestinationLocationIDParameter = new ObjectParameter("OriginalDestinationLocationID", typeof(int));
            }
    
            ObjectParameter originalCarrierIDParameter;
            if (originalCarrierID.HasValue)
            {
                originalCarrierIDParameter = new ObjectParameter("OriginalCarrierID", originalCarrierID);
            }
            else
            {
                originalCarrierIDParameter = new ObjectParameter("OriginalCarrierID", typeof(int));
            }
    
            ObjectParameter originalScanDateParameter;
            if (originalScanDate.HasValue)
            {
                originalScanDateParameter = new ObjectParameter("OriginalScanDate", originalScanDate);
            }
            else
            {
                originalScanDateParameter = new ObjectParameter("OriginalScanDate", typeof(global::System.DateTime));
            }
    
            ObjectParameter originalCreateDateParameter;
            if (originalCreateDate.HasValue)
            {
                originalCreateDateParameter = new ObjectParameter("OriginalCreateDate", originalCreateDate);
            }
            else
            {
                originalCreateDateParameter = new ObjectParameter("OriginalCreateDate", typeof(global::System.DateTime));
            }
    
            ObjectParameter originalOriginLocationIDParameter;
            if (originalOriginLocationID.HasValue)
            {
                originalOriginLocationIDParameter = new ObjectParameter("OriginalOriginLocationID", originalOriginLocationID);
            }
            else
            {
                originalOriginLocationIDParameter = new ObjectParameter("OriginalOriginLocationID", typeof(int));
            }
    
            ObjectParameter originalCasperSourceIDParameter;
            if (originalCasperSourceID.HasValue)
            {
                originalCasperSourceIDParameter = new ObjectParameter("OriginalCasperSourceID", originalCasperSourceID);
            }
            else
            {
                originalCasperSourceIDParameter = new ObjectParameter("OriginalCasperSourceID", typeof(int));
            }
            return base.ExecuteFunction<Nullable<decimal>>("spVehicleProofOfDeliveryCorrectionsLogInsert", actionParameter, vehicleEventIDParameter, vehicleProofOfDeliveryIDParameter, vehicleIDParameter, originalVehicleEventIDParameter, signatureParameter, originalRecipientNameParameter, originalLocationIDParameter, originalDestinationLocationIDParameter, originalCarrierIDParameter, originalScanDateParameter, originalCreateDateParameter, originalOriginLocationIDParameter, originalCasperSourceIDParameter);
        }
    
        public global::System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spVehicleProofOfDeliveryFetchByID_Result> spVehicleProofOfDeliveryFetchByID(Nullable<int> iD)
        {
            ObjectParameter iDParameter;
            if (iD.HasValue)
            {
                iDParameter = new ObjectParameter("ID", iD);
            }
            else
            {
                iDParameter = new ObjectParameter("ID", typeof(int));
            }
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spVehicleProofOfDeliveryFetchByID_Result>("spVehicleProofOfDeliveryFetchByID", iDParameter);
        }
    
        public global::System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spVehicleProofOfDeliveryEventsFetchByVINList_Result> spVehicleProofOfDeliveryEventsFetchByVINList(string vINList, Nullable<int> originLocationID, Nullable<int> destinationLocationID, Nullable<global::System.DateTime> eventDate)
        {
            ObjectParameter vINListParameter;
            if (vINList != null)
            {
                vINListParameter = new ObjectParameter("VINList", vINList);
            }
            else
            {
                vINListParameter = new ObjectParameter("VINList", typeof(string));
            }
    
            ObjectParameter originLocationIDParameter;
            if (originLocationID.HasValue)
            {
                originLocationIDParameter = new ObjectParameter("OriginLocationID", originLocationID);
            }
            else
            {
                originLocationIDParameter = new ObjectParameter("OriginLocationID", typeof(int));
            }
    
            ObjectParameter destinationLocationIDParameter;
            if (destinationLocationID.HasValue)
            {
                destinationLocationIDParameter = new ObjectParameter("DestinationLocationID", destinationLocationID);
            }
            else
            {
                destinationLocationIDParameter = new ObjectParameter("DestinationLocationID", typeof(int));
            }
    
            ObjectParameter eventDateParameter;
            if (eventDate.HasValue)
            {
                eventDateParameter = new ObjectParameter("EventDate", eventDate);
            }
            else
            {
                eventDateParameter = new ObjectParameter("EventDate", typeof(global::System.DateTime));
            }
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spVehicleProofOfDeliveryEventsFetchByVINList_Result>("spVehicleProofOfDeliveryEventsFetchByVINList", vINListParameter, originLocationIDParameter, destinationLocationIDParameter, eventDateParameter);
        }
    
        public global::System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spDriveAwayFetchByVehicleEventID_Result> spDriveAwayFetchByVehicleEventID(Nullable<int> vehicleEventID)
        {
            ObjectParameter vehicleEventIDParameter;
            if (vehicleEventID.HasValue)
            {
                vehicleEventIDParameter = new ObjectParameter("VehicleEventID", vehicleEventID);
            }
            else
            {
                vehicleEventIDParameter = new ObjectParameter("VehicleEventID", typeof(int));
            }
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spDriveAwayFetchByVehicleEventID_Result>("spDriveAwayFetchByVehicleEventID", vehicleEventIDParameter);
        }
    }

    #endregion

}
