/*
 * Wraps a set of stored procedures as typed methods on the EDIFVSCMS_Export_Entities context,
 * which this part of the partial class extends. The procedures cover yard deallocation staging,
 * yard inventory status by VIN, and the pre-stage, railcar, route and vehicle stages for rail
 * carrier shipment 404 data. Each method turns its arguments into named ObjectParameter objects,
 * using a valued parameter when the argument is present and a typed, valueless one when it is
 * null. It then passes them, with the procedure's function-import name, to base.ExecuteFunction
 * and returns the resulting ObjectResult unchanged. Methods share key parameters such as LoadID,
 * RailcarStageID and EDIBatchID, so a key read from one result can feed another call; the code
 * itself enforces no call order and keeps no state of its own.
 */
namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    using Melsabex.RALDERIA.EltaVik.EDI.Entity;
using System;
    using System.Data.Objects;
    using System.Data.EntityClient;
    
    public partial class EDIFVSCMS_Export_Entities : BaseContext
    {
        /// <summary>
        /// Stages a yard carrier deallocation for one vehicle by calling the procedure of the same
        /// name with six parameters, any of which may be null. Rows come back typed as nullable
        /// decimals, so a caller expecting an int key has to convert it.
        /// </summary>
        public ObjectResult<Nullable<decimal>> export_spR30YardCarrierDeallocationManufacturerStageInsert(Nullable<int> manufacturerID, Nullable<int> locationID, string vIN, string port, Nullable<System.DateTime> untenderedDateTime, Nullable<int> vehicleEventID)
        {
            // Each nullable value type follows one rule. With manufacturerID = 12, the parameter
            // is created holding 12; with null, it is created with only its CLR type int and no
            // value, which the procedure receives as a database NULL. The typed overload is needed
            // because a null value alone gives Entity Framework no type to map the parameter to.
            var manufacturerIDParameter = manufacturerID.HasValue ?
                new ObjectParameter("ManufacturerID", manufacturerID) :
                new ObjectParameter("ManufacturerID", typeof(int));

            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));

            // Reference-type strings use a null test rather than HasValue. Only a null reference
            // yields the typed, valueless parameter; any other string, however short, is passed
            // exactly as given and is not turned into NULL.
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));

            var portParameter = port != null ?
                new ObjectParameter("Port", port) :
                new ObjectParameter("Port", typeof(string));

            // The valueless fallback is typed as DateTime so the parameter still maps to a date
            // column type when no time is supplied.
            var untenderedDateTimeParameter = untenderedDateTime.HasValue ?
                new ObjectParameter("UntenderedDateTime", untenderedDateTime) :
                new ObjectParameter("UntenderedDateTime", typeof(System.DateTime));

            var vehicleEventIDParameter = vehicleEventID.HasValue ?
                new ObjectParameter("VehicleEventID", vehicleEventID) :
                new ObjectParameter("VehicleEventID", typeof(int));
            // The function-import name and every parameter name must match the model's mapping of
            // the stored procedure. Renaming either on one side only makes the call fail at run
            // time, not at compile time.
            return base.ExecuteFunction<Nullable<decimal>>("export_spR30YardCarrierDeallocationManufacturerStageInsert", manufacturerIDParameter, locationIDParameter, vINParameter, portParameter, untenderedDateTimeParameter, vehicleEventIDParameter);
        }
    
        /// <summary>
        /// Looks up the yard inventory status for one VIN and reads each returned row as a single
        /// string; a null VIN is sent as a database NULL.
        /// </summary>
        public ObjectResult<string> export_spR32AcesYardInventoryStatusByVIN(string vIN)
        {
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
            // Each ObjectResult returned by these methods can be enumerated only once, so a caller
            // that needs the rows twice must copy them first, for example with ToList.
            return base.ExecuteFunction<string>("export_spR32AcesYardInventoryStatusByVIN", vINParameter);
        }
    
        /// <summary>
        /// Inserts one pre-stage row that links a vehicle, a vehicle event and a load, and returns
        /// the procedure's output read as nullable ints. All three keys are optional on this side,
        /// so the rule against missing keys, if there is one, lies in the procedure.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spRailCarrierShipmentInformation404PreStageInsert(Nullable<int> vehicleID, Nullable<int> vehicleEventID, Nullable<int> loadID)
        {
            // Same pattern as every nullable int below: present values are boxed into the
            // parameter, and null becomes an int-typed parameter with no value.
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));
    
            var vehicleEventIDParameter = vehicleEventID.HasValue ?
                new ObjectParameter("VehicleEventID", vehicleEventID) :
                new ObjectParameter("VehicleEventID", typeof(int));
    
            var loadIDParameter = loadID.HasValue ?
                new ObjectParameter("LoadID", loadID) :
                new ObjectParameter("LoadID", typeof(int));
            // The three parameters are handed over in the same order as the method's arguments,
            // matching the order used for the other methods in this class.
            return base.ExecuteFunction<Nullable<int>>("export_spRailCarrierShipmentInformation404PreStageInsert", vehicleIDParameter, vehicleEventIDParameter, loadIDParameter);
        }
    
        /// <summary>
        /// Reads pending pre-stage rows into the
        /// export_spRailCarrierShipmentInformation404PreStageSelectUnprocessed_Result type.
        /// MaxRetryCount is passed straight through, so how it limits rows, and what a null limit
        /// means, is decided by the procedure alone.
        /// </summary>
        public ObjectResult<export_spRailCarrierShipmentInformation404PreStageSelectUnprocessed_Result> export_spRailCarrierShipmentInformation404PreStageSelectUnprocessed(Nullable<int> maxRetryCount)
        {
            // A maxRetryCount of 3 is sent as 3; null is sent as a typed int parameter with no
            // value, not as zero.
            var maxRetryCountParameter = maxRetryCount.HasValue ?
                new ObjectParameter("MaxRetryCount", maxRetryCount) :
                new ObjectParameter("MaxRetryCount", typeof(int));
            return base.ExecuteFunction<export_spRailCarrierShipmentInformation404PreStageSelectUnprocessed_Result>("export_spRailCarrierShipmentInformation404PreStageSelectUnprocessed", maxRetryCountParameter);
        }
    
        /// <summary>
        /// Records an error message against one pre-stage row identified by PreStageID. The message
        /// may be null, which is sent as a database NULL rather than an empty text.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spRailCarrierShipmentInformation404PreStageUpdateErrorMessage(Nullable<int> preStageID, string errorMessage)
        {
            var preStageIDParameter = preStageID.HasValue ?
                new ObjectParameter("PreStageID", preStageID) :
                new ObjectParameter("PreStageID", typeof(int));
    
            // Strings are passed as given, with no trimming or length check, so a message longer
            // than the target column is handled, or rejected, by the database.
            var errorMessageParameter = errorMessage != null ?
                new ObjectParameter("ErrorMessage", errorMessage) :
                new ObjectParameter("ErrorMessage", typeof(string));
            return base.ExecuteFunction<Nullable<int>>("export_spRailCarrierShipmentInformation404PreStageUpdateErrorMessage", preStageIDParameter, errorMessageParameter);
        }
    
        /// <summary>
        /// Updates the stage date of one pre-stage row. Only the key is sent, so the date value
        /// itself is chosen inside the procedure, not by the caller.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spRailCarrierShipmentInformation404PreStageUpdateStageDate(Nullable<int> preStageID)
        {
            var preStageIDParameter = preStageID.HasValue ?
                new ObjectParameter("PreStageID", preStageID) :
                new ObjectParameter("PreStageID", typeof(int));
            // The rows read back are typed as nullable ints, the same result shape as the other
            // update calls here.
            return base.ExecuteFunction<Nullable<int>>("export_spRailCarrierShipmentInformation404PreStageUpdateStageDate", preStageIDParameter);
        }
    
        /// <summary>
        /// Inserts one railcar stage row from 24 arguments describing the load, parties, locations,
        /// route codes, equipment, seals, commodity, export flag and the original equipment, bill
        /// of lading and departure date. Each argument maps one-to-one to a parameter of the same
        /// name, so adding a column means changing the argument list, a new parameter block and the
        /// ExecuteFunction argument list together.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spRailCarrierShipmentInformation404RailcarStageInsert(Nullable<int> loadID, Nullable<int> customerID, Nullable<int> carrierID, Nullable<int> originLocationID, Nullable<int> destinationLocationID, string originRouteCode, string destinationRouteCode, string transactionSetPurposeCode, string shipmentMethod, string carrierCode, Nullable<System.DateTime> departureDate, string billOfLading, string equipmentInitial, string equipmentNumber, string seal1, string seal2, string seal3, string seal4, string commodityCode, Nullable<bool> isExport, string originalEquipmentInitial, string originalEquipmentNumber, string originalBillOfLading, Nullable<System.DateTime> originalDepartureDate)
        {
            // Five int keys come first, and each is turned into a valued or a typed, valueless
            // parameter by its own HasValue test.
            var loadIDParameter = loadID.HasValue ?
                new ObjectParameter("LoadID", loadID) :
                new ObjectParameter("LoadID", typeof(int));
    
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            var carrierIDParameter = carrierID.HasValue ?
                new ObjectParameter("CarrierID", carrierID) :
                new ObjectParameter("CarrierID", typeof(int));
    
            var originLocationIDParameter = originLocationID.HasValue ?
                new ObjectParameter("OriginLocationID", originLocationID) :
                new ObjectParameter("OriginLocationID", typeof(int));
    
            var destinationLocationIDParameter = destinationLocationID.HasValue ?
                new ObjectParameter("DestinationLocationID", destinationLocationID) :
                new ObjectParameter("DestinationLocationID", typeof(int));
    
            // Route code strings follow the string rule: only null becomes a string-typed NULL
            // parameter.
            var originRouteCodeParameter = originRouteCode != null ?
                new ObjectParameter("OriginRouteCode", originRouteCode) :
                new ObjectParameter("OriginRouteCode", typeof(string));
    
            var destinationRouteCodeParameter = destinationRouteCode != null ?
                new ObjectParameter("DestinationRouteCode", destinationRouteCode) :
                new ObjectParameter("DestinationRouteCode", typeof(string));
    
            var transactionSetPurposeCodeParameter = transactionSetPurposeCode != null ?
                new ObjectParameter("TransactionSetPurposeCode", transactionSetPurposeCode) :
                new ObjectParameter("TransactionSetPurposeCode", typeof(string));
    
            var shipmentMethodParameter = shipmentMethod != null ?
                new ObjectParameter("ShipmentMethod", shipmentMethod) :
                new ObjectParameter("ShipmentMethod", typeof(string));
    
            var carrierCodeParameter = carrierCode != null ?
                new ObjectParameter("CarrierCode", carrierCode) :
                new ObjectParameter("CarrierCode", typeof(string));
    
            // DepartureDate is the first of two optional DateTime values in this call; with no
            // value the parameter is DateTime-typed and empty.
            var departureDateParameter = departureDate.HasValue ?
                new ObjectParameter("DepartureDate", departureDate) :
                new ObjectParameter("DepartureDate", typeof(System.DateTime));
    
            var billOfLadingParameter = billOfLading != null ?
                new ObjectParameter("BillOfLading", billOfLading) :
                new ObjectParameter("BillOfLading", typeof(string));
    
            var equipmentInitialParameter = equipmentInitial != null ?
                new ObjectParameter("EquipmentInitial", equipmentInitial) :
                new ObjectParameter("EquipmentInitial", typeof(string));
    
            var equipmentNumberParameter = equipmentNumber != null ?
                new ObjectParameter("EquipmentNumber", equipmentNumber) :
                new ObjectParameter("EquipmentNumber", typeof(string));
    
            // Seal1 to Seal4 are four independent optional strings. Any of them may be null on its
            // own without affecting the others.
            var seal1Parameter = seal1 != null ?
                new ObjectParameter("Seal1", seal1) :
                new ObjectParameter("Seal1", typeof(string));
    
            var seal2Parameter = seal2 != null ?
                new ObjectParameter("Seal2", seal2) :
                new ObjectParameter("Seal2", typeof(string));
    
            var seal3Parameter = seal3 != null ?
                new ObjectParameter("Seal3", seal3) :
                new ObjectParameter("Seal3", typeof(string));
    
            var seal4Parameter = seal4 != null ?
                new ObjectParameter("Seal4", seal4) :
                new ObjectParameter("Seal4", typeof(string));
    
            var commodityCodeParameter = commodityCode != null ?
                new ObjectParameter("CommodityCode", commodityCode) :
                new ObjectParameter("CommodityCode", typeof(string));
    
            // The export flag is a nullable bool, so there are three states: true, false, and a
            // bool-typed NULL when no value is given.
            var isExportParameter = isExport.HasValue ?
                new ObjectParameter("IsExport", isExport) :
                new ObjectParameter("IsExport", typeof(bool));
    
            // The Original fields are separate arguments from EquipmentInitial, EquipmentNumber,
            // BillOfLading and DepartureDate, so both the current and the original values can be
            // sent in one call.
            var originalEquipmentInitialParameter = originalEquipmentInitial != null ?
                new ObjectParameter("OriginalEquipmentInitial", originalEquipmentInitial) :
                new ObjectParameter("OriginalEquipmentInitial", typeof(string));
    
            var originalEquipmentNumberParameter = originalEquipmentNumber != null ?
                new ObjectParameter("OriginalEquipmentNumber", originalEquipmentNumber) :
                new ObjectParameter("OriginalEquipmentNumber", typeof(string));
    
            var originalBillOfLadingParameter = originalBillOfLading != null ?
                new ObjectParameter("OriginalBillOfLading", originalBillOfLading) :
                new ObjectParameter("OriginalBillOfLading", typeof(string));
    
            var originalDepartureDateParameter = originalDepartureDate.HasValue ?
                new ObjectParameter("OriginalDepartureDate", originalDepartureDate) :
                new ObjectParameter("OriginalDepartureDate", typeof(System.DateTime));
            // All 24 parameters are passed in declaration order. Leaving one out of this list
            // means the procedure never receives it, even though its ObjectParameter was built.
            return base.ExecuteFunction<Nullable<int>>("export_spRailCarrierShipmentInformation404RailcarStageInsert", loadIDParameter, customerIDParameter, carrierIDParameter, originLocationIDParameter, destinationLocationIDParameter, originRouteCodeParameter, destinationRouteCodeParameter, transactionSetPurposeCodeParameter, shipmentMethodParameter, carrierCodeParameter, departureDateParameter, billOfLadingParameter, equipmentInitialParameter, equipmentNumberParameter, seal1Parameter, seal2Parameter, seal3Parameter, seal4Parameter, commodityCodeParameter, isExportParameter, originalEquipmentInitialParameter, originalEquipmentNumberParameter, originalBillOfLadingParameter, originalDepartureDateParameter);
        }
    
        /// <summary>
        /// Reads the railcar stage rows for one EDI batch into the
        /// export_spRailCarrierShipmentInformation404RailcarStageSelectByEDIBatchID_Result type.
        /// </summary>
        public ObjectResult<export_spRailCarrierShipmentInformation404RailcarStageSelectByEDIBatchID_Result> export_spRailCarrierShipmentInformation404RailcarStageSelectByEDIBatchID(Nullable<int> eDIBatchID)
        {
            // A null batch ID is sent as an int-typed NULL, so which rows match in that case
            // depends on how the procedure compares NULL.
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new ObjectParameter("EDIBatchID", eDIBatchID) :
                new ObjectParameter("EDIBatchID", typeof(int));
            return base.ExecuteFunction<export_spRailCarrierShipmentInformation404RailcarStageSelectByEDIBatchID_Result>("export_spRailCarrierShipmentInformation404RailcarStageSelectByEDIBatchID", eDIBatchIDParameter);
        }
    
        /// <summary>
        /// Returns a sequence of nullable int load IDs for unbatched railcar stages, filtered by
        /// carrier, customer and retry count. Any filter may be null, and the way a null filter
        /// behaves is set by the procedure.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spRailCarrierShipmentInformation404RailcarStageSelectDistinctUnbatchedLoadID(Nullable<int> carrierID, Nullable<int> customerID, Nullable<int> maxRetryCount)
        {
            var carrierIDParameter = carrierID.HasValue ?
                new ObjectParameter("CarrierID", carrierID) :
                new ObjectParameter("CarrierID", typeof(int));
    
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            var maxRetryCountParameter = maxRetryCount.HasValue ?
                new ObjectParameter("MaxRetryCount", maxRetryCount) :
                new ObjectParameter("MaxRetryCount", typeof(int));
            // The parameters go in the order CarrierID, CustomerID, MaxRetryCount, which differs
            // from the argument order used in the RailcarStageInsert call.
            return base.ExecuteFunction<Nullable<int>>("export_spRailCarrierShipmentInformation404RailcarStageSelectDistinctUnbatchedLoadID", carrierIDParameter, customerIDParameter, maxRetryCountParameter);
        }
    
        /// <summary>
        /// Reads a load count for one railcar stage. The count comes back as an ObjectResult of
        /// nullable ints rather than a single int, so the caller must read the first row.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spRailCarrierShipmentInformation404RailcarStageSelectLoadCountByRailcarStageID(Nullable<int> railcarStageID)
        {
            var railcarStageIDParameter = railcarStageID.HasValue ?
                new ObjectParameter("RailcarStageID", railcarStageID) :
                new ObjectParameter("RailcarStageID", typeof(int));
            // An empty result and a row holding NULL are different outcomes here, and a caller
            // that takes the first element has to handle both.
            return base.ExecuteFunction<Nullable<int>>("export_spRailCarrierShipmentInformation404RailcarStageSelectLoadCountByRailcarStageID", railcarStageIDParameter);
        }
    
        /// <summary>
        /// Reads the load ID linked to one railcar stage, again as a sequence of nullable ints that
        /// the caller reduces to one value.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spRailCarrierShipmentInformation404RailcarStageSelectLoadIDByStageID(Nullable<int> railcarStageID)
        {
            var railcarStageIDParameter = railcarStageID.HasValue ?
                new ObjectParameter("RailcarStageID", railcarStageID) :
                new ObjectParameter("RailcarStageID", typeof(int));
            return base.ExecuteFunction<Nullable<int>>("export_spRailCarrierShipmentInformation404RailcarStageSelectLoadIDByStageID", railcarStageIDParameter);
        }
    
        /// <summary>
        /// Reads the original railcar stage data for a load into the
        /// export_spRailCarrierShipmentInformation404RailcarStageSelectOriginalByLoadID_Result
        /// type, matching the Original fields stored by the railcar stage insert.
        /// </summary>
        public ObjectResult<export_spRailCarrierShipmentInformation404RailcarStageSelectOriginalByLoadID_Result> export_spRailCarrierShipmentInformation404RailcarStageSelectOriginalByLoadID(Nullable<int> loadID)
        {
            var loadIDParameter = loadID.HasValue ?
                new ObjectParameter("LoadID", loadID) :
                new ObjectParameter("LoadID", typeof(int));
            return base.ExecuteFunction<export_spRailCarrierShipmentInformation404RailcarStageSelectOriginalByLoadID_Result>("export_spRailCarrierShipmentInformation404RailcarStageSelectOriginalByLoadID", loadIDParameter);
        }
    
        /// <summary>
        /// Reads railcar stage IDs for one load, limited by MaxRetryCount. It can return several
        /// IDs, so the result is a sequence, not a single key.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spRailCarrierShipmentInformation404RailcarStageSelectStageIDByLoadID(Nullable<int> loadID, Nullable<int> maxRetryCount)
        {
            var loadIDParameter = loadID.HasValue ?
                new ObjectParameter("LoadID", loadID) :
                new ObjectParameter("LoadID", typeof(int));
    
            // As in the other retry-limited calls, null sends no limit value at all rather than a
            // default such as zero.
            var maxRetryCountParameter = maxRetryCount.HasValue ?
                new ObjectParameter("MaxRetryCount", maxRetryCount) :
                new ObjectParameter("MaxRetryCount", typeof(int));
            return base.ExecuteFunction<Nullable<int>>("export_spRailCarrierShipmentInformation404RailcarStageSelectStageIDByLoadID", loadIDParameter, maxRetryCountParameter);
        }
    
        /// <summary>
        /// Assigns an EDI batch ID to one railcar stage row. Both keys are optional in the
        /// signature, so passing a null batch ID sends NULL to the procedure.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spRailCarrierShipmentInformation404RailcarStageUpdateEDIBatchID(Nullable<int> railcarStageID, Nullable<int> eDIBatchID)
        {
            var railcarStageIDParameter = railcarStageID.HasValue ?
                new ObjectParameter("RailcarStageID", railcarStageID) :
                new ObjectParameter("RailcarStageID", typeof(int));
    
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new ObjectParameter("EDIBatchID", eDIBatchID) :
                new ObjectParameter("EDIBatchID", typeof(int));
            // The procedure's output is read as nullable ints, so the caller gets rows, not an
            // affected-row count.
            return base.ExecuteFunction<Nullable<int>>("export_spRailCarrierShipmentInformation404RailcarStageUpdateEDIBatchID", railcarStageIDParameter, eDIBatchIDParameter);
        }
    
        /// <summary>
        /// Records an error message for one railcar stage row; this mirrors the pre-stage error
        /// call but is keyed by RailcarStageID.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spRailCarrierShipmentInformation404RailcarStageUpdateErrorMessage(Nullable<int> railcarStageID, string errorMessage)
        {
            var railcarStageIDParameter = railcarStageID.HasValue ?
                new ObjectParameter("RailcarStageID", railcarStageID) :
                new ObjectParameter("RailcarStageID", typeof(int));
    
            var errorMessageParameter = errorMessage != null ?
                new ObjectParameter("ErrorMessage", errorMessage) :
                new ObjectParameter("ErrorMessage", typeof(string));
            return base.ExecuteFunction<Nullable<int>>("export_spRailCarrierShipmentInformation404RailcarStageUpdateErrorMessage", railcarStageIDParameter, errorMessageParameter);
        }
    
        /// <summary>
        /// Inserts one route stop under a railcar stage. The parent key is passed as
        /// RailCarrierShipmentInformation404RailcarStageID, a different parameter name from the
        /// RailcarStageID used by the update and select calls.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spRailCarrierShipmentInformation404RouteStageInsert(Nullable<int> railCarrierShipmentInformation404RailcarStageID, string carrierCode, Nullable<int> routeStop, string routeSequenceCode, string locationCode)
        {
            var railCarrierShipmentInformation404RailcarStageIDParameter = railCarrierShipmentInformation404RailcarStageID.HasValue ?
                new ObjectParameter("RailCarrierShipmentInformation404RailcarStageID", railCarrierShipmentInformation404RailcarStageID) :
                new ObjectParameter("RailCarrierShipmentInformation404RailcarStageID", typeof(int));
    
            var carrierCodeParameter = carrierCode != null ?
                new ObjectParameter("CarrierCode", carrierCode) :
                new ObjectParameter("CarrierCode", typeof(string));
    
            // RouteStop is a nullable int; a stop number of 1 is sent as 1, and null as an
            // int-typed NULL.
            var routeStopParameter = routeStop.HasValue ?
                new ObjectParameter("RouteStop", routeStop) :
                new ObjectParameter("RouteStop", typeof(int));
    
            var routeSequenceCodeParameter = routeSequenceCode != null ?
                new ObjectParameter("RouteSequenceCode", routeSequenceCode) :
                new ObjectParameter("RouteSequenceCode", typeof(string));
    
            var locationCodeParameter = locationCode != null ?
                new ObjectParameter("LocationCode", locationCode) :
                new ObjectParameter("LocationCode", typeof(string));
            // The five parameters are passed as parent key, carrier code, stop, sequence code and
            // location code, in the same order as the arguments.
            return base.ExecuteFunction<Nullable<int>>("export_spRailCarrierShipmentInformation404RouteStageInsert", railCarrierShipmentInformation404RailcarStageIDParameter, carrierCodeParameter, routeStopParameter, routeSequenceCodeParameter, locationCodeParameter);
        }
    
        /// <summary>
        /// Reads the route stage rows for one railcar stage into the
        /// export_spRailCarrierShipmentInformation404RouteStageSelectByRailcarID_Result type, keyed
        /// by the same long parameter name as the route insert.
        /// </summary>
        public ObjectResult<export_spRailCarrierShipmentInformation404RouteStageSelectByRailcarID_Result> export_spRailCarrierShipmentInformation404RouteStageSelectByRailcarID(Nullable<int> railCarrierShipmentInformation404RailcarStageID)
        {
            var railCarrierShipmentInformation404RailcarStageIDParameter = railCarrierShipmentInformation404RailcarStageID.HasValue ?
                new ObjectParameter("RailCarrierShipmentInformation404RailcarStageID", railCarrierShipmentInformation404RailcarStageID) :
                new ObjectParameter("RailCarrierShipmentInformation404RailcarStageID", typeof(int));
            return base.ExecuteFunction<export_spRailCarrierShipmentInformation404RouteStageSelectByRailcarID_Result>("export_spRailCarrierShipmentInformation404RouteStageSelectByRailcarID", railCarrierShipmentInformation404RailcarStageIDParameter);
        }
    
        /// <summary>
        /// Inserts one vehicle under a railcar stage and links it to a pre-stage row through two
        /// optional int keys, followed by VIN, unit position, vehicle type, dealer code and weight.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spRailCarrierShipmentInformation404VehicleStageInsert(Nullable<int> railCarrierShipmentInformation404RailcarStageID, Nullable<int> railCarrierShipmentInformation404PreStageID, string vIN, string unitPosition, string vehicleType, string dealerCode, Nullable<int> weight)
        {
            var railCarrierShipmentInformation404RailcarStageIDParameter = railCarrierShipmentInformation404RailcarStageID.HasValue ?
                new ObjectParameter("RailCarrierShipmentInformation404RailcarStageID", railCarrierShipmentInformation404RailcarStageID) :
                new ObjectParameter("RailCarrierShipmentInformation404RailcarStageID", typeof(int));
    
            // The pre-stage key is built the same way as the railcar stage key, so either link can
            // be sent as NULL on its own.
            var railCarrierShipmentInformation404PreStageIDParameter = railCarrierShipmentInformation404PreStageID.HasValue ?
                new ObjectParameter("RailCarrierShipmentInformation404PreStageID", railCarrierShipmentInformation404PreStageID) :
                new ObjectParameter("RailCarrierShipmentInformation404PreStageID", typeof(int));
    
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
    
            var unitPositionParameter = unitPosition != null ?
                new ObjectParameter("UnitPosition", unitPosition) :
                new ObjectParameter("UnitPosition", typeof(string));
    
            var vehicleTypeParameter = vehicleType != null ?
                new ObjectParameter("VehicleType", vehicleType) :
                new ObjectParameter("VehicleType", typeof(string));
    
            var dealerCodeParameter = dealerCode != null ?
                new ObjectParameter("DealerCode", dealerCode) :
                new ObjectParameter("DealerCode", typeof(string));
    
            // Weight is a nullable int; no value sends an int-typed NULL, not zero.
            var weightParameter = weight.HasValue ?
                new ObjectParameter("Weight", weight) :
                new ObjectParameter("Weight", typeof(int));
            // The seven parameters keep the argument order, with the two parent keys first.
            return base.ExecuteFunction<Nullable<int>>("export_spRailCarrierShipmentInformation404VehicleStageInsert", railCarrierShipmentInformation404RailcarStageIDParameter, railCarrierShipmentInformation404PreStageIDParameter, vINParameter, unitPositionParameter, vehicleTypeParameter, dealerCodeParameter, weightParameter);
        }
    
        /// <summary>
        /// Reads the vehicle stage rows for one railcar stage into the
        /// export_spRailCarrierShipmentInformation404VehicleStageSelectByRailcarID_Result type.
        /// </summary>
        public ObjectResult<export_spRailCarrierShipmentInformation404VehicleStageSelectByRailcarID_Result> export_spRailCarrierShipmentInformation404VehicleStageSelectByRailcarID(Nullable<int> railCarrierShipmentInformation404RailcarStageID)
        {
            var railCarrierShipmentInformation404RailcarStageIDParameter = railCarrierShipmentInformation404RailcarStageID.HasValue ?
                new ObjectParameter("RailCarrierShipmentInformation404RailcarStageID", railCarrierShipmentInformation404RailcarStageID) :
                new ObjectParameter("RailCarrierShipmentInformation404RailcarStageID", typeof(int));
            return base.ExecuteFunction<export_spRailCarrierShipmentInformation404VehicleStageSelectByRailcarID_Result>("export_spRailCarrierShipmentInformation404VehicleStageSelectByRailcarID", railCarrierShipmentInformation404RailcarStageIDParameter);
        }
    
        /// <summary>
        /// Looks up segment data for a combination of customer, carrier, origin and destination
        /// locations and route codes, and returns rows of the
        /// export_spRailCarrierShipmentInformation404SegmentLookupSelect_Result type.
        /// </summary>
        public ObjectResult<export_spRailCarrierShipmentInformation404SegmentLookupSelect_Result> export_spRailCarrierShipmentInformation404SegmentLookupSelect(Nullable<int> customerID, Nullable<int> carrierID, Nullable<int> originLocationID, Nullable<int> destinationLocationID, string originRouteCode, string destinationRouteCode)
        {
            // These six filters have the same names as six of the railcar stage insert's
            // parameters, so values from that call can be reused here unchanged.
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            var carrierIDParameter = carrierID.HasValue ?
                new ObjectParameter("CarrierID", carrierID) :
                new ObjectParameter("CarrierID", typeof(int));
    
            var originLocationIDParameter = originLocationID.HasValue ?
                new ObjectParameter("OriginLocationID", originLocationID) :
                new ObjectParameter("OriginLocationID", typeof(int));
    
            var destinationLocationIDParameter = destinationLocationID.HasValue ?
                new ObjectParameter("DestinationLocationID", destinationLocationID) :
                new ObjectParameter("DestinationLocationID", typeof(int));
    
            var originRouteCodeParameter = originRouteCode != null ?
                new ObjectParameter("OriginRouteCode", originRouteCode) :
                new ObjectParameter("OriginRouteCode", typeof(string));
    
            var destinationRouteCodeParameter = destinationRouteCode != null ?
                new ObjectParameter("DestinationRouteCode", destinationRouteCode) :
                new ObjectParameter("DestinationRouteCode", typeof(string));
            // The six parameters are passed in the argument order, and any of them may be NULL
            // when its argument was null.
            return base.ExecuteFunction<export_spRailCarrierShipmentInformation404SegmentLookupSelect_Result>("export_spRailCarrierShipmentInformation404SegmentLookupSelect", customerIDParameter, carrierIDParameter, originLocationIDParameter, destinationLocationIDParameter, originRouteCodeParameter, destinationRouteCodeParameter);
        }
    }
}
