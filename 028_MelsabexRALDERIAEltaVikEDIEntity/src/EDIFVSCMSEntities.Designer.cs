namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using System.Data.EntityClient;
    using Melsabex.RALDERIA.EltaVik.EDI.Entity;
    
    public partial class EDIFVSCMSEntities : IDisposable
    {
        public ObjectResult<Nullable<int>> import_spGeneric417RailCarStageUpdate(Nullable<int> generic417RailCarStageUpdateID, string transactionSetPurposeCode, string transportationMethodTypeCode, string shipmentMethodOfPayment, string standardCarrierAlphaCode, string weightUnitCode, string shipmentQualifier, string sectionSevenCode, string shipmentWeightCode, string billingCode, string referenceIdentificationQualifier, string referenceIdentification, string departureDate, string departureTime, string departureTimeCode, string releaseDate, string releaseTime, string releaseTimeCode, string equipmentInitial, string equipmentNumber, string weight, string waybillNumber, string waybillDate, string originStationFreightStationAccountingCode, string originStationCityName, string originStationStateOrProvinceCode, string originStationSPLC, string destinationStationFreightStationAccountingCode, string destinationStationCityName, string destinationStationStateOrProvince, string destinationStationSPLC, string shipperName, string shipperIdentificationCodeQualifier, string shipperIdentificationCode, string shipperAddress, string shipperCityName, string shipperStateOrProvinceCode, string shipperPostalCode, string shipperLocationQualifier, string shipperLocationIdentifier, string shipperContactFunctionCode, string shipperCommunicationNumberQualifier, string shipperCommunicationNumber, string consigneeName, string consigneeIdentificationCodeQualifier, string consigneeIdentificationCode, string consigneeAddress, string consigneeCityName, string consigneeStateOrProvince, string consigneePostalCode, string consigneeLocationQualifier, string consigneeLocationIdentifier, string consigneeContactFunctionCode, string consigneeCommunicationNumberQualifier, string consigneeCommunicationNumber, string pFName, string pFIdentificationCodeQualifier, string pFIdentificationCode, string pFAddress, string pFCityName, string pFStateOrProvince, string pFPostalCode, string pFLocationQualifier, string pFLocationIdentifier, string pFContactFunctionCode, string pFCommunicationNumberQualifier, string pFCommunicationNumber, string shipFromName, string shipFromIdentificationCodeQualifier, string shipFromIdentificationCode, string shipFromAddress, string shipFromCityName, string shipFromStateOrProvince, string shipFromPostalCode, string shipFromLocationQualifier, string shipFromLocationIdentifier, string shipFromContactFunctionCode, string shipFromCommunicationNumberQualifier, string shipFromCommunicationNumber, string ultimateConsigneeName, string ultimateConsigneeIdentificationCodeQualifier, string ultimateConsigneeIdentificationCode, string ultimateConsigneeAddress, string ultimateConsigneeCityName, string ultimateConsigneeStateOrProvince, string ultimateConsigneePostalCode, string ultimateConsigneeLocationQualifier, string ultimateConsigneeLocationIdentifier, string ultimateConsigneeContactFunctionCode, string ultimateConsigneeCommunicationNumberQualifier, string ultimateConsigneeCommunicationNumber, string routeStandardCarrierAlphaCode, string routingSequenceCode, string ladingLineItemNumber, string ladingDescription, string referenceIdQualifier, string referenceIdentifier, string tariffAgencyCode, string issuingCarrierIdentifier, string weightQualifier, string tareWeight, string equipmentDescriptionCode, string equipmentLength, string tareQualifierCode, string carTypeCode)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spGeneric417RailCarStageUpdate(generic417RailCarStageUpdateID, transactionSetPurposeCode, transportationMethodTypeCode, shipmentMethodOfPayment, standardCarrierAlphaCode, weightUnitCode, shipmentQualifier, sectionSevenCode, shipmentWeightCode, billingCode, referenceIdentificationQualifier, referenceIdentification, departureDate, departureTime, departureTimeCode, releaseDate, releaseTime, releaseTimeCode, equipmentInitial, equipmentNumber, weight, waybillNumber, waybillDate, originStationFreightStationAccountingCode, originStationCityName, originStationStateOrProvinceCode, originStationSPLC, destinationStationFreightStationAccountingCode, destinationStationCityName, destinationStationStateOrProvince, destinationStationSPLC, shipperName, shipperIdentificationCodeQualifier, shipperIdentificationCode, shipperAddress, shipperCityName, shipperStateOrProvinceCode, shipperPostalCode, shipperLocationQualifier, shipperLocationIdentifier, shipperContactFunctionCode, shipperCommunicationNumberQualifier, shipperCommunicationNumber, consigneeName, consigneeIdentificationCodeQualifier, consigneeIdentificationCode, consigneeAddress, consigneeCityName, consigneeStateOrProvince, consigneePostalCode, consigneeLocationQualifier, consigneeLocationIdentifier, consigneeContactFunctionCode, consigneeCommunicationNumberQualifier, consigneeCommunicationNumber, pFName, pFIdentificationCodeQualifier, pFIdentificationCode, pFAddress, pFCityName, pFStateOrProvince, pFPostalCode, pFLocationQualifier, pFLocationIdentifier, pFContactFunctionCode, pFCommunicationNumberQualifier, pFCommunicationNumber, shipFromName, shipFromIdentificationCodeQualifier, shipFromIdentificationCode, shipFromAddress, shipFromCityName, shipFromStateOrProvince, shipFromPostalCode, shipFromLocationQualifier, shipFromLocationIdentifier, shipFromContactFunctionCode, shipFromCommunicationNumberQualifier, shipFromCommunicationNumber, ultimateConsigneeName, ultimateConsigneeIdentificationCodeQualifier, ultimateConsigneeIdentificationCode, ultimateConsigneeAddress, ultimateConsigneeCityName, ultimateConsigneeStateOrProvince, ultimateConsigneePostalCode, ultimateConsigneeLocationQualifier, ultimateConsigneeLocationIdentifier, ultimateConsigneeContactFunctionCode, ultimateConsigneeCommunicationNumberQualifier, ultimateConsigneeCommunicationNumber, routeStandardCarrierAlphaCode, routingSequenceCode, ladingLineItemNumber, ladingDescription, referenceIdQualifier, referenceIdentifier, tariffAgencyCode, issuingCarrierIdentifier, weightQualifier, tareWeight, equipmentDescriptionCode, equipmentLength, tareQualifierCode, carTypeCode);
        }
    
        public ObjectResult<import_spGeneric417VehiclesSelectByRailCarStageID_Result> import_spGeneric417VehiclesSelectByRailCarStageID(Nullable<int> generic417RailCarStageID)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spGeneric417VehiclesSelectByRailCarStageID(generic417RailCarStageID);
        }
    
        public ObjectResult<Nullable<int>> import_spGeneric417VehicleStageInsert(Nullable<int> generic417RailCarStageID, string vIN, string vehicleDeckPositionCode, string dealerCode)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spGeneric417VehicleStageInsert(generic417RailCarStageID, vIN, vehicleDeckPositionCode, dealerCode);
        }
    
        public ObjectResult<import_spTalvedexOEMSelectUnprocessed_Result> import_spTalvedexOEMSelectUnprocessed(Nullable<int> maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spTalvedexOEMSelectUnprocessed(maxRetryCount);
        }
    
        public ObjectResult<Nullable<int>> import_spUpdateTalvedexOEMStageLocationID(Nullable<int> talvedexOEMStageID, Nullable<int> locationID)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spUpdateTalvedexOEMStageLocationID(talvedexOEMStageID, locationID);
        }

        public ObjectResult<import_spGetRailLoadLocationRALDERIA_Result> import_spGetRailLoadLocationRALDERIA(Nullable<int> eDIPartnerID, string originSPLC, string destinationSPLC)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spGetRailLoadLocationRALDERIA(eDIPartnerID, originSPLC, destinationSPLC);
        }
    
        public ObjectResult<Nullable<int>> import_spTALRATRO900VehicleReceiptACKStageInsert(string actionCode, string vIN, string cDLCode, string receivingSCAC, string date, string time, string bayingLocation, string freightBillNumber, string indicatorCode, string errorOrWarningCode, string route, string sCAC, string sellingDivision, string dealerCode)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spTALRATRO900VehicleReceiptACKStageInsert(actionCode, vIN, cDLCode, receivingSCAC, date, time, bayingLocation, freightBillNumber, indicatorCode, errorOrWarningCode, route, sCAC, sellingDivision, dealerCode);
        }
    
        public ObjectResult<Nullable<int>> import_spTALRATRO901VehicleDispatchRailACKStageInsert(string actionCode, string cDLCode, string year, string carrierReferenceNumber, string railcarNumber, string railCarType, string routeCode, string date, string time, string totalVehicles, string totalGMAssignedVehicles, string vehicleOverrideRoute, string headerIndicatorCode, string headerErrorWarningCode, string vIN, string vehiclePosition, string carrierRouteOverrideIndicator, string freightBillNumber, string detailIndicatorCode, string detailErrorWarningCode)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spTALRATRO901VehicleDispatchRailACKStageInsert(actionCode, cDLCode, year, carrierReferenceNumber, railcarNumber, railCarType, routeCode, date, time, totalVehicles, totalGMAssignedVehicles, vehicleOverrideRoute, headerIndicatorCode, headerErrorWarningCode, vIN, vehiclePosition, carrierRouteOverrideIndicator, freightBillNumber, detailIndicatorCode, detailErrorWarningCode);
        }
    
        public ObjectResult<Nullable<int>> import_spTALRATRO902VehicleDispatchTruckACKStageInsert(string actionCode, string cDLCode, string dispatchingSCAC, string loadNumber, string tractorIdentifierOrContainerNumber, string trailerIdentifier, string date, string time, string totalVehicles, string totalGMAssignedVehicles, string sCACCode, string payDeliveringCarrierIndicator, string headerIndicatorCode, string headerErrorWarningCode, string vIN, string destinationCDL, string sellingDivision, string dealerCode, string carrierConvenienceDestination, string freightBillNumber, string carrierRouteOverrideIndicator, string detailIndicatorCode, string detailErrorWarningCode)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spTALRATRO902VehicleDispatchTruckACKStageInsert(actionCode, cDLCode, dispatchingSCAC, loadNumber, tractorIdentifierOrContainerNumber, trailerIdentifier, date, time, totalVehicles, totalGMAssignedVehicles, sCACCode, payDeliveringCarrierIndicator, headerIndicatorCode, headerErrorWarningCode, vIN, destinationCDL, sellingDivision, dealerCode, carrierConvenienceDestination, freightBillNumber, carrierRouteOverrideIndicator, detailIndicatorCode, detailErrorWarningCode);
        }
    
        public ObjectResult<Nullable<int>> import_spTALRATRO906VehicleDeliveryRailACKStageInsert(string actionCode, string cDLCode, string year, string carrierReferenceNumber, string railcarNumber, string routeCode, string date, string time, string totalVehicles, string totalGMAssignedVehicles, string headerIndicatorCode, string headerErrorWarningCode, string vIN, string detailIndicatorCode, string detailErrorWarningCode)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spTALRATRO906VehicleDeliveryRailACKStageInsert(actionCode, cDLCode, year, carrierReferenceNumber, railcarNumber, routeCode, date, time, totalVehicles, totalGMAssignedVehicles, headerIndicatorCode, headerErrorWarningCode, vIN, detailIndicatorCode, detailErrorWarningCode);
        }

        public ObjectResult<Nullable<int>> import_spTALRATRO907ReturnToPlantACKStageInsert(string sCAC, string cDL, string vIN, string date, string time, string reasonCode, string indicatorCode, string errorWarningCode)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spTALRATRO907ReturnToPlantACKStageInsert(sCAC, cDL, vIN, date, time, reasonCode, indicatorCode, errorWarningCode);
        }

        public ObjectResult<Nullable<int>> import_spTALRATRO916CarrierRequestforVehicleHoldReleaseACKStageInsert(string eventType, string sCAC, string cDL, string vIN, string date, string time, string reasonCode, string indicatorCode, string errorWarningCode)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spTALRATRO916CarrierRequestforVehicleHoldReleaseACKStageInsert(eventType, sCAC, cDL, vIN, date, time, reasonCode, indicatorCode, errorWarningCode);
        }

        public ObjectResult<Nullable<int>> import_spBelviriaVINOrderStageInsert(string orderNumber, Nullable<global::System.DateTime> plannedProductionDate, string sequenceNumber, string vIN, Nullable<int> eDIBatchID)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spBelviriaVINOrderStageInsert(orderNumber, plannedProductionDate, sequenceNumber, vIN, eDIBatchID);    
        }

        public ObjectResult<import_spBelviriaVINOrderStageSelectUnprocessedRecords_Result> import_spBelviriaVINOrderStageSelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spBelviriaVINOrderStageSelectUnprocessedRecords(maxRetryCount);
        }

        public ObjectResult<Nullable<int>> import_spSelrozoDeMexicoPedimentoAssignmentUpdateBegin(Nullable<int> stageID, Nullable<global::System.DateTime> processBeginDate)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spSelrozoDeMexicoPedimentoAssignmentUpdateBegin(stageID, processBeginDate);
        }
    
        public ObjectResult<Nullable<int>> import_spSelrozoDeMexicoPedimentoAssignmentUpdateEnd(Nullable<int> stageID, Nullable<global::System.DateTime> processEndDate, string errorMsg, Nullable<int> retryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spSelrozoDeMexicoPedimentoAssignmentUpdateEnd(stageID, processEndDate, errorMsg, retryCount);
        }

        public ObjectResult<Nullable<int>> import_spMissingMandatoryStageInsert(Nullable<int> companyID, Nullable<global::System.DateTime> inspectionDate, string vIN, Nullable<int> locationID, string sPLC, Nullable<int> carrierID, Nullable<int> surveyTypeID, string fileName, Nullable<int> batchID, string surveyType, string sCAC)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spMissingMandatoryStageInsert(companyID, inspectionDate, vIN, locationID, sPLC, carrierID, surveyTypeID, fileName, batchID, surveyType, sCAC);
        }

        public ObjectResult<spMissingMandatoryStageSelectUnprocessedRecords_Result> import_spMissingMandatoryStageSelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spMissingMandatoryStageSelectUnprocessedRecords(maxRetryCount);
        }

        public ObjectResult<Nullable<int>> import_spBelviriaR02StageCheckForDuplicate(string vIN, string completionDate, string pIOCode, string completeTime)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spBelviriaR02StageCheckForDuplicate(vIN, completionDate, pIOCode, completeTime);
        }
    
        public ObjectResult<Nullable<decimal>> import_spAmportsRepuveStageInsert(string vIN, string sequentialTagNumber, string iDTag, Nullable<int> importBatchID)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spAmportsRepuveStageInsert(vIN, sequentialTagNumber, iDTag, importBatchID);
        }
    
        public ObjectResult<import_spAmportsRepuveStageFetchUnprocessed_Result> import_spAmportsRepuveStageFetchUnprocessed(Nullable<int> maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spAmportsRepuveStageFetchUnprocessed(maxRetryCount);
        }
    
        public ObjectResult<Nullable<int>> import_spAmportsRepuveStageUpdateProcessBeginDate(Nullable<int> amportsRepuveStageID, Nullable<int> retryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spAmportsRepuveStageUpdateProcessBeginDate(amportsRepuveStageID, retryCount);
        }
    
        public ObjectResult<Nullable<int>> import_spAmportsRepuveStageUpdateProcessEndDate(Nullable<int> amportsRepuveStageID, string errorMsg)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spAmportsRepuveStageUpdateProcessEndDate(amportsRepuveStageID, errorMsg);
        }

        public ObjectResult<Nullable<int>> import_spAztecaVehicleInventoryDealerAssignmentStageInsert(Nullable<global::System.DateTime> headerDateTime, string unitID, string uRN, string vIN, string sON, string model, string interiorColor, string exteriorColor, string modelDescription, string interiorDescription, string exteriorDescription, string assignedDealer, string shipToDealer, string pricing, string distributorCode, string katashiki, string category, string status, Nullable<int> eDIImportBatchID)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spAztecaVehicleInventoryDealerAssignmentStageInsert(headerDateTime, unitID, uRN, vIN, sON, model, interiorColor, exteriorColor, modelDescription, interiorDescription, exteriorDescription, assignedDealer, shipToDealer, pricing, distributorCode, katashiki, category, status, eDIImportBatchID);
        }

        public ObjectResult<Nullable<int>> import_spAztecaRouteInformationStageInsert(string fdOrigin, string fdDealer, string fdRailHead, string fdRouteType, Nullable<int> fdFileType, string fdFirstLegDestinationCode, string fdFirstLegTransportMode, string fdDistributorDestination, string fdDistributorTransportMode)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spAztecaRouteInformationStageInsert(fdOrigin, fdDealer, fdRailHead, fdRouteType, fdFileType, fdFirstLegDestinationCode, fdFirstLegTransportMode, fdDistributorDestination, fdDistributorTransportMode);
        }

        public ObjectResult<Nullable<int>> import_spMazdaCarrierReleaseStageInsert(Nullable<int> eDIImportBatchID, Nullable<int> sequenceNumber, Nullable<global::System.DateTime> eventDate, string vIN, string originRamp, string shipToLocation, string dealerCode, string yardZone, string yardRow, string yardBay, string railcar, string unitPosition, Nullable<global::System.DateTime> railDepartureDate, Nullable<global::System.DateTime> railETA, string shipToLocationIndicator, Nullable<bool> holdIndicator, string vessel, string voyage, string modelCode)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spMazdaCarrierReleaseStageInsert(eDIImportBatchID, sequenceNumber, eventDate, vIN, originRamp, shipToLocation, dealerCode, yardZone, yardRow, yardBay, railcar, unitPosition, railDepartureDate, railETA, shipToLocationIndicator, holdIndicator, vessel, voyage, modelCode);
        }

        public ObjectResult<Nullable<int>> import_spMazdaCarrierReleaseStageSelectMaxSequenceNumber()
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spMazdaCarrierReleaseStageSelectMaxSequenceNumber();
        }

        public ObjectResult<import_spMazdaCarrierReleaseStageSelectUnprocessed_Result> import_spMazdaCarrierReleaseStageSelectUnprocessed(Nullable<int> maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spMazdaCarrierReleaseStageSelectUnprocessed(maxRetryCount);
        }

        public ObjectResult<Nullable<int>> import_spNADPedimentoRemittanceStageInsert(Nullable<int> eDIImportBatchID, Nullable<global::System.DateTime> pedimentoDate, string pedimentoNumber, string remesaNumber, string pedimentoReference, string railcar, string vIN, string billOfLading, Nullable<global::System.DateTime> crossingDate, string customResult)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spNADPedimentoRemittanceStageInsert(eDIImportBatchID, pedimentoDate, pedimentoNumber, remesaNumber, pedimentoReference, railcar, vIN, billOfLading, crossingDate, customResult);
        }
    
        public ObjectResult<import_spNADPedimentoRemittanceStageSelectUnprocessed_Result> import_spNADPedimentoRemittanceStageSelectUnprocessed(Nullable<int> maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spNADPedimentoRemittanceStageSelectUnprocessed(maxRetryCount);
        }

        public ObjectResult<Nullable<int>> import_spSelrozoDeMexicoDealerLocationStageInsert(Nullable<int> eDIImportBatchID, string recordChangeType, Nullable<global::System.DateTime> updateTimestamp, string dealerCode, string regionCode, string districtCode, string name, string name2, string address, string address2, string city, string state, string zip, string phoneNumber, string countryName)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spSelrozoDeMexicoDealerLocationStageInsert(eDIImportBatchID, recordChangeType, updateTimestamp, dealerCode, regionCode, districtCode, name, name2, address, address2, city, state, zip, phoneNumber, countryName);
        }
    
        public ObjectResult<import_spSelrozoDeMexicoDealerLocationStageSelectUnprocessed_Result> import_spSelrozoDeMexicoDealerLocationStageSelectUnprocessed(Nullable<int> maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spSelrozoDeMexicoDealerLocationStageSelectUnprocessed(maxRetryCount);
        }

        public ObjectResult<Nullable<int>> import_spGlovisMaintenanceCompleteStageInsert(Nullable<int> eDIPartnerID, string port, string timeStamp, string vIN, string customer, string pIO, string completionDate, string completionTime)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spGlovisMaintenanceCompleteStageInsert(eDIPartnerID, port, timeStamp, vIN, customer, pIO, completionDate, completionTime);
        }
    
        public ObjectResult<Nullable<int>> import_spFCAGroupPaperRequestStageInsert1(string vON, string vIN, string shipToDealer, string priority, string shippable, Nullable<int> eDIImportBatchID)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spFCAGroupPaperRequestStageInsert1(vON, vIN, shipToDealer, priority, shippable, eDIImportBatchID);
        }

        public ObjectResult<Nullable<int>> import_spFCAGroupPaperRequestStageProcessComplete(Nullable<global::System.DateTime> processEnd, Nullable<int> retryCount, Nullable<int> stageID, string errorMsg)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spFCAGroupPaperRequestStageProcessComplete(processEnd, retryCount, stageID, errorMsg);
        }

        public ObjectResult<import_spFCAGroupPaperRequestStageSelectUnprocessed_Result> import_spFCAGroupPaperRequestStageSelectUnprocessed(Nullable<int> maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spFCAGroupPaperRequestStageSelectUnprocessed(maxRetryCount);
        }

        public ObjectResult<Nullable<int>> import_spFCAGroupPaperRequestStageUpdateProcessBegin(Nullable<global::System.DateTime> processBegin, Nullable<int> stageID)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spFCAGroupPaperRequestStageUpdateProcessBegin(processBegin, stageID);
        }

        public ObjectResult<Nullable<decimal>> import_spVehicleGPSStageInsert(string vIN, string latitude, string longitude, string gPSUTCDate, Nullable<int> eDIPartnerID, string eTADate)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spVehicleGPSStageInsert(vIN, latitude, longitude, gPSUTCDate, eDIPartnerID, eTADate);
        }
    
        public ObjectResult<Nullable<int>> import_spMazdaRS1RailDepartureRailcarStageInsert(Nullable<int> eDIImportBatchID, Nullable<int> sequenceNumber, string railcar, string carrierCode, string seal1, string seal2, string seal3, string seal4, string billOfLading, string origin, string destination, Nullable<global::System.DateTime> departureDate, string railcarType)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spMazdaRS1RailDepartureRailcarStageInsert(eDIImportBatchID, sequenceNumber, railcar, carrierCode, seal1, seal2, seal3, seal4, billOfLading, origin, destination, departureDate, railcarType);
        }
    
        public ObjectResult<Nullable<int>> import_spMazdaRS1RailDepartureVehicleStageInsert(Nullable<int> mazdaRS1RailDepartureRailcarStageID, string vIN, string unitPosition)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spMazdaRS1RailDepartureVehicleStageInsert(mazdaRS1RailDepartureRailcarStageID, vIN, unitPosition);
        }
    
        public ObjectResult<Nullable<int>> import_spMazdaRS1RailDepartureRailcarStageSelectMaxSequenceNumber()
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spMazdaRS1RailDepartureRailcarStageSelectMaxSequenceNumber();
        }
    
        public ObjectResult<import_spMazdaRS1RailDepartureRailcarStageSelectUnprocessed_Result> import_spMazdaRS1RailDepartureRailcarStageSelectUnprocessed(Nullable<int> maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spMazdaRS1RailDepartureRailcarStageSelectUnprocessed(maxRetryCount);
        }
    
        public ObjectResult<import_spMazdaRS1RailDepartureVehicleStageSelectByRailcarID_Result> import_spMazdaRS1RailDepartureVehicleStageSelectByRailcarID(Nullable<int> mazdaRS1RailDepartureRailcarStageID)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spMazdaRS1RailDepartureVehicleStageSelectByRailcarID(mazdaRS1RailDepartureRailcarStageID);
        }

        public ObjectResult<Nullable<int>> import_spDamagePrevention928StageDeleteByImportBatchID(Nullable<int> importBatchID)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spDamagePrevention928StageDeleteByImportBatchID(importBatchID);
        }

        public ObjectResult<Nullable<decimal>> import_spReturnToPlantStageInsert(Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<global::System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<global::System.DateTime> eventDate, Nullable<decimal> tZOffset, string vIN, Nullable<int> eventTypeID, Nullable<int> dQCReprocessCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spReturnToPlantStageInsert(casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, vIN, eventTypeID, dQCReprocessCount);
        }
    
        public ObjectResult<import_spReturnToPlantStageSelectUnprocessedRecords_Result> import_spReturnToPlantStageSelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spReturnToPlantStageSelectUnprocessedRecords(maxRetryCount);
        }

        public ObjectResult<Nullable<int>> import_spSelrozoDeMexicoAmportsRailFileRailcarStageInsert(Nullable<int> eDIImportBatchID, Nullable<int> sequence, string railcar, string sCAC, string origin, string destination, Nullable<global::System.DateTime> scheduledDepartureDate, Nullable<global::System.DateTime> scheduledArrivalDate, string equipmentType)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spSelrozoDeMexicoAmportsRailFileRailcarStageInsert(eDIImportBatchID, sequence, railcar, sCAC, origin, destination, scheduledDepartureDate, scheduledArrivalDate, equipmentType);
        }
    
        public ObjectResult<import_spSelrozoDeMexicoAmportsRailFileRailcarStageSelectUnprocessed_Result> import_spSelrozoDeMexicoAmportsRailFileRailcarStageSelectUnprocessed(Nullable<int> maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spSelrozoDeMexicoAmportsRailFileRailcarStageSelectUnprocessed(maxRetryCount);
        }
    
        public ObjectResult<Nullable<int>> import_spSelrozoDeMexicoAmportsRailFileVehicleStageInsert(Nullable<int> selrozoDeMexicoAmportsRailFileRailcarStageID, string vIN)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spSelrozoDeMexicoAmportsRailFileVehicleStageInsert(selrozoDeMexicoAmportsRailFileRailcarStageID, vIN);
        }
    
        public ObjectResult<import_spSelrozoDeMexicoAmportsRailFileVehicleStageSelectByRailcarID_Result> import_spSelrozoDeMexicoAmportsRailFileVehicleStageSelectByRailcarID(Nullable<int> selrozoDeMexicoAmportsRailFileRailcarStageID)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spSelrozoDeMexicoAmportsRailFileVehicleStageSelectByRailcarID(selrozoDeMexicoAmportsRailFileRailcarStageID);
        }
    }
}
