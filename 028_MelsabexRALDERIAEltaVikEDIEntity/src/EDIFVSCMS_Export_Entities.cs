/*
 * Exposes a set of database function imports as typed C# methods on a partial context class, so
 * callers can run them without building commands by hand. Each method turns its arguments into
 * named ObjectParameter objects and passes them with a function name to ExecuteFunction, which
 * runs the call and returns an ObjectResult of nullable integers, strings or a generated result
 * type. Several methods share identifier parameters such as EDIBatchID, LoadID, PreStageID and
 * EDIPartnerID, so a value returned by one call can be passed to another. The methods keep no
 * fields of their own, share no state beyond the context they run on, and impose no call order
 * themselves.
 */
namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using System.Data.Objects.DataClasses;
    using Melsabex.RALDERIA.EltaVik.EDI.Entity;
    
    public partial class EDIFVSCMS_Export_Entities : BaseContext
    {
        /// <summary>
        /// Sends nine values in one call and returns the function's rows as nullable integers.
        /// Every argument follows the rule used throughout the class: a present value becomes a
        /// parameter carrying that value, while null becomes a parameter with only a name and a CLR
        /// type, so the database receives NULL. For example, statusID = null yields
        /// ObjectParameter("StatusID", typeof(int)) and the call still runs.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spMexicoRepuveStageInsert(Nullable<int> tagInventoryID, string fCI, string tID, string vIN, string locationName, Nullable<int> statusID, string statusName, Nullable<int> eDIPartnerID, string exportStatus)
        {
            // The null branch has to give the type explicitly, because with no value there is
            // nothing from which the parameter's type could be taken.
            var tagInventoryIDParameter = tagInventoryID.HasValue ?
                new ObjectParameter("TagInventoryID", tagInventoryID) :
                new ObjectParameter("TagInventoryID", typeof(int));
    
            // Reference-type arguments are tested with != null rather than HasValue, and any
            // non-null string is passed through unchanged as the value.
            var fCIParameter = fCI != null ?
                new ObjectParameter("FCI", fCI) :
                new ObjectParameter("FCI", typeof(string));
    
            var tIDParameter = tID != null ?
                new ObjectParameter("TID", tID) :
                new ObjectParameter("TID", typeof(string));
    
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
    
            var locationNameParameter = locationName != null ?
                new ObjectParameter("LocationName", locationName) :
                new ObjectParameter("LocationName", typeof(string));
    
            var statusIDParameter = statusID.HasValue ?
                new ObjectParameter("StatusID", statusID) :
                new ObjectParameter("StatusID", typeof(int));
    
            var statusNameParameter = statusName != null ?
                new ObjectParameter("StatusName", statusName) :
                new ObjectParameter("StatusName", typeof(string));
    
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new ObjectParameter("EDIPartnerID", typeof(int));
    
            // The name string, not the C# argument name, identifies each parameter to
            // ExecuteFunction. Renaming one of these strings changes which function parameter it
            // binds to.
            var exportStatusParameter = exportStatus != null ?
                new ObjectParameter("ExportStatus", exportStatus) :
                new ObjectParameter("ExportStatus", typeof(string));
    
            // The function runs when ExecuteFunction is invoked. The returned ObjectResult can be
            // enumerated only once, so a caller that needs the values twice should copy them
            // first, for example with ToList.
            return this.ExecuteFunction<Nullable<int>>("export_spMexicoRepuveStageInsert", tagInventoryIDParameter, fCIParameter, tIDParameter, vINParameter, locationNameParameter, statusIDParameter, statusNameParameter, eDIPartnerIDParameter, exportStatusParameter);
        }
    
        /// <summary>
        /// Takes one partner ID and materializes each returned row into the generated
        /// export_spMexicoRepuveGetUnbatchedExportStatus_Result type instead of a scalar.
        /// </summary>
        public ObjectResult<export_spMexicoRepuveGetUnbatchedExportStatus_Result> export_spMexicoRepuveGetUnbatchedExportStatus(Nullable<int> eDIPartnerID)
        {
            // A null partner ID is still sent, as a typed NULL. The call never fails on the C#
            // side for lack of a value, and what NULL selects is decided by the database function.
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new ObjectParameter("EDIPartnerID", typeof(int));
    
            return this.ExecuteFunction<export_spMexicoRepuveGetUnbatchedExportStatus_Result>("export_spMexicoRepuveGetUnbatchedExportStatus", eDIPartnerIDParameter);
        }
    
        /// <summary>
        /// Takes a batch ID together with the same kind of export status and partner values
        /// accepted by export_spMexicoRepuveStageInsert, and returns nullable integers.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spMexicoRepuveCreateBatch(Nullable<int> eDIBatchID, string exportStatus, Nullable<int> eDIPartnerID)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new ObjectParameter("EDIBatchID", eDIBatchID) :
                new ObjectParameter("EDIBatchID", typeof(int));
    
            var exportStatusParameter = exportStatus != null ?
                new ObjectParameter("ExportStatus", exportStatus) :
                new ObjectParameter("ExportStatus", typeof(string));
    
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new ObjectParameter("EDIPartnerID", typeof(int));
    
            // The three parameters follow the function name in the same order as the method's
            // signature.
            return this.ExecuteFunction<Nullable<int>>("export_spMexicoRepuveCreateBatch", eDIBatchIDParameter, exportStatusParameter, eDIPartnerIDParameter);
        }
    
        /// <summary>
        /// Each row's single value comes back as a string. The result may hold nulls and may hold
        /// zero, one or several rows, so a caller expecting one status must handle the other cases.
        /// </summary>
        public ObjectResult<string> export_spMexicoRepuveGetExportStatusByBatchID(Nullable<int> eDIBatchID)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new ObjectParameter("EDIBatchID", eDIBatchID) :
                new ObjectParameter("EDIBatchID", typeof(int));
    
            return this.ExecuteFunction<string>("export_spMexicoRepuveGetExportStatusByBatchID", eDIBatchIDParameter);
        }
    
        /// <summary>
        /// Three nullable IDs, each handled independently. For example, vehicleID = 42,
        /// vehicleEventID = null and loadID = 7 send 42, NULL and 7.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spTalvedex520PreStageInsert(Nullable<int> vehicleID, Nullable<int> vehicleEventID, Nullable<int> loadID)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));
    
            var vehicleEventIDParameter = vehicleEventID.HasValue ?
                new ObjectParameter("VehicleEventID", vehicleEventID) :
                new ObjectParameter("VehicleEventID", typeof(int));
    
            var loadIDParameter = loadID.HasValue ?
                new ObjectParameter("LoadID", loadID) :
                new ObjectParameter("LoadID", typeof(int));
    
            return this.ExecuteFunction<Nullable<int>>("export_spTalvedex520PreStageInsert", vehicleIDParameter, vehicleEventIDParameter, loadIDParameter);
        }
    
        /// <summary>
        /// maxRetryCount is passed straight through. This method does no counting of its own, so
        /// any limit the value implies is applied inside the database function.
        /// </summary>
        public ObjectResult<export_spTalvedex520PreStageSelectUnprocessed_Result> export_spTalvedex520PreStageSelectUnprocessed(Nullable<int> maxRetryCount)
        {
            var maxRetryCountParameter = maxRetryCount.HasValue ?
                new ObjectParameter("MaxRetryCount", maxRetryCount) :
                new ObjectParameter("MaxRetryCount", typeof(int));
    
            // Rows are materialized into export_spTalvedex520PreStageSelectUnprocessed_Result
            // objects as the ObjectResult is enumerated.
            return this.ExecuteFunction<export_spTalvedex520PreStageSelectUnprocessed_Result>("export_spTalvedex520PreStageSelectUnprocessed", maxRetryCountParameter);
        }
    
        /// <summary>
        /// Pairs a preStageID with an error message. The same kind of preStageID is taken by
        /// export_spTalvedex520PreStageUpdateStagedDate and export_spTalvedex520StageInsert.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spTalvedex520PreStageUpdateErrorMessage(Nullable<int> preStageID, string errorMessage)
        {
            var preStageIDParameter = preStageID.HasValue ?
                new ObjectParameter("PreStageID", preStageID) :
                new ObjectParameter("PreStageID", typeof(int));
    
            var errorMessageParameter = errorMessage != null ?
                new ObjectParameter("ErrorMessage", errorMessage) :
                new ObjectParameter("ErrorMessage", typeof(string));
    
            return this.ExecuteFunction<Nullable<int>>("export_spTalvedex520PreStageUpdateErrorMessage", preStageIDParameter, errorMessageParameter);
        }
    
        /// <summary>
        /// Unlike the neighbouring PreStage update methods, this one is keyed on loadID rather than
        /// preStageID.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spTalvedex520PreStageUpdateProcessedDate(Nullable<int> loadID)
        {
            var loadIDParameter = loadID.HasValue ?
                new ObjectParameter("LoadID", loadID) :
                new ObjectParameter("LoadID", typeof(int));
    
            return this.ExecuteFunction<Nullable<int>>("export_spTalvedex520PreStageUpdateProcessedDate", loadIDParameter);
        }
    
        /// <summary>
        /// Takes only a preStageID and returns nullable integers, like the other single-key update
        /// wrappers here.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spTalvedex520PreStageUpdateStagedDate(Nullable<int> preStageID)
        {
            var preStageIDParameter = preStageID.HasValue ?
                new ObjectParameter("PreStageID", preStageID) :
                new ObjectParameter("PreStageID", typeof(int));
    
            return this.ExecuteFunction<Nullable<int>>("export_spTalvedex520PreStageUpdateStagedDate", preStageIDParameter);
        }
    
        /// <summary>
        /// The widest wrapper in the class takes seventeen arguments, two of them nullable DateTime
        /// values. Each argument becomes its own parameter, and the ExecuteFunction call at the end
        /// lists them in signature order.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spTalvedex520StageInsert(Nullable<int> preStageID, string transmissionType, string sCAC, string originSPLC, string destinationSPLC, string billOfLading, Nullable<System.DateTime> arrivalDepartureDate, string railcar, string railcarType, string wayBill, Nullable<System.DateTime> wayBillDate, string vIN, string originRouteCode, string destinationRouteCode, string vON, string dealerCode, Nullable<int> loadID)
        {
            var preStageIDParameter = preStageID.HasValue ?
                new ObjectParameter("PreStageID", preStageID) :
                new ObjectParameter("PreStageID", typeof(int));
    
            var transmissionTypeParameter = transmissionType != null ?
                new ObjectParameter("TransmissionType", transmissionType) :
                new ObjectParameter("TransmissionType", typeof(string));
    
            var sCACParameter = sCAC != null ?
                new ObjectParameter("SCAC", sCAC) :
                new ObjectParameter("SCAC", typeof(string));
    
            var originSPLCParameter = originSPLC != null ?
                new ObjectParameter("OriginSPLC", originSPLC) :
                new ObjectParameter("OriginSPLC", typeof(string));
    
            var destinationSPLCParameter = destinationSPLC != null ?
                new ObjectParameter("DestinationSPLC", destinationSPLC) :
                new ObjectParameter("DestinationSPLC", typeof(string));
    
            var billOfLadingParameter = billOfLading != null ?
                new ObjectParameter("BillOfLading", billOfLading) :
                new ObjectParameter("BillOfLading", typeof(string));
    
            // Nullable dates use typeof(System.DateTime) in the null branch, so a missing date
            // reaches the database as a typed NULL rather than as a default DateTime value.
            var arrivalDepartureDateParameter = arrivalDepartureDate.HasValue ?
                new ObjectParameter("ArrivalDepartureDate", arrivalDepartureDate) :
                new ObjectParameter("ArrivalDepartureDate", typeof(System.DateTime));
    
            var railcarParameter = railcar != null ?
                new ObjectParameter("Railcar", railcar) :
                new ObjectParameter("Railcar", typeof(string));
    
            var railcarTypeParameter = railcarType != null ?
                new ObjectParameter("RailcarType", railcarType) :
                new ObjectParameter("RailcarType", typeof(string));
    
            var wayBillParameter = wayBill != null ?
                new ObjectParameter("WayBill", wayBill) :
                new ObjectParameter("WayBill", typeof(string));
    
            // Same date rule as arrivalDepartureDate; the two dates are tested separately, so
            // either one may be NULL while the other carries a value.
            var wayBillDateParameter = wayBillDate.HasValue ?
                new ObjectParameter("WayBillDate", wayBillDate) :
                new ObjectParameter("WayBillDate", typeof(System.DateTime));
    
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
    
            var originRouteCodeParameter = originRouteCode != null ?
                new ObjectParameter("OriginRouteCode", originRouteCode) :
                new ObjectParameter("OriginRouteCode", typeof(string));
    
            var destinationRouteCodeParameter = destinationRouteCode != null ?
                new ObjectParameter("DestinationRouteCode", destinationRouteCode) :
                new ObjectParameter("DestinationRouteCode", typeof(string));
    
            var vONParameter = vON != null ?
                new ObjectParameter("VON", vON) :
                new ObjectParameter("VON", typeof(string));
    
            var dealerCodeParameter = dealerCode != null ?
                new ObjectParameter("DealerCode", dealerCode) :
                new ObjectParameter("DealerCode", typeof(string));
    
            // loadID is the last argument here, and the same kind of key is used by the load-based
            // update and select methods further down.
            var loadIDParameter = loadID.HasValue ?
                new ObjectParameter("LoadID", loadID) :
                new ObjectParameter("LoadID", typeof(int));
    
            // Seventeen parameters are passed. Adding or removing one in the signature without
            // changing this list leaves the method compiling but sending a different parameter
            // set.
            return this.ExecuteFunction<Nullable<int>>("export_spTalvedex520StageInsert", preStageIDParameter, transmissionTypeParameter, sCACParameter, originSPLCParameter, destinationSPLCParameter, billOfLadingParameter, arrivalDepartureDateParameter, railcarParameter, railcarTypeParameter, wayBillParameter, wayBillDateParameter, vINParameter, originRouteCodeParameter, destinationRouteCodeParameter, vONParameter, dealerCodeParameter, loadIDParameter);
        }
    
        /// <summary>
        /// Takes no arguments, so ExecuteFunction receives only the function name and an empty
        /// parameter array.
        /// </summary>
        public ObjectResult<export_spTalvedex520StageSelectUnprocessed_Result> export_spTalvedex520StageSelectUnprocessed()
        {
            return this.ExecuteFunction<export_spTalvedex520StageSelectUnprocessed_Result>("export_spTalvedex520StageSelectUnprocessed");
        }
    
        /// <summary>
        /// Takes a batch ID and a load ID. export_spTalvedex520StageSelectLoadIDByEDIBatchID
        /// accepts the same batch ID and returns load IDs, so the two can be used as a write and
        /// read pair.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spTalvedex520StageUpdateEDIBatchID(Nullable<int> eDIBatchID, Nullable<int> loadID)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new ObjectParameter("EDIBatchID", eDIBatchID) :
                new ObjectParameter("EDIBatchID", typeof(int));
    
            var loadIDParameter = loadID.HasValue ?
                new ObjectParameter("LoadID", loadID) :
                new ObjectParameter("LoadID", typeof(int));
    
            return this.ExecuteFunction<Nullable<int>>("export_spTalvedex520StageUpdateEDIBatchID", eDIBatchIDParameter, loadIDParameter);
        }
    
        /// <summary>
        /// Takes a batch ID and a bill-of-lading string. Passing null for billOfLading still sends
        /// the parameter, as NULL, rather than leaving it out.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spTalvedex520StageUpdateBOLByEDIBatchID(Nullable<int> eDIBatchID, string billOfLading)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new ObjectParameter("EDIBatchID", eDIBatchID) :
                new ObjectParameter("EDIBatchID", typeof(int));
    
            var billOfLadingParameter = billOfLading != null ?
                new ObjectParameter("BillOfLading", billOfLading) :
                new ObjectParameter("BillOfLading", typeof(string));
    
            return this.ExecuteFunction<Nullable<int>>("export_spTalvedex520StageUpdateBOLByEDIBatchID", eDIBatchIDParameter, billOfLadingParameter);
        }
    
        /// <summary>
        /// Same shape as the bill-of-lading update, with WayBill as the string parameter.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spTalvedex520StageUpdateWayBillByEDIBatchID(Nullable<int> eDIBatchID, string wayBill)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new ObjectParameter("EDIBatchID", eDIBatchID) :
                new ObjectParameter("EDIBatchID", typeof(int));
    
            var wayBillParameter = wayBill != null ?
                new ObjectParameter("WayBill", wayBill) :
                new ObjectParameter("WayBill", typeof(string));
    
            return this.ExecuteFunction<Nullable<int>>("export_spTalvedex520StageUpdateWayBillByEDIBatchID", eDIBatchIDParameter, wayBillParameter);
        }
    
        /// <summary>
        /// Returns nullable integers, one per row, so several load IDs can come back for a single
        /// batch ID.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spTalvedex520StageSelectLoadIDByEDIBatchID(Nullable<int> eDIBatchID)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new ObjectParameter("EDIBatchID", eDIBatchID) :
                new ObjectParameter("EDIBatchID", typeof(int));
    
            return this.ExecuteFunction<Nullable<int>>("export_spTalvedex520StageSelectLoadIDByEDIBatchID", eDIBatchIDParameter);
        }
    
        /// <summary>
        /// Parameterless select whose rows are materialized into its own generated result class.
        /// </summary>
        public ObjectResult<export_spTalvedex2RStageSelectUnprocessed_Result> export_spTalvedex2RStageSelectUnprocessed()
        {
            return this.ExecuteFunction<export_spTalvedex2RStageSelectUnprocessed_Result>("export_spTalvedex2RStageSelectUnprocessed");
        }
    
        /// <summary>
        /// Same structure as the preceding select; only the function name and the result type
        /// differ.
        /// </summary>
        public ObjectResult<export_spInsight2RStageSelectUnprocessed_Result> export_spInsight2RStageSelectUnprocessed()
        {
            return this.ExecuteFunction<export_spInsight2RStageSelectUnprocessed_Result>("export_spInsight2RStageSelectUnprocessed");
        }
    
        /// <summary>
        /// Third parameterless select of the same shape, returning
        /// export_spGarlaTro2RStageSelectUnprocessed_Result rows.
        /// </summary>
        public ObjectResult<export_spGarlaTro2RStageSelectUnprocessed_Result> export_spGarlaTro2RStageSelectUnprocessed()
        {
            return this.ExecuteFunction<export_spGarlaTro2RStageSelectUnprocessed_Result>("export_spGarlaTro2RStageSelectUnprocessed");
        }
    
        /// <summary>
        /// Takes eDIBatchID first and loadID second. Both are Nullable&lt;int&gt;, so swapping them
        /// at a call site compiles without warning.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spYardArrivalStageUpdateTalvedex2RBatch(Nullable<int> eDIBatchID, Nullable<int> loadID)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new ObjectParameter("EDIBatchID", eDIBatchID) :
                new ObjectParameter("EDIBatchID", typeof(int));
    
            var loadIDParameter = loadID.HasValue ?
                new ObjectParameter("LoadID", loadID) :
                new ObjectParameter("LoadID", typeof(int));
    
            return this.ExecuteFunction<Nullable<int>>("export_spYardArrivalStageUpdateTalvedex2RBatch", eDIBatchIDParameter, loadIDParameter);
        }
    
        /// <summary>
        /// Same parameters and order as export_spYardArrivalStageUpdateTalvedex2RBatch, directed at
        /// a different function name.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spYardArrivalStageUpdateInsight2RBatch(Nullable<int> eDIBatchID, Nullable<int> loadID)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new ObjectParameter("EDIBatchID", eDIBatchID) :
                new ObjectParameter("EDIBatchID", typeof(int));
    
            var loadIDParameter = loadID.HasValue ?
                new ObjectParameter("LoadID", loadID) :
                new ObjectParameter("LoadID", typeof(int));
    
            return this.ExecuteFunction<Nullable<int>>("export_spYardArrivalStageUpdateInsight2RBatch", eDIBatchIDParameter, loadIDParameter);
        }
    
        /// <summary>
        /// Third batch-update wrapper of identical shape; only the function name changes.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spYardArrivalStageUpdateGarlaTro2RBatch(Nullable<int> eDIBatchID, Nullable<int> loadID)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new ObjectParameter("EDIBatchID", eDIBatchID) :
                new ObjectParameter("EDIBatchID", typeof(int));
    
            var loadIDParameter = loadID.HasValue ?
                new ObjectParameter("LoadID", loadID) :
                new ObjectParameter("LoadID", typeof(int));
    
            return this.ExecuteFunction<Nullable<int>>("export_spYardArrivalStageUpdateGarlaTro2RBatch", eDIBatchIDParameter, loadIDParameter);
        }
    
        /// <summary>
        /// Returns nullable integers per row, so zero, one or several load IDs may come back for
        /// the batch.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spYardArrivalStageSelectLoadIDByEDIBatchID(Nullable<int> eDIBatchID)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new ObjectParameter("EDIBatchID", eDIBatchID) :
                new ObjectParameter("EDIBatchID", typeof(int));
    
            return this.ExecuteFunction<Nullable<int>>("export_spYardArrivalStageSelectLoadIDByEDIBatchID", eDIBatchIDParameter);
        }
    
        /// <summary>
        /// Takes two strings and a carrier ID and returns strings. A caller wanting a single value
        /// must handle an empty result or several rows.
        /// </summary>
        public ObjectResult<string> export_spANSI404RailFileStageSegmentLookupSelectM12ByCityState(string city, string state, Nullable<int> carrierID)
        {
            var cityParameter = city != null ?
                new ObjectParameter("City", city) :
                new ObjectParameter("City", typeof(string));
    
            var stateParameter = state != null ?
                new ObjectParameter("State", state) :
                new ObjectParameter("State", typeof(string));
    
            var carrierIDParameter = carrierID.HasValue ?
                new ObjectParameter("CarrierID", carrierID) :
                new ObjectParameter("CarrierID", typeof(int));
    
            return this.ExecuteFunction<string>("export_spANSI404RailFileStageSegmentLookupSelectM12ByCityState", cityParameter, stateParameter, carrierIDParameter);
        }
    
        /// <summary>
        /// Runs a parameterless function and returns its rows as nullable integers.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spAnsi404RailFileStageRouteInforIDFixMissingRoutes()
        {
            return this.ExecuteFunction<Nullable<int>>("export_spAnsi404RailFileStageRouteInforIDFixMissingRoutes");
        }
    
        /// <summary>
        /// Takes only a carrier ID. A null carrierID is sent as a typed NULL rather than being
        /// skipped.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spANSI404RailFileStageSelectUnbatchedLoadsByCarrierID(Nullable<int> carrierID)
        {
            var carrierIDParameter = carrierID.HasValue ?
                new ObjectParameter("CarrierID", carrierID) :
                new ObjectParameter("CarrierID", typeof(int));
    
            return this.ExecuteFunction<Nullable<int>>("export_spANSI404RailFileStageSelectUnbatchedLoadsByCarrierID", carrierIDParameter);
        }
    
        /// <summary>
        /// The arguments come as loadID then eDIBatchID, the reverse of
        /// export_spTalvedex520StageUpdateEDIBatchID. Because both are Nullable&lt;int&gt;,
        /// swapping them compiles silently.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spANSI404RailFileStageUpdateEDIBatchIDByLoadID(Nullable<int> loadID, Nullable<int> eDIBatchID)
        {
            var loadIDParameter = loadID.HasValue ?
                new ObjectParameter("LoadID", loadID) :
                new ObjectParameter("LoadID", typeof(int));
    
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new ObjectParameter("EDIBatchID", eDIBatchID) :
                new ObjectParameter("EDIBatchID", typeof(int));
    
            return this.ExecuteFunction<Nullable<int>>("export_spANSI404RailFileStageUpdateEDIBatchIDByLoadID", loadIDParameter, eDIBatchIDParameter);
        }
    
        /// <summary>
        /// Takes one batch ID and materializes rows into the generated
        /// export_spTalvedexElectronicShipperFetchLatestVINRecordsByBatchID_Result type.
        /// </summary>
        public ObjectResult<export_spTalvedexElectronicShipperFetchLatestVINRecordsByBatchID_Result> export_spTalvedexElectronicShipperFetchLatestVINRecordsByBatchID(Nullable<int> eDIBatchID)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new ObjectParameter("EDIBatchID", eDIBatchID) :
                new ObjectParameter("EDIBatchID", typeof(int));
    
            return this.ExecuteFunction<export_spTalvedexElectronicShipperFetchLatestVINRecordsByBatchID_Result>("export_spTalvedexElectronicShipperFetchLatestVINRecordsByBatchID", eDIBatchIDParameter);
        }
    
        /// <summary>
        /// Takes three strings; each is sent as NULL when the argument is null and as its value
        /// otherwise.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spTalvedexElectronicShipperLogErrorByPortAndShipperNumber(string shipperNumber, string portNumber, string errorMsg)
        {
            var shipperNumberParameter = shipperNumber != null ?
                new ObjectParameter("ShipperNumber", shipperNumber) :
                new ObjectParameter("ShipperNumber", typeof(string));
    
            var portNumberParameter = portNumber != null ?
                new ObjectParameter("PortNumber", portNumber) :
                new ObjectParameter("PortNumber", typeof(string));
    
            var errorMsgParameter = errorMsg != null ?
                new ObjectParameter("ErrorMsg", errorMsg) :
                new ObjectParameter("ErrorMsg", typeof(string));
    
            // The parameters are passed in signature order: shipper number, port number, then
            // error message. This differs from the method name, which lists port before shipper.
            return this.ExecuteFunction<Nullable<int>>("export_spTalvedexElectronicShipperLogErrorByPortAndShipperNumber", shipperNumberParameter, portNumberParameter, errorMsgParameter);
        }
    }
}
