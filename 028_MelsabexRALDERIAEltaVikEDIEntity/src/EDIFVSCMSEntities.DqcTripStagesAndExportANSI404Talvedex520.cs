/*
 * Exposes DQC and export stored procedures as methods of EDIFVSCMSEntities, each of which passes
 * its arguments, in the order received, to a context instance and returns that context's
 * ObjectResult untouched. The dqc_ methods call EDIFVSCMS_DQC_Entities_Instance and the export_
 * methods call EDIFVSCMS_Export_Entities_Instance. No wrapper validates, defaults or converts
 * anything, so a null argument reaches the procedure as null, and any filtering, counting or key
 * choice happens in the procedure. The export methods fall into families keyed by preStageID,
 * loadID, eDIPartnerID and eDIBatchID; several inserts return decimal? while the ID parameters of
 * other wrappers are int?, so callers convert between them. An ObjectResult can be enumerated only
 * once, so a caller that needs its rows twice must copy them first.
 */
using System;
using System.Data.SqlClient;

using System.Data.Entity;
using System.Data.Objects;

using Melsabex.RALDERIA.EltaVik.EDI.Entity;

namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    public partial class EDIFVSCMSEntities : IDisposable
    {
        #region - Stored Procedures -

        #region DQC Schema SPs

        #region dqc_spCasperSecurementStageUpdate

        /// <summary>
        /// Forwards unchanged to the DQC context. Arguments are positional and many share
        /// a type (int?, string), so a swapped pair still compiles and goes to the wrong procedure
        /// parameter. Keep this list in the same order as the target signature.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spCasperSecurementStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<global::System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<global::System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, Nullable<int> securementAreaID, Nullable<int> securementSubAreaID, string tireSide, Nullable<int> securementDescriptionID)
        {
            // The parameter list is the securement insert's list below with dqcID added in front,
            // and every other value keeps its relative position, so adding a column means editing
            // both wrappers in step with their context methods.
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spCasperSecurementStageUpdate(dqcID, stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vIN, securementAreaID, securementSubAreaID, tireSide, securementDescriptionID);
        }

        #endregion

        #region dqc_spCasperSecurementStageInsert

        /// <summary>
        /// Unlike the update above, no dqcID is passed in; any key for the new row can only come
        /// back through the returned ObjectResult&lt;int?&gt;, which this wrapper does not read.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spCasperSecurementStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<global::System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<global::System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, Nullable<int> securementAreaID, Nullable<int> securementSubAreaID, string tireSide, Nullable<int> securementDescriptionID)
        {
            // @operator is the verbatim form of the C# keyword operator; the value travels as an
            // ordinary string argument named operator.
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spCasperSecurementStageInsert(stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vIN, securementAreaID, securementSubAreaID, tireSide, securementDescriptionID);
        }

        #endregion

        #region dqc_spLoadAllocationStageFetchByEDIPartnerID

        /// <summary>
        /// The load-allocation fetch and select each take one int? and return typed result rows; a
        /// null partner ID is sent to the procedure as is, with no check here.
        /// </summary>
        public ObjectResult<dqc_spLoadAllocationStageFetchByEDIPartnerID_Result> dqc_spLoadAllocationStageFetchByEDIPartnerID(Nullable<int> eDIPartnerID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spLoadAllocationStageFetchByEDIPartnerID(eDIPartnerID);
        }

        #endregion

        #region dqc_spLoadAllocationStageSelectByID

        public ObjectResult<dqc_spLoadAllocationStageSelectByID_Result> dqc_spLoadAllocationStageSelectByID(Nullable<int> dQCID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spLoadAllocationStageSelectByID(dQCID);
        }

        #endregion

        #region dqc_spLoadAllocationStageUpdate

        /// <summary>
        /// Several values that are typed elsewhere are strings here: eTD, eTA and vINCount are
        /// string while totalVINCount is int?. The caller formats dates and counts before the call,
        /// and the trip-start update below takes eTA as DateTime? and vINCount as int?, so values
        /// cannot be moved from one call to the other unchanged.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spLoadAllocationStageUpdate(Nullable<int> dQCID, Nullable<int> stageID, Nullable<int> eDIPartnerID, string vIN, string loadNumber, string tripNumber, string origin, string destination, string driver, string eTD, string eTA, string equipment, string loadPosition, string sellingCode, string vINCount, Nullable<int> totalVINCount, string eDIComments, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount)
        {
            // The run authorizationRequestID through dQCReprocessCount appears in the same order
            // in all five DQC update and insert wrappers here; in the three load and trip updates
            // it ends the list, while in the securement update and insert it is followed by vIN
            // and the securement fields.
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spLoadAllocationStageUpdate(dQCID, stageID, eDIPartnerID, vIN, loadNumber, tripNumber, origin, destination, driver, eTD, eTA, equipment, loadPosition, sellingCode, vINCount, totalVINCount, eDIComments, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount);
        }

        #endregion

        #region dqc_spTripCompleteStageFetchByEDIPartnerID

        /// <summary>
        /// Trip-complete fetch and select have the same shape as the load-allocation pair: one int?
        /// key in, typed rows out.
        /// </summary>
        public ObjectResult<dqc_spTripCompleteStageFetchByEDIPartnerID_Result> dqc_spTripCompleteStageFetchByEDIPartnerID(Nullable<int> eDIPartnerID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spTripCompleteStageFetchByEDIPartnerID(eDIPartnerID);
        }

        #endregion

        #region dqc_spTripCompleteStageSelectByID

        public ObjectResult<dqc_spTripCompleteStageSelectByID_Result> dqc_spTripCompleteStageSelectByID(Nullable<int> dQCID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spTripCompleteStageSelectByID(dQCID);
        }

        #endregion

        #region dqc_spTripCompleteStageUpdate

        /// <summary>
        /// Trip complete carries a DateTime arrival and an importBatchID. melsaBexLoadID is a string.
        /// Argument order must match the context method.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spTripCompleteStageUpdate(Nullable<int> dQCID, Nullable<int> stageID, Nullable<int> eDIPartnerID, string vIN, string loadNumber, string tripNumber, Nullable<global::System.DateTime> arrival, string equipment, string melsaBexLoadID, Nullable<int> importBatchID, string eDIComments, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount)
        {
            // arrival sits where the trip-start update has departure; both are DateTime?, so
            // copying an argument list from one wrapper to the other still compiles while sending
            // values to different columns.
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spTripCompleteStageUpdate(dQCID, stageID, eDIPartnerID, vIN, loadNumber, tripNumber, arrival, equipment, melsaBexLoadID, importBatchID, eDIComments, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount);
        }

        #endregion

        #region dqc_spTripStartStageFetchByEDIPartnerID

        /// <summary>
        /// The trip-start update below is spelled dqc_spTripstartStageUpdate, with a lower-case s,
        /// unlike this fetch and the select; C# calls must match that spelling exactly.
        /// </summary>
        public ObjectResult<dqc_spTripStartStageFetchByEDIPartnerID_Result> dqc_spTripStartStageFetchByEDIPartnerID(Nullable<int> eDIPartnerID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spTripStartStageFetchByEDIPartnerID(eDIPartnerID);
        }

        #endregion

        #region dqc_spTripStartStageSelectByID

        public ObjectResult<dqc_spTripStartStageSelectByID_Result> dqc_spTripStartStageSelectByID(Nullable<int> dQCID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spTripStartStageSelectByID(dQCID);
        }

        #endregion

        #region dqc_spTripstartStageUpdate

        /// <summary>
        /// departure and eTA are both DateTime? and sit three places apart, so exchanging them
        /// compiles and stores each date in the other's column; importBatchID follows eTA.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spTripstartStageUpdate(Nullable<int> dQCID, Nullable<int> stageID, Nullable<int> eDIPartnerID, string vIN, string loadNumber, string tripNumber, Nullable<global::System.DateTime> departure, string equipment, Nullable<int> vINCount, Nullable<global::System.DateTime> eTA, Nullable<int> importBatchID, string eDIComments, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spTripstartStageUpdate(dQCID, stageID, eDIPartnerID, vIN, loadNumber, tripNumber, departure, equipment, vINCount, eTA, importBatchID, eDIComments, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount);
        }

        #endregion

        #endregion

        #region EDIFVSCMS_Export Schema SPs

        #region export_spANSI404RailFilePreStageFetchUnprocessedRows

        /// <summary>
        /// maxRetryCount goes to the procedure unchanged; this wrapper adds no default, so a null
        /// is sent as null and the procedure decides what that means.
        /// </summary>
        public ObjectResult<export_spANSI404RailFilePreStageFetchUnprocessedRows_Result> export_spANSI404RailFilePreStageFetchUnprocessedRows(Nullable<int> maxRetryCount)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spANSI404RailFilePreStageFetchUnprocessedRows(maxRetryCount);
        }

        #endregion

        #region export_spANSI404RailFileStageInsert

        /// <summary>
        /// If a value from this result is used as the aNSI404RailFileStageID of the route-info
        /// wrappers below, which take int?, it has to be converted: (int?)15m gives 15, and a null
        /// result casts to null.
        /// </summary>
        public ObjectResult<Nullable<decimal>> export_spANSI404RailFileStageInsert(Nullable<int> aNSI404RailFilePreStageID, string vIN, string position, string railCarPrefix, string railCarNumber, Nullable<int> loadID, string carrierCode, Nullable<global::System.DateTime> departureDate, string billOfLadingNumber, string dealerCode, string originCity, string originState, string destinationCity, string destinationState, string shipperName, string shipperAddress, string shipperCity, string shipperState, string shipperPostalCode, string shipperCountryCode, string consigneeName, string consigneeAddress, string consigneeCity, string consigneeState, string consigneePostalCode, string consigneeCountryCode, string pFName, string pFAddress, string pFCity, string pFState, string pFPostalCode, string pFCountryCode, string commodityCode, Nullable<int> carrierID, string originRouteCode, string destinationRouteCode, string destinationCountryCode)
        {
            // The shipper, consignee and pF groups each run name, address, city, state, postal
            // code, country code in that order, all strings, so a slip inside one group compiles
            // without warning.
            return EDIFVSCMS_Export_Entities_Instance.export_spANSI404RailFileStageInsert(aNSI404RailFilePreStageID, vIN, position, railCarPrefix, railCarNumber, loadID, carrierCode, departureDate, billOfLadingNumber, dealerCode, originCity, originState, destinationCity, destinationState, shipperName, shipperAddress, shipperCity, shipperState, shipperPostalCode, shipperCountryCode, consigneeName, consigneeAddress, consigneeCity, consigneeState, consigneePostalCode, consigneeCountryCode, pFName, pFAddress, pFCity, pFState, pFPostalCode, pFCountryCode, commodityCode, carrierID, originRouteCode, destinationRouteCode, destinationCountryCode);
        }

        #endregion

        #region export_spANSI404RailFilePrestageUpdateStagedDate

        /// <summary>
        /// Keyed by preStageID, while the processed-date update below is keyed by loadID; passing
        /// one for the other compiles because both are int?.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spANSI404RailFilePrestageUpdateStagedDate(Nullable<int> preStageID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spANSI404RailFilePrestageUpdateStagedDate(preStageID);
        }

        #endregion

        #region export_spANSI404RailFilePreStageUpdateProcessedDate

        /// <summary>
        /// Keyed by loadID, not by preStageID; which pre-stage rows it touches for that load is
        /// decided in the procedure.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spANSI404RailFilePreStageUpdateProcessedDate(Nullable<int> loadID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spANSI404RailFilePreStageUpdateProcessedDate(loadID);
        }

        #endregion

        #region export_spANSI404RailFilePrestageUpdateErrorMessage

        /// <summary>
        /// errorMessage is passed as given, with no trimming or null check here.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spANSI404RailFilePrestageUpdateErrorMessage(Nullable<int> preStageID, string errorMessage)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spANSI404RailFilePrestageUpdateErrorMessage(preStageID, errorMessage);
        }

        #endregion

        #region export_spANSI404RailFileStageFetchByBatchID

        public ObjectResult<export_spANSI404RailFileStageFetchByBatchID_Result> export_spANSI404RailFileStageFetchByBatchID(Nullable<int> batchID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spANSI404RailFileStageFetchByBatchID(batchID);
        }

        #endregion

        #region export_spANSI404RailFileStageRouteInfo

        /// <summary>
        /// Takes the stage ID as int? and returns decimal?, like the stage insert; junctionNumber,
        /// carrierCode and junctionLocationCode are three strings in a row, so their order must
        /// match the context method.
        /// </summary>
        public ObjectResult<Nullable<decimal>> export_spANSI404RailFileStageRouteInfo(Nullable<int> aNSI404RailFileStageID, string junctionNumber, string carrierCode, string junctionLocationCode)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spANSI404RailFileStageRouteInfo(aNSI404RailFileStageID, junctionNumber, carrierCode, junctionLocationCode);
        }

        #endregion

        #region export_spANSI404RailFileFetchRouteInfo

        /// <summary>
        /// Reads route rows for one stage ID, the same int? key the route-info insert above takes
        /// as its first argument.
        /// </summary>
        public ObjectResult<export_spANSI404RailFileFetchRouteInfo_Result> export_spANSI404RailFileFetchRouteInfo(Nullable<int> aNSI404RailFileStageID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spANSI404RailFileFetchRouteInfo(aNSI404RailFileStageID);
        }

        #endregion

        #region export_spTalvedex510StageInsert

        /// <summary>
        /// pickupDateTime and dealerDeliveredDateTime are strings, so the caller formats them; the
        /// 540 insert below takes pickupDate as DateTime? instead.
        /// </summary>
        public ObjectResult<Nullable<decimal>> export_spTalvedex510StageInsert(Nullable<int> accountingTransportationTransactionID, Nullable<int> customerID, string originSPLC, string vIN, string originRouteCode, string destinationRouteCode, string dealerCode, string pickupDateTime, string dealerDeliveredDateTime, string invoiceNumber, Nullable<decimal> billAmount)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spTalvedex510StageInsert(accountingTransportationTransactionID, customerID, originSPLC, vIN, originRouteCode, destinationRouteCode, dealerCode, pickupDateTime, dealerDeliveredDateTime, invoiceNumber, billAmount);
        }

        #endregion

        #region export_spTalvedex926DetailStageInsert

        /// <summary>
        /// fdTalvedex926HeaderStageID is an int, while the header insert returns decimal?. Convert
        /// before linking a detail row to its header.
        /// </summary>
        public ObjectResult<Nullable<decimal>> export_spTalvedex926DetailStageInsert(Nullable<int> fdTalvedex926HeaderStageID, string lineItemNumber, string reasonCode)
        {
            // For example, a header insert whose result holds 42m is linked by passing (int?)42m,
            // which is 42; a null header result casts to null and is sent on as null.
            return EDIFVSCMS_Export_Entities_Instance.export_spTalvedex926DetailStageInsert(fdTalvedex926HeaderStageID, lineItemNumber, reasonCode);
        }

        #endregion

        #region export_spTalvedex926HeaderStageInsert

        /// <summary>
        /// ackOnly is int? rather than bool?, and the procedure decides which values it accepts.
        /// claimAmount, paidAmount and checkAmount share the decimal? type and are not adjacent, so
        /// each must keep its position.
        /// </summary>
        public ObjectResult<Nullable<decimal>> export_spTalvedex926HeaderStageInsert(Nullable<global::System.DateTime> claimDate, string claimNumber, string carrierClaimNumber, Nullable<decimal> claimAmount, Nullable<decimal> paidAmount, string statusCode, Nullable<global::System.DateTime> statusReportDate, string reasonCode, string currencyCode, string checkNumber, Nullable<decimal> checkAmount, Nullable<int> ackOnly)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spTalvedex926HeaderStageInsert(claimDate, claimNumber, carrierClaimNumber, claimAmount, paidAmount, statusCode, statusReportDate, reasonCode, currencyCode, checkNumber, checkAmount, ackOnly);
        }

        #endregion

        #region export_spCampaignVehicleProductionHoldCodeStageInsert

        /// <summary>
        /// Eight of the ten arguments are strings, with only scanDate and originPlantLocationID
        /// typed otherwise, so order is what keeps the string values in their columns.
        /// </summary>
        public ObjectResult<Nullable<decimal>> export_spCampaignVehicleProductionHoldCodeStageInsert(string productionHoldCode, string vIN, string locationName, string productionHoldStatusCode, string company, string @operator, string releaseAuthorizationName, Nullable<global::System.DateTime> scanDate, string distributionList, Nullable<int> originPlantLocationID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spCampaignVehicleProductionHoldCodeStageInsert(productionHoldCode, vIN, locationName, productionHoldStatusCode, company, @operator, releaseAuthorizationName, scanDate, distributionList, originPlantLocationID);
        }

        #endregion

        #region export_spCampaignVehicleProductionHoldCodeFetchUnbatched

        /// <summary>
        /// Takes no arguments; what counts as unbatched is decided entirely by the procedure.
        /// </summary>
        public ObjectResult<export_spCampaignVehicleProductionHoldCodeFetchUnbatched_Result> export_spCampaignVehicleProductionHoldCodeFetchUnbatched()
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spCampaignVehicleProductionHoldCodeFetchUnbatched();
        }

        #endregion

        #region export_spCampaignVehicleProductionHoldCodeUpdateEDIBatchIDByHoldCode

        /// <summary>
        /// Sets the batch by hold code alone; the variant further down also filters by origin plant
        /// and places originPlantLocationID before eDIBatchID.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spCampaignVehicleProductionHoldCodeUpdateEDIBatchIDByHoldCode(string holdCode, Nullable<int> eDIBatchID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spCampaignVehicleProductionHoldCodeUpdateEDIBatchIDByHoldCode(holdCode, eDIBatchID);
        }

        #endregion

        #region export_spCarrierAllocationStageEDIPartnerXrefFetchEDIParnterID

        /// <summary>
        /// The partner ID comes back inside ObjectResult&lt;int?&gt;, so it is read by enumerating
        /// the result once. Callers must use the method name exactly as spelled here, EDIParnterID.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spCarrierAllocationStageEDIPartnerXrefFetchEDIParnterID(Nullable<int> carrierID, Nullable<int> manufacturerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spCarrierAllocationStageEDIPartnerXrefFetchEDIParnterID(carrierID, manufacturerID);
        }

        #endregion

        #region export_spCarrierAllocationStageInsert

        /// <summary>
        /// Returns decimal?, like the other stage inserts above, while every insert later in this
        /// file returns int?.
        /// </summary>
        public ObjectResult<Nullable<decimal>> export_spCarrierAllocationStageInsert(string vIN, string originCode, string soldToDealer, string shipToDealer, Nullable<int> eDIPartnerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spCarrierAllocationStageInsert(vIN, originCode, soldToDealer, shipToDealer, eDIPartnerID);
        }

        #endregion

        #region export_spCarrierAllocationStageCountUnbatched

        /// <summary>
        /// Returns a count as int? for one partner; the batch update below takes the same
        /// eDIPartnerID as its second argument.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spCarrierAllocationStageCountUnbatched(Nullable<int> eDIPartnerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spCarrierAllocationStageCountUnbatched(eDIPartnerID);
        }

        #endregion
                       
        #region export_spCarrierAllocationStageUpdateBatchIDByEDIPartnerID

        /// <summary>
        /// eDIBatchID comes first and eDIPartnerID second, both int?, so a swap compiles and
        /// assigns the partner ID as a batch ID.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spCarrierAllocationStageUpdateBatchIDByEDIPartnerID(Nullable<int> eDIBatchID, Nullable<int> eDIPartnerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spCarrierAllocationStageUpdateBatchIDByEDIPartnerID(eDIBatchID, eDIPartnerID);
        }

        #endregion

        #region export_spDamagePreventionInspectionStageInsert

        /// <summary>
        /// Returns int?, not decimal?. Of the 29 arguments, workDate, departureDate and arrivalDate
        /// are the only dates and six are int? IDs, eDIPartnerID, damageID, locationID, carrierID,
        /// damagePreventionRoutingMatrixID and companyID; the other twenty are strings.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spDamagePreventionInspectionStageInsert(Nullable<int> eDIPartnerID, Nullable<int> damageID, string vIN, string surveyType, string area, string type, string severity, string inspector1, string sPLC, string sCAC, Nullable<global::System.DateTime> workDate, string name1, string name2, Nullable<global::System.DateTime> departureDate, Nullable<global::System.DateTime> arrivalDate, string unitPosition, string vesselCode, string manufacturerCode, string dealerCode, string bayLocation, string rampCode, string claimType, string locationEDI, Nullable<int> locationID, string comments, Nullable<int> carrierID, string carrierEDI, Nullable<int> damagePreventionRoutingMatrixID, Nullable<int> companyID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spDamagePreventionInspectionStageInsert(eDIPartnerID, damageID, vIN, surveyType, area, type, severity, inspector1, sPLC, sCAC, workDate, name1, name2, departureDate, arrivalDate, unitPosition, vesselCode, manufacturerCode, dealerCode, bayLocation, rampCode, claimType, locationEDI, locationID, comments, carrierID, carrierEDI, damagePreventionRoutingMatrixID, companyID);
        }

        #endregion

        #region export_spDamagePreventionInspectionStageDeleteTMCSRecords

        /// <summary>
        /// Deletes by partner only; the rows removed are chosen by the procedure, and the int?
        /// result is returned unread.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spDamagePreventionInspectionStageDeleteTMCSRecords(Nullable<int> eDIPartnerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spDamagePreventionInspectionStageDeleteTMCSRecords(eDIPartnerID);
        }

        #endregion

        #region export_spCampaignVehicleProductionHoldCodeUpdateEDIBatchIDByHoldCodeAndOriginPlantLocationID

        /// <summary>
        /// Order is holdCode, originPlantLocationID, eDIBatchID; the two int? values are adjacent
        /// here, so exchanging them compiles.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spCampaignVehicleProductionHoldCodeUpdateEDIBatchIDByHoldCodeAndOriginPlantLocationID(string holdCode, Nullable<int> originPlantLocationID, Nullable<int> eDIBatchID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spCampaignVehicleProductionHoldCodeUpdateEDIBatchIDByHoldCodeAndOriginPlantLocationID(holdCode, originPlantLocationID, eDIBatchID);
        }

        #endregion

        #region export_sp824StageInsert

        /// <summary>
        /// Every argument after eDIPartnerID is a string, fifteen in all, including fdDate and
        /// fdTime, so the caller supplies those already formatted.
        /// </summary>
        public ObjectResult<Nullable<int>> export_sp824StageInsert(Nullable<int> eDIPartnerID, string applicationAcknowledgementCode, string fdReferenceIdentificationQualifier, string fdReferenceIdentification, string fdApplicationSendersCode, string fdApplicationReceiversCode, string fdDate, string fdTime, string fdGroupControlNumber, string fdTransactionSetControlNumber, string fdTransactionSetControlCode, string fdApplicationErrorConditionCode, string fdErrorMessage, string fdSegmentIDCode, string fdPositionInSegment, string fdCopyOfBadDataElement)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_sp824StageInsert(eDIPartnerID, applicationAcknowledgementCode, fdReferenceIdentificationQualifier, fdReferenceIdentification, fdApplicationSendersCode, fdApplicationReceiversCode, fdDate, fdTime, fdGroupControlNumber, fdTransactionSetControlNumber, fdTransactionSetControlCode, fdApplicationErrorConditionCode, fdErrorMessage, fdSegmentIDCode, fdPositionInSegment, fdCopyOfBadDataElement);
        }

        #endregion

        #region export_spInsight540StageInsert

        /// <summary>
        /// pickupDate is DateTime? here, unlike the string pickupDateTime of the 510 insert; the
        /// other seven arguments are strings that must stay in order.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spInsight540StageInsert(string sCAC, string originSPLC, string destinationSPLC, string invoiceNumber, Nullable<global::System.DateTime> pickupDate, string vIN, string originRouteCode, string destinationRouteCode)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spInsight540StageInsert(sCAC, originSPLC, destinationSPLC, invoiceNumber, pickupDate, vIN, originRouteCode, destinationRouteCode);
        }

        #endregion

        #region export_spMexicoRepuveStageInsert

        /// <summary>
        /// statusID and statusName are passed separately, as int? and string, and nothing here
        /// checks that they agree; exportStatus is a further independent string.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spMexicoRepuveStageInsert(Nullable<int> tagInventoryID, string fCI, string tID, string vIN, string locationName, Nullable<int> statusID, string statusName, Nullable<int> eDIPartnerID, string exportStatus) 
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spMexicoRepuveStageInsert(tagInventoryID, fCI, tID, vIN, locationName, statusID, statusName, eDIPartnerID, exportStatus);          
        }

        #endregion 

        #region export_spMexicoRepuveGetUnbatchedExportStatus

        /// <summary>
        /// The partner ID is the only filter sent; rows come back as typed results.
        /// </summary>
        public ObjectResult<export_spMexicoRepuveGetUnbatchedExportStatus_Result> export_spMexicoRepuveGetUnbatchedExportStatus(Nullable<int> eDIPartnerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spMexicoRepuveGetUnbatchedExportStatus(eDIPartnerID);     
        }

        #endregion 

        #region export_spMexicoRepuveCreateBatch

        /// <summary>
        /// Order is eDIBatchID, exportStatus, eDIPartnerID; the two int? values are first and last,
        /// so passing them reversed still compiles.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spMexicoRepuveCreateBatch(Nullable<int> eDIBatchID, string exportStatus, Nullable<int> eDIPartnerID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spMexicoRepuveCreateBatch(eDIBatchID, exportStatus, eDIPartnerID);
        }

        #endregion 

        #region export_spMexicoRepuveGetExportStatusByBatchID

        /// <summary>
        /// Returns ObjectResult&lt;string&gt;, so callers take the status from its elements;
        /// FirstOrDefault, for example, gives null when no row comes back.
        /// </summary>
        public ObjectResult<string> export_spMexicoRepuveGetExportStatusByBatchID(Nullable<int> eDIBatchID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spMexicoRepuveGetExportStatusByBatchID(eDIBatchID);
        }

        #endregion

        #region export_spTalvedex520PreStageInsert

        /// <summary>
        /// Takes three int? keys in the order vehicleID, vehicleEventID, loadID; since they share a
        /// type, order alone keeps them apart.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spTalvedex520PreStageInsert(Nullable<int> vehicleID, Nullable<int> vehicleEventID, Nullable<int> loadID) 
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spTalvedex520PreStageInsert(vehicleID, vehicleEventID, loadID);     
        }

        #endregion 

        #region export_spTalvedex520PreStageSelectUnprocessed

        /// <summary>
        /// maxRetryCount is sent as given with no default, the same as the ANSI 404 pre-stage fetch
        /// above.
        /// </summary>
        public ObjectResult<export_spTalvedex520PreStageSelectUnprocessed_Result> export_spTalvedex520PreStageSelectUnprocessed(Nullable<int> maxRetryCount)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spTalvedex520PreStageSelectUnprocessed(maxRetryCount);     
        }

        #endregion 

        #region export_spTalvedex520PreStageUpdateErrorMessage

        /// <summary>
        /// Keyed by preStageID, like the staged-date update, while the processed-date update below
        /// is keyed by loadID.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spTalvedex520PreStageUpdateErrorMessage(Nullable<int> preStageID, string errorMessage)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spTalvedex520PreStageUpdateErrorMessage(preStageID, errorMessage);     
        }

        #endregion

        #region export_spTalvedex520PreStageUpdateProcessedDate

        /// <summary>
        /// Keyed by loadID; passing a preStageID here compiles, since both are int?, but the
        /// procedure would treat it as a load ID.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spTalvedex520PreStageUpdateProcessedDate(Nullable<int> loadID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spTalvedex520PreStageUpdateProcessedDate(loadID);     
        }

        #endregion

        #region export_spTalvedex520PreStageUpdateStagedDate

        public ObjectResult<Nullable<int>> export_spTalvedex520PreStageUpdateStagedDate(Nullable<int> preStageID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spTalvedex520PreStageUpdateStagedDate(preStageID);     
        }

        #endregion

        #region export_spTalvedex520StageInsert

        /// <summary>
        /// preStageID is first and loadID last, both int?; arrivalDepartureDate and wayBillDate are
        /// the two DateTime? values, and billOfLading and wayBill are strings that the BOL and
        /// waybill updates below can later set per batch.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spTalvedex520StageInsert(Nullable<int> preStageID, string transmissionType, string sCAC, string originSPLC, string destinationSPLC, string billOfLading, Nullable<global::System.DateTime> arrivalDepartureDate, string railcar, string railcarType, string wayBill, Nullable<global::System.DateTime> wayBillDate, string vIN, string originRouteCode, string destinationRouteCode, string vON, string dealerCode, Nullable<int> loadID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spTalvedex520StageInsert(preStageID, transmissionType, sCAC, originSPLC, destinationSPLC, billOfLading, arrivalDepartureDate, railcar, railcarType, wayBill, wayBillDate, vIN, originRouteCode, destinationRouteCode, vON, dealerCode, loadID);
        }

        #endregion

        #region export_spTalvedex520StageSelectUnprocessed

        /// <summary>
        /// No filter is sent; unlike the pre-stage select, this one takes no maxRetryCount.
        /// </summary>
        public ObjectResult<export_spTalvedex520StageSelectUnprocessed_Result> export_spTalvedex520StageSelectUnprocessed()
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spTalvedex520StageSelectUnprocessed();     
        }

        #endregion

        #region export_spTalvedex520StageUpdateEDIBatchID

        /// <summary>
        /// eDIBatchID first, then loadID, the same order as the yard-arrival batch updates and the
        /// reverse of the ANSI 404 batch update.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spTalvedex520StageUpdateEDIBatchID(Nullable<int> eDIBatchID, Nullable<int> loadID) 
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spTalvedex520StageUpdateEDIBatchID(eDIBatchID, loadID);
        }

        #endregion

        #region export_spTalvedex520StageUpdateBOLByEDIBatchID

        /// <summary>
        /// Sends one billOfLading string together with eDIBatchID; which rows receive it is decided
        /// by the procedure.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spTalvedex520StageUpdateBOLByEDIBatchID(Nullable<int> eDIBatchID, string billOfLading)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spTalvedex520StageUpdateBOLByEDIBatchID(eDIBatchID, billOfLading);          
        }

        #endregion

        #region export_spTalvedex520StageUpdateWayBillByEDIBatchID

        /// <summary>
        /// Same shape as the BOL update: batch ID, then one string.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spTalvedex520StageUpdateWayBillByEDIBatchID(Nullable<int> eDIBatchID, string wayBill)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spTalvedex520StageUpdateWayBillByEDIBatchID (eDIBatchID, wayBill);
        }

        #endregion

        #region export_spTalvedex520StageSelectLoadIDByEDIBatchID

        /// <summary>
        /// Returns load IDs as ObjectResult&lt;int?&gt;; enumerate it once, copying to a list if
        /// the IDs are needed twice.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spTalvedex520StageSelectLoadIDByEDIBatchID(Nullable<int> eDIBatchID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spTalvedex520StageSelectLoadIDByEDIBatchID(eDIBatchID);          
        }

        #endregion

        #region export_spTalvedex2RStageSelectUnprocessed

        /// <summary>
        /// Takes no arguments; each 2R select returns its own result type, so the three cannot
        /// share one result variable.
        /// </summary>
        public ObjectResult<export_spTalvedex2RStageSelectUnprocessed_Result> export_spTalvedex2RStageSelectUnprocessed() 
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spTalvedex2RStageSelectUnprocessed();
        }

        #endregion

        #region export_spInsight2RStageSelectUnprocessed

        public ObjectResult<export_spInsight2RStageSelectUnprocessed_Result> export_spInsight2RStageSelectUnprocessed()
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spInsight2RStageSelectUnprocessed();
        }

        #endregion

        #region export_spNorfolkSouthern2RStageSelectUnprocessed

        /// <summary>
        /// Forwards to export_spGarlaTro2RStageSelectUnprocessed and returns that procedure's
        /// result type, so the wrapper name and the context method name differ and a search by one
        /// will not find the other.
        /// </summary>
        public ObjectResult<export_spGarlaTro2RStageSelectUnprocessed_Result> export_spNorfolkSouthern2RStageSelectUnprocessed()
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spGarlaTro2RStageSelectUnprocessed();
        }

        #endregion

        #region export_spYardArrivalStageUpdateTalvedex2RBatch

        /// <summary>
        /// The three yard-arrival batch updates share the signature (eDIBatchID, loadID) and differ
        /// only in which context method they call.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spYardArrivalStageUpdateTalvedex2RBatch(Nullable<int> eDIBatchID, Nullable<int> loadID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spYardArrivalStageUpdateTalvedex2RBatch(eDIBatchID, loadID);
        }

        #endregion

        #region export_spYardArrivalStageUpdateInsight2RBatch

        public ObjectResult<Nullable<int>> export_spYardArrivalStageUpdateInsight2RBatch(Nullable<int> eDIBatchID, Nullable<int> loadID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spYardArrivalStageUpdateInsight2RBatch(eDIBatchID, loadID);
        }

        #endregion

        #region export_spYardArrivalStageUpdateNorfolkSouthern2RBatch

        /// <summary>
        /// Forwards to export_spYardArrivalStageUpdateGarlaTro2RBatch, so this wrapper's name and
        /// the context method's name differ.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spYardArrivalStageUpdateNorfolkSouthern2RBatch(Nullable<int> eDIBatchID, Nullable<int> loadID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spYardArrivalStageUpdateGarlaTro2RBatch(eDIBatchID, loadID);
        }

        #endregion

        #region export_spYardArrivalStageSelectLoadIDByEDIBatchID

        /// <summary>
        /// Yard-arrival counterpart of the 520 load-ID lookup by batch; it also returns
        /// ObjectResult&lt;int?&gt;.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spYardArrivalStageSelectLoadIDByEDIBatchID(Nullable<int> eDIBatchID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spYardArrivalStageSelectLoadIDByEDIBatchID(eDIBatchID);
        }

        #endregion

        #region export_spANSI404RailFileStageSegmentLookupSelectM12ByCityState

        /// <summary>
        /// Returns ObjectResult&lt;string&gt; for one city, state and carrier; city and state are
        /// both strings, so their order matters.
        /// </summary>
        public ObjectResult<string> export_spANSI404RailFileStageSegmentLookupSelectM12ByCityState(string city, string state, Nullable<int> carrierID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spANSI404RailFileStageSegmentLookupSelectM12ByCityState(city, state, carrierID);
        }

        #endregion

        #region export_spAnsi404RailFileStageRouteInforIDFixMissingRoutes

        /// <summary>
        /// Takes no arguments; the rows it changes are chosen entirely by the procedure, and its
        /// int? result is returned unread.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spAnsi404RailFileStageRouteInforIDFixMissingRoutes() 
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spAnsi404RailFileStageRouteInforIDFixMissingRoutes();
        }

        #endregion

        #region export_spANSI404RailFileStageSelectUnbatchedLoadsByCarrierID

        /// <summary>
        /// Returns load IDs as ObjectResult&lt;int?&gt; for one carrier; each ID can then be passed
        /// to the batch update below as its first argument.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spANSI404RailFileStageSelectUnbatchedLoadsByCarrierID(Nullable<int> carrierID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spANSI404RailFileStageSelectUnbatchedLoadsByCarrierID(carrierID);
        }

        #endregion

        #region export_spANSI404RailFileStageUpdateEDIBatchIDByLoadID

        /// <summary>
        /// The argument order is loadID then eDIBatchID, the reverse of the Talvedex 520 and
        /// yard-arrival batch updates.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spANSI404RailFileStageUpdateEDIBatchIDByLoadID(Nullable<int> loadID, Nullable<int> eDIBatchID)
        {
            return EDIFVSCMS_Export_Entities_Instance.export_spANSI404RailFileStageUpdateEDIBatchIDByLoadID(loadID, eDIBatchID);            
        }

        #endregion

        #endregion

        #endregion

    }
}
