/*
 * Gives the entity context one flat surface for staging inbound EDI and scanner records, reading
 * staged rows back for processing, and running reports. Every call is forwarded unchanged to one
 * of three held instances: the import instance for staging work, the report instance for trip
 * reports, and the tmp instance for partner counts. No method here validates, converts or catches
 * anything, so nulls, badly formed strings and database errors reach the caller exactly as the
 * forwarded call yields them. Several groups chain by type: an insert returns a nullable value of
 * the same type that a matching child insert or select takes as its parent stage ID. Each result
 * is an Entity Framework ObjectResult, which can be enumerated only once.
 */
using System;
using System.Data.Objects;
using Melsabex.RALDERIA.EltaVik.EDI.Entity;

namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    public partial class EDIFVSCMSEntities : IDisposable
    {
        #region Import

        #region EDIFVSCMS_Import_Entities


        #region LANRERIA 660

        /// <summary>
        /// Insert a new ASN 660 record into the staging table
        /// </summary>
        /// <param name="eDIImportBatchID">The EDI Import Batch Id associated with the record</param>
        /// <param name="vIN">VIN</param>
        /// <param name="productionStatusCode">Production Status Code</param>
        /// <param name="originSPLC">Origin SPLC</param>
        /// <param name="destinationSPLC">Destination SPLC</param>
        /// <param name="dealerCode">Dealer Code</param>
        /// <param name="originRouteCode">Origin Route Code</param>
        /// <param name="destinationRouteCode">Destination Route Code</param>
        /// <param name="productionStatusDateTime">Production Status Date Time</param>
        /// <param name="sold">Sold</param>
        /// <param name="salesColorCode">Sales Color Code</param>
        /// <param name="vehicleOrderNumber">Vehicle Order Number</param>
        /// <param name="estimatedShipDate">Estimated Ship Date</param>
        /// <param name="bodyModel">Body Model</param>
        /// <param name="city">City</param>
        /// <param name="state">State</param>
        /// <param name="shippingInstruction">Shipping Instruction</param>
        /// <param name="sANumber">SA Number</param>
        /// <param name="specialAuthorization">Special Authorization</param>
        /// <param name="sCAC">SCAC</param>
        /// <param name="specialServicesCode">Special Services Code</param>
        /// <param name="merlCode">Merl Code</param>
        /// <param name="weightUnitQualifier">Weight Unit Qualifier</param>
        /// <param name="weight">Weight</param>
        public ObjectResult<global::System.Nullable<int>> import_spLANRERIA660ASNStageInsert(global::System.Nullable<int> eDIImportBatchID, string vIN, string productionStatusCode, string originSPLC, string destinationSPLC, string dealerCode, string originRouteCode, string destinationRouteCode, string productionStatusDateTime, global::System.Nullable<bool> sold, string salesColorCode, string vehicleOrderNumber, string estimatedShipDate, string bodyModel, string city, string state, string shippingInstruction, string sANumber, string specialAuthorization, string sCAC, string specialServicesCode, string merlCode, string weightUnitQualifier, string weight)
        {
            // No argument is checked or converted. The 24 values go through in the same order to
            // the import instance's 660 ASN stage insert, whose name carries a different prefix
            // than this wrapper, so searching for the callee by this method's name will not find
            // it. Date and weight values stay strings here, so any parsing happens downstream.
            return EDIFVSCMS_Import_Entities_Instance.import_spFCA660ASNStageInsert(eDIImportBatchID, vIN, productionStatusCode, originSPLC, destinationSPLC, dealerCode, originRouteCode, destinationRouteCode, productionStatusDateTime, sold, salesColorCode, vehicleOrderNumber, estimatedShipDate, bodyModel, city, state, shippingInstruction, sANumber, specialAuthorization, sCAC, specialServicesCode, merlCode, weightUnitQualifier, weight);
        }
        /// <summary>
        /// Reads back 660 ASN stage rows that the callee treats as unprocessed. maxRetyCount is
        /// passed straight through, and how it limits the rows is decided by the callee. The row
        /// type is named after the callee's prefix, not this wrapper's.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spFCA660ASNStageSelectUnprocessed_Result> import_spLANRERIA660ASNStageSelectUnprocessed(Nullable<int> maxRetyCount)
        {
            // The ObjectResult can be enumerated only once, so a caller that loops over these rows
            // and then counts them must first copy them into a list.
            return EDIFVSCMS_Import_Entities_Instance.import_spFCA660ASNStageSelectUnprocessed(maxRetyCount);
        }
        /// <summary>
        /// Looks up the batch ID for one 660 stage row; a null stage ID is forwarded as is rather
        /// than rejected here.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spLANRERIA660ASNStageSelectEDIImportBatchIDByStageID(Nullable<int> lanreRia660ASNStageID)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spFCA660ASNStageSelectEDIImportBatchIDByStageID(lanreRia660ASNStageID);
        }


        #endregion


        #region LANRERIA 680

        /// <summary>
        /// Stages one 680 plant hold record. Like the 660 insert, it keeps productionStatusDateTime
        /// as a string, so any date format check happens downstream. sold is a three-state bool?,
        /// and a null is forwarded unchanged.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spLANRERIA680PlantHoldStageInsert(Nullable<int> eDIImportBatchID, string vIN, string productionStatusCode, string originSPLC, string destinationSPLC, string holdReleaseCode, string productionStatusDateTime, Nullable<bool> sold, string sCAC)
        {
            // The callee name carries a different prefix from this method's, as with the 660
            // wrappers.
            return EDIFVSCMS_Import_Entities_Instance.import_spFCA680PlantHoldStageInsert(eDIImportBatchID, vIN, productionStatusCode, originSPLC, destinationSPLC, holdReleaseCode, productionStatusDateTime, sold, sCAC);
        }
        /// <summary>
        /// Reads unprocessed 680 plant hold stage rows, with maxRetyCount forwarded unchanged to
        /// the callee.
        /// </summary>
        public ObjectResult<import_spFCA680PlantHoldStageSelectUnprocessed_Result> import_spLANRERIA680PlantHoldStageSelectUnprocessed(Nullable<int> maxRetyCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spFCA680PlantHoldStageSelectUnprocessed(maxRetyCount);
        }
        /// <summary>
        /// Looks up the batch ID for one 680 stage row by its stage ID.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spLANRERIA680PlantHoldStageSelectEDIImportBatchIDByStageID(Nullable<int> lanreRia680PlantHoldStageID)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spFCA680PlantHoldStageSelectEDIImportBatchIDByStageID(lanreRia680PlantHoldStageID);
        }


        #endregion


        #region General Inspection

        /// <summary>
        /// Returns rows describing locations that have unprocessed general inspection records. When
        /// a location code from here is passed to the by-location select below, giving it the same
        /// maxRetryCount keeps both reads under one retry limit.
        /// </summary>
        public ObjectResult<import_spGeneralInspectionStageSelectUnprocessedRecordsLocations_Result> import_spGeneralInspectionStageSelectUnprocessedRecordsLocations(Nullable<int> maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spGeneralInspectionStageSelectUnprocessedRecordsLocations(maxRetryCount);
        }

        /// <summary>
        /// Filters unprocessed general inspection rows by both retry limit and location code; a
        /// null locationCode is handed to the callee untouched.
        /// </summary>
        public ObjectResult<import_spGeneralInspectionStageSelectUnprocessedRecordsByLocationCode_Result> import_spGeneralInspectionStageSelectUnprocessedRecordsByLocationCode(Nullable<int> maxRetryCount, string locationCode)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spGeneralInspectionStageSelectUnprocessedRecordsByLocationCode(maxRetryCount, locationCode);
        }
        /// <summary>
        /// Checks an arrival inspection against a vehicle ID, a location ID and an event date, and
        /// returns validation rows. All three are nullable and go through as given, so an unset
        /// event date reaches the callee as null.
        /// </summary>
        public ObjectResult<import_spArrivalInspectionLocationValidation_Result> import_spArrivalInspectionLocationValidation(Nullable<int> vehicleID, Nullable<int> locationID, Nullable<global::System.DateTime> eventDate)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spArrivalInspectionLocationValidation(vehicleID, locationID, eventDate);

        }

        #endregion


        #region Rail Carrier Waybill Interchange 417

        /// <summary>
        /// Stages one railcar of a 417 waybill interchange with equipment, routing and a nullable
        /// departure date. Its nullable int result has the same type as the railcar stage ID taken
        /// by the vehicle insert and the vehicle select below, so it can be passed there directly.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spRailCarrierWaybillInterchange417RailcarStageInsert(string equipmentInitial, string equipmentNumber, string equipmentType, string billOfLading, string sCAC, string originLocation, string destinationLocation, Nullable<global::System.DateTime> departureDate, Nullable<int> eDIPartnerID, Nullable<int> eDIImportBatchID)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spRailCarrierWaybillInterchange417RailcarStageInsert(equipmentInitial, equipmentNumber, equipmentType, billOfLading, sCAC, originLocation, destinationLocation, departureDate, eDIPartnerID, eDIImportBatchID);
        }
        /// <summary>
        /// Reads unprocessed railcar stage rows for one partner, with the partner ID first and the
        /// retry limit second.
        /// </summary>
        public ObjectResult<import_spRailCarrierWaybillInterchange417RailcarStageSelectUnprocessed_Result> import_spRailCarrierWaybillInterchange417RailcarStageSelectUnprocessed(Nullable<int> eDIPartnerID, Nullable<int> maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spRailCarrierWaybillInterchange417RailcarStageSelectUnprocessed(eDIPartnerID, maxRetryCount);
        }
        /// <summary>
        /// Adds one vehicle, identified by VIN and unitPosition, under a railcar stage ID.
        /// unitPosition stays a string, so a value such as "01" is not turned into 1 here.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spRailCarrierWaybillInterchange417VehicleStageInsert(Nullable<int> railCarrierWaybillInterchange417RailcarStageID, string vIN, string unitPosition)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spRailCarrierWaybillInterchange417VehicleStageInsert(railCarrierWaybillInterchange417RailcarStageID, vIN, unitPosition);
        }
        /// <summary>
        /// Lists the vehicle stage rows filed under one railcar stage ID, the same key the vehicle
        /// insert takes.
        /// </summary>
        public ObjectResult<import_spRailCarrierWaybillInterchange417VehicleStageSelectByRailcarID_Result> import_spRailCarrierWaybillInterchange417VehicleStageSelectByRailcarID(Nullable<int> railCarrierWaybillInterchange417RailcarStageID)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spRailCarrierWaybillInterchange417VehicleStageSelectByRailcarID(railCarrierWaybillInterchange417RailcarStageID);
        }

        #endregion


        #region General Inspection

        /// <summary>
        /// Stages one general inspection line for a single VIN, combining header fields (survey,
        /// inspectors, work date, shift) with damage fields (area, type, severity, cause) — 45
        /// values in all, passed in declared order. Because most of them are strings, swapping two
        /// positional arguments compiles without complaint; named arguments guard against that.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spGeneralInspectionStageInsertEF(Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> eventTypeID, string customerGroupCode, string locationCode, string surveyType, string headerSCAC, Nullable<global::System.DateTime> workDate, Nullable<int> shift, string inspector1, string inspector2, string inspector3, string headerComments, string headerCustom1, string headerCustom2, string headerCustom1Name, string headerCustom2Name, string vIN, string area, string areaSub, string type, string typeSub, string severity, string severitySub, string claim, string cause, string damageComments, string damageCustom1, string damageCustom2, string damageCustom1Name, string damageCustom2Name, string damageSCAC, string pDTSerial, Nullable<global::System.DateTime> localCustomerSent, Nullable<int> scannerProfileID, Nullable<global::System.DateTime> scannerEntryDate, Nullable<decimal> tZOffset, Nullable<global::System.DateTime> receiveFromScannerDate, string fieldDataSource, string zone, string serverName, string iP4, string certLabel, string @operator, Nullable<global::System.DateTime> eventDate)
        {
            // operator is a C# keyword, so the parameter is escaped as @operator, and a caller
            // using named arguments must also write @operator:.
            return EDIFVSCMS_Import_Entities_Instance.import_spGeneralInspectionStageInsertEF(casperSourceID, eventSourceID, eventTypeID, customerGroupCode, locationCode, surveyType, headerSCAC, workDate, shift, inspector1, inspector2, inspector3, headerComments, headerCustom1, headerCustom2, headerCustom1Name, headerCustom2Name, vIN, area, areaSub, type, typeSub, severity, severitySub, claim, cause, damageComments, damageCustom1, damageCustom2, damageCustom1Name, damageCustom2Name, damageSCAC, pDTSerial, localCustomerSent, scannerProfileID, scannerEntryDate, tZOffset, receiveFromScannerDate, fieldDataSource, zone, serverName, iP4, certLabel, @operator, eventDate);
        }
        /// <summary>
        /// Records a scanner source: device, app version, file name, latitude and longitude as
        /// strings, plus casperStageID. Its int? result matches the casperSourceID type taken by
        /// the general inspection, generic event, wholesale and securement inserts.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spCasperSourceInsertEF(Nullable<int> scannerProfileID, Nullable<int> communicationTypeID, string appVersion, string deviceName, string deviceID, string casperFileName, Nullable<int> casperStageID, string iP4, string latitude, string longitude)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spCasperSourceInsertEF(scannerProfileID, communicationTypeID, appVersion, deviceName, deviceID, casperFileName, casperStageID, iP4, latitude, longitude);
        }
        /// <summary>
        /// Stages a raw file by name and full text content, together with a batch ID and an IPv4
        /// string. The int? result matches the casperStageID parameter of the source insert above,
        /// so when rows are linked this way the order is stage, then source, then event.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spCasperStageInsertEF(string fileName, string fileContent, Nullable<int> eDIBatchID, string iP4)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spCasperStageInsertEF(fileName, fileContent, eDIBatchID, iP4);
        }

        #endregion


        #region LorvitraRS1RailcarDeparture

        /// <summary>
        /// Although grouped as a departure method, this is a select that takes seven match values,
        /// including a railcarStageID, and yields nullable ints; what counts as existing is decided
        /// by the callee.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spLorvitraRS1RailcarDepartureStageSelectExisting(string railcar, string carrierCode, string billOfLading, string origin, string destination, Nullable<global::System.DateTime> departureDate, Nullable<int> railcarStageID)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spLorvitraRS1RailcarDepartureStageSelectExisting(railcar, carrierCode, billOfLading, origin, destination, departureDate, railcarStageID);
        }

        #endregion


        #region RailStringDeparture

        /// <summary>
        /// Stages a rail string departure from IDs for the string, the load and two locations plus
        /// a date, all nullable and forwarded as given.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spRailStringDepartureStageInsert(Nullable<int> railStringID, Nullable<int> loadID, Nullable<global::System.DateTime> departureDate, Nullable<int> originLocationID, Nullable<int> destinationLocationID)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spRailStringDepartureStageInsert(railStringID, loadID, departureDate, originLocationID, destinationLocationID);
        }
        /// <summary>
        /// Reads unprocessed rail string departure rows, with the retry limit as the only filter
        /// passed.
        /// </summary>
        public ObjectResult<import_spRailStringDepartureStageSelectUnprocessed_Result> import_spRailStringDepartureStageSelectUnprocessed(Nullable<int> maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spRailStringDepartureStageSelectUnprocessed(maxRetryCount);
        }
        /// <summary>
        /// Shifts the departure date of one 417 railcar stage row by hoursToAdd. It is an int?, so
        /// fractional hours cannot be expressed, and no range check is made on it here.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spRailCarrierWaybillInterchange417RailcarStageUpdateDepartureDate(Nullable<int> railCarrierWaybillInterchange417RailcarStageID, Nullable<int> hoursToAdd)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spRailCarrierWaybillInterchange417RailcarStageUpdateDepartureDate(railCarrierWaybillInterchange417RailcarStageID, hoursToAdd);
        }

        #endregion


        #region LANRERIA 670

        /// <summary>
        /// Stages one 670 inspection error return. Unlike the 660 and 680 inserts, its
        /// inspectionDate is already a DateTime?. The error code, segment, element and data strings
        /// are passed on as received.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spLANRERIA670MotorVehicleInspectionErrorReturnStageInsert(Nullable<int> eDIImportBatchID, string sCAC, Nullable<global::System.DateTime> inspectionDate, string surveyType, string locationCodeType, string locationCode, string vIN, string errorCode, string errorSegment, string errorElement, string errorData)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spLANRERIA670MotorVehicleInspectionErrorReturnStageInsert(eDIImportBatchID, sCAC, inspectionDate, surveyType, locationCodeType, locationCode, vIN, errorCode, errorSegment, errorElement, errorData);
        }
        /// <summary>
        /// Unlike the 660 and 680 reads, this select forwards to a callee with the same name as the
        /// wrapper.
        /// </summary>
        public ObjectResult<import_spLANRERIA670MotorVehicleInspectionErrorReturnStageSelectUnprocessed_Result> import_spLANRERIA670MotorVehicleInspectionErrorReturnStageSelectUnprocessed(Nullable<int> maxRetyCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spLANRERIA670MotorVehicleInspectionErrorReturnStageSelectUnprocessed(maxRetyCount);
        }
        /// <summary>
        /// Looks up 660 ASN rule values by status code, origin route, origin SPLC and SCAC,
        /// returning a sequence of nullable ints. It is grouped with the 670 methods but reads 660
        /// rules.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spLANRERIA660ASNStageRulesStageSelect(string productionStatusCode, string originRouteCode, string originSPLC, string sCAC)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spLANRERIA660ASNStageRulesStageSelect(productionStatusCode, originRouteCode, originSPLC, sCAC);
        }

        #endregion


        #region Casper

        /// <summary>
        /// Stages a generic scanner vehicle event. Unlike most inserts here, its result is
        /// decimal?, so a caller wanting an int key must convert it; for example, a cast turns 17m
        /// into 17.
        /// </summary>
        public ObjectResult<Nullable<global::System.Decimal>> Import_spCasperGenericVehicleEventStageInsert(Nullable<int> casperSourceID, Nullable<int> eventSourceID, string vIN, Nullable<int> casperEventTypeID, Nullable<int> carrierID, Nullable<global::System.DateTime> eventDate, string @operator, Nullable<int> shift, Nullable<decimal> tZOffset, Nullable<int> locationID, Nullable<global::System.DateTime> workDate, Nullable<int> userID, Nullable<int> statusID, Nullable<int> parkZoneID, string bayLocation, string comment, string driver, Nullable<int> dQCReprocessCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.Import_spCasperGenericVehicleEventStageInsert(casperSourceID, eventSourceID, vIN, casperEventTypeID, carrierID, eventDate, @operator, shift, tZOffset, locationID, workDate, userID, statusID, parkZoneID, bayLocation, comment, driver, dQCReprocessCount);
        }
        /// <summary>
        /// Reads unprocessed generic vehicle event stage rows, filtered only by the retry limit
        /// given.
        /// </summary>
        public ObjectResult<Import_spCasperGenericVehicleEventStageSelectUnprocessedRecords_Result> Import_spCasperGenericVehicleEventStageSelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.Import_spCasperGenericVehicleEventStageSelectUnprocessedRecords(maxRetryCount);
        }

        /// <summary>
        /// Replaces the VIN on one general inspection stage row. It is grouped with the scanner
        /// methods but targets the general inspection stage, and the new VIN string is forwarded
        /// without any length or format check.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spGeneralInspectionStageUpdateVIN(Nullable<int> stageID, string updatedVIN)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spGeneralInspectionStageUpdateVIN(stageID, updatedVIN);
        }

        #endregion


        #region ICL 660
        public ObjectResult<global::System.Nullable<int>> import_spICL660ASNStageInsert(System.Nullable<int> eDIImportBatchID, string vIN, string productionStatusCode, string originSPLC, string destinationSPLC, string dealerCode, string originRouteCode, string destinationRouteCode, string productionStatusDateTime, System.Nullable<bool> sold, string salesColorCode, string vehicleOrderNumber, string estimatedShipDate, string bodyModel, string city, string state, string shippingInstruction, string sANumber, string specialAuthorization, string sCAC, string specialServicesCode, string merlCode, string weightUnitQualifier, string weight)
        {
            // This has the same signature as the LANRERIA 660 insert but writes to a different
            // stage, so callers must pick the method that matches the message source.
            return EDIFVSCMS_Import_Entities_Instance.import_spICL660ASNStageInsert(eDIImportBatchID, vIN, productionStatusCode, originSPLC, destinationSPLC, dealerCode, originRouteCode, destinationRouteCode, productionStatusDateTime, sold, salesColorCode, vehicleOrderNumber, estimatedShipDate, bodyModel, city, state, shippingInstruction, sANumber, specialAuthorization, sCAC, specialServicesCode, merlCode, weightUnitQualifier, weight);
        }

        /// <summary>
        /// Forwards to the ICL lookup rather than the LANRERIA one, so the stage ID passed should
        /// come from an ICL 660 stage row.
        /// </summary>
        public ObjectResult<global::System.Nullable<int>> import_spICL660ASNStageSelectEDIImportBatchIDByStageID(System.Nullable<int> iCL660ASNStageID)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spICL660ASNStageSelectEDIImportBatchIDByStageID(iCL660ASNStageID);
        }

        /// <summary>
        /// Reads unprocessed ICL 660 rows into a result type distinct from the LANRERIA 660 read,
        /// even though the two inserts share a signature.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spICL660ASNStageSelectUnprocessed_Result> import_spICL660ASNStageSelectUnprocessed(Nullable<int> maxRetyCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spICL660ASNStageSelectUnprocessed(maxRetyCount);
        }

        #endregion


        #region VesselSchedule323

        /// <summary>
        /// Adds one port event under a vessel stage ID. The parent ID type matches the vessel
        /// insert's result below, so a value returned by that insert can be passed here directly.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spVesselSchedule323EventStageInsert(Nullable<int> vesselSchedule323VesselStageID, string portFunctionCode, string locationQualifier, string locationIdentifier, string portName, string countryCode, string eventCode, Nullable<global::System.DateTime> eventDate)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spVesselSchedule323EventStageInsert(vesselSchedule323VesselStageID, portFunctionCode, locationQualifier, locationIdentifier, portName, countryCode, eventCode, eventDate);
        }
        /// <summary>
        /// Unlike the other unprocessed selects, this one takes no retry limit, only the vessel
        /// stage ID, so it reads the events of one vessel.
        /// </summary>
        public ObjectResult<import_spVesselSchedule323EventStageSelectUnprocessed_Result> import_spVesselSchedule323EventStageSelectUnprocessed(Nullable<int> vesselSchedule323VesselStageID)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spVesselSchedule323EventStageSelectUnprocessed(vesselSchedule323VesselStageID);
        }
        /// <summary>
        /// Stages one 323 vessel and voyage with its partner and batch; the nullable int result is
        /// the type the event insert above takes as its parent ID.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spVesselSchedule323VesselStageInsert(Nullable<int> eDIImportBatchID, Nullable<int> eDIPartnerID, string vesselCodeQualifier, string vesselCode, string vesselName, string countryCode, string voyageNumber, string sCAC, string remarks)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spVesselSchedule323VesselStageInsert(eDIImportBatchID, eDIPartnerID, vesselCodeQualifier, vesselCode, vesselName, countryCode, voyageNumber, sCAC, remarks);
        }
        /// <summary>
        /// Reads unprocessed 323 vessel rows for one partner, with the partner ID first and the
        /// retry limit second.
        /// </summary>
        public ObjectResult<import_spVesselSchedule323VesselStageSelectUnprocessed_Result> import_spVesselSchedule323VesselStageSelectUnprocessed(Nullable<int> eDIPartnerID, Nullable<int> maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spVesselSchedule323VesselStageSelectUnprocessed(eDIPartnerID, maxRetryCount);
        }

        #endregion


        #region VesselBookingRequestConfirmation301

        /// <summary>
        /// Stages one booking line per VIN with booking number, vessel and voyage.
        /// reservationActionDate is a DateTime?, while the 315 departure insert below carries its
        /// dates and times as separate strings.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spVesselBookingRequestConfirmation301StageInsert(Nullable<int> eDIImportBatchID, Nullable<int> eDIPartnerID, string bookingNumber, string vessel, string voyage, string vIN, string reservationActionCode, Nullable<global::System.DateTime> reservationActionDate)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spVesselBookingRequestConfirmation301StageInsert(eDIImportBatchID, eDIPartnerID, bookingNumber, vessel, voyage, vIN, reservationActionCode, reservationActionDate);
        }
        /// <summary>
        /// Reads unprocessed 301 booking confirmation rows for one partner, with the retry limit
        /// second.
        /// </summary>
        public ObjectResult<import_spVesselBookingRequestConfirmation301StageSelectUnprocessed_Result> import_spVesselBookingRequestConfirmation301StageSelectUnprocessed(Nullable<int> eDIPartnerID, Nullable<int> maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spVesselBookingRequestConfirmation301StageSelectUnprocessed(eDIPartnerID, maxRetryCount);
        }

        #endregion


        #region VesselPostLoadDeparture315

        /// <summary>
        /// Actual departure and estimated arrival each arrive as separate date and time strings, so
        /// combining and parsing them is left to the callee. All 17 values are forwarded in order.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spVesselPostLoadDeparture315StageInsert(Nullable<int> eDIImportBatchID, Nullable<int> eDIPartnerID, string shipmentStatusCode, string billOfLading, string bookingNumber, string vIN, string vessel, string voyage, string vesselName, string originCode, string originName, string destinationCode, string destinationName, string actualDateofDeparture, string actualTimeofDeparture, string estimatedDateofArrival, string estimatedTimeofArrival)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spVesselPostLoadDeparture315StageInsert(eDIImportBatchID, eDIPartnerID, shipmentStatusCode, billOfLading, bookingNumber, vIN, vessel, voyage, vesselName, originCode, originName, destinationCode, destinationName, actualDateofDeparture, actualTimeofDeparture, estimatedDateofArrival, estimatedTimeofArrival);
        }
        /// <summary>
        /// Reads unprocessed 315 departure rows for one partner, with the partner ID first and the
        /// retry limit second.
        /// </summary>
        public ObjectResult<import_spVesselPostLoadDeparture315StageSelectUnprocessed_Result> import_spVesselPostLoadDeparture315StageSelectUnprocessed(Nullable<int> eDIPartnerID, Nullable<int> maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spVesselPostLoadDeparture315StageSelectUnprocessed(eDIPartnerID, maxRetryCount);
        }

        #endregion


        #region Casper Wholesale

        /// <summary>
        /// Takes the same 18 parameters, in the same order, as the generic event insert and also
        /// returns decimal?. Choosing this method or that one therefore changes only which callee
        /// receives the event.
        /// </summary>
        public ObjectResult<Nullable<global::System.Decimal>> import_spCasperWholesaleStageInsert(Nullable<int> casperSourceID, Nullable<int> eventSourceID, string vIN, Nullable<int> casperEventTypeID, Nullable<int> carrierID, Nullable<global::System.DateTime> eventDate, string @operator, Nullable<int> shift, Nullable<decimal> tZOffset, Nullable<int> locationID, Nullable<global::System.DateTime> workDate, Nullable<int> userID, Nullable<int> statusID, Nullable<int> parkZoneID, string bayLocation, string comment, string driver, Nullable<int> dQCReprocessCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spCasperWholesaleStageInsert(casperSourceID, eventSourceID, vIN, casperEventTypeID, carrierID, eventDate, @operator, shift, tZOffset, locationID, workDate, userID, statusID, parkZoneID, bayLocation, comment, driver, dQCReprocessCount);
        }
        /// <summary>
        /// Reads unprocessed wholesale stage rows, filtered only by the retry limit given.
        /// </summary>
        public ObjectResult<import_spCasperWholesaleStageSelectUnprocessedRecords_Result> import_spCasperWholesaleStageSelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spCasperWholesaleStageSelectUnprocessedRecords(maxRetryCount);
        }

        #endregion


        #region Casper Securement

        /// <summary>
        /// Stages one securement finding for a VIN by area, sub-area, tire side and description
        /// IDs. Its result is int?, unlike the decimal? results of the generic and wholesale event
        /// inserts.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spCasperSecurementStageInsert(Nullable<int> casperSourceID, string vIN, Nullable<int> securementAreaID, Nullable<int> securementSubAreaID, string tireSide, Nullable<int> securementDescriptionID, Nullable<int> locationID, Nullable<global::System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<global::System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> eventSourceID, string eDIComments, Nullable<int> dQCReprocessCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spCasperSecurementStageInsert(casperSourceID, vIN, securementAreaID, securementSubAreaID, tireSide, securementDescriptionID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, eventSourceID, eDIComments, dQCReprocessCount);
        }
        /// <summary>
        /// Reads unprocessed securement stage rows, filtered only by the retry limit given.
        /// </summary>
        public ObjectResult<import_spCasperSecurementStageSelectUnprocessedRecords_Result> import_spCasperSecurementStageSelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spCasperSecurementStageSelectUnprocessedRecords(maxRetryCount);
        }

        #endregion


        #region Selrozo De Mexico Vessel Departure

        /// <summary>
        /// Reads rejected vessel departure rows filtered by ship name and departure date.
        /// </summary>
        public ObjectResult<import_spSelrozoDeMexicoVesselDepartureStageSelectRejected_Result> import_spSelrozoDeMexicoVesselDepartureStageSelectRejected(string shipName, Nullable<global::System.DateTime> departureDate)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spSelrozoDeMexicoVesselDepartureStageSelectRejected(shipName, departureDate);
        }
        /// <summary>
        /// Takes a single stage ID; which rows may be reprocessed, and what reprocessing changes,
        /// is left to the callee.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spSelrozoDeMexicoVesselDepartureStageReprocess(Nullable<int> selrozoDeMexicoVesselDepartureStageID)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spSelrozoDeMexicoVesselDepartureStageReprocess(selrozoDeMexicoVesselDepartureStageID);
        }
        /// <summary>
        /// Searches by departure date alone; a null date is forwarded, and its meaning is set by
        /// the callee.
        /// </summary>
        public ObjectResult<import_spSelrozoDeMexicoVesselDepartureStageSearch_Result> import_spSelrozoDeMexicoVesselDepartureStageSearch(Nullable<global::System.DateTime> departureDate)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spSelrozoDeMexicoVesselDepartureStageSearch(departureDate);
        }

        #endregion


        #region EDI820


        /// <summary>
        /// STAGE EDI 820
        /// </summary>
        public ObjectResult<global::System.Nullable<decimal>> import_spEDI820StageInsert(string fdControlNumber, string fdSenderSCAC, string fdReceiverSCAC, string fdHandlingCode, string fdAmount, string fdCreditOrDebit, string fdPaymentMethod, string fdPaymentEffectiveDate, string fdCurrency, string fdTransactionReferenceIdentification, Nullable<int> fdEDIImportBatchID)
        {
            // The header insert returns decimal?. Every field, including the amount and the
            // effective date, is a string, so a value like "1250.00" is passed along without
            // numeric parsing here.
            return EDIFVSCMS_Import_Entities_Instance.import_spEDI820StageInsert(fdControlNumber, fdSenderSCAC, fdReceiverSCAC, fdHandlingCode, fdAmount, fdCreditOrDebit, fdPaymentMethod, fdPaymentEffectiveDate, fdCurrency, fdTransactionReferenceIdentification, fdEDIImportBatchID);
        }

        /// <summary>
        /// STAGE EDI 820 DETAIL
        /// </summary>
        public ObjectResult<global::System.Nullable<decimal>> import_spEDI820DetailStageInsert(Nullable<int> fdEDI820ID, string fdVIN, string fdAmount, string fdServiceCode, string fdTruckersBillofLading, string fdFreightBillNumber, string fdEffectiveDate)
        {
            // fdEDI820ID is int?, while the header insert above returns decimal?, so a header
            // value must be cast before it is passed here; for example, 42m becomes 42.
            return EDIFVSCMS_Import_Entities_Instance.import_spEDI820DetailStageInsert(fdEDI820ID, fdVIN, fdAmount, fdServiceCode, fdTruckersBillofLading, fdFreightBillNumber, fdEffectiveDate);
        }

        /// <summary>
        /// The partner ID comes before the retry limit, as in the 417, 323, 301 and 315 selects.
        /// </summary>
        public ObjectResult<spEDI820StageSelectUnprocessed_Result> import_spEDI820StageSelectUnprocessed(Nullable<int> eDIPartnerID, Nullable<int> maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spEDI820StageSelectUnprocessed(eDIPartnerID, maxRetryCount);
        }

        /// <summary>
        /// Takes one 820 stage ID plus processing begin and end dates and an error message, all
        /// forwarded unchanged to the callee.
        /// </summary>
        public ObjectResult<global::System.Nullable<int>> import_spEDI820StageUpdateProcessDate(Nullable<int> fdEDI820IDStageID, Nullable<global::System.DateTime> processBeginDate, Nullable<global::System.DateTime> processEndDate, string errorMsg)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spEDI820StageUpdateProcessDate(fdEDI820IDStageID, processBeginDate, processEndDate, errorMsg);
        }

        #endregion



        #region ElectronicProofOfDelivery

        /// <summary>
        /// This insert takes maxRetryCount alongside VIN, event date, partner and batch; how the
        /// callee uses a retry limit on insert is not decided here.
        /// </summary>
        public ObjectResult<global::System.Nullable<int>> import_spElectronicProofOfDeliveryStageInsert(string vIN, Nullable<global::System.DateTime> eventDate, Nullable<int> eDIPartnerID, Nullable<int> eDIImportBatchID, Nullable<int> maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spElectronicProofOfDeliveryStageInsert(vIN, eventDate, eDIPartnerID, eDIImportBatchID, maxRetryCount);
        }
        /// <summary>
        /// maxRetryCount comes before eDIPartnerID here, the reverse of the 417, 323, 301, 315 and
        /// 820 selects. Both are int?, so a swapped call compiles and filters on the wrong value.
        /// </summary>
        public ObjectResult<import_spElectronicProofOfDeliveryStageSelectUnprocessed_Result> import_spElectronicProofOfDeliveryStageSelectUnprocessed(Nullable<int> maxRetryCount, Nullable<int> eDIPartnerID)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spElectronicProofOfDeliveryStageSelectUnprocessed(maxRetryCount, eDIPartnerID);
        }

        #endregion


        #endregion

        #endregion
        
        #region Report

        #region EDIFVSCMS_report_Entities

        #region Mexico Trip Complete

        /// <summary>
        /// Reports run on the report instance rather than the import instance. This TC variant and
        /// the TS one below take the same date range and differ only in callee and row type.
        /// </summary>
        public ObjectResult<report_spTMexTripStartTripCompleteReportTC_Result> report_spTMexTripStartTripCompleteReportTC(Nullable<global::System.DateTime> beginDate, Nullable<global::System.DateTime> endDate)
        {
            return EDIFVSCMS_report_Entities_Instance.report_spTMexTripStartTripCompleteReportTC(beginDate, endDate);
        }
        public ObjectResult<report_spTMexTripStartTripCompleteReportTS_Result> report_spTMexTripStartTripCompleteReportTS(Nullable<global::System.DateTime> beginDate, Nullable<global::System.DateTime> endDate)
        {
            return EDIFVSCMS_report_Entities_Instance.report_spTMexTripStartTripCompleteReportTS(beginDate, endDate);
        }
        /// <summary>
        /// diff is a decimal? passed straight through with the date range and partner ID; its
        /// meaning is set by the callee.
        /// </summary>
        public ObjectResult<spTMexTripCompleteTransmissionDetail_Result> spTMexTripCompleteTransmissionDetail(Nullable<global::System.DateTime> beginDate, Nullable<global::System.DateTime> endDate, Nullable<int> eDIPartnerID, Nullable<decimal> diff)
        {
            return EDIFVSCMS_report_Entities_Instance.spTMexTripCompleteTransmissionDetail(beginDate, endDate, eDIPartnerID, diff);
        }

        #endregion


        #region Mexico Trip Start

        /// <summary>
        /// Takes the same four parameters as the trip complete detail call, so both can be run with
        /// one set of arguments.
        /// </summary>
        public ObjectResult<spTMexTripStartTransmissionDetail_Result> spTMexTripStartTransmissionDetail(Nullable<global::System.DateTime> beginDate, Nullable<global::System.DateTime> endDate, Nullable<int> eDIPartnerID, Nullable<decimal> diff)
        {
            return EDIFVSCMS_report_Entities_Instance.spTMexTripStartTransmissionDetail(beginDate, endDate, eDIPartnerID, diff);
        }

        #endregion


        #endregion


        #region EDIFVSCMS_tmp_Entities

        #region spParnerCount

        /// <summary>
        /// Uses the tmp instance, the third one this class forwards to. It takes a partner ID and a
        /// record count and returns a sequence of nullable ints.
        /// </summary>
        public ObjectResult<Nullable<int>> spParnterCountInsert(Nullable<int> eDIPartnerID, Nullable<int> recordCount)
        {
            return EDIFVSCMS_tmp_Entities_Instance.spParnterCountInsert(eDIPartnerID, recordCount);
        }

        #endregion


        #endregion
        #endregion
    }
}
