/*
 * Forwards export-side stored procedure calls on EDIFVSCMSEntities to
 * EDIFVSCMS_Export_Entities_Instance, passing the arguments in the same order and unchanged and
 * returning that call's ObjectResult as is. Every method is a single forwarding statement with no
 * state, validation, conversion or error handling of its own, so nulls, empty strings and
 * out-of-range text reach the inner call exactly as given. The calls fall into three kinds: stage
 * inserts that return a nullable int or decimal, batch and count calls keyed by batch, partner,
 * location or manufacturer IDs, and selects that return typed rows. An ObjectResult from Entity
 * Framework's ObjectContext API can be enumerated only once, so callers that need the values again
 * should copy them first, for example with ToList.
 */
namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    public partial class EDIFVSCMSEntities : System.IDisposable
    {
        /// <summary>
        /// The nullable batch ID is passed straight through, and a null is forwarded as null rather
        /// than rejected here. The result is a sequence of typed rows rather than one record, so a
        /// caller that wants a single row must pick it out itself.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spTalvedexElectronicShipperFetchLatestVINRecordsByBatchID_Result> export_spTalvedexElectronicShipperFetchLatestVINRecordsByBatchID(int? eDIBatchID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spTalvedexElectronicShipperFetchLatestVINRecordsByBatchID(eDIBatchID);
        }

        /// <summary>
        /// The parameter order is shipperNumber then portNumber, the reverse of the method name's
        /// port-then-shipper wording. Both are strings, so swapping them still compiles and the
        /// error is logged against the wrong pair.
        /// </summary>
        public System.Data.Objects.ObjectResult<int?> export_spTalvedexElectronicShipperLogErrorByPortAndShipperNumber(string shipperNumber, string portNumber, string errorMsg)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spTalvedexElectronicShipperLogErrorByPortAndShipperNumber(shipperNumber, portNumber, errorMsg);
        }

        /// <summary>
        /// inspectionDate is the only typed value here and is passed as DateTime?. The ten other
        /// parameters are strings forwarded untouched, so any trimming, padding or code checks must
        /// happen before the call.
        /// </summary>
        public System.Data.Objects.ObjectResult<int?> export_spGMInspectionStageInsert(string vIN, System.DateTime? inspectionDate, string inspectionAgency, string sCAC, string rampCode, string equipmentInitial, string equipmentNumber, string surveyType, string damageAreaCode, string damageAreaType, string damageSeverityCode)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spGMInspectionStageInsert(vIN, inspectionDate, inspectionAgency, sCAC, rampCode, equipmentInitial, equipmentNumber, surveyType, damageAreaCode, damageAreaType, damageSeverityCode);
        }

        /// <summary>
        /// Rows are materialized as the caller enumerates the returned ObjectResult, not when this
        /// method returns.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spGMInspectionStageSelectByEDIBatchID_Result> export_spGMInspectionStageSelectByEDIBatchID(int? eDIBatchID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spGMInspectionStageSelectByEDIBatchID(eDIBatchID);
        }

        /// <summary>
        /// date and time arrive as separate strings while publishDate is DateTime?, and no
        /// formatting happens here, so the string forms must already be in final shape. vIN is the
        /// second argument here but the twelfth in the 901 insert, so argument lists cannot be
        /// copied between the two.
        /// </summary>
        public System.Data.Objects.ObjectResult<int?> export_spTALRATRO900VehicleReceiptStageInsert(string actionCode, string vIN, string cDLCode, string receivingSCAC, string date, string time, string bayingLocation, string freightBillNumber, System.DateTime? publishDate)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spTALRATRO900VehicleReceiptStageInsert(actionCode, vIN, cDLCode, receivingSCAC, date, time, bayingLocation, freightBillNumber, publishDate);
        }

        /// <summary>
        /// All fifteen parameters are strings, including the counts totalVehicles and
        /// totalGMAssignedVehicles, so no numeric conversion or range check happens on this side.
        /// </summary>
        public System.Data.Objects.ObjectResult<int?> export_spTALRATRO901VehicleDispatchRailStageInsert(string actionCode, string cDLCode, string year, string carrierReferenceNumber, string railcarNumber, string railCarType, string routeCode, string date, string time, string totalVehicles, string totalGMAssignedVehicles, string vIN, string vehiclePosition, string carrierRouteOverrideIndicator, string freightBillNumber)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spTALRATRO901VehicleDispatchRailStageInsert(actionCode, cDLCode, year, carrierReferenceNumber, railcarNumber, railCarType, routeCode, date, time, totalVehicles, totalGMAssignedVehicles, vIN, vehiclePosition, carrierRouteOverrideIndicator, freightBillNumber);
        }

        /// <summary>
        /// Takes nineteen strings with two carrier codes, dispatchingSCAC third and sCACCode
        /// eleventh. A swap between them compiles. freightBillNumber and
        /// carrierRouteOverrideIndicator also come in the opposite order from the 901 insert.
        /// </summary>
        public System.Data.Objects.ObjectResult<int?> export_spTALRATRO902VehicleDispatchTruckStageInsert(string actionCode, string cDLCode, string dispatchingSCAC, string loadNumber, string tractorIdentifierOrContainerNumber, string trailerIdentifier, string date, string time, string totalVehicles, string totalGMAssignedVehicles, string sCACCode, string payDeliveringCarrierIndicator, string vIN, string destinationCDL, string sellingDivision, string dealerCode, string carrierConvenienceDestination, string freightBillNumber, string carrierRouteOverrideIndicator)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spTALRATRO902VehicleDispatchTruckStageInsert(actionCode, cDLCode, dispatchingSCAC, loadNumber, tractorIdentifierOrContainerNumber, trailerIdentifier, date, time, totalVehicles, totalGMAssignedVehicles, sCACCode, payDeliveringCarrierIndicator, vIN, destinationCDL, sellingDivision, dealerCode, carrierConvenienceDestination, freightBillNumber, carrierRouteOverrideIndicator);
        }

        /// <summary>
        /// The twelve parameters match the first twelve of the 901 insert in name and order. A 901
        /// call's leading arguments therefore line up with this one, and the last three 901 fields
        /// have no counterpart here.
        /// </summary>
        public System.Data.Objects.ObjectResult<int?> export_spTALRATRO906VehicleDeliveryRailStageInsert(string actionCode, string cDLCode, string year, string carrierReferenceNumber, string railcarNumber, string railCarType, string routeCode, string date, string time, string totalVehicles, string totalGMAssignedVehicles, string vIN)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spTALRATRO906VehicleDeliveryRailStageInsert(actionCode, cDLCode, year, carrierReferenceNumber, railcarNumber, railCarType, routeCode, date, time, totalVehicles, totalGMAssignedVehicles, vIN);
        }

        /// <summary>
        /// Starts with sCAC and then cDL. This reverses the 900 insert, where cDLCode comes before
        /// receivingSCAC. All six are strings, so the order must be checked by hand.
        /// </summary>
        public System.Data.Objects.ObjectResult<int?> export_spTALRATRO907ReturnToPlantStageInsert(string sCAC, string cDL, string vIN, string date, string time, string reasonCode)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spTALRATRO907ReturnToPlantStageInsert(sCAC, cDL, vIN, date, time, reasonCode);
        }

        /// <summary>
        /// Takes a single date string and no time, unlike the 900 to 907 inserts, which each take
        /// date and time. modelYear and calendarYear are both strings, so neither is checked for
        /// being numeric before it is passed on.
        /// </summary>
        public System.Data.Objects.ObjectResult<int?> export_spTALRATRO909VehicleEstimatedTimeOfCompletionStageInsert(string vIN, string sellingSource, string modelYear, string orderNumber, string portOfOriginCDL, string shipLine, string vesselBookingNumber, string carrierReferenceNumber, string calendarYear, string cDL, string sCAC, string reasonCode, string date)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spTALRATRO909VehicleEstimatedTimeOfCompletionStageInsert(vIN, sellingSource, modelYear, orderNumber, portOfOriginCDL, shipLine, vesselBookingNumber, carrierReferenceNumber, calendarYear, cDL, sCAC, reasonCode, date);
        }

        /// <summary>
        /// remarks is free text forwarded unchanged. No length check or trimming happens here.
        /// </summary>
        public System.Data.Objects.ObjectResult<int?> export_spTALRATRO910VehicleProcessingStageInsert(string actionCode, string vIN, string cDLCode, string sCAC, string date, string time, string reasonCode, string remarks, string traceabilityItemCode, string traceabilityItemNumber)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spTALRATRO910VehicleProcessingStageInsert(actionCode, vIN, cDLCode, sCAC, date, time, reasonCode, remarks, traceabilityItemCode, traceabilityItemNumber);
        }

        /// <summary>
        /// The name has no Stage, unlike its neighbours, and the list starts with eventType.
        /// acceptRejectFlag, carrierRejectCode and acceptRejectIndicatorCode are three adjacent
        /// strings whose positions must match exactly.
        /// </summary>
        public System.Data.Objects.ObjectResult<int?> export_spTALRATRO915ACKInsert(string eventType, string sCAC, string cDL, string requestNumber, string vIN, string date, string time, string acceptRejectFlag, string carrierRejectCode, string acceptRejectIndicatorCode, string errorOrWarningCode)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spTALRATRO915ACKInsert(eventType, sCAC, cDL, requestNumber, vIN, date, time, acceptRejectFlag, carrierRejectCode, acceptRejectIndicatorCode, errorOrWarningCode);
        }

        /// <summary>
        /// Shares the 915 call's first three parameters, eventType, sCAC and cDL. It then leaves
        /// out requestNumber and goes straight to vIN, date and time, with reasonCode last.
        /// </summary>
        public System.Data.Objects.ObjectResult<int?> export_spTALRATRO916CarrierRequestforVehicleHoldReleaseStageInsert(string eventType, string sCAC, string cDL, string vIN, string date, string time, string reasonCode)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spTALRATRO916CarrierRequestforVehicleHoldReleaseStageInsert(eventType, sCAC, cDL, vIN, date, time, reasonCode);
        }

        /// <summary>
        /// This is the only insert here that takes an import batch ID, an int? forwarded as is.
        /// rate and departureDate are strings, so no decimal or date parsing happens on this side.
        /// routeCode and routeCode2 are adjacent strings that must not be swapped.
        /// </summary>
        public System.Data.Objects.ObjectResult<int?> export_spTalvedex540StageInsert(int? eDIImportBatchID, string vIN, string sCAC, string yard, string railHead, string departureDate, string routeCode, string routeCode2, string rate, string invoiceNumber, string vON)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spTalvedex540StageInsert(eDIImportBatchID, vIN, sCAC, yard, railHead, departureDate, routeCode, routeCode2, rate, invoiceNumber, vON);
        }

        /// <summary>
        /// The batch ID is the only input, so which records count as unbatched is decided entirely
        /// past this method.
        /// </summary>
        public System.Data.Objects.ObjectResult<int?> export_spGMVTIMBatchUnbatchedRecords(int? eDIBatchID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spGMVTIMBatchUnbatchedRecords(eDIBatchID);
        }

        /// <summary>
        /// Takes no arguments, so no filter is applied from this side. Read the count with
        /// FirstOrDefault. That returns null for an empty sequence as well as for a null element,
        /// and both cases should be treated as an unknown count.
        /// </summary>
        public System.Data.Objects.ObjectResult<int?> export_spTALRATROUnsentRecordCount()
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spTALRATROUnsentRecordCount();
        }

        /// <summary>
        /// The 900 to 916 selects each take only a nullable batch ID and return their own _Result
        /// row type. One batch ID can therefore be passed to each in turn to read every one of
        /// these stage types for that batch.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spTALRATRO900VehicleReceiptStageSelectByBatchID_Result> export_spTALRATRO900VehicleReceiptStageSelectByBatchID(int? eDIBatchID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spTALRATRO900VehicleReceiptStageSelectByBatchID(eDIBatchID);
        }

        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spTALRATRO901VehicleDispatchRailStageSelectByBatchID_Result> export_spTALRATRO901VehicleDispatchRailStageSelectByBatchID(int? eDIBatchID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spTALRATRO901VehicleDispatchRailStageSelectByBatchID(eDIBatchID);
        }

        /// <summary>
        /// Returns 902 truck dispatch rows as
        /// export_spTALRATRO902VehicleDispatchTruckStageSelectByBatchID_Result. This type is
        /// distinct from the 901 rail result type even though both are dispatch selects.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spTALRATRO902VehicleDispatchTruckStageSelectByBatchID_Result> export_spTALRATRO902VehicleDispatchTruckStageSelectByBatchID(int? eDIBatchID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spTALRATRO902VehicleDispatchTruckStageSelectByBatchID(eDIBatchID);
        }

        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spTALRATRO906VehicleDeliveryRailStageSelectByBatchID_Result> export_spTALRATRO906VehicleDeliveryRailStageSelectByBatchID(int? eDIBatchID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spTALRATRO906VehicleDeliveryRailStageSelectByBatchID(eDIBatchID);
        }

        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spTALRATRO907ReturnToPlantStageSelectByBatchID_Result> export_spTALRATRO907ReturnToPlantStageSelectByBatchID(int? eDIBatchID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spTALRATRO907ReturnToPlantStageSelectByBatchID(eDIBatchID);
        }

        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spTALRATRO909VehicleEstimatedTimeOfCompletionStageSelectByBatchID_Result> export_spTALRATRO909VehicleEstimatedTimeOfCompletionStageSelectByBatchID(int? eDIBatchID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spTALRATRO909VehicleEstimatedTimeOfCompletionStageSelectByBatchID(eDIBatchID);
        }

        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spTALRATRO910VehicleProcessingStageSelectByBatchID_Result> export_spTALRATRO910VehicleProcessingStageSelectByBatchID(int? eDIBatchID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spTALRATRO910VehicleProcessingStageSelectByBatchID(eDIBatchID);
        }

        /// <summary>
        /// Named ACKSelect rather than StageSelect, matching the 915 insert's name, but keyed by
        /// batch ID like its neighbours.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spTALRATRO915ACKSelectByBatchID_Result> export_spTALRATRO915ACKSelectByBatchID(int? eDIBatchID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spTALRATRO915ACKSelectByBatchID(eDIBatchID);
        }

        /// <summary>
        /// The last of the per-type selects, keyed only by the nullable batch ID and returning its
        /// own _Result row type.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spTALRATRO916CarrierRequestforVehicleHoldReleaseStageSelectByBatchID_Result> export_spTALRATRO916CarrierRequestforVehicleHoldReleaseStageSelectByBatchID(int? eDIBatchID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spTALRATRO916CarrierRequestforVehicleHoldReleaseStageSelectByBatchID(eDIBatchID);
        }

        /// <summary>
        /// Reading 926 data takes two steps. This header read is keyed by batch ID, while
        /// export_spTalvedex926DetailFetchByHeaderID takes a header ID, so the details for a batch
        /// need a header ID obtained first.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spTalvedex926HeaderFetchByBatchID_Result> export_spTalvedex926HeaderFetchByBatchID(int? eDIBatchID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spTalvedex926HeaderFetchByBatchID(eDIBatchID);
        }

        /// <summary>
        /// The order is checkString, ackOnly, eDIBatchID, with the batch ID last. That differs from
        /// the batch-first order of export_spInsight530BatchRecordsByServiceCode and
        /// export_spR30BatchUnbatchedRecords. ackOnly is bool?, so null is distinct from false and
        /// reaches the inner call as null.
        /// </summary>
        public System.Data.Objects.ObjectResult<int?> export_spTalvedex926UpdateBatchIDAndBeginProcessForChecks(string checkString, bool? ackOnly, int? eDIBatchID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spTalvedex926UpdateBatchIDAndBeginProcessForChecks(checkString, ackOnly, eDIBatchID);
        }

        /// <summary>
        /// Takes only the batch ID. Nothing here ties this call to an earlier begin call, so a call
        /// out of order is not detected on this side.
        /// </summary>
        public System.Data.Objects.ObjectResult<int?> export_spTalvedex926UpdateProcessEnd(int? eDIBatchID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spTalvedex926UpdateProcessEnd(eDIBatchID);
        }

        /// <summary>
        /// headerID is int?. A null is forwarded unguarded, and the result depends entirely on the
        /// inner call.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spTalvedex926DetailFetchByHeaderID_Result> export_spTalvedex926DetailFetchByHeaderID(int? headerID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spTalvedex926DetailFetchByHeaderID(headerID);
        }

        /// <summary>
        /// The only method in this part keyed by a customer ID rather than a batch, partner, header
        /// or location ID.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spTalvedex926FetchCheckNumber_Result> export_spTalvedex926FetchCheckNumber(int? customerID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spTalvedex926FetchCheckNumber(customerID);
        }

        /// <summary>
        /// Mixes four string keys with an int? carrier ID. The origin route code comes before the
        /// destination route code, and both are strings, so passing them reversed compiles.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spANSI404RailFileStageSegmentLookupSelectByCityStateCarrier_Result> export_spANSI404RailFileStageSegmentLookupSelectByCityStateCarrier(string city, string state, int? carrierID, string originRouteCode, string destinationRouteCode)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spANSI404RailFileStageSegmentLookupSelectByCityStateCarrier(city, state, carrierID, originRouteCode, destinationRouteCode);
        }

        /// <summary>
        /// Returns ObjectResult&lt;string&gt;, and each element can be passed as serviceCode to
        /// export_spInsight530BatchRecordsByServiceCode. Copying the codes with ToList before
        /// looping avoids walking this one-pass result while those further calls run.
        /// </summary>
        public System.Data.Objects.ObjectResult<string> export_spInsight530FetchUnbatchedServiceCodes()
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spInsight530FetchUnbatchedServiceCodes();
        }

        /// <summary>
        /// eDIBatchID comes before serviceCode, and a null or empty service code is forwarded as
        /// given.
        /// </summary>
        public System.Data.Objects.ObjectResult<int?> export_spInsight530BatchRecordsByServiceCode(int? eDIBatchID, string serviceCode)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spInsight530BatchRecordsByServiceCode(eDIBatchID, serviceCode);
        }

        /// <summary>
        /// Takes only a partner ID. Unlike
        /// export_spDamagePreventionInspectionStageBatchByEDIPartnerID, the caller supplies no
        /// batch ID or routing-matrix ID here.
        /// </summary>
        public System.Data.Objects.ObjectResult<int?> export_spDamagePreventionUpdateEDIBatchIDByEDIPartnerID(int? eDIPartnerID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spDamagePreventionUpdateEDIBatchIDByEDIPartnerID(eDIPartnerID);
        }

        /// <summary>
        /// Returns decimal?, while the stage insert and the pre-stage updates take an int?
        /// preStageID, so the caller must convert. For example, 1057m cast with (int?) becomes
        /// 1057. A null decimal? cast to int? stays null. Any fraction is truncated, and a value
        /// above 2,147,483,647 throws OverflowException.
        /// </summary>
        public System.Data.Objects.ObjectResult<decimal?> export_spSelrozoArrivalPreStageInsert(int? vehicleID, int? vehicleEventID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spSelrozoArrivalPreStageInsert(vehicleID, vehicleEventID);
        }

        /// <summary>
        /// preStageID is int? although the pre-stage insert returns decimal?, so the value is
        /// converted between the two calls. area, zone, row and bay are separate strings that must
        /// stay in that order.
        /// </summary>
        public System.Data.Objects.ObjectResult<decimal?> export_spSelrozoArrivalStageInsert(int? preStageID, string locationCode, string railcar, string vIN, string dealerCode, string area, string zone, string row, string bay, System.DateTime? eventDate, string sCAC)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spSelrozoArrivalStageInsert(preStageID, locationCode, railcar, vIN, dealerCode, area, zone, row, bay, eventDate, sCAC);
        }

        /// <summary>
        /// The count comes back as a sequence of int?, so an empty result and a null count look the
        /// same after FirstOrDefault.
        /// </summary>
        public System.Data.Objects.ObjectResult<int?> export_spSelrozoArrivalSelectUnbatchedRecordCount()
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spSelrozoArrivalSelectUnbatchedRecordCount();
        }

        /// <summary>
        /// Nothing here reads export_spSelrozoArrivalSelectUnbatchedRecordCount first. Any check
        /// that there is work before a batch ID is assigned must be made by the caller.
        /// </summary>
        public System.Data.Objects.ObjectResult<int?> export_spSelrozoArrivalUpdateUnbatchedEDIBatchID(int? eDIBatchID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spSelrozoArrivalUpdateUnbatchedEDIBatchID(eDIBatchID);
        }

        /// <summary>
        /// maxRetryCount is forwarded unchanged as int?. Nothing on this side counts retries, so
        /// any limit is applied past this method.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spSelrozoArrivalSelectUnprocessedPreStageRecords_Result> export_spSelrozoArrivalSelectUnprocessedPreStageRecords(int? maxRetryCount)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spSelrozoArrivalSelectUnprocessedPreStageRecords(maxRetryCount);
        }

        /// <summary>
        /// errorMessage is forwarded as given, with no truncation, so a long exception text goes
        /// through in full.
        /// </summary>
        public System.Data.Objects.ObjectResult<int?> export_spSelrozoArrivalPreStageUpdateErrorMessage(int? preStageID, string errorMessage)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spSelrozoArrivalPreStageUpdateErrorMessage(preStageID, errorMessage);
        }

        /// <summary>
        /// No date is passed, so the caller cannot choose the staged date. Whatever value is
        /// written is set past this method.
        /// </summary>
        public System.Data.Objects.ObjectResult<int?> export_spSelrozoArrivalPreStageUpdateStagedDate(int? preStageID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spSelrozoArrivalPreStageUpdateStagedDate(preStageID);
        }

        /// <summary>
        /// The departure set mirrors the arrival set method for method, with the same parameter
        /// lists and return types. The decimal-to-int conversion of the pre-stage ID therefore
        /// applies here too.
        /// </summary>
        public System.Data.Objects.ObjectResult<decimal?> export_spSelrozoDeparturePreStageInsert(int? vehicleID, int? vehicleEventID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spSelrozoDeparturePreStageInsert(vehicleID, vehicleEventID);
        }

        /// <summary>
        /// Takes the departure pre-stage ID. A departure ID passed to the arrival version compiles
        /// just the same.
        /// </summary>
        public System.Data.Objects.ObjectResult<int?> export_spSelrozoDeparturePreStageUpdateErrorMessage(int? preStageID, string errorMessage)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spSelrozoDeparturePreStageUpdateErrorMessage(preStageID, errorMessage);
        }

        public System.Data.Objects.ObjectResult<int?> export_spSelrozoDeparturePreStageUpdateStagedDate(int? preStageID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spSelrozoDeparturePreStageUpdateStagedDate(preStageID);
        }

        /// <summary>
        /// No arguments. Read the count as for the arrival count, treating null as unknown.
        /// </summary>
        public System.Data.Objects.ObjectResult<int?> export_spSelrozoDepartureSelectUnbatchedRecordCount()
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spSelrozoDepartureSelectUnbatchedRecordCount();
        }

        /// <summary>
        /// maxRetryCount is forwarded unchanged, as in the arrival select.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spSelrozoDepartureSelectUnprocessedPreStageRecords_Result> export_spSelrozoDepartureSelectUnprocessedPreStageRecords(int? maxRetryCount)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spSelrozoDepartureSelectUnprocessedPreStageRecords(maxRetryCount);
        }

        /// <summary>
        /// The parameter list matches export_spSelrozoArrivalStageInsert exactly. Calling the
        /// wrong one of the two still compiles.
        /// </summary>
        public System.Data.Objects.ObjectResult<decimal?> export_spSelrozoDepartureStageInsert(int? preStageID, string locationCode, string railcar, string vIN, string dealerCode, string area, string zone, string row, string bay, System.DateTime? eventDate, string sCAC)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spSelrozoDepartureStageInsert(preStageID, locationCode, railcar, vIN, dealerCode, area, zone, row, bay, eventDate, sCAC);
        }

        /// <summary>
        /// Has the same int? signature as the arrival version, so a departure batch ID passed to
        /// the arrival method also compiles.
        /// </summary>
        public System.Data.Objects.ObjectResult<int?> export_spSelrozoDepartureUpdateUnbatchedEDIBatchID(int? eDIBatchID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spSelrozoDepartureUpdateUnbatchedEDIBatchID(eDIBatchID);
        }

        /// <summary>
        /// trackingDate, loadingDate and revisedETA are DateTime? while location and remarks are
        /// strings. A null date is forwarded as null.
        /// </summary>
        public System.Data.Objects.ObjectResult<int?> export_spLornerenCheckDataStageInsert(string vIN, System.DateTime? trackingDate, string secondMileCarrier, System.DateTime? loadingDate, string currentCity, string exactLocation, System.DateTime? revisedETA, string remarks)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spLornerenCheckDataStageInsert(vIN, trackingDate, secondMileCarrier, loadingDate, currentCity, exactLocation, revisedETA, remarks);
        }

        /// <summary>
        /// The element type is export_spLornerenCheckDataStageSelectByEDIBatchID_Result2, not a
        /// _Result type, so code that reads these rows must use that class.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spLornerenCheckDataStageSelectByEDIBatchID_Result2> export_spLornerenCheckDataStageSelectByEDIBatchID(int? eDIBatchID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spLornerenCheckDataStageSelectByEDIBatchID(eDIBatchID);
        }

        /// <summary>
        /// Takes partner, batch and routing-matrix IDs in that order, all int?. Three same-typed
        /// arguments compile in any order, so positions must be checked by hand.
        /// </summary>
        public System.Data.Objects.ObjectResult<int?> export_spDamagePreventionInspectionStageBatchByEDIPartnerID(int? eDIPartnerID, int? eDIBatchID, int? damagePreventionRoutingMatrixID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spDamagePreventionInspectionStageBatchByEDIPartnerID(eDIPartnerID, eDIBatchID, damagePreventionRoutingMatrixID);
        }

        /// <summary>
        /// The other unbatched counts here return ObjectResult&lt;int?&gt;, but this one returns
        /// typed _Result rows, so the count is read from that row type rather than as a bare value.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spDamagePreventionInspectionStageUnbatchedCountByEDIPartnerID_Result> export_spDamagePreventionInspectionStageUnbatchedCountByEDIPartnerID(int? eDIPartnerID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spDamagePreventionInspectionStageUnbatchedCountByEDIPartnerID(eDIPartnerID);
        }

        /// <summary>
        /// Returns decimal?. dateOfProcess and hourOfProcess are strings, so no date or time
        /// parsing happens on this side.
        /// </summary>
        public System.Data.Objects.ObjectResult<decimal?> export_spLanrilioRepuveAckStageInsert(string vIN, string sequentialTagNumber, string iDTag, string dateOfProcess, string hourOfProcess, string statusOfProcess, string descriptionOfError)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spLanrilioRepuveAckStageInsert(vIN, sequentialTagNumber, iDTag, dateOfProcess, hourOfProcess, statusOfProcess, descriptionOfError);
        }

        /// <summary>
        /// invoicePriceOfVIN and the three freight and insurance charges are decimal? and pass
        /// through without rounding. modelYear and weight are int?, unlike the string modelYear of
        /// the 909 insert.
        /// </summary>
        public System.Data.Objects.ObjectResult<int?> export_spSelrozoDeMexicoExportDocumentDetailStageInsert(int? selrozoDeMexicoExportDocumentHeaderStageID, int? selrozoDeMexicoArticle23PreStageID, string invoiceNumber, string modeIdentifier, string vIN, int? modelYear, string bodyStyle, string englishDescription, string spanishDescription, string dealerCode, string dealerName, string dealerAddress, string dealerCity, string dealerState, int? weight, decimal? invoicePriceOfVIN, string currencyCode, decimal? inlandFreightCharge, decimal? oceanFreightCharge, decimal? insuranceCharge, string finalDestinationPort, string brand, string caseNumber)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spSelrozoDeMexicoExportDocumentDetailStageInsert(selrozoDeMexicoExportDocumentHeaderStageID, selrozoDeMexicoArticle23PreStageID, invoiceNumber, modeIdentifier, vIN, modelYear, bodyStyle, englishDescription, spanishDescription, dealerCode, dealerName, dealerAddress, dealerCity, dealerState, weight, invoicePriceOfVIN, currencyCode, inlandFreightCharge, oceanFreightCharge, insuranceCharge, finalDestinationPort, brand, caseNumber);
        }

        /// <summary>
        /// Details are read by header stage ID, so reading a batch takes the header select by batch
        /// ID first and then this call for each header.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spSelrozoDeMexicoExportDocumentDetailStageSelectByHeaderID_Result> export_spSelrozoDeMexicoExportDocumentDetailStageSelectByHeaderID(int? selrozoDeMexicoExportDocumentHeaderStageID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spSelrozoDeMexicoExportDocumentDetailStageSelectByHeaderID(selrozoDeMexicoExportDocumentHeaderStageID);
        }

        /// <summary>
        /// The header insert returns int?, while the Selrozo pre-stage inserts return decimal?.
        /// The header ID can therefore go straight into the detail insert's
        /// selrozoDeMexicoExportDocumentHeaderStageID.
        /// </summary>
        public System.Data.Objects.ObjectResult<int?> export_spSelrozoDeMexicoExportDocumentHeaderStageInsert(string invoiceNumber, string modeIdentifier, string plantCode, string plantName, string dispatchCity, string dispatchState, string dispatchLocationCode, string destinationCity, string destinationLocationCode, string countryOfCustomsClearance, string transportationMode, System.DateTime? shipmentDate, string vesselName, System.DateTime? invoiceDate, string incotermCode, string supplierCode, string recipientCode, string billingCountry, string billingEntity, string invoiceNumberCancelled, System.DateTime? invoiceDateCancelled, string voyageNumber, string shippingInstructions, string recordType)
        {
            // Twenty-four arguments are forwarded in declaration order. shipmentDate, invoiceDate
            // and invoiceDateCancelled are all DateTime?, so a positional swap among them
            // compiles.
            return this.EDIFVSCMS_Export_Entities_Instance.export_spSelrozoDeMexicoExportDocumentHeaderStageInsert(invoiceNumber, modeIdentifier, plantCode, plantName, dispatchCity, dispatchState, dispatchLocationCode, destinationCity, destinationLocationCode, countryOfCustomsClearance, transportationMode, shipmentDate, vesselName, invoiceDate, incotermCode, supplierCode, recipientCode, billingCountry, billingEntity, invoiceNumberCancelled, invoiceDateCancelled, voyageNumber, shippingInstructions, recordType);
        }

        /// <summary>
        /// Reads the header rows for one batch, which supply the starting point for the per-header
        /// detail select.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spSelrozoDeMexicoExportDocumentHeaderStageSelectByEDIBatchID_Result> export_spSelrozoDeMexicoExportDocumentHeaderStageSelectByEDIBatchID(int? eDIBatchID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spSelrozoDeMexicoExportDocumentHeaderStageSelectByEDIBatchID(eDIBatchID);
        }

        /// <summary>
        /// Takes the partner ID before the batch ID, the same order as the damage prevention batch
        /// call but without a routing-matrix ID.
        /// </summary>
        public System.Data.Objects.ObjectResult<int?> export_spVINLevelRouteDetailStageBatchByEDIPartnerID(int? eDIPartnerID, int? eDIBatchID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spVINLevelRouteDetailStageBatchByEDIPartnerID(eDIPartnerID, eDIBatchID);
        }

        /// <summary>
        /// transportCost and insuranceCost are strings here, unlike the decimal? charges of the
        /// Selrozo detail insert, so no numeric check happens before forwarding.
        /// </summary>
        public System.Data.Objects.ObjectResult<int?> export_spVINLevelRouteDetailStageInsert(int? eDIPartnerID, string unitID, string uRN, string vIN, string origin, string firstLegDestinationCode, string firstLegTransportMode, string carrierCode, string distributorDestinationCode, string distributorTransportMode, string shipToDealer, string transportCost, string insuranceCost)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spVINLevelRouteDetailStageInsert(eDIPartnerID, unitID, uRN, vIN, origin, firstLegDestinationCode, firstLegTransportMode, carrierCode, distributorDestinationCode, distributorTransportMode, shipToDealer, transportCost, insuranceCost);
        }

        /// <summary>
        /// Returns a bare int? count per partner, read like the other scalar counts.
        /// </summary>
        public System.Data.Objects.ObjectResult<int?> export_spVINLevelRouteDetailStageUnbatchedCountByEDIPartnerID(int? eDIPartnerID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spVINLevelRouteDetailStageUnbatchedCountByEDIPartnerID(eDIPartnerID);
        }

        /// <summary>
        /// The only method here keyed by an EDI profile ID. It returns typed partner rows.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spDamagePreventionFetchEDIPartnerToExport_Result> export_spDamagePreventionFetchEDIPartnerToExport(int? eDIProfileID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spDamagePreventionFetchEDIPartnerToExport(eDIProfileID);
        }

        /// <summary>
        /// The name starts with an uppercase E, unlike its neighbours. C# is case sensitive, so
        /// callers must match it exactly.
        /// </summary>
        public System.Data.Objects.ObjectResult<int?> Export_spR30CountUnbatchedRecords(int? locationID, int? manufacturerID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.Export_spR30CountUnbatchedRecords(locationID, manufacturerID);
        }

        /// <summary>
        /// Returns decimal?, like the Selrozo inserts. locationID and manufacturerID come first,
        /// then the vehicle event ID.
        /// </summary>
        public System.Data.Objects.ObjectResult<decimal?> export_spR30YardArrivalManufacturerStageInsert(int? locationID, int? manufacturerID, int? vehicleEventID, string vIN, string railCar, string transportationType, string carrierCode, System.DateTime? eventDate, string receivingCode)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spR30YardArrivalManufacturerStageInsert(locationID, manufacturerID, vehicleEventID, vIN, railCar, transportationType, carrierCode, eventDate, receivingCode);
        }

        /// <summary>
        /// The batch ID comes first here, while export_spR30CountUnbatchedRecords takes only
        /// locationID and manufacturerID. A count call's arguments therefore shift one place when
        /// reused here.
        /// </summary>
        public System.Data.Objects.ObjectResult<int?> export_spR30BatchUnbatchedRecords(int? eDIBatchID, int? locationID, int? manufacturerID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spR30BatchUnbatchedRecords(eDIBatchID, locationID, manufacturerID);
        }

        /// <summary>
        /// Keyed by partner ID and returns typed rows, from which the location used by the R30
        /// count and batch calls can be taken.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spR30LocationIDFetchUnbatched_Result> export_spR30LocationIDFetchUnbatched(int? eDIPartnerID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spR30LocationIDFetchUnbatched(eDIPartnerID);
        }

        /// <summary>
        /// Counts by batch ID rather than by location and manufacturer, so it can be called after
        /// batching without those keys.
        /// </summary>
        public System.Data.Objects.ObjectResult<int?> export_spR30CountByEDIBatchID(int? eDIBatchID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spR30CountByEDIBatchID(eDIBatchID);
        }

        /// <summary>
        /// Reads the staged R30 rows for one batch as typed results.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spR30YardArrivalManufacturerStageFetchByEDIBatchID_Result> export_spR30YardArrivalManufacturerStageFetchByEDIBatchID(int? eDIBatchID)
        {
            return this.EDIFVSCMS_Export_Entities_Instance.export_spR30YardArrivalManufacturerStageFetchByEDIBatchID(eDIBatchID);
        }
    }
}
