namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using Melsabex.RALDERIA.EltaVik.EDI.Entity;

    public partial class EDIFVSCMSEntities : IDisposable
    {
        /// <summary>
        /// Called By EDI Importer to insert a new record into the staging table
        /// </summary>
        /// <param name="vIN">VIN</param>
        /// <param name="completionDate">yyyyMMdd</param>
        /// <param name="pIOCode">Port of Export</param>
        /// <param name="completeTime">HHMMSS</param>
        /// <param name="dateCorrectFlag">If Date Correction is X, this flag would be 1.</param>
        /// <param name="oldDateToCorrect">If Date Correction is X, this field will contain CCYYMMDD</param>
        /// <param name="oldTimeToCorrect">If Date Correction is X, this field will contain HHMMSS</param>
        /// <param name="eDIImportBatchID">The ID (PK) of the EDI Imfport Batch Object that contains information about who sent this (Audit purpose)</param>
        /// <param name="eDIPartnerID">The ID (PK) of the EDI Partner</param>
        public ObjectResult<decimal?> import_spBelviriaR02StageInsert(string vIN, string completionDate, string pIOCode, string completeTime, bool? dateCorrectFlag, string oldDateToCorrect, string oldTimeToCorrect, int? eDIImportBatchID, int? eDIPartnerID)
        {
            // All methods in this class forward their arguments to
            // EDIFVSCMS_Import_Entities_Instance by position. Several neighbouring parameters
            // share a type, such as the date and time strings here, so a swapped argument still
            // compiles and is staged into the wrong column. Keep each argument list in the same
            // order as the method signature.
            return EDIFVSCMS_Import_Entities_Instance.import_spBelviriaR02StageInsert(vIN, completionDate, pIOCode, completeTime, dateCorrectFlag, oldDateToCorrect, oldTimeToCorrect, eDIImportBatchID, eDIPartnerID);
        }

        /// <summary>
        /// Select's all un-processed unarchived records with less that X retries
        /// </summary>
        /// <param name="maxRetryCount">The maximum retry count</param>
        /// <returns>All records who have not been processed yet or have less that maximum retries</returns>
        public ObjectResult<import_spBelviriaR07SelectUnprocessedRecords_Result> import_spBelviriaR07SelectUnprocessedRecords(int? maxRetryCount)
        {
            // The returned ObjectResult reads from the procedure's result as it is enumerated and
            // can be enumerated only once. Materialize it, for example with ToList, before
            // iterating twice or issuing another command on the same connection. A null
            // maxRetryCount is passed through unchanged, and the procedure decides how to treat
            // it.
            return EDIFVSCMS_Import_Entities_Instance.import_spBelviriaR07SelectUnprocessedRecords(maxRetryCount);
        }

        /// <summary>
        /// Called By EDI Importer that has already validated all params.  Do not call SQL -- It will delete all records fromt his table every time it is called.
        /// </summary>
        /// <param name="vIN">VIN</param>
        /// <param name="tenderDate">Tender Date CCYYMMDD</param>
        /// <param name="railVendorCode">Rail Vendor Code</param>
        /// <param name="truckVendorCode">Truck Vendor Code</param>
        /// <param name="destinationDealerCode">Dealer Code</param>
        /// <param name="portBayLocation">Bay Location</param>
        /// <param name="tenderTime">Time</param>
        /// <param name="railRampDestinationCode">Destination Code</param>
        /// <param name="shipmentAutorizationCode">Shipment Authorization</param>
        /// <param name="eDIImportBatchID">The Id (PK) of the 204 File Import Batch Log to put in this staging table</param>
        public ObjectResult<decimal?> import_spBelviriaR07StageInsert(string vIN, string tenderDate, string railVendorCode, string truckVendorCode, string destinationDealerCode, string portBayLocation, string tenderTime, string railRampDestinationCode, string shipmentAutorizationCode, int? eDIImportBatchID)
        {
            // tenderDate and tenderTime are passed as raw strings, so their formats are not
            // checked here. Any format check has to happen before this call or inside the
            // procedure.
            return EDIFVSCMS_Import_Entities_Instance.import_spBelviriaR07StageInsert(vIN, tenderDate, railVendorCode, truckVendorCode, destinationDealerCode, portBayLocation, tenderTime, railRampDestinationCode, shipmentAutorizationCode, eDIImportBatchID);
        }

        /// <summary>
        /// Select's all un-processed unarchived records with less that X retries
        /// </summary>
        /// <param name="maxRetryCount">The maximum retry count</param>
        /// <returns>All records who have not been processed yet or have less that maximum retries</returns>
        public ObjectResult<import_spBelviriaR09SelectUnprocessedRecords_Result> import_spBelviriaR09SelectUnprocessedRecords(int? maxRetryCount)
        {
            // This result is read once in the same way as the R07 select. Dispose or fully
            // enumerate it before the next call that shares the connection.
            return EDIFVSCMS_Import_Entities_Instance.import_spBelviriaR09SelectUnprocessedRecords(maxRetryCount);
        }

        /// <summary>
        /// Called By EDI Importer that has already validated all params.  Do not call SQL -- It will delete all records fromt his table every time it is called.
        /// </summary>
        /// <param name="vIN">VIN</param>
        /// <param name="shipDate">CCYYMMDD</param>
        /// <param name="shipTime">HHMM</param>
        /// <param name="truckBillofLading">Truck BOL</param>
        /// <param name="truckVendorCode">SCAC</param>
        /// <param name="destinationCode">Dealer Code</param>
        /// <param name="shipmentAutorizationCode">Device Maker Code</param>
        /// <param name="eDIImportBatchID">The Import Batch ID this was imported in</param>
        public ObjectResult<decimal?> import_spBelviriaR09StageInsert(string vIN, string shipDate, string shipTime, string truckBillofLading, string truckVendorCode, string destinationCode, string shipmentAutorizationCode, int? eDIImportBatchID)
        {
            // The argument order follows the signature, with shipTime directly after shipDate.
            // Both are strings, so a mix-up goes unnoticed at compile time.
            return EDIFVSCMS_Import_Entities_Instance.import_spBelviriaR09StageInsert(vIN, shipDate, shipTime, truckBillofLading, truckVendorCode, destinationCode, shipmentAutorizationCode, eDIImportBatchID);
        }

        /// <summary>
        /// Called by the EDI Processor after deciding to move the records into the casper.  Loads the photos from the file into a table to be put into casper_image.
        /// </summary>
        /// <param name="vIN">VIN</param>
        /// <param name="dealerCode">Dealer</param>
        /// <param name="sPLC">San Jose sometimes fills this in--probably not needed -- SPLC</param>
        /// <param name="sCAC">SCAC of load site inspector</param>
        /// <param name="workDate">The scan date</param>
        /// <param name="agencySCAC">SCAC of Melsabex</param>
        /// <param name="bayLocation">Bay Location</param>
        /// <param name="surveyType">Survey Type</param>
        /// <param name="railCar">Rail Car</param>
        /// <param name="unitPosition">Unit Position</param>
        /// <param name="area">Damage Area</param>
        /// <param name="type">Damage Type</param>
        /// <param name="severity">Damage Severity</param>
        /// <param name="eDIBatchID">The EDIID</param>
        public ObjectResult<decimal?> import_spGMOEMStageInsert(string vIN, string dealerCode, string sPLC, string sCAC, DateTime? workDate, string agencySCAC, string bayLocation, string surveyType, string railCar, string unitPosition, string area, string type, string severity, int? eDIBatchID)
        {
            // workDate is a nullable DateTime here, while the R02, R07 and R09 inserts take dates
            // as strings. Callers must parse the scan date before this call. This staging insert
            // carries eDIBatchID, while import_spGMOEMInsert takes locationID and
            // dQCReprocessCount instead; the two are not interchangeable.
            return EDIFVSCMS_Import_Entities_Instance.import_spGMOEMStageInsert(vIN, dealerCode, sPLC, sCAC, workDate, agencySCAC, bayLocation, surveyType, railCar, unitPosition, area, type, severity, eDIBatchID);
        }

        /// <summary>
        /// Select's all un-processed unarchived records with less that X retries
        /// </summary>
        /// <param name="maxRetryCount">The maximum retry count</param>
        /// <returns>All records who have not been processed yet or have less that maximum retries</returns>
        public ObjectResult<import_spGMOEMStageSelectUnprocessedRecords_Result> import_spGMOEMStageSelectUnprocessedRecords(int? maxRetryCount)
        {
            // This result type belongs to the GMOEM stage table only. It is not shared with the
            // other unprocessed-record selects, so each stage needs its own handling code.
            return EDIFVSCMS_Import_Entities_Instance.import_spGMOEMStageSelectUnprocessedRecords(maxRetryCount);
        }

        /// <summary>
        /// Calls the insert sproc to inserts a new staged for shipment record into the staging table.  This will be processed by the EDI Importer via the scheduled task
        /// </summary>
        /// <param name="casperSourceID">The Lookup ID (PK) of the Source of this event</param>
        /// <param name="locationID">The First image of this inspection</param>
        /// <param name="workDate">The Work Date of this inspection</param>
        /// <param name="shift">The shift of when this event happened.</param>
        /// <param name="operator">Who Operated the Scanner / Application that scanned this event</param>
        /// <param name="eventDate">The date/time this actually happened</param>
        /// <param name="tZOffset">The offset from the UTC Date/Time in hours below 0</param>
        /// <param name="vINToken">15 character token of the VIN</param>
        /// <param name="parkZoneID">The id of the park zone in the residing location</param>
        /// <param name="bayLocation">The Bay Location where this unit resides i.e. P-255808</param>
        /// <param name="destinationLocationID">The foreign Key to the vendor/dealer that this unit will be staged in or out of.</param>
        /// <param name="eventTypeID">The ID (FK) to the event type (Origin Inspection, Staged_For_Shipment, Discovered, Loaded For Transit, Loaded For Transit Exit Gate, At Possessor, Unloaded, Drop/Spot, Source Count, Accounting, At Offsite Location)</param>
        /// <param name="eventSourceID">The ID (FK) to the event source table.  Indicates where this came from.  This is used to create a SQL relationship that looks at the EventrTypeID to indicate what table to look at to find the raw event data imported by the EDI processor</param>
        /// <param name="dQCReprocessCount">The Data Quality Control reprocessing count (important for this event)</param>
        /// <param name="carrierID">The Carrier Identifier who is staging this VIN in or out of here.</param>
        public ObjectResult<decimal?> import_spStagedForShipmentStageInsert(int? casperSourceID, int? locationID, DateTime? workDate, int? shift, string @operator, DateTime? eventDate, decimal? tZOffset, string vINToken, int? parkZoneID, string bayLocation, int? destinationLocationID, int? eventTypeID, int? eventSourceID, int? dQCReprocessCount, int? carrierID)
        {
            // @operator is the C# keyword escape for a parameter named operator, and it must keep
            // the @ wherever it is used. tZOffset is a decimal, which allows fractional hour
            // offsets to be passed.
            return EDIFVSCMS_Import_Entities_Instance.import_spStagedForShipmentStageInsert(casperSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, vINToken, parkZoneID, bayLocation, destinationLocationID, eventTypeID, eventSourceID, dQCReprocessCount, carrierID);
        }

        /// <summary>
        /// Select's all un-processed unarchived records with less that X retries
        /// </summary>
        /// <param name="maxRetryCount">The maximum retry count</param>
        /// <returns>All records who have not been processed yet or have less that maximum retries</returns>
        public ObjectResult<import_spStagedForShipmentStageSelectUnprocessedRecords_Result> import_spStagedForShipmentStageSelectUnprocessedRecords(int? maxRetryCount)
        {
            // Enumerate this result once, as with the other unprocessed-record selects.
            return EDIFVSCMS_Import_Entities_Instance.import_spStagedForShipmentStageSelectUnprocessedRecords(maxRetryCount);
        }

        /// <summary>
        /// Called By EDI Importer that has already validated all params.  Do not call SQL -- It will delete all records fromt his table every time it is called.
        /// </summary>
        /// <param name="pDTRejectID">pDTRejectID</param>
        /// <param name="companyID">companyID</param>
        /// <param name="locationID">locationID</param>
        /// <param name="vIN">VIN</param>
        /// <param name="workDate">workDate</param>
        /// <param name="entryDate">entryDate</param>
        /// <param name="surveyType">surveyType</param>
        /// <param name="inspector1">inspector1</param>
        /// <param name="inspector2">inspector2</param>
        /// <param name="inspector3">inspector3</param>
        /// <param name="shift">shift</param>
        /// <param name="dmgArea">dmgArea</param>
        /// <param name="dmgAreaSub">dmgAreaSub</param>
        /// <param name="dmgType">dmgType</param>
        /// <param name="dmgTypeSub">dmgTypeSub</param>
        /// <param name="dmgSeverity">dmgSeverity</param>
        /// <param name="dmgSeveritySub">dmgSeveritySub</param>
        /// <param name="dmgCause">dmgCause</param>
        /// <param name="dmgClaimType">dmgClaimType</param>
        /// <param name="headerCustom1">headerCustom1</param>
        /// <param name="headerCustom2">headerCustom2</param>
        /// <param name="sCAC">sCAC</param>
        /// <param name="errorMsg">errorMsg</param>
        /// <param name="dmgCustom1">dmgCustom1</param>
        /// <param name="dmgCustom2">dmgCustom2</param>
        /// <param name="pDTSerial">pDTSerial</param>
        /// <param name="pDTFileName">pDTFileName</param>
        /// <param name="customerGroupCode">customerGroupCode</param>
        /// <param name="parkZone">parkZone</param>
        /// <param name="parkBay">parkBay</param>
        /// <param name="possessor">possessor</param>
        /// <param name="token">token</param>
        /// <param name="pDTCreateDate">pDTCreateDate</param>
        public ObjectResult<decimal?> import_spPDTStageInsert(int? pDTRejectID, int? companyID, int? locationID, string vIN, DateTime? workDate, DateTime? entryDate, string surveyType, string inspector1, string inspector2, string inspector3, short? shift, string dmgArea, string dmgAreaSub, string dmgType, string dmgTypeSub, string dmgSeverity, string dmgSeveritySub, string dmgCause, string dmgClaimType, string headerCustom1, string headerCustom2, string sCAC, string errorMsg, string dmgCustom1, string dmgCustom2, string pDTSerial, string pDTFileName, string customerGroupCode, string parkZone, string parkBay, string possessor, string token, DateTime? pDTCreateDate)
        {
            // The 33 arguments are mostly strings in a fixed order.
            // import_spPDTReprocessStageInsert has the identical signature, so a change to one
            // list should be made to the other.
            return EDIFVSCMS_Import_Entities_Instance.import_spPDTStageInsert(pDTRejectID, companyID, locationID, vIN, workDate, entryDate, surveyType, inspector1, inspector2, inspector3, shift, dmgArea, dmgAreaSub, dmgType, dmgTypeSub, dmgSeverity, dmgSeveritySub, dmgCause, dmgClaimType, headerCustom1, headerCustom2, sCAC, errorMsg, dmgCustom1, dmgCustom2, pDTSerial, pDTFileName, customerGroupCode, parkZone, parkBay, possessor, token, pDTCreateDate);
        }

        /// <summary>
        /// Called By EDI Importer that has already validated all params.  Do not call SQL -- It will delete all records fromt his table every time it is called.
        /// </summary>
        /// <param name="possessorRejectID">possessorRejectID</param>
        /// <param name="manufacturerCode">manufacturerCode</param>
        /// <param name="origin">origin</param>
        /// <param name="destination">destination</param>
        /// <param name="possessor">possessor</param>
        /// <param name="departureDate">departureDate</param>
        /// <param name="vIN">vIN</param>
        /// <param name="unitPosition">unitPosition</param>
        /// <param name="bOL">bOL</param>
        /// <param name="dealerCode">dealerCode</param>
        /// <param name="uploadDate">uploadDate</param>
        /// <param name="errorMsg">errorMsg</param>
        /// <param name="possessorRejectCreateDate">possessorRejectCreateDate</param>
        public ObjectResult<decimal?> import_spPossessorRejectStageInsert(int? possessorRejectID, string manufacturerCode, string origin, string destination, string possessor, DateTime? departureDate, string vIN, string unitPosition, string bOL, string dealerCode, DateTime? uploadDate, string errorMsg, DateTime? possessorRejectCreateDate)
        {
            // departureDate, uploadDate and possessorRejectCreateDate are three nullable DateTime
            // values placed apart in the list. Passing them out of order still compiles.
            return EDIFVSCMS_Import_Entities_Instance.import_spPossessorRejectStageInsert(possessorRejectID, manufacturerCode, origin, destination, possessor, departureDate, vIN, unitPosition, bOL, dealerCode, uploadDate, errorMsg, possessorRejectCreateDate);
        }

        /// <summary>
        /// Select's all un-processed unarchived records with less that X retries
        /// </summary>
        /// <param name="maxRetryCount">The maximum retry count</param>
        /// <returns>All records who have not been processed yet or have less that maximum retries</returns>
        public ObjectResult<spPDTStageSelectUnprocessedRecords_Result> import_spPDTStageSelectUnprocessedRecords(int? maxRetryCount)
        {
            // The result type name lacks the import_ prefix that the method name and the other
            // result types carry. It must match the type the inner context declares, so do not
            // rename it by analogy.
            return EDIFVSCMS_Import_Entities_Instance.import_spPDTStageSelectUnprocessedRecords(maxRetryCount);
        }

        /// <summary>
        /// This select has the same shape as the other unprocessed-record selects: maxRetryCount is
        /// passed through, and the result can be enumerated only once.
        /// </summary>
        public ObjectResult<import_spPossessorRejectStageSelectUnprocessedRecords_Result> import_spPossessorRejectStageSelectUnprocessedRecords(int? maxRetryCount)
        {
            // This returns the inner call's ObjectResult directly, with no buffering.
            return EDIFVSCMS_Import_Entities_Instance.import_spPossessorRejectStageSelectUnprocessedRecords(maxRetryCount);
        }

        /// <summary>
        /// Called By EDI Importer that has already validated all params.  Do not call SQL -- It will delete all records fromt his table every time it is called.
        /// </summary>
        /// <param name="casperSourceID">The Lookup ID (PK) of the Source of this event</param>
        /// <param name="eventSourceID">eventSourceID</param>
        /// <param name="locationID">locationID</param>
        /// <param name="workDate">workDate</param>
        /// <param name="operator">operator</param>
        /// <param name="eventDate">eventDate</param>
        /// <param name="tZOffset">tZOffset</param>
        /// <param name="vIN">vIN</param>
        /// <param name="carrierID">carrierID</param>
        /// <param name="originLocationID">originLocationID</param>
        /// <param name="destinationLocationID">destinationLocationID</param>
        /// <param name="recipientName">recipientName</param>
        /// <param name="signature">signature</param>
        /// <param name="eventTypeID">eventTypeID</param>
        /// <param name="dQCReprocessCount">dQCReprocessCount</param>
        /// <param name="email">email</param>
        public ObjectResult<int?> import_spVehicleProofofDeliveryStageInsert(int? casperSourceID, int? eventSourceID, int? locationID, DateTime? workDate, int? shift, string @operator, DateTime? eventDate, decimal? tZOffset, string vIN, int? carrierID, int? originLocationID, int? destinationLocationID, string recipientName, byte[] signature, int? eventTypeID, int? dQCReprocessCount, string email)
        {
            // This insert returns int? where most stage inserts return decimal?. Callers that read
            // the new key must use the type declared here. signature is a byte array passed
            // straight through. shift sits between workDate and @operator even though the summary
            // does not list it.
            return EDIFVSCMS_Import_Entities_Instance.import_spVehicleProofofDeliveryStageInsert(casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, vIN, carrierID, originLocationID, destinationLocationID, recipientName, signature, eventTypeID, dQCReprocessCount, email);
        }

        /// <summary>
        /// Select's all un-processed unarchived records with less that X retries
        /// </summary>
        /// <param name="maxRetryCount">The maximum retry count</param>
        /// <returns>All records who have not been processed yet or have less that maximum retries</returns>
        public ObjectResult<import_spVehicleProofOfDeliveryStageSelectUnprocessedRecords_Result> import_spVehicleProofOfDeliveryStageSelectUnprocessedRecords(int? maxRetryCount)
        {
            // The name writes "ProofOfDelivery" with a capital O, while the insert above writes
            // "ProofofDelivery". Each wrapper has to match the exact member name on the inner
            // instance.
            return EDIFVSCMS_Import_Entities_Instance.import_spVehicleProofOfDeliveryStageSelectUnprocessedRecords(maxRetryCount);
        }

        /// <summary>
        /// Called By EDI Importer that has already validated all params.  Do not call SQL -- It will delete all records fromt his table every time it is called.
        /// </summary>
        /// <param name="vIN">VIN</param>
        /// <param name="dealerCode">Dealer Code</param>
        /// <param name="sPLC">San Jose inspectors fill this in</param>
        /// <param name="sCAC">SCAC of load site inspection company</param>
        /// <param name="workDate">Scan Date</param>
        /// <param name="agencySCAC">SCAC of Melsabex</param>
        /// <param name="bayLocation">Bay Location - Pxxxxxx</param>
        /// <param name="surveyType">Survey Type</param>
        /// <param name="railCar">Rail Car</param>
        /// <param name="unitPosition">Unit Position</param>
        /// <param name="area">Damage Area Code</param>
        /// <param name="type">Damage Type Code</param>
        /// <param name="severity">Damge Severity</param>
        /// <param name="locationID">Lookup from Company Table</param>
        /// <param name="dQCReprocessCount">do not use - yard inspection do not need dqc</param>
        public ObjectResult<decimal?> import_spTalvedexOEMInsert(string vIN, string dealerCode, string sPLC, string sCAC, DateTime? workDate, string agencySCAC, string bayLocation, string surveyType, string railCar, string unitPosition, string area, string type, string severity, int? locationID, int? dQCReprocessCount)
        {
            // dQCReprocessCount is still forwarded, even though the parameter note says not to use
            // it. Callers therefore have to supply a value or null.
            return EDIFVSCMS_Import_Entities_Instance.import_spTalvedexOEMInsert(vIN, dealerCode, sPLC, sCAC, workDate, agencySCAC, bayLocation, surveyType, railCar, unitPosition, area, type, severity, locationID, dQCReprocessCount);
        }

        /// <summary>
        /// This returns int? rather than decimal?. actionDate is the only typed date; the other
        /// fields are passed as strings.
        /// </summary>
        public ObjectResult<int?> import_spGarlaTro3RInsert(int? eDIImportBatchID, string vIN, string actionIndicator, string sCAC, string railOrConvoy, string destination, DateTime? actionDate, string railcar)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spNorfolkSouthern3RInsert(eDIImportBatchID, vIN, actionIndicator, sCAC, railOrConvoy, destination, actionDate, railcar);
        }

        public ObjectResult<decimal?> import_spBelviriaNetUserStageInsert(string belviriaUserName, string firstName, string lastName, string emailAddress, string dealerCode, string phoneNumber, string address, string dealerName)
        {
            // Only strings are passed, and there is no batch or partner ID. Nothing in this call
            // ties the staged user row to an import batch.
            return EDIFVSCMS_Import_Entities_Instance.import_spBelviriaNetUserStageInsert(belviriaUserName, firstName, lastName, emailAddress, dealerCode, phoneNumber, address, dealerName);
        }

        /// <summary>
        /// This sproc is used with Telerik's OpenExecutor Function to provide an SSIS type callable interface 
        ///to run this sproc as SSIS cannot pass picklists or signature objects to a sproc as params.
        /// </summary>
        public ObjectResult<decimal?> import_spYardInspection96IStageInsert(int? casperSourceID, int? locationID, DateTime? workDate, int? shift, string @operator, DateTime? eventDate, decimal? tZOffset, string vinToken, int? areaID, int? areaSubID, int? typeID, int? typeSubID, int? severityID, int? severitySubID, int? dmgClaimTypeID, int? causeID, string comments, int? eventTypeID, int? eventSourceID, int? dQCReprocessCount)
        {
            // The damage codes are passed as lookup IDs (areaID, typeID and so on) rather than the
            // code strings used by the PDT and GMOEM inserts. Callers must resolve the codes to
            // IDs beforehand.
            return EDIFVSCMS_Import_Entities_Instance.import_spYardInspection96IStageInsert(casperSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, vinToken, areaID, areaSubID, typeID, typeSubID, severityID, severitySubID, dmgClaimTypeID, causeID, comments, eventTypeID, eventSourceID, dQCReprocessCount);
        }

        /// <summary>
        /// Select's all un-processed unarchived records with less that X retries
        /// </summary>
        /// <param name="maxRetryCount">The maximum retry count</param>
        /// <returns>All records who have not been processed yet or have less that maximum retries</returns>
        public ObjectResult<import_spYardInspection96IStageSelectUnprocessedRecords_Result> import_spYardInspection96IStageSelectUnprocessedRecords(int? maxRetryCount)
        {
            // This result can be read only once, like the other unprocessed-record selects.
            return EDIFVSCMS_Import_Entities_Instance.import_spYardInspection96IStageSelectUnprocessedRecords(maxRetryCount);
        }

        public ObjectResult<decimal?> import_spVehicleProductionHoldStageInsert(int? casperSourceID, string vIN, int? locationID, DateTime? workDate, int? shift, string @operator, DateTime? eventDate, decimal? tZOffset, int? eventTypeID, int? eventSourceID, int? dQCReprocessCount, int? productionHoldCodeID, int? productionHoldStatusID, int? reworkCompanyID, string releaseAuthorizationName)
        {
            // vIN comes second, right after casperSourceID, which differs from the order used by
            // the other event inserts. Check the position carefully when copying argument lists
            // between these methods.
            return EDIFVSCMS_Import_Entities_Instance.import_spVehicleProductionHoldStageInsert(casperSourceID, vIN, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, eventSourceID, dQCReprocessCount, productionHoldCodeID, productionHoldStatusID, reworkCompanyID, releaseAuthorizationName);
        }

        /// <summary>
        /// Select's all un-processed unarchived records with less that X retries
        /// </summary>
        /// <param name="maxRetryCount">The maximum retry count</param>
        /// <returns>All records who have not been processed yet or have less that maximum retries</returns>
        public ObjectResult<import_spVehicleProductionHoldStageSelectUnprocessedRecords_Result> import_spVehicleProductionHoldStageSelectUnprocessedRecords(int? maxRetryCount)
        {
            // Enumerate this result once and dispose of it before reusing the connection.
            return EDIFVSCMS_Import_Entities_Instance.import_spVehicleProductionHoldStageSelectUnprocessedRecords(maxRetryCount);
        }

        public ObjectResult<decimal?> import_spTalvedexCampaignVINsStageInsert(string vIN, string routeCode, string market, string yardHoldNumber, string yardCode, string yardHold, string yardHoldDescription)
        {
            // Only strings are passed, with no batch, partner or location ID.
            return EDIFVSCMS_Import_Entities_Instance.import_spTalvedexCampaignVINsStageInsert(vIN, routeCode, market, yardHoldNumber, yardCode, yardHold, yardHoldDescription);
        }

        public ObjectResult<decimal?> import_spFordOEMHeaderStageInsert(string segmentLine, string dateSequence, string sequenceNumber, string lineCount, string fileName, int? eDIPartnerID, string agencySCAC)
        {
            // dateSequence, sequenceNumber and lineCount are passed as strings, exactly as read.
            // The same four header values also appear at the end of import_spFordOEMStageInsert's
            // argument list.
            return EDIFVSCMS_Import_Entities_Instance.import_spFordOEMHeaderStageInsert(segmentLine, dateSequence, sequenceNumber, lineCount, fileName, eDIPartnerID, agencySCAC);
        }

        public ObjectResult<decimal?> import_spFordOEMStageInsert(string fileName, string vIN, string dealerCode, string sPLC, string sCAC, DateTime? workDate, DateTime? deliveryDate, string agencySCAC, string bayLocation, string surveyType, string railCar, string unitPosition, string area, string type, string severity, int? partnerID, string deliveryReceipt, string cleanIndicator, string commentCode, string segmentLine, string dateSequence, string sequenceNumber, string lineCount)
        {
            // This insert takes partnerID, while the Ford header insert and select take
            // eDIPartnerID. Both are forwarded as given, positioned after severity in this list.
            return EDIFVSCMS_Import_Entities_Instance.import_spFordOEMStageInsert(fileName, vIN, dealerCode, sPLC, sCAC, workDate, deliveryDate, agencySCAC, bayLocation, surveyType, railCar, unitPosition, area, type, severity, partnerID, deliveryReceipt, cleanIndicator, commentCode, segmentLine, dateSequence, sequenceNumber, lineCount);
        }

        public ObjectResult<import_spFordOEMSelectUnprocessed_Result> import_spFordOEMSelectUnprocessed(int? eDIPartnerID)
        {
            // Unlike the other unprocessed-record selects, this one filters by eDIPartnerID rather
            // than by a maximum retry count. The result can be enumerated only once.
            return EDIFVSCMS_Import_Entities_Instance.import_spFordOEMSelectUnprocessed(eDIPartnerID);
        }

        public ObjectResult<int?> import_spFordOEMUpdateErrorMsg(int? fordOEMStageID, string errorMsg)
        {
            // This targets a single staged row by fordOEMStageID and returns whatever int? the
            // procedure reports.
            return EDIFVSCMS_Import_Entities_Instance.import_spFordOEMUpdateErrorMsg(fordOEMStageID, errorMsg);
        }

        public ObjectResult<int?> import_spFordOEMUpdateLocationID(int? fordOEMStageID, int? locationID)
        {
            // This sets locationID on a single staged Ford row, which is identified by
            // fordOEMStageID.
            return EDIFVSCMS_Import_Entities_Instance.import_spFordOEMUpdateLocationID(fordOEMStageID, locationID);
        }

        public ObjectResult<int?> import_spFordOEMUpdateProcessBegin(int? fordOEMStageID)
        {
            // This marks a single staged Ford row by its ID. It pairs with
            // import_spFordOEMUpdateProcessEnd, which takes the same ID.
            return EDIFVSCMS_Import_Entities_Instance.import_spFordOEMUpdateProcessBegin(fordOEMStageID);
        }

        public ObjectResult<int?> import_spFordOEMUpdateProcessEnd(int? fordOEMStageID)
        {
            // This takes the same fordOEMStageID as the matching begin call.
            return EDIFVSCMS_Import_Entities_Instance.import_spFordOEMUpdateProcessEnd(fordOEMStageID);
        }

        public ObjectResult<decimal?> import_spStageLoadArrivalDPSync(int? possessorID, DateTime? arrivalDate, int? userID, int? eventSourceID, int? eventSourceRecordID, string eventSourceComments, DateTime? processBeginDate, DateTime? processEndDate, string errorMsg, int? retryCnt)
        {
            // The processBeginDate, processEndDate, errorMsg and retryCnt values are supplied by
            // the caller rather than set inside this method.
            return EDIFVSCMS_Import_Entities_Instance.import_spStageLoadArrivalDPSync(possessorID, arrivalDate, userID, eventSourceID, eventSourceRecordID, eventSourceComments, processBeginDate, processEndDate, errorMsg, retryCnt);
        }

        public ObjectResult<import_spCasperSourceSelectByCasperSourceID_Result> import_spCasperSourceSelectByCasperSourceID(int? casperSourceID)
        {
            // Callers must enumerate the result to read the source row. It may contain no rows if
            // the ID matches nothing.
            return EDIFVSCMS_Import_Entities_Instance.import_spCasperSourceSelectByCasperSourceID(casperSourceID);
        }

        public ObjectResult<int?> import_spSelrozoASNStageInsert(string company, string recordType, string dealer, string groupCode, string vIN, string plantID, string model, string extColor, string soldToDealer, string carrier, string truckFromLocation, string truckToLocation, string loadOccur, string loadCTLField, string regionCode, string procPriorityCode, string portCode, int? importBatchID)
        {
            // Eighteen arguments are passed by position, and all but importBatchID are strings.
            // This insert returns int?.
            return EDIFVSCMS_Import_Entities_Instance.import_spSelrozoASNStageInsert(company, recordType, dealer, groupCode, vIN, plantID, model, extColor, soldToDealer, carrier, truckFromLocation, truckToLocation, loadOccur, loadCTLField, regionCode, procPriorityCode, portCode, importBatchID);
        }

        public ObjectResult<decimal?> import_spSelrozoDeMexicoRailFileStageInsert(string vIN, string manufacturerCode, string destination, string origin, string bOL, string possessor, string unitPosition, string dealerCode, DateTime? departureDate, string originCarrierSCAC, int? eventSourceID, int? dQCReprocessCount, int? locationID)
        {
            // departureDate is the only typed date in this insert. eventSourceID,
            // dQCReprocessCount and locationID follow it as the last three arguments.
            return EDIFVSCMS_Import_Entities_Instance.import_spSelrozoDeMexicoRailFileStageInsert(vIN, manufacturerCode, destination, origin, bOL, possessor, unitPosition, dealerCode, departureDate, originCarrierSCAC, eventSourceID, dQCReprocessCount, locationID);
        }

        /// <summary>
        /// Select's all un-processed unarchived records with less that X retries
        /// </summary>
        /// <param name="maxRetryCount">The maximum retry count</param>
        /// <returns>All records who have not been processed yet or have less that maximum retries</returns>
        public ObjectResult<import_spSelrozoDeMexicoRailFileStageSelectUnprocessedRecords_Result> import_spSelrozoDeMexicoRailFileStageSelectUnprocessedRecords(int? maxRetryCount)
        {
            // This result is read once, like the other unprocessed-record selects.
            return EDIFVSCMS_Import_Entities_Instance.import_spSelrozoDeMexicoRailFileStageSelectUnprocessedRecords(maxRetryCount);
        }

        public ObjectResult<int?> import_spSelrozoDeMexicoRailFileStageUpdateLoactionID(int? stageID, int? locationID)
        {
            // "Loaction" is spelled exactly as it is on the inner instance. Correcting the
            // spelling here alone would break the call.
            return EDIFVSCMS_Import_Entities_Instance.import_spSelrozoDeMexicoRailFileStageUpdateLoactionID(stageID, locationID);
        }

        public ObjectResult<int?> import_spGMOEMInsert(string vIN, string dealerCode, string sPLC, string sCAC, DateTime? workDate, string agencySCAC, string bayLocation, string surveyType, string railCar, string unitPosition, string area, string type, string severity, int? locationID, int? dQCReprocessCount)
        {
            // This has the same parameters as import_spTalvedexOEMInsert but a different return
            // type (int? rather than decimal?).
            return EDIFVSCMS_Import_Entities_Instance.import_spGMOEMInsert(vIN, dealerCode, sPLC, sCAC, workDate, agencySCAC, bayLocation, surveyType, railCar, unitPosition, area, type, severity, locationID, dQCReprocessCount);
        }

        public ObjectResult<int?> import_spVehicleInspectionDetailStageInsert(int? vehicleInspectionHeaderStageID, string damageAreaCode, string damageAreaType, string damageSeverityCode)
        {
            // Detail rows reference vehicleInspectionHeaderStageID. The header has to be staged
            // through import_spVehicleInspectionHeaderStageInsert first so that its ID is
            // available to pass here.
            return EDIFVSCMS_Import_Entities_Instance.import_spVehicleInspectionDetailStageInsert(vehicleInspectionHeaderStageID, damageAreaCode, damageAreaType, damageSeverityCode);
        }

        public ObjectResult<decimal?> import_spVehicleInspectionHeaderStageInsert(int? eDIPartnerID, string interchangeSenderID, string interchangeControlNumber, string inspectionAgency, DateTime? inspectionDate, string surveyType, string rampCode, string cityName, string state, string inspectorIdentityCode, string inspectionLocationCode, string senderCode, string sCAC, string equipmentInitial, string equipmentNumber, DateTime? railroadWaybillDate, string sealStatusCode, string carTypeCode, string vIN, string deckPositionCode, string dealerCode, string routeCode, string bayLocation, string automotiveManufacturersCode, string factoryCarOrderNumber, string vesselStowageLocation, int? importBatchID, string applicationSenderCode, string applicationReceiverCode, string interchangeDate, string interchangeTime, string dataInterchangeControlNumber, string transactionSetControlCode)
        {
            // This returns decimal?, while the detail insert takes an int? header ID. Callers must
            // convert the value before staging the details.
            return EDIFVSCMS_Import_Entities_Instance.import_spVehicleInspectionHeaderStageInsert(eDIPartnerID, interchangeSenderID, interchangeControlNumber, inspectionAgency, inspectionDate, surveyType, rampCode, cityName, state, inspectorIdentityCode, inspectionLocationCode, senderCode, sCAC, equipmentInitial, equipmentNumber, railroadWaybillDate, sealStatusCode, carTypeCode, vIN, deckPositionCode, dealerCode, routeCode, bayLocation, automotiveManufacturersCode, factoryCarOrderNumber, vesselStowageLocation, importBatchID, applicationSenderCode, applicationReceiverCode, interchangeDate, interchangeTime, dataInterchangeControlNumber, transactionSetControlCode);
        }

        public ObjectResult<decimal?> import_spPDTReprocessStageInsert(int? pDTRejectID, int? companyID, int? locationID, string vIN, DateTime? workDate, DateTime? entryDate, string surveyType, string inspector1, string inspector2, string inspector3, short? shift, string dmgArea, string dmgAreaSub, string dmgType, string dmgTypeSub, string dmgSeverity, string dmgSeveritySub, string dmgCause, string dmgClaimType, string headerCustom1, string headerCustom2, string sCAC, string errorMsg, string dmgCustom1, string dmgCustom2, string pDTSerial, string pDTFileName, string customerGroupCode, string parkZone, string parkBay, string possessor, string token, DateTime? pDTCreateDate)
        {
            // This signature is identical to import_spPDTStageInsert, and the two should be
            // changed together.
            return EDIFVSCMS_Import_Entities_Instance.import_spPDTReprocessStageInsert(pDTRejectID, companyID, locationID, vIN, workDate, entryDate, surveyType, inspector1, inspector2, inspector3, shift, dmgArea, dmgAreaSub, dmgType, dmgTypeSub, dmgSeverity, dmgSeveritySub, dmgCause, dmgClaimType, headerCustom1, headerCustom2, sCAC, errorMsg, dmgCustom1, dmgCustom2, pDTSerial, pDTFileName, customerGroupCode, parkZone, parkBay, possessor, token, pDTCreateDate);
        }

        /// <summary>
        /// Select's all un-processed unarchived records with less that X retries
        /// </summary>
        /// <param name="maxRetryCount">The maximum retry count</param>
        /// <returns>All records who have not been processed yet or have less that maximum retries</returns>
        public ObjectResult<import_spPDTReprocessStageSelectUnprocessedRecords_Result> import_spPDTReprocessStageSelectUnprocessedRecords(int? maxRetryCount)
        {
            // This result is read once, like the other unprocessed-record selects.
            return EDIFVSCMS_Import_Entities_Instance.import_spPDTReprocessStageSelectUnprocessedRecords(maxRetryCount);
        }

        public ObjectResult<int?> import_spGM928DetailStageInsert(int? gM928HeaderStageID, string damageAreaCode, string damageAreaType, string damageSeverityCode)
        {
            // The header ID comes from import_spGM928HeaderStageInsert, so the header has to be
            // staged before its detail rows.
            return EDIFVSCMS_Import_Entities_Instance.import_spGM928DetailStageInsert(gM928HeaderStageID, damageAreaCode, damageAreaType, damageSeverityCode);
        }

        public ObjectResult<decimal?> import_spGM928HeaderStageInsert(int? eDIPartnerID, string interchangeSenderID, string interchangeControlNumber, string inspectionAgency, DateTime? inspectionDate, string surveyType, string rampCode, string cityName, string state, string inspectorIdentityCode, string inspectionLocationCode, string senderCode, string sCAC, string equipmentInitial, string equipmentNumber, DateTime? railroadWaybillDate, string sealStatusCode, string carTypeCode, string vIN, string deckPositionCode, string dealerCode, string routeCode, string bayLocation, string automotiveManufacturersCode, string factoryCarOrderNumber, string vesselStowageLocation, int? importBatchID, string identificationCodeQualifier, string applicationReceiverCode, string interchangeDate, string interchangeTime, string transactionSetControlNumber, string applicationSenderCode, string dataInterchangeControlNumber)
        {
            // Both this method and the vehicle inspection header insert take 33 or more arguments,
            // but the last group is ordered differently in each. Do not copy one argument list
            // into the other.
            return EDIFVSCMS_Import_Entities_Instance.import_spGM928HeaderStageInsert(eDIPartnerID, interchangeSenderID, interchangeControlNumber, inspectionAgency, inspectionDate, surveyType, rampCode, cityName, state, inspectorIdentityCode, inspectionLocationCode, senderCode, sCAC, equipmentInitial, equipmentNumber, railroadWaybillDate, sealStatusCode, carTypeCode, vIN, deckPositionCode, dealerCode, routeCode, bayLocation, automotiveManufacturersCode, factoryCarOrderNumber, vesselStowageLocation, importBatchID, identificationCodeQualifier, applicationReceiverCode, interchangeDate, interchangeTime, transactionSetControlNumber, applicationSenderCode, dataInterchangeControlNumber);
        }

        public ObjectResult<import_spGM928DetailStageFetchByGM928HeaderStageID_Result> import_spGM928DetailStageFetchByGM928HeaderStageID(int? gM928HeaderStageID)
        {
            // This returns the detail rows staged under one GM928 header. The result is empty if
            // no details were inserted for that ID.
            return EDIFVSCMS_Import_Entities_Instance.import_spGM928DetailStageFetchByGM928HeaderStageID(gM928HeaderStageID);
        }

        public ObjectResult<int?> import_spFileLineDetailInsert(int? importEDIBatchID, string line, int? lineNumber, string segmentCode)
        {
            // lineNumber and segmentCode are stored alongside the raw line text. The method does
            // not parse the line.
            return EDIFVSCMS_Import_Entities_Instance.import_spFileLineDetailInsert(importEDIBatchID, line, lineNumber, segmentCode);
        }

        public ObjectResult<int?> import_spGeneralInspectionStageInsert(int? casperSourceID, int? eventSourceID, int? eventTypeID, string customerGroupCode, string locationCode, string surveyType, string headerSCAC, DateTime? workDate, int? shift, string inspector1, string inspector2, string inspector3, string headerComments, string headerCustom1, string headerCustom2, string headerCustom1Name, string headerCustom2Name, string vIN, string area, string areaSub, string type, string typeSub, string severity, string severitySub, string claim, string cause, string damageComments, string damageCustom1, string damageCustom2, string damageCustom1Name, string damageCustom2Name, string damageSCAC, string pDTSerial, DateTime? localCustomerSent, int? scannerProfileID, DateTime? scannerEntryDate, decimal? tZOffset, DateTime? receiveFromScannerDate, string fieldDataSource, string zone, string serverName, string iP4, string certLabel, string @operator, DateTime? eventDate)
        {
            // This is the longest argument list in the class, and most of its entries are strings.
            // @operator and eventDate come last, which differs from the other event inserts.
            return EDIFVSCMS_Import_Entities_Instance.import_spGeneralInspectionStageInsert(casperSourceID, eventSourceID, eventTypeID, customerGroupCode, locationCode, surveyType, headerSCAC, workDate, shift, inspector1, inspector2, inspector3, headerComments, headerCustom1, headerCustom2, headerCustom1Name, headerCustom2Name, vIN, area, areaSub, type, typeSub, severity, severitySub, claim, cause, damageComments, damageCustom1, damageCustom2, damageCustom1Name, damageCustom2Name, damageSCAC, pDTSerial, localCustomerSent, scannerProfileID, scannerEntryDate, tZOffset, receiveFromScannerDate, fieldDataSource, zone, serverName, iP4, certLabel, @operator, eventDate);
        }

        /// <summary>
        /// Select's all un-processed unarchived records with less that X retries
        /// </summary>
        /// <param name="maxRetryCount">The maximum retry count</param>
        /// <returns>All records who have not been processed yet or have less that maximum retries</returns>
        public ObjectResult<import_spGeneralInspectionStageSelectUnprocessedRecords_Result> import_spGeneralInspectionStageSelectUnprocessedRecords(int? maxRetryCount)
        {
            // This result is read once, like the other unprocessed-record selects.
            return EDIFVSCMS_Import_Entities_Instance.import_spGeneralInspectionStageSelectUnprocessedRecords(maxRetryCount);
        }

        public ObjectResult<import_spCasperImagesFetchByCasperSourceID_Result> import_spCasperImagesFetchByCasperSourceID(int? casperSourceID)
        {
            // This can return several images for one casperSourceID. The result is empty when none
            // are stored.
            return EDIFVSCMS_Import_Entities_Instance.import_spCasperImagesFetchByCasperSourceID(casperSourceID);
        }

        public ObjectResult<decimal?> import_spCasperImageInsert(int? casperSourceID, byte[] image, string description, string latitude, string longitude)
        {
            // image is passed as a byte array without being copied or checked. latitude and
            // longitude are passed as strings.
            return EDIFVSCMS_Import_Entities_Instance.import_spCasperImageInsert(casperSourceID, image, description, latitude, longitude);
        }
    }
}
