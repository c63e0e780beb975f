/*
 * Gives the EDIFVSCMSEntities partial class a flat set of import methods, each of which passes its
 * arguments straight to the same-named method on EDIFVSCMS_Import_Entities_Instance and hands back
 * that call's ObjectResult without reading, copying or wrapping it. Most inserts return
 * ObjectResult<decimal?>, while the rail-car update and the begin/end processing pair return
 * ObjectResult<int?>. The select methods return typed result rows, and most of them take only a
 * maxRetryCount. No method here validates, converts or catches anything, so nulls go through as
 * they are and any exception from the callee reaches the caller unchanged. An ObjectResult can be
 * enumerated only once, so a caller that needs the rows twice must copy them first.
 */
using System;
using System.Data.Objects;

namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    public partial class EDIFVSCMSEntities : IDisposable
    {
        /// <summary>
        /// Forwards every argument by position to the same-named method on
        /// EDIFVSCMS_Import_Entities_Instance and returns its ObjectResult unchanged. Nearly all of
        /// these parameters are strings, so if two are swapped here or in the callee the code still
        /// compiles and the values go into the wrong columns. Keep this list in exactly the
        /// callee's order when a column is added or removed. Dates, times, weights and lengths are
        /// passed as raw text, and nothing in this layer parses or checks them. The decimal? result
        /// holds whatever single value the procedure selects. The ID parameters on the other
        /// methods are int?, so a caller that passes this result on as selrozo417RailCarStageID
        /// needs an explicit conversion.
        /// </summary>
        public ObjectResult<decimal?> Import_spSelrozo417RailCarStageInsert(string transactionSetPurposeCode, string transportationMethodTypeCode, string shipmentMethodOfPayment, string standardCarrierAlphaCode, string weightUnitCode, string shipmentQualifier, string sectionSevenCode, string shipmentWeightCode, string billingCode, string referenceIdentificationQualifier, string referenceIdentification, string departureDate, string departureTime, string departureTimeCode, string releaseDate, string releaseTime, string releaseTimeCode, string equipmentInitial, string equipmentNumber, string weight, string waybillNumber, string waybillDate, string originStationFreightStationAccountingCode, string originStationCityName, string originStationStateOrProvinceCode, string originStationSPLC, string destinationStationFreightStationAccountingCode, string destinationStationCityName, string destinationStationStateOrProvince, string destinationStationSPLC, string shipperName, string shipperIdentificationCodeQualifier, string shipperIdentificationCode, string shipperAddress, string shipperCityName, string shipperStateOrProvinceCode, string shipperPostalCode, string shipperLocationQualifier, string shipperLocationIdentifier, string shipperContactFunctionCode, string shipperCommunicationNumberQualifier, string shipperCommunicationNumber, string consigneeName, string consigneeIdentificationCodeQualifier, string consigneeIdentificationCode, string consigneeAddress, string consigneeCityName, string consigneeStateOrProvince, string consigneePostalCode, string consigneeLocationQualifier, string consigneeLocationIdentifier, string consigneeContactFunctionCode, string consigneeCommunicationNumberQualifier, string consigneeCommunicationNumber, string pFName, string pFIdentificationCodeQualifier, string pFIdentificationCode, string pFAddress, string pFCityName, string pFStateOrProvince, string pFPostalCode, string pFLocationQualifier, string pFLocationIdentifier, string pFContactFunctionCode, string pFCommunicationNumberQualifier, string pFCommunicationNumber, string shipFromName, string shipFromIdentificationCodeQualifier, string shipFromIdentificationCode, string shipFromAddress, string shipFromCityName, string shipFromStateOrProvince, string shipFromPostalCode, string shipFromLocationQualifier, string shipFromLocationIdentifier, string shipFromContactFunctionCode, string shipFromCommunicationNumberQualifier, string shipFromCommunicationNumber, string ultimateConsigneeName, string ultimateConsigneeIdentificationCodeQualifier, string ultimateConsigneeIdentificationCode, string ultimateConsigneeAddress, string ultimateConsigneeCityName, string ultimateConsigneeStateOrProvince, string ultimateConsigneePostalCode, string ultimateConsigneeLocationQualifier, string ultimateConsigneeLocationIdentifier, string ultimateConsigneeContactFunctionCode, string ultimateConsigneeCommunicationNumberQualifier, string ultimateConsigneeCommunicationNumber, string routeStandardCarrierAlphaCode, string routingSequenceCode, string ladingLineItemNumber, string ladingDescription, string referenceIdQualifier, string referenceIdentifier, string tariffAgencyCode, string issuingCarrierIdentifier, string weightQualifier, string tareWeight, string equipmentDescriptionCode, string equipmentLength, string tareQualifierCode, string carTypeCode, int? eDIBatchID)
        {
            // eDIBatchID is the only non-string argument and comes last. When the decimal? this
            // returns is cast to int? for the other methods, C#'s explicit conversion applies:
            // null stays null, 12m becomes 12, 12.9m is truncated toward zero to 12, and a value
            // beyond the int range throws OverflowException.
            return EDIFVSCMS_Import_Entities_Instance.Import_spSelrozo417RailCarStageInsert(transactionSetPurposeCode, transportationMethodTypeCode, shipmentMethodOfPayment, standardCarrierAlphaCode, weightUnitCode, shipmentQualifier, sectionSevenCode, shipmentWeightCode, billingCode, referenceIdentificationQualifier, referenceIdentification, departureDate, departureTime, departureTimeCode, releaseDate, releaseTime, releaseTimeCode, equipmentInitial, equipmentNumber, weight, waybillNumber, waybillDate, originStationFreightStationAccountingCode, originStationCityName, originStationStateOrProvinceCode, originStationSPLC, destinationStationFreightStationAccountingCode, destinationStationCityName, destinationStationStateOrProvince, destinationStationSPLC, shipperName, shipperIdentificationCodeQualifier, shipperIdentificationCode, shipperAddress, shipperCityName, shipperStateOrProvinceCode, shipperPostalCode, shipperLocationQualifier, shipperLocationIdentifier, shipperContactFunctionCode, shipperCommunicationNumberQualifier, shipperCommunicationNumber, consigneeName, consigneeIdentificationCodeQualifier, consigneeIdentificationCode, consigneeAddress, consigneeCityName, consigneeStateOrProvince, consigneePostalCode, consigneeLocationQualifier, consigneeLocationIdentifier, consigneeContactFunctionCode, consigneeCommunicationNumberQualifier, consigneeCommunicationNumber, pFName, pFIdentificationCodeQualifier, pFIdentificationCode, pFAddress, pFCityName, pFStateOrProvince, pFPostalCode, pFLocationQualifier, pFLocationIdentifier, pFContactFunctionCode, pFCommunicationNumberQualifier, pFCommunicationNumber, shipFromName, shipFromIdentificationCodeQualifier, shipFromIdentificationCode, shipFromAddress, shipFromCityName, shipFromStateOrProvince, shipFromPostalCode, shipFromLocationQualifier, shipFromLocationIdentifier, shipFromContactFunctionCode, shipFromCommunicationNumberQualifier, shipFromCommunicationNumber, ultimateConsigneeName, ultimateConsigneeIdentificationCodeQualifier, ultimateConsigneeIdentificationCode, ultimateConsigneeAddress, ultimateConsigneeCityName, ultimateConsigneeStateOrProvince, ultimateConsigneePostalCode, ultimateConsigneeLocationQualifier, ultimateConsigneeLocationIdentifier, ultimateConsigneeContactFunctionCode, ultimateConsigneeCommunicationNumberQualifier, ultimateConsigneeCommunicationNumber, routeStandardCarrierAlphaCode, routingSequenceCode, ladingLineItemNumber, ladingDescription, referenceIdQualifier, referenceIdentifier, tariffAgencyCode, issuingCarrierIdentifier, weightQualifier, tareWeight, equipmentDescriptionCode, equipmentLength, tareQualifierCode, carTypeCode, eDIBatchID);
        }
        /// <summary>
        /// Reads one rail-car stage row by its int? key. A null key is forwarded as null, and
        /// whatever comes back in that case is decided by the callee, not here.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spSelrozo417RailCarStageSelectByID_Result> import_spSelrozo417RailCarStageSelectByID(int? selrozo417RailCarStageID)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spSelrozo417RailCarStageSelectByID(selrozo417RailCarStageID);
        }
        /// <summary>
        /// Attaches one vehicle to a rail-car stage row. selrozo417RailCarStageID is int?, while
        /// the rail-car insert returns decimal?, so the caller converts between the two.
        /// </summary>
        public ObjectResult<decimal?> import_spSelrozo417VehicleStageInsert(int? selrozo417RailCarStageID, string vIN, string vehicleDeckPositionCode, string dealerCode)
        {
            // As with the rail-car insert, the VIN, deck position and dealer code go through as
            // raw text, and nothing in this layer checks their length or format.
            return EDIFVSCMS_Import_Entities_Instance.import_spSelrozo417VehicleStageInsert(selrozo417RailCarStageID, vIN, vehicleDeckPositionCode, dealerCode);
        }
        /// <summary>
        /// Returns the rail-car stage rows that the callee selects as unprocessed. maxRetryCount is
        /// passed untouched, so this layer applies no default or limit when it is null or zero.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spSelrozo417RailCarSelectUnprocessedRecords_Result> import_spSelrozo417RailCarSelectUnprocessedRecords(int? maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spSelrozo417RailCarSelectUnprocessedRecords(maxRetryCount);
        }
        /// <summary>
        /// Takes the same int? rail-car stage key as the select-by-ID method above, so one key
        /// value serves both for reading the rail car and for reading its vehicles, with no
        /// conversion between them.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spSelrozo417VehiclesSelectByRailCarStageID_Result> import_spSelrozo417VehiclesSelectByRailCarStageID(int? selrozo417RailCarStageID)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spSelrozo417VehiclesSelectByRailCarStageID(selrozo417RailCarStageID);
        }
        /// <summary>
        /// Takes the rail-car key first, then the insert's string list in the same order but
        /// without eDIBatchID, and returns int? rather than the insert's decimal?. When a column is
        /// added, it has to go into the insert, this update and both callee signatures at the same
        /// position. Otherwise the later values shift into the wrong columns without any compile
        /// error.
        /// </summary>
        public ObjectResult<int?> import_spSelrozo417RailCarStageUpdate(int? selrozo417RailCarStageID, string transactionSetPurposeCode, string transportationMethodTypeCode, string shipmentMethodOfPayment, string standardCarrierAlphaCode, string weightUnitCode, string shipmentQualifier, string sectionSevenCode, string shipmentWeightCode, string billingCode, string referenceIdentificationQualifier, string referenceIdentification, string departureDate, string departureTime, string departureTimeCode, string releaseDate, string releaseTime, string releaseTimeCode, string equipmentInitial, string equipmentNumber, string weight, string waybillNumber, string waybillDate, string originStationFreightStationAccountingCode, string originStationCityName, string originStationStateOrProvinceCode, string originStationSPLC, string destinationStationFreightStationAccountingCode, string destinationStationCityName, string destinationStationStateOrProvince, string destinationStationSPLC, string shipperName, string shipperIdentificationCodeQualifier, string shipperIdentificationCode, string shipperAddress, string shipperCityName, string shipperStateOrProvinceCode, string shipperPostalCode, string shipperLocationQualifier, string shipperLocationIdentifier, string shipperContactFunctionCode, string shipperCommunicationNumberQualifier, string shipperCommunicationNumber, string consigneeName, string consigneeIdentificationCodeQualifier, string consigneeIdentificationCode, string consigneeAddress, string consigneeCityName, string consigneeStateOrProvince, string consigneePostalCode, string consigneeLocationQualifier, string consigneeLocationIdentifier, string consigneeContactFunctionCode, string consigneeCommunicationNumberQualifier, string consigneeCommunicationNumber, string pFName, string pFIdentificationCodeQualifier, string pFIdentificationCode, string pFAddress, string pFCityName, string pFStateOrProvince, string pFPostalCode, string pFLocationQualifier, string pFLocationIdentifier, string pFContactFunctionCode, string pFCommunicationNumberQualifier, string pFCommunicationNumber, string shipFromName, string shipFromIdentificationCodeQualifier, string shipFromIdentificationCode, string shipFromAddress, string shipFromCityName, string shipFromStateOrProvince, string shipFromPostalCode, string shipFromLocationQualifier, string shipFromLocationIdentifier, string shipFromContactFunctionCode, string shipFromCommunicationNumberQualifier, string shipFromCommunicationNumber, string ultimateConsigneeName, string ultimateConsigneeIdentificationCodeQualifier, string ultimateConsigneeIdentificationCode, string ultimateConsigneeAddress, string ultimateConsigneeCityName, string ultimateConsigneeStateOrProvince, string ultimateConsigneePostalCode, string ultimateConsigneeLocationQualifier, string ultimateConsigneeLocationIdentifier, string ultimateConsigneeContactFunctionCode, string ultimateConsigneeCommunicationNumberQualifier, string ultimateConsigneeCommunicationNumber, string routeStandardCarrierAlphaCode, string routingSequenceCode, string ladingLineItemNumber, string ladingDescription, string referenceIdQualifier, string referenceIdentifier, string tariffAgencyCode, string issuingCarrierIdentifier, string weightQualifier, string tareWeight, string equipmentDescriptionCode, string equipmentLength, string tareQualifierCode, string carTypeCode)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spSelrozo417RailCarStageUpdate(selrozo417RailCarStageID, transactionSetPurposeCode, transportationMethodTypeCode, shipmentMethodOfPayment, standardCarrierAlphaCode, weightUnitCode, shipmentQualifier, sectionSevenCode, shipmentWeightCode, billingCode, referenceIdentificationQualifier, referenceIdentification, departureDate, departureTime, departureTimeCode, releaseDate, releaseTime, releaseTimeCode, equipmentInitial, equipmentNumber, weight, waybillNumber, waybillDate, originStationFreightStationAccountingCode, originStationCityName, originStationStateOrProvinceCode, originStationSPLC, destinationStationFreightStationAccountingCode, destinationStationCityName, destinationStationStateOrProvince, destinationStationSPLC, shipperName, shipperIdentificationCodeQualifier, shipperIdentificationCode, shipperAddress, shipperCityName, shipperStateOrProvinceCode, shipperPostalCode, shipperLocationQualifier, shipperLocationIdentifier, shipperContactFunctionCode, shipperCommunicationNumberQualifier, shipperCommunicationNumber, consigneeName, consigneeIdentificationCodeQualifier, consigneeIdentificationCode, consigneeAddress, consigneeCityName, consigneeStateOrProvince, consigneePostalCode, consigneeLocationQualifier, consigneeLocationIdentifier, consigneeContactFunctionCode, consigneeCommunicationNumberQualifier, consigneeCommunicationNumber, pFName, pFIdentificationCodeQualifier, pFIdentificationCode, pFAddress, pFCityName, pFStateOrProvince, pFPostalCode, pFLocationQualifier, pFLocationIdentifier, pFContactFunctionCode, pFCommunicationNumberQualifier, pFCommunicationNumber, shipFromName, shipFromIdentificationCodeQualifier, shipFromIdentificationCode, shipFromAddress, shipFromCityName, shipFromStateOrProvince, shipFromPostalCode, shipFromLocationQualifier, shipFromLocationIdentifier, shipFromContactFunctionCode, shipFromCommunicationNumberQualifier, shipFromCommunicationNumber, ultimateConsigneeName, ultimateConsigneeIdentificationCodeQualifier, ultimateConsigneeIdentificationCode, ultimateConsigneeAddress, ultimateConsigneeCityName, ultimateConsigneeStateOrProvince, ultimateConsigneePostalCode, ultimateConsigneeLocationQualifier, ultimateConsigneeLocationIdentifier, ultimateConsigneeContactFunctionCode, ultimateConsigneeCommunicationNumberQualifier, ultimateConsigneeCommunicationNumber, routeStandardCarrierAlphaCode, routingSequenceCode, ladingLineItemNumber, ladingDescription, referenceIdQualifier, referenceIdentifier, tariffAgencyCode, issuingCarrierIdentifier, weightQualifier, tareWeight, equipmentDescriptionCode, equipmentLength, tareQualifierCode, carTypeCode);
        }
        /// <summary>
        /// One method serves every stage table because the table is named by value: the schema,
        /// table and key-column names are plain strings, and the key value is an int?. A misspelled
        /// name still compiles and can only surface at run time.
        /// </summary>
        public ObjectResult<int?> import_spStageRowBeginProcessing(string schemaName, string tableName, string stageRowIDFieldName, int? stageRowIDValue, int? retryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spStageRowBeginProcessing(schemaName, tableName, stageRowIDFieldName, stageRowIDValue, retryCount);
        }
        /// <summary>
        /// Shares its first five parameters with the begin call and adds errorMessage, so the same
        /// schema, table, column, key and retry values can identify the row in both calls.
        /// </summary>
        public ObjectResult<int?> import_spStageRowEndProcessing(string schemaName, string tableName, string stageRowIDFieldName, int? stageRowIDValue, int? retryCount, string errorMessage)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spStageRowEndProcessing(schemaName, tableName, stageRowIDFieldName, stageRowIDValue, retryCount, errorMessage);
        }
        public ObjectResult<decimal?> import_spPaperedStageInsert(int? casperSourceID, int? locationID, DateTime? workDate, int? shift, string @operator, DateTime? eventDate, decimal? tZOffset, string vINToken, int? parkZoneID, string bayLocation, int? eventTypeID, int? eventSourceID, int? dQCReprocessCount, string token)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spPaperedStageInsert(casperSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, vINToken, parkZoneID, bayLocation, eventTypeID, eventSourceID, dQCReprocessCount, token);
        }
        /// <summary>
        /// The row type ends in _Result1 rather than _Result like the other selects, so code that
        /// names or casts these rows must use that exact type.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spArrivalInspectionStageSelectUnprocessedRecords_Result1> import_spArrivalInspectionStageSelectUnprocessedRecords(int? maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spArrivalInspectionStageSelectUnprocessedRecords(maxRetryCount);
        }
        /// <summary>
        /// Like every maxRetryCount select here, this forwards the value as given. Its row type is
        /// specific to this stage, so results from different stage selects cannot be assigned to
        /// one another.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spTokenAssignStageSelectUnprocessedRecords_Result> import_spTokenAssignStageSelectUnprocessedRecords(int? maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spTokenAssignStageSelectUnprocessedRecords(maxRetryCount);
        }
        /// <summary>
        /// Returns the yard-inspection rows the callee treats as unprocessed; the retry limit is
        /// applied, if at all, by the callee and not here.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spYardInspectionStageSelectUnprocessedRecords_Result> import_spYardInspectionStageSelectUnprocessedRecords(int? maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spYardInspectionStageSelectUnprocessedRecords(maxRetryCount);
        }
        /// <summary>
        /// Most of its parameters are int? ids, including the pairs areaID/areaSubID,
        /// typeID/typeSubID and severityID/severitySubID, so swapping a pair compiles. The VIN
        /// parameter here is vinToken, while the papered insert spells it vINToken. C# named
        /// arguments are case-sensitive, so each call must use its own method's spelling.
        /// </summary>
        public ObjectResult<decimal?> import_spYardInspectionStageInsert(int? casperSourceID, int? locationID, DateTime? workDate, int? shift, string @operator, DateTime? eventDate, decimal? tZOffset, int? parkZoneID, string vinToken, int? areaID, int? areaSubID, int? typeID, int? typeSubID, int? severityID, int? severitySubID, int? claimID, int? causeID, int? eventTypeID, int? statusID, string comments, int? carrierID, int? eventSourceID, int? dQCReprocessCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spYardInspectionStageInsert(casperSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, parkZoneID, vinToken, areaID, areaSubID, typeID, typeSubID, severityID, severitySubID, claimID, causeID, eventTypeID, statusID, comments, carrierID, eventSourceID, dQCReprocessCount);
        }
        /// <summary>
        /// Unlike the inserts that take a single VIN-or-token string, this one takes vIN and token
        /// as two adjacent strings in that order, so exchanging them still compiles.
        /// </summary>
        public ObjectResult<decimal?> import_spTokenAssignStageInsert(int? casperSourceID, int? locationID, DateTime? workDate, int? shift, string @operator, DateTime? eventDate, decimal? tZOffset, int? eventTypeID, string vIN, string token, int? eventSourceID, int? dQCReprocessCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spTokenAssignStageInsert(casperSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, vIN, token, eventSourceID, dQCReprocessCount);
        }
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spCorrectionStageSelectUnprocessedRecords_Result> import_spCorrectionStageSelectUnprocessedRecords(int? maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spCorrectionStageSelectUnprocessedRecords(maxRetryCount);
        }
        /// <summary>
        /// Uses zoneID where the billable-move and inventory inserts say parkZoneID. It also puts
        /// comments between eventSourceID and dQCReprocessCount and adds driver after it, so its
        /// tail differs from the inserts that end eventSourceID, dQCReprocessCount.
        /// </summary>
        public ObjectResult<decimal?> import_spCorrectionStageInsert(int? casperSourceID, int? locationID, DateTime? workDate, int? shift, string @operator, DateTime? eventDate, decimal? tZOffset, string vinToken, int? zoneID, string bayLocation, int? statusID, int? eventTypeID, int? eventSourceID, string comments, int? dQCReprocessCount, string driver)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spCorrectionStageInsert(casperSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, vinToken, zoneID, bayLocation, statusID, eventTypeID, eventSourceID, comments, dQCReprocessCount, driver);
        }
        /// <summary>
        /// tZOffset and reading are both decimal?, and customerOptionCode and partNumber are both
        /// strings, so exchanging either pair compiles without warning.
        /// </summary>
        public ObjectResult<decimal?> import_spAccessorizationStageInsert(int? casperSourceID, int? locationID, DateTime? workDate, int? shift, string @operator, DateTime? eventDate, decimal? tZOffset, string vINToken, int? eventTypeID, string customerOptionCode, int? customerOptionActionID, string partNumber, decimal? reading, int? eventSourceID, int? dQCReprocessCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spAccessorizationStageInsert(casperSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, vINToken, eventTypeID, customerOptionCode, customerOptionActionID, partNumber, reading, eventSourceID, dQCReprocessCount);
        }
        /// <summary>
        /// The billable-move and inventory inserts take identical parameter lists, so a call
        /// written for one compiles unchanged against the other. Only the method name decides which
        /// callee method runs.
        /// </summary>
        public ObjectResult<decimal?> import_spBillableMoveStageInsert(int? casperSourceID, int? locationID, DateTime? workDate, int? shift, string @operator, DateTime? eventDate, decimal? tZOffset, string vinToken, int? parkZoneID, string bayLocation, int? statusID, int? eventTypeID, int? eventSourceID, int? dQCReprocessCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spBillableMoveStageInsert(casperSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, vinToken, parkZoneID, bayLocation, statusID, eventTypeID, eventSourceID, dQCReprocessCount);
        }
        /// <summary>
        /// Returns the billable-move rows as its own result type, distinct from the inventory
        /// select's type even though the two inserts share a parameter list.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spBillableMoveStageSelectUnprocessedRecords_Result> import_spBillableMoveStageSelectUnprocessedRecords(int? maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spBillableMoveStageSelectUnprocessedRecords(maxRetryCount);
        }
        public ObjectResult<decimal?> import_spDriveAwayStageInsert(int? casperSourceID, string vIN, int? eventTypeID, int? carrierID, int? originLocationID, int? destinationLocationID, DateTime? eventDate, string @operator, int? shift, decimal? tZOffset, int? locationID, DateTime? workDate, int? eventSourceID, int? dQCReprocessCount, string driver, string plateNumber)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spDriveAwayStageInsert(casperSourceID, vIN, eventTypeID, carrierID, originLocationID, destinationLocationID, eventDate, @operator, shift, tZOffset, locationID, workDate, eventSourceID, dQCReprocessCount, driver, plateNumber);
        }
        public ObjectResult<decimal?> import_spInventoryStageInsert(int? casperSourceID, int? locationID, DateTime? workDate, int? shift, string @operator, DateTime? eventDate, decimal? tZOffset, string vinToken, int? parkZoneID, string bayLocation, int? statusID, int? eventTypeID, int? eventSourceID, int? dQCReprocessCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spInventoryStageInsert(casperSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, vinToken, parkZoneID, bayLocation, statusID, eventTypeID, eventSourceID, dQCReprocessCount);
        }
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spInventoryStageSelectUnprocessedRecords_Result> import_spInventoryStageSelectUnprocessedRecords(int? maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spInventoryStageSelectUnprocessedRecords(maxRetryCount);
        }
        /// <summary>
        /// Takes possessor and comments as strings on either side of carrierID. It has no
        /// parkZoneID or bayLocation, unlike the inventory insert.
        /// </summary>
        public ObjectResult<decimal?> import_spOutgateStageInsert(int? casperSourceID, int? locationID, DateTime? workDate, int? shift, string @operator, DateTime? eventDate, decimal? tZOffset, string vinToken, string possessor, int? carrierID, string comments, int? eventTypeID, int? eventSourceID, int? dQCReprocessCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spOutgateStageInsert(casperSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, vinToken, possessor, carrierID, comments, eventTypeID, eventSourceID, dQCReprocessCount);
        }
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spOutgateStageSelectUnprocessedRecords_Result> import_spOutgateStageSelectUnprocessedRecords(int? maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spOutgateStageSelectUnprocessedRecords(maxRetryCount);
        }
        public ObjectResult<decimal?> import_spArrivalStageInsert(int? casperSourceID, string vIN, string token, int? locationID, DateTime? workDate, int? shift, string @operator, int? carrierID, int? zoneID, string bayLocation, DateTime? eventDate, decimal? tZOffset, int? eventTypeID, int? eventSourceID, string eDIComments, int? dQCReprocessCount, int? fleetID)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spArrivalStageInsert(casperSourceID, vIN, token, locationID, workDate, shift, @operator, carrierID, zoneID, bayLocation, eventDate, tZOffset, eventTypeID, eventSourceID, eDIComments, dQCReprocessCount, fleetID);
        }
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spArrivalStageSelectUnprocessedRecords_Result> import_spArrivalStageSelectUnprocessedRecords(int? maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spArrivalStageSelectUnprocessedRecords(maxRetryCount);
        }
        /// <summary>
        /// tID, fCI and vIN are three adjacent strings right after casperSourceID, with statusID
        /// before the location and work-date values, so swapping any two of them compiles.
        /// </summary>
        public ObjectResult<decimal?> import_spRepuveStageInsert(int? casperSourceID, string tID, string fCI, string vIN, int? statusID, int? locationID, DateTime? workDate, int? shift, string @operator, DateTime? eventDate, decimal? tZOffset, int? eventTypeID, int? eventSourceID, int? dQCReprocessCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spRepuveStageInsert(casperSourceID, tID, fCI, vIN, statusID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, eventSourceID, dQCReprocessCount);
        }
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spRepuveStageSelectUnprocessedRecords_Result> import_spRepuveStageSelectUnprocessedRecords(int? maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spRepuveStageSelectUnprocessedRecords(maxRetryCount);
        }
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spDriveAwayStageSelectUnprocessedRecords_Result> import_spDriveAwayStageSelectUnprocessedRecords(int? maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spDriveAwayStageSelectUnprocessedRecords(maxRetryCount);
        }
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spAccessorizationStageSelectUnprocessedRecords_Result> import_spAccessorizationStageSelectUnprocessedRecords(int? maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spAccessorizationStageSelectUnprocessedRecords(maxRetryCount);
        }
        /// <summary>
        /// Returns the papered-stage rows the callee treats as unprocessed, using the same
        /// maxRetryCount-only shape as the other stage selects.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spPaperedStageSelectUnprocessedRecords_Result> import_spPaperedStageSelectUnprocessedRecords(int? maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spPaperedStageSelectUnprocessedRecords(maxRetryCount);
        }
        /// <summary>
        /// Unlike the other casperSourceID inserts, it takes no VIN or token. A string loadID sits
        /// between workDate and shift instead.
        /// </summary>
        public ObjectResult<decimal?> import_spLoadOutgatingStageInsert(int? casperSourceID, int? locationID, DateTime? workDate, string loadID, int? shift, string @operator, DateTime? eventDate, decimal? tZOffset, int? eventTypeID, int? eventSourceID, int? dQCReprocessCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spLoadOutgatingStageInsert(casperSourceID, locationID, workDate, loadID, shift, @operator, eventDate, tZOffset, eventTypeID, eventSourceID, dQCReprocessCount);
        }
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spLoadOutgatingStageSelectUnprocessedRecords_Result> import_spLoadOutgatingStageSelectUnprocessedRecords(int? maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spLoadOutgatingStageSelectUnprocessedRecords(maxRetryCount);
        }
        /// <summary>
        /// Keeps the maxRetryCount-only shape, whereas the R02 select below also takes a partner
        /// id.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spBelviriaR01SelectUnprocessedRecords_Result> import_spBelviriaR01SelectUnprocessedRecords(int? maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spBelviriaR01SelectUnprocessedRecords(maxRetryCount);
        }
        /// <summary>
        /// Everything except eDIImportBatchID is text, including actualPortArrivalDate, which this
        /// layer does not parse. It has none of the casperSourceID event block. Its batch parameter
        /// is named eDIImportBatchID, while the rail-car insert's is eDIBatchID, so named arguments
        /// must follow each method.
        /// </summary>
        public ObjectResult<decimal?> import_spBelviriaR01StageInsert(string vIN, string manifestNumber, string actualPortArrivalDate, string vINKeyCode, string maritimeVesselName, string locationCode, int? eDIImportBatchID)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spBelviriaR01StageInsert(vIN, manifestNumber, actualPortArrivalDate, vINKeyCode, maritimeVesselName, locationCode, eDIImportBatchID);
        }
        /// <summary>
        /// The only maxRetryCount select that also takes an eDIPartnerID. Both values are forwarded
        /// as given, null included.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spBelviriaR02SelectUnprocessedRecords_Result> import_spBelviriaR02SelectUnprocessedRecords(int? maxRetryCount, int? eDIPartnerID)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spBelviriaR02SelectUnprocessedRecords(maxRetryCount, eDIPartnerID);
        }
    }
}
