namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    
    using System;
    using System.Data.Objects;

    public partial class EDIFVSCMS_Import_Entities : BaseContext
    {
        public ObjectResult<Nullable<int>> import_spGeneric417RailCarStageUpdate(Nullable<int> generic417RailCarStageUpdateID, string transactionSetPurposeCode, string transportationMethodTypeCode, string shipmentMethodOfPayment, string standardCarrierAlphaCode, string weightUnitCode, string shipmentQualifier, string sectionSevenCode, string shipmentWeightCode, string billingCode, string referenceIdentificationQualifier, string referenceIdentification, string departureDate, string departureTime, string departureTimeCode, string releaseDate, string releaseTime, string releaseTimeCode, string equipmentInitial, string equipmentNumber, string weight, string waybillNumber, string waybillDate, string originStationFreightStationAccountingCode, string originStationCityName, string originStationStateOrProvinceCode, string originStationSPLC, string destinationStationFreightStationAccountingCode, string destinationStationCityName, string destinationStationStateOrProvince, string destinationStationSPLC, string shipperName, string shipperIdentificationCodeQualifier, string shipperIdentificationCode, string shipperAddress, string shipperCityName, string shipperStateOrProvinceCode, string shipperPostalCode, string shipperLocationQualifier, string shipperLocationIdentifier, string shipperContactFunctionCode, string shipperCommunicationNumberQualifier, string shipperCommunicationNumber, string consigneeName, string consigneeIdentificationCodeQualifier, string consigneeIdentificationCode, string consigneeAddress, string consigneeCityName, string consigneeStateOrProvince, string consigneePostalCode, string consigneeLocationQualifier, string consigneeLocationIdentifier, string consigneeContactFunctionCode, string consigneeCommunicationNumberQualifier, string consigneeCommunicationNumber, string pFName, string pFIdentificationCodeQualifier, string pFIdentificationCode, string pFAddress, string pFCityName, string pFStateOrProvince, string pFPostalCode, string pFLocationQualifier, string pFLocationIdentifier, string pFContactFunctionCode, string pFCommunicationNumberQualifier, string pFCommunicationNumber, string shipFromName, string shipFromIdentificationCodeQualifier, string shipFromIdentificationCode, string shipFromAddress, string shipFromCityName, string shipFromStateOrProvince, string shipFromPostalCode, string shipFromLocationQualifier, string shipFromLocationIdentifier, string shipFromContactFunctionCode, string shipFromCommunicationNumberQualifier, string shipFromCommunicationNumber, string ultimateConsigneeName, string ultimateConsigneeIdentificationCodeQualifier, string ultimateConsigneeIdentificationCode, string ultimateConsigneeAddress, string ultimateConsigneeCityName, string ultimateConsigneeStateOrProvince, string ultimateConsigneePostalCode, string ultimateConsigneeLocationQualifier, string ultimateConsigneeLocationIdentifier, string ultimateConsigneeContactFunctionCode, string ultimateConsigneeCommunicationNumberQualifier, string ultimateConsigneeCommunicationNumber, string routeStandardCarrierAlphaCode, string routingSequenceCode, string ladingLineItemNumber, string ladingDescription, string referenceIdQualifier, string referenceIdentifier, string tariffAgencyCode, string issuingCarrierIdentifier, string weightQualifier, string tareWeight, string equipmentDescriptionCode, string equipmentLength, string tareQualifierCode, string carTypeCode)
        {
            var generic417RailCarStageUpdateIDParameter = generic417RailCarStageUpdateID.HasValue ?
                new ObjectParameter("Generic417RailCarStageUpdateID", generic417RailCarStageUpdateID) :
                new ObjectParameter("Generic417RailCarStageUpdateID", typeof(int));
    
            var transactionSetPurposeCodeParameter = transactionSetPurposeCode != null ?
                new ObjectParameter("TransactionSetPurposeCode", transactionSetPurposeCode) :
                new ObjectParameter("TransactionSetPurposeCode", typeof(string));
    
            var transportationMethodTypeCodeParameter = transportationMethodTypeCode != null ?
                new ObjectParameter("TransportationMethodTypeCode", transportationMethodTypeCode) :
                new ObjectParameter("TransportationMethodTypeCode", typeof(string));
    
            var shipmentMethodOfPaymentParameter = shipmentMethodOfPayment != null ?
                new ObjectParameter("ShipmentMethodOfPayment", shipmentMethodOfPayment) :
                new ObjectParameter("ShipmentMethodOfPayment", typeof(string));
    
            var standardCarrierAlphaCodeParameter = standardCarrierAlphaCode != null ?
                new ObjectParameter("StandardCarrierAlphaCode", standardCarrierAlphaCode) :
                new ObjectParameter("StandardCarrierAlphaCode", typeof(string));
    
            var weightUnitCodeParameter = weightUnitCode != null ?
                new ObjectParameter("WeightUnitCode", weightUnitCode) :
                new ObjectParameter("WeightUnitCode", typeof(string));
    
            var shipmentQualifierParameter = shipmentQualifier != null ?
                new ObjectParameter("ShipmentQualifier", shipmentQualifier) :
                new ObjectParameter("ShipmentQualifier", typeof(string));
    
            var sectionSevenCodeParameter = sectionSevenCode != null ?
                new ObjectParameter("SectionSevenCode", sectionSevenCode) :
                new ObjectParameter("SectionSevenCode", typeof(string));
    
            var shipmentWeightCodeParameter = shipmentWeightCode != null ?
                new ObjectParameter("ShipmentWeightCode", shipmentWeightCode) :
                new ObjectParameter("ShipmentWeightCode", typeof(string));
    
            var billingCodeParameter = billingCode != null ?
                new ObjectParameter("BillingCode", billingCode) :
                new ObjectParameter("BillingCode", typeof(string));
    
            var referenceIdentificationQualifierParameter = referenceIdentificationQualifier != null ?
                new ObjectParameter("ReferenceIdentificationQualifier", referenceIdentificationQualifier) :
                new ObjectParameter("ReferenceIdentificationQualifier", typeof(string));
    
            var referenceIdentificationParameter = referenceIdentification != null ?
                new ObjectParameter("ReferenceIdentification", referenceIdentification) :
                new ObjectParameter("ReferenceIdentification", typeof(string));
    
            var departureDateParameter = departureDate != null ?
                new ObjectParameter("DepartureDate", departureDate) :
                new ObjectParameter("DepartureDate", typeof(string));
    
            var departureTimeParameter = departureTime != null ?
                new ObjectParameter("DepartureTime", departureTime) :
                new ObjectParameter("DepartureTime", typeof(string));
    
            var departureTimeCodeParameter = departureTimeCode != null ?
                new ObjectParameter("DepartureTimeCode", departureTimeCode) :
                new ObjectParameter("DepartureTimeCode", typeof(string));
    
            var releaseDateParameter = releaseDate != null ?
                new ObjectParameter("ReleaseDate", releaseDate) :
                new ObjectParameter("ReleaseDate", typeof(string));
    
            var releaseTimeParameter = releaseTime != null ?
                new ObjectParameter("ReleaseTime", releaseTime) :
                new ObjectParameter("ReleaseTime", typeof(string));
    
            var releaseTimeCodeParameter = releaseTimeCode != null ?
                new ObjectParameter("ReleaseTimeCode", releaseTimeCode) :
                new ObjectParameter("ReleaseTimeCode", typeof(string));
    
            var equipmentInitialParameter = equipmentInitial != null ?
                new ObjectParameter("EquipmentInitial", equipmentInitial) :
                new ObjectParameter("EquipmentInitial", typeof(string));
    
            var equipmentNumberParameter = equipmentNumber != null ?
                new ObjectParameter("EquipmentNumber", equipmentNumber) :
                new ObjectParameter("EquipmentNumber", typeof(string));
    
            var weightParameter = weight != null ?
                new ObjectParameter("Weight", weight) :
                new ObjectParameter("Weight", typeof(string));
    
            var waybillNumberParameter = waybillNumber != null ?
                new ObjectParameter("WaybillNumber", waybillNumber) :
                new ObjectParameter("WaybillNumber", typeof(string));
    
            var waybillDateParameter = waybillDate != null ?
                new ObjectParameter("WaybillDate", waybillDate) :
                new ObjectParameter("WaybillDate", typeof(string));
    
            var originStationFreightStationAccountingCodeParameter = originStationFreightStationAccountingCode != null ?
                new ObjectParameter("OriginStationFreightStationAccountingCode", originStationFreightStationAccountingCode) :
                new ObjectParameter("OriginStationFreightStationAccountingCode", typeof(string));
    
            var originStationCityNameParameter = originStationCityName != null ?
                new ObjectParameter("OriginStationCityName", originStationCityName) :
                new ObjectParameter("OriginStationCityName", typeof(string));
    
            var originStationStateOrProvinceCodeParameter = originStationStateOrProvinceCode != null ?
                new ObjectParameter("OriginStationStateOrProvinceCode", originStationStateOrProvinceCode) :
                new ObjectParameter("OriginStationStateOrProvinceCode", typeof(string));
    
            var originStationSPLCParameter = originStationSPLC != null ?
                new ObjectParameter("OriginStationSPLC", originStationSPLC) :
                new ObjectParameter("OriginStationSPLC", typeof(string));
    
            var destinationStationFreightStationAccountingCodeParameter = destinationStationFreightStationAccountingCode != null ?
                new ObjectParameter("DestinationStationFreightStationAccountingCode", destinationStationFreightStationAccountingCode) :
                new ObjectParameter("DestinationStationFreightStationAccountingCode", typeof(string));
    
            var destinationStationCityNameParameter = destinationStationCityName != null ?
                new ObjectParameter("DestinationStationCityName", destinationStationCityName) :
                new ObjectParameter("DestinationStationCityName", typeof(string));
    
            var destinationStationStateOrProvinceParameter = destinationStationStateOrProvince != null ?
                new ObjectParameter("DestinationStationStateOrProvince", destinationStationStateOrProvince) :
                new ObjectParameter("DestinationStationStateOrProvince", typeof(string));
    
            var destinationStationSPLCParameter = destinationStationSPLC != null ?
                new ObjectParameter("DestinationStationSPLC", destinationStationSPLC) :
                new ObjectParameter("DestinationStationSPLC", typeof(string));
    
            var shipperNameParameter = shipperName != null ?
                new ObjectParameter("ShipperName", shipperName) :
                new ObjectParameter("ShipperName", typeof(string));
    
            var shipperIdentificationCodeQualifierParameter = shipperIdentificationCodeQualifier != null ?
                new ObjectParameter("ShipperIdentificationCodeQualifier", shipperIdentificationCodeQualifier) :
                new ObjectParameter("ShipperIdentificationCodeQualifier", typeof(string));
    
            var shipperIdentificationCodeParameter = shipperIdentificationCode != null ?
                new ObjectParameter("ShipperIdentificationCode", shipperIdentificationCode) :
                new ObjectParameter("ShipperIdentificationCode", typeof(string));
    
            var shipperAddressParameter = shipperAddress != null ?
                new ObjectParameter("ShipperAddress", shipperAddress) :
                new ObjectParameter("ShipperAddress", typeof(string));
    
            var shipperCityNameParameter = shipperCityName != null ?
                new ObjectParameter("ShipperCityName", shipperCityName) :
                new ObjectParameter("ShipperCityName", typeof(string));
    
            var shipperStateOrProvinceCodeParameter = shipperStateOrProvinceCode != null ?
                new ObjectParameter("ShipperStateOrProvinceCode", shipperStateOrProvinceCode) :
                new ObjectParameter("ShipperStateOrProvinceCode", typeof(string));
    
            var shipperPostalCodeParameter = shipperPostalCode != null ?
                new ObjectParameter("ShipperPostalCode", shipperPostalCode) :
                new ObjectParameter("ShipperPostalCode", typeof(string));
    
            var shipperLocationQualifierParameter = shipperLocationQualifier != null ?
                new ObjectParameter("ShipperLocationQualifier", shipperLocationQualifier) :
                new ObjectParameter("ShipperLocationQualifier", typeof(string));
    
            var shipperLocationIdentifierParameter = shipperLocationIdentifier != null ?
                new ObjectParameter("ShipperLocationIdentifier", shipperLocationIdentifier) :
                new ObjectParameter("ShipperLocationIdentifier", typeof(string));
    
            var shipperContactFunctionCodeParameter = shipperContactFunctionCode != null ?
                new ObjectParameter("ShipperContactFunctionCode", shipperContactFunctionCode) :
                new ObjectParameter("ShipperContactFunctionCode", typeof(string));
    
            var shipperCommunicationNumberQualifierParameter = shipperCommunicationNumberQualifier != null ?
                new ObjectParameter("ShipperCommunicationNumberQualifier", shipperCommunicationNumberQualifier) :
                new ObjectParameter("ShipperCommunicationNumberQualifier", typeof(string));
    
            var shipperCommunicationNumberParameter = shipperCommunicationNumber != null ?
                new ObjectParameter("ShipperCommunicationNumber", shipperCommunicationNumber) :
                new ObjectParameter("ShipperCommunicationNumber", typeof(string));
    
            var consigneeNameParameter = consigneeName != null ?
                new ObjectParameter("ConsigneeName", consigneeName) :
                new ObjectParameter("ConsigneeName", typeof(string));
    
            var consigneeIdentificationCodeQualifierParameter = consigneeIdentificationCodeQualifier != null ?
                new ObjectParameter("ConsigneeIdentificationCodeQualifier", consigneeIdentificationCodeQualifier) :
                new ObjectParameter("ConsigneeIdentificationCodeQualifier", typeof(string));
    
            var consigneeIdentificationCodeParameter = consigneeIdentificationCode != null ?
                new ObjectParameter("ConsigneeIdentificationCode", consigneeIdentificationCode) :
                new ObjectParameter("ConsigneeIdentificationCode", typeof(string));
    
            var consigneeAddressParameter = consigneeAddress != null ?
                new ObjectParameter("ConsigneeAddress", consigneeAddress) :
                new ObjectParameter("ConsigneeAddress", typeof(string));
    
            var consigneeCityNameParameter = consigneeCityName != null ?
                new ObjectParameter("ConsigneeCityName", consigneeCityName) :
                new ObjectParameter("ConsigneeCityName", typeof(string));
    
            var consigneeStateOrProvinceParameter = consigneeStateOrProvince != null ?
                new ObjectParameter("ConsigneeStateOrProvince", consigneeStateOrProvince) :
                new ObjectParameter("ConsigneeStateOrProvince", typeof(string));
    
            var consigneePostalCodeParameter = consigneePostalCode != null ?
                new ObjectParameter("ConsigneePostalCode", consigneePostalCode) :
                new ObjectParameter("ConsigneePostalCode", typeof(string));
    
            var consigneeLocationQualifierParameter = consigneeLocationQualifier != null ?
                new ObjectParameter("ConsigneeLocationQualifier", consigneeLocationQualifier) :
                new ObjectParameter("ConsigneeLocationQualifier", typeof(string));
    
            var consigneeLocationIdentifierParameter = consigneeLocationIdentifier != null ?
                new ObjectParameter("ConsigneeLocationIdentifier", consigneeLocationIdentifier) :
                new ObjectParameter("ConsigneeLocationIdentifier", typeof(string));
    
            var consigneeContactFunctionCodeParameter = consigneeContactFunctionCode != null ?
                new ObjectParameter("ConsigneeContactFunctionCode", consigneeContactFunctionCode) :
                new ObjectParameter("ConsigneeContactFunctionCode", typeof(string));
    
            var consigneeCommunicationNumberQualifierParameter = consigneeCommunicationNumberQualifier != null ?
                new ObjectParameter("ConsigneeCommunicationNumberQualifier", consigneeCommunicationNumberQualifier) :
                new ObjectParameter("ConsigneeCommunicationNumberQualifier", typeof(string));
    
            var consigneeCommunicationNumberParameter = consigneeCommunicationNumber != null ?
                new ObjectParameter("ConsigneeCommunicationNumber", consigneeCommunicationNumber) :
                new ObjectParameter("ConsigneeCommunicationNumber", typeof(string));
    
            var pFNameParameter = pFName != null ?
                new ObjectParameter("PFName", pFName) :
                new ObjectParameter("PFName", typeof(string));
    
            var pFIdentificationCodeQualifierParameter = pFIdentificationCodeQualifier != null ?
                new ObjectParameter("PFIdentificationCodeQualifier", pFIdentificationCodeQualifier) :
                new ObjectParameter("PFIdentificationCodeQualifier", typeof(string));
    
            var pFIdentificationCodeParameter = pFIdentificationCode != null ?
                new ObjectParameter("PFIdentificationCode", pFIdentificationCode) :
                new ObjectParameter("PFIdentificationCode", typeof(string));
    
            var pFAddressParameter = pFAddress != null ?
                new ObjectParameter("PFAddress", pFAddress) :
                new ObjectParameter("PFAddress", typeof(string));
    
            var pFCityNameParameter = pFCityName != null ?
                new ObjectParameter("PFCityName", pFCityName) :
                new ObjectParameter("PFCityName", typeof(string));
    
            var pFStateOrProvinceParameter = pFStateOrProvince != null ?
                new ObjectParameter("PFStateOrProvince", pFStateOrProvince) :
                new ObjectParameter("PFStateOrProvince", typeof(string));
    
            var pFPostalCodeParameter = pFPostalCode != null ?
                new ObjectParameter("PFPostalCode", pFPostalCode) :
                new ObjectParameter("PFPostalCode", typeof(string));
    
            var pFLocationQualifierParameter = pFLocationQualifier != null ?
                new ObjectParameter("PFLocationQualifier", pFLocationQualifier) :
                new ObjectParameter("PFLocationQualifier", typeof(string));
    
            var pFLocationIdentifierParameter = pFLocationIdentifier != null ?
                new ObjectParameter("PFLocationIdentifier", pFLocationIdentifier) :
                new ObjectParameter("PFLocationIdentifier", typeof(string));
    
            var pFContactFunctionCodeParameter = pFContactFunctionCode != null ?
                new ObjectParameter("PFContactFunctionCode", pFContactFunctionCode) :
                new ObjectParameter("PFContactFunctionCode", typeof(string));
    
            var pFCommunicationNumberQualifierParameter = pFCommunicationNumberQualifier != null ?
                new ObjectParameter("PFCommunicationNumberQualifier", pFCommunicationNumberQualifier) :
                new ObjectParameter("PFCommunicationNumberQualifier", typeof(string));
    
            var pFCommunicationNumberParameter = pFCommunicationNumber != null ?
                new ObjectParameter("PFCommunicationNumber", pFCommunicationNumber) :
                new ObjectParameter("PFCommunicationNumber", typeof(string));
    
            var shipFromNameParameter = shipFromName != null ?
                new ObjectParameter("ShipFromName", shipFromName) :
                new ObjectParameter("ShipFromName", typeof(string));
    
            var shipFromIdentificationCodeQualifierParameter = shipFromIdentificationCodeQualifier != null ?
                new ObjectParameter("ShipFromIdentificationCodeQualifier", shipFromIdentificationCodeQualifier) :
                new ObjectParameter("ShipFromIdentificationCodeQualifier", typeof(string));
    
            var shipFromIdentificationCodeParameter = shipFromIdentificationCode != null ?
                new ObjectParameter("ShipFromIdentificationCode", shipFromIdentificationCode) :
                new ObjectParameter("ShipFromIdentificationCode", typeof(string));
    
            var shipFromAddressParameter = shipFromAddress != null ?
                new ObjectParameter("ShipFromAddress", shipFromAddress) :
                new ObjectParameter("ShipFromAddress", typeof(string));
    
            var shipFromCityNameParameter = shipFromCityName != null ?
                new ObjectParameter("ShipFromCityName", shipFromCityName) :
                new ObjectParameter("ShipFromCityName", typeof(string));
    
            var shipFromStateOrProvinceParameter = shipFromStateOrProvince != null ?
                new ObjectParameter("ShipFromStateOrProvince", shipFromStateOrProvince) :
                new ObjectParameter("ShipFromStateOrProvince", typeof(string));
    
            var shipFromPostalCodeParameter = shipFromPostalCode != null ?
                new ObjectParameter("ShipFromPostalCode", shipFromPostalCode) :
                new ObjectParameter("ShipFromPostalCode", typeof(string));
    
            var shipFromLocationQualifierParameter = shipFromLocationQualifier != null ?
                new ObjectParameter("ShipFromLocationQualifier", shipFromLocationQualifier) :
                new ObjectParameter("ShipFromLocationQualifier", typeof(string));
    
            var shipFromLocationIdentifierParameter = shipFromLocationIdentifier != null ?
                new ObjectParameter("ShipFromLocationIdentifier", shipFromLocationIdentifier) :
                new ObjectParameter("ShipFromLocationIdentifier", typeof(string));
    
            var shipFromContactFunctionCodeParameter = shipFromContactFunctionCode != null ?
                new ObjectParameter("ShipFromContactFunctionCode", shipFromContactFunctionCode) :
                new ObjectParameter("ShipFromContactFunctionCode", typeof(string));
    
            var shipFromCommunicationNumberQualifierParameter = shipFromCommunicationNumberQualifier != null ?
                new ObjectParameter("ShipFromCommunicationNumberQualifier", shipFromCommunicationNumberQualifier) :
                new ObjectParameter("ShipFromCommunicationNumberQualifier", typeof(string));
    
            var shipFromCommunicationNumberParameter = shipFromCommunicationNumber != null ?
                new ObjectParameter("ShipFromCommunicationNumber", shipFromCommunicationNumber) :
                new ObjectParameter("ShipFromCommunicationNumber", typeof(string));
    
            var ultimateConsigneeNameParameter = ultimateConsigneeName != null ?
                new ObjectParameter("UltimateConsigneeName", ultimateConsigneeName) :
                new ObjectParameter("UltimateConsigneeName", typeof(string));
    
            var ultimateConsigneeIdentificationCodeQualifierParameter = ultimateConsigneeIdentificationCodeQualifier != null ?
                new ObjectParameter("UltimateConsigneeIdentificationCodeQualifier", ultimateConsigneeIdentificationCodeQualifier) :
                new ObjectParameter("UltimateConsigneeIdentificationCodeQualifier", typeof(string));
    
            var ultimateConsigneeIdentificationCodeParameter = ultimateConsigneeIdentificationCode != null ?
                new ObjectParameter("UltimateConsigneeIdentificationCode", ultimateConsigneeIdentificationCode) :
                new ObjectParameter("UltimateConsigneeIdentificationCode", typeof(string));
    
            var ultimateConsigneeAddressParameter = ultimateConsigneeAddress != null ?
                new ObjectParameter("UltimateConsigneeAddress", ultimateConsigneeAddress) :
                new ObjectParameter("UltimateConsigneeAddress", typeof(string));
    
            var ultimateConsigneeCityNameParameter = ultimateConsigneeCityName != null ?
                new ObjectParameter("UltimateConsigneeCityName", ultimateConsigneeCityName) :
                new ObjectParameter("UltimateConsigneeCityName", typeof(string));
    
            var ultimateConsigneeStateOrProvinceParameter = ultimateConsigneeStateOrProvince != null ?
                new ObjectParameter("UltimateConsigneeStateOrProvince", ultimateConsigneeStateOrProvince) :
                new ObjectParameter("UltimateConsigneeStateOrProvince", typeof(string));
    
            var ultimateConsigneePostalCodeParameter = ultimateConsigneePostalCode != null ?
                new ObjectParameter("UltimateConsigneePostalCode", ultimateConsigneePostalCode) :
                new ObjectParameter("UltimateConsigneePostalCode", typeof(string));
    
            var ultimateConsigneeLocationQualifierParameter = ultimateConsigneeLocationQualifier != null ?
                new ObjectParameter("UltimateConsigneeLocationQualifier", ultimateConsigneeLocationQualifier) :
                new ObjectParameter("UltimateConsigneeLocationQualifier", typeof(string));
    
            var ultimateConsigneeLocationIdentifierParameter = ultimateConsigneeLocationIdentifier != null ?
                new ObjectParameter("UltimateConsigneeLocationIdentifier", ultimateConsigneeLocationIdentifier) :
                new ObjectParameter("UltimateConsigneeLocationIdentifier", typeof(string));
    
            var ultimateConsigneeContactFunctionCodeParameter = ultimateConsigneeContactFunctionCode != null ?
                new ObjectParameter("UltimateConsigneeContactFunctionCode", ultimateConsigneeContactFunctionCode) :
                new ObjectParameter("UltimateConsigneeContactFunctionCode", typeof(string));
    
            var ultimateConsigneeCommunicationNumberQualifierParameter = ultimateConsigneeCommunicationNumberQualifier != null ?
                new ObjectParameter("UltimateConsigneeCommunicationNumberQualifier", ultimateConsigneeCommunicationNumberQualifier) :
                new ObjectParameter("UltimateConsigneeCommunicationNumberQualifier", typeof(string));
    
            var ultimateConsigneeCommunicationNumberParameter = ultimateConsigneeCommunicationNumber != null ?
                new ObjectParameter("UltimateConsigneeCommunicationNumber", ultimateConsigneeCommunicationNumber) :
                new ObjectParameter("UltimateConsigneeCommunicationNumber", typeof(string));
    
            var routeStandardCarrierAlphaCodeParameter = routeStandardCarrierAlphaCode != null ?
                new ObjectParameter("RouteStandardCarrierAlphaCode", routeStandardCarrierAlphaCode) :
                new ObjectParameter("RouteStandardCarrierAlphaCode", typeof(string));
    
            var routingSequenceCodeParameter = routingSequenceCode != null ?
                new ObjectParameter("RoutingSequenceCode", routingSequenceCode) :
                new ObjectParameter("RoutingSequenceCode", typeof(string));
    
            var ladingLineItemNumberParameter = ladingLineItemNumber != null ?
                new ObjectParameter("LadingLineItemNumber", ladingLineItemNumber) :
                new ObjectParameter("LadingLineItemNumber", typeof(string));
    
            var ladingDescriptionParameter = ladingDescription != null ?
                new ObjectParameter("LadingDescription", ladingDescription) :
                new ObjectParameter("LadingDescription", typeof(string));
    
            var referenceIdQualifierParameter = referenceIdQualifier != null ?
                new ObjectParameter("ReferenceIdQualifier", referenceIdQualifier) :
                new ObjectParameter("ReferenceIdQualifier", typeof(string));
    
            var referenceIdentifierParameter = referenceIdentifier != null ?
                new ObjectParameter("ReferenceIdentifier", referenceIdentifier) :
                new ObjectParameter("ReferenceIdentifier", typeof(string));
    
            var tariffAgencyCodeParameter = tariffAgencyCode != null ?
                new ObjectParameter("TariffAgencyCode", tariffAgencyCode) :
                new ObjectParameter("TariffAgencyCode", typeof(string));
    
            var issuingCarrierIdentifierParameter = issuingCarrierIdentifier != null ?
                new ObjectParameter("IssuingCarrierIdentifier", issuingCarrierIdentifier) :
                new ObjectParameter("IssuingCarrierIdentifier", typeof(string));
    
            var weightQualifierParameter = weightQualifier != null ?
                new ObjectParameter("WeightQualifier", weightQualifier) :
                new ObjectParameter("WeightQualifier", typeof(string));
    
            var tareWeightParameter = tareWeight != null ?
                new ObjectParameter("TareWeight", tareWeight) :
                new ObjectParameter("TareWeight", typeof(string));
    
            var equipmentDescriptionCodeParameter = equipmentDescriptionCode != null ?
                new ObjectParameter("EquipmentDescriptionCode", equipmentDescriptionCode) :
                new ObjectParameter("EquipmentDescriptionCode", typeof(string));
    
            var equipmentLengthParameter = equipmentLength != null ?
                new ObjectParameter("EquipmentLength", equipmentLength) :
                new ObjectParameter("EquipmentLength", typeof(string));
    
            var tareQualifierCodeParameter = tareQualifierCode != null ?
                new ObjectParameter("TareQualifierCode", tareQualifierCode) :
                new ObjectParameter("TareQualifierCode", typeof(string));
    
            var carTypeCodeParameter = carTypeCode != null ?
                new ObjectParameter("CarTypeCode", carTypeCode) :
                new ObjectParameter("CarTypeCode", typeof(string));
            return this.ExecuteFunction<Nullable<int>>("import_spGeneric417RailCarStageUpdate", generic417RailCarStageUpdateIDParameter, transactionSetPurposeCodeParameter, transportationMethodTypeCodeParameter, shipmentMethodOfPaymentParameter, standardCarrierAlphaCodeParameter, weightUnitCodeParameter, shipmentQualifierParameter, sectionSevenCodeParameter, shipmentWeightCodeParameter, billingCodeParameter, referenceIdentificationQualifierParameter, referenceIdentificationParameter, departureDateParameter, departureTimeParameter, departureTimeCodeParameter, releaseDateParameter, releaseTimeParameter, releaseTimeCodeParameter, equipmentInitialParameter, equipmentNumberParameter, weightParameter, waybillNumberParameter, waybillDateParameter, originStationFreightStationAccountingCodeParameter, originStationCityNameParameter, originStationStateOrProvinceCodeParameter, originStationSPLCParameter, destinationStationFreightStationAccountingCodeParameter, destinationStationCityNameParameter, destinationStationStateOrProvinceParameter, destinationStationSPLCParameter, shipperNameParameter, shipperIdentificationCodeQualifierParameter, shipperIdentificationCodeParameter, shipperAddressParameter, shipperCityNameParameter, shipperStateOrProvinceCodeParameter, shipperPostalCodeParameter, shipperLocationQualifierParameter, shipperLocationIdentifierParameter, shipperContactFunctionCodeParameter, shipperCommunicationNumberQualifierParameter, shipperCommunicationNumberParameter, consigneeNameParameter, consigneeIdentificationCodeQualifierParameter, consigneeIdentificationCodeParameter, consigneeAddressParameter, consigneeCityNameParameter, consigneeStateOrProvinceParameter, consigneePostalCodeParameter, consigneeLocationQualifierParameter, consigneeLocationIdentifierParameter, consigneeContactFunctionCodeParameter, consigneeCommunicationNumberQualifierParameter, consigneeCommunicationNumberParameter, pFNameParameter, pFIdentificationCodeQualifierParameter, pFIdentificationCodeParameter, pFAddressParameter, pFCityNameParameter, pFStateOrProvinceParameter, pFPostalCodeParameter, pFLocationQualifierParameter, pFLocationIdentifierParameter, pFContactFunctionCodeParameter, pFCommunicationNumberQualifierParameter, pFCommunicationNumberParameter, shipFromNameParameter, shipFromIdentificationCodeQualifierParameter, shipFromIdentificationCodeParameter, shipFromAddressParameter, shipFromCityNameParameter, shipFromStateOrProvinceParameter, shipFromPostalCodeParameter, shipFromLocationQualifierParameter, shipFromLocationIdentifierParameter, shipFromContactFunctionCodeParameter, shipFromCommunicationNumberQualifierParameter, shipFromCommunicationNumberParameter, ultimateConsigneeNameParameter, ultimateConsigneeIdentificationCodeQualifierParameter, ultimateConsigneeIdentificationCodeParameter, ultimateConsigneeAddressParameter, ultimateConsigneeCityNameParameter, ultimateConsigneeStateOrProvinceParameter, ultimateConsigneePostalCodeParameter, ultimateConsigneeLocationQualifierParameter, ultimateConsigneeLocationIdentifierParameter, ultimateConsigneeContactFunctionCodeParameter, ultimateConsigneeCommunicationNumberQualifierParameter, ultimateConsigneeCommunicationNumberParameter, routeStandardCarrierAlphaCodeParameter, routingSequenceCodeParameter, ladingLineItemNumberParameter, ladingDescriptionParameter, referenceIdQualifierParameter, referenceIdentifierParameter, tariffAgencyCodeParameter, issuingCarrierIdentifierParameter, weightQualifierParameter, tareWeightParameter, equipmentDescriptionCodeParameter, equipmentLengthParameter, tareQualifierCodeParameter, carTypeCodeParameter);
        }
    }
}
