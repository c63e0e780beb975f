/*
 * Wraps a set of database stored procedures so callers can run them as typed methods on the
 * `EDIFVSCMS_Import_Entities` context, a partial class extending `BaseContext`. Every method
 * follows one path: each argument becomes an `ObjectParameter` named after a procedure parameter,
 * and the set goes to `ExecuteFunction` with the procedure's name. The caller gets back an
 * `ObjectResult` sequence, either of nullable scalars or of generated `_Result` row types. The
 * procedures cover staging tables for rail departure, railcar and vehicle files, return-to-plant
 * events, ASN and plant-hold records, and general inspection records. There are inserts, selects
 * of unprocessed rows limited by a retry count, lookups by stage ID, and a delete by import batch.
 */
using System;
using System.Data.Objects;
using System.Data.Objects.DataClasses;
using Melsabex.RALDERIA.EltaVik.EDI.Entity;
namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    public partial class EDIFVSCMS_Import_Entities : BaseContext
    {

        /// <summary>
        /// Stages one vehicle row under a railcar stage row, identified by
        /// `mazdaRS1RailDepartureRailcarStageID`, with its VIN and unit position, and returns the
        /// procedure's nullable int output as a sequence.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spMazdaRS1RailDepartureVehicleStageInsert(Nullable<int> mazdaRS1RailDepartureRailcarStageID, string vIN, string unitPosition)
        {
            // A null `Nullable<int>` has no value to infer a type from, so the type-only
            // constructor is used instead. That parameter carries no value, and Entity Framework
            // sends it to the procedure as a database null.
            var mazdaRS1RailDepartureRailcarStageIDParameter = mazdaRS1RailDepartureRailcarStageID.HasValue ?
                new ObjectParameter("MazdaRS1RailDepartureRailcarStageID", mazdaRS1RailDepartureRailcarStageID) :
                new ObjectParameter("MazdaRS1RailDepartureRailcarStageID", typeof(int));

            // The check is for null only, so an empty string is sent as an empty string, not as a
            // database null.
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));

            var unitPositionParameter = unitPosition != null ?
                new ObjectParameter("UnitPosition", unitPosition) :
                new ObjectParameter("UnitPosition", typeof(string));

            // The procedure name and every parameter name must match the function import in the
            // entity model. Renaming a string here, for example "VIN", breaks the call when it
            // runs, not when it compiles.
            return this.ExecuteFunction<Nullable<int>>("import_spMazdaRS1RailDepartureVehicleStageInsert", mazdaRS1RailDepartureRailcarStageIDParameter, vINParameter, unitPositionParameter);
        }

        /// <summary>
        /// Takes no arguments and returns the procedure's nullable int output. The element is
        /// nullable, so a caller reading it must handle null, for example when the procedure finds
        /// no rows to take a maximum from.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spMazdaRS1RailDepartureRailcarStageSelectMaxSequenceNumber()
        {
            // With no parameters, only the function import name is passed. The returned
            // `ObjectResult` can be enumerated only once, so a caller that needs the value twice
            // should copy it first.
            return this.ExecuteFunction<Nullable<int>>("import_spMazdaRS1RailDepartureRailcarStageSelectMaxSequenceNumber");
        }

        /// <summary>
        /// Reads railcar stage rows that the procedure treats as unprocessed, filtered by
        /// `maxRetryCount`. Rows come back as generated
        /// `import_spMazdaRS1RailDepartureRailcarStageSelectUnprocessed_Result` objects.
        /// </summary>
        public ObjectResult<import_spMazdaRS1RailDepartureRailcarStageSelectUnprocessed_Result> import_spMazdaRS1RailDepartureRailcarStageSelectUnprocessed(Nullable<int> maxRetryCount)
        {
            // A null `maxRetryCount` is sent as a database null, not as zero. How the procedure
            // filters in that case is decided in the database, not here.
            var maxRetryCountParameter = maxRetryCount.HasValue ?
                new ObjectParameter("MaxRetryCount", maxRetryCount) :
                new ObjectParameter("MaxRetryCount", typeof(int));

            // The rows stream from the database as the result is enumerated, so the context must
            // stay open until the caller has read them.
            return this.ExecuteFunction<import_spMazdaRS1RailDepartureRailcarStageSelectUnprocessed_Result>("import_spMazdaRS1RailDepartureRailcarStageSelectUnprocessed", maxRetryCountParameter);
        }

        /// <summary>
        /// Returns the vehicle stage rows linked to one railcar stage ID. It pairs with the vehicle
        /// insert above, which writes rows under the same ID column.
        /// </summary>
        public ObjectResult<import_spMazdaRS1RailDepartureVehicleStageSelectByRailcarID_Result> import_spMazdaRS1RailDepartureVehicleStageSelectByRailcarID(Nullable<int> mazdaRS1RailDepartureRailcarStageID)
        {
            // The parameter name matches the one used by the vehicle insert, so both procedures
            // bind the same railcar key.
            var mazdaRS1RailDepartureRailcarStageIDParameter = mazdaRS1RailDepartureRailcarStageID.HasValue ?
                new ObjectParameter("MazdaRS1RailDepartureRailcarStageID", mazdaRS1RailDepartureRailcarStageID) :
                new ObjectParameter("MazdaRS1RailDepartureRailcarStageID", typeof(int));

            // A railcar ID with no vehicles gives an empty sequence, not null.
            return this.ExecuteFunction<import_spMazdaRS1RailDepartureVehicleStageSelectByRailcarID_Result>("import_spMazdaRS1RailDepartureVehicleStageSelectByRailcarID", mazdaRS1RailDepartureRailcarStageIDParameter);
        }

        /// <summary>
        /// Removes staged rows belonging to one import batch and returns the procedure's nullable
        /// int output.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spDamagePrevention928StageDeleteByImportBatchID(Nullable<int> importBatchID)
        {
            // A null `importBatchID` is sent as a database null. What that deletes, if anything,
            // depends on how the procedure compares against null.
            var importBatchIDParameter = importBatchID.HasValue ?
                new ObjectParameter("ImportBatchID", importBatchID) :
                new ObjectParameter("ImportBatchID", typeof(int));

            // The int sequence holds whatever the procedure selects. This method does not check or
            // interpret it.
            return this.ExecuteFunction<Nullable<int>>("import_spDamagePrevention928StageDeleteByImportBatchID", importBatchIDParameter);
        }

        public ObjectResult<Nullable<decimal>> import_spReturnToPlantStageInsert(Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, string vIN, Nullable<int> eventTypeID, Nullable<int> dQCReprocessCount)
        {
            // Each nullable int below follows the same rule: when it has a value, that value is
            // sent; when it is null, a typed int parameter carries a database null.
            var casperSourceIDParameter = casperSourceID.HasValue ?
                new ObjectParameter("CasperSourceID", casperSourceID) :
                new ObjectParameter("CasperSourceID", typeof(int));

            var eventSourceIDParameter = eventSourceID.HasValue ?
                new ObjectParameter("EventSourceID", eventSourceID) :
                new ObjectParameter("EventSourceID", typeof(int));

            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));

            // `workDate` and `eventDate` are passed as `DateTime` values without conversion. Any
            // time-zone handling is left to the procedure and the separate `tZOffset` value.
            var workDateParameter = workDate.HasValue ?
                new ObjectParameter("WorkDate", workDate) :
                new ObjectParameter("WorkDate", typeof(System.DateTime));

            var shiftParameter = shift.HasValue ?
                new ObjectParameter("Shift", shift) :
                new ObjectParameter("Shift", typeof(int));

            // The parameter is still named "Operator" for the procedure, whatever the C# name.
            var operatorParameter = @operator != null ?
                new ObjectParameter("Operator", @operator) :
                new ObjectParameter("Operator", typeof(string));

            var eventDateParameter = eventDate.HasValue ?
                new ObjectParameter("EventDate", eventDate) :
                new ObjectParameter("EventDate", typeof(System.DateTime));

            // `tZOffset` is a decimal, so fractional offsets such as 5.5 pass through unchanged,
            // not rounded.
            var tZOffsetParameter = tZOffset.HasValue ?
                new ObjectParameter("TZOffset", tZOffset) :
                new ObjectParameter("TZOffset", typeof(decimal));

            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));

            var eventTypeIDParameter = eventTypeID.HasValue ?
                new ObjectParameter("EventTypeID", eventTypeID) :
                new ObjectParameter("EventTypeID", typeof(int));

            // `dQCReprocessCount` is the last of the eleven parameters. A null count is sent as a
            // database null, not as zero.
            var dQCReprocessCountParameter = dQCReprocessCount.HasValue ?
                new ObjectParameter("DQCReprocessCount", dQCReprocessCount) :
                new ObjectParameter("DQCReprocessCount", typeof(int));

            // All eleven parameters go in one call. Leaving one out of this list means the
            // procedure receives no value for it, even though a parameter object was built above.
            return this.ExecuteFunction<Nullable<decimal>>("import_spReturnToPlantStageInsert", casperSourceIDParameter, eventSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, vINParameter, eventTypeIDParameter, dQCReprocessCountParameter);
        }

        /// <summary>
        /// Reads return-to-plant stage rows that the procedure treats as unprocessed, filtered by
        /// `maxRetryCount`. It follows the same pattern as the railcar select but returns its own
        /// generated row type.
        /// </summary>
        public ObjectResult<import_spReturnToPlantStageSelectUnprocessedRecords_Result> import_spReturnToPlantStageSelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            // A null retry count is sent as a database null, not as a default number.
            var maxRetryCountParameter = maxRetryCount.HasValue ?
                new ObjectParameter("MaxRetryCount", maxRetryCount) :
                new ObjectParameter("MaxRetryCount", typeof(int));

            // The procedure name must match the function import exactly, including "Records". The
            // railcar variant above has no such suffix.
            return this.ExecuteFunction<import_spReturnToPlantStageSelectUnprocessedRecords_Result>("import_spReturnToPlantStageSelectUnprocessedRecords", maxRetryCountParameter);
        }

        /// <summary>
        /// Stages one railcar row for an import batch, with its sequence, route, carrier code,
        /// scheduled dates and equipment type, and returns the procedure's nullable int output.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spSelrozoDeMexicoAmportsRailFileRailcarStageInsert(Nullable<int> eDIImportBatchID, Nullable<int> sequence, string railcar, string sCAC, string origin, string destination, Nullable<System.DateTime> scheduledDepartureDate, Nullable<System.DateTime> scheduledArrivalDate, string equipmentType)
        {
            // The batch ID is nullable. Sending null passes a database null, so any link to an
            // import batch depends on the caller supplying it.
            var eDIImportBatchIDParameter = eDIImportBatchID.HasValue ?
                new ObjectParameter("EDIImportBatchID", eDIImportBatchID) :
                new ObjectParameter("EDIImportBatchID", typeof(int));

            // `sequence` is sent as given. Numbering or uniqueness is not checked here.
            var sequenceParameter = sequence.HasValue ?
                new ObjectParameter("Sequence", sequence) :
                new ObjectParameter("Sequence", typeof(int));

            var railcarParameter = railcar != null ?
                new ObjectParameter("Railcar", railcar) :
                new ObjectParameter("Railcar", typeof(string));

            var sCACParameter = sCAC != null ?
                new ObjectParameter("SCAC", sCAC) :
                new ObjectParameter("SCAC", typeof(string));

            var originParameter = origin != null ?
                new ObjectParameter("Origin", origin) :
                new ObjectParameter("Origin", typeof(string));

            var destinationParameter = destination != null ?
                new ObjectParameter("Destination", destination) :
                new ObjectParameter("Destination", typeof(string));

            // The two scheduled dates are independent nullables. Either may be null without
            // affecting the other, and no check that arrival follows departure is made here.
            var scheduledDepartureDateParameter = scheduledDepartureDate.HasValue ?
                new ObjectParameter("ScheduledDepartureDate", scheduledDepartureDate) :
                new ObjectParameter("ScheduledDepartureDate", typeof(System.DateTime));

            var scheduledArrivalDateParameter = scheduledArrivalDate.HasValue ?
                new ObjectParameter("ScheduledArrivalDate", scheduledArrivalDate) :
                new ObjectParameter("ScheduledArrivalDate", typeof(System.DateTime));

            var equipmentTypeParameter = equipmentType != null ?
                new ObjectParameter("EquipmentType", equipmentType) :
                new ObjectParameter("EquipmentType", typeof(string));

            // Nine parameters are passed, matching the nine arguments one for one.
            return this.ExecuteFunction<Nullable<int>>("import_spSelrozoDeMexicoAmportsRailFileRailcarStageInsert", eDIImportBatchIDParameter, sequenceParameter, railcarParameter, sCACParameter, originParameter, destinationParameter, scheduledDepartureDateParameter, scheduledArrivalDateParameter, equipmentTypeParameter);
        }

        /// <summary>
        /// Reads unprocessed railcar stage rows of this file type, limited by `maxRetryCount`, as
        /// generated result rows.
        /// </summary>
        public ObjectResult<import_spSelrozoDeMexicoAmportsRailFileRailcarStageSelectUnprocessed_Result> import_spSelrozoDeMexicoAmportsRailFileRailcarStageSelectUnprocessed(Nullable<int> maxRetryCount)
        {
            // Same null rule as the other retry filters: null becomes a database null.
            var maxRetryCountParameter = maxRetryCount.HasValue ?
                new ObjectParameter("MaxRetryCount", maxRetryCount) :
                new ObjectParameter("MaxRetryCount", typeof(int));

            // The result is lazy and read once. Enumerating it after the context is disposed
            // fails.
            return this.ExecuteFunction<import_spSelrozoDeMexicoAmportsRailFileRailcarStageSelectUnprocessed_Result>("import_spSelrozoDeMexicoAmportsRailFileRailcarStageSelectUnprocessed", maxRetryCountParameter);
        }

        /// <summary>
        /// Stages one VIN under a railcar stage row, identified by
        /// `selrozoDeMexicoAmportsRailFileRailcarStageID`, so that railcar's ID has to be known
        /// before vehicles can be attached.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spSelrozoDeMexicoAmportsRailFileVehicleStageInsert(Nullable<int> selrozoDeMexicoAmportsRailFileRailcarStageID, string vIN)
        {
            // A null railcar ID is sent as a database null. Whether a vehicle row is accepted
            // without a railcar is left to the procedure.
            var selrozoDeMexicoAmportsRailFileRailcarStageIDParameter = selrozoDeMexicoAmportsRailFileRailcarStageID.HasValue ?
                new ObjectParameter("SelrozoDeMexicoAmportsRailFileRailcarStageID", selrozoDeMexicoAmportsRailFileRailcarStageID) :
                new ObjectParameter("SelrozoDeMexicoAmportsRailFileRailcarStageID", typeof(int));

            // An empty VIN is sent as an empty string, not as null.
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));

            // Returns the procedure's nullable int output for the inserted vehicle.
            return this.ExecuteFunction<Nullable<int>>("import_spSelrozoDeMexicoAmportsRailFileVehicleStageInsert", selrozoDeMexicoAmportsRailFileRailcarStageIDParameter, vINParameter);
        }

        /// <summary>
        /// Lists the staged vehicles for one railcar stage ID, read back through the same key
        /// column the vehicle insert writes.
        /// </summary>
        public ObjectResult<import_spSelrozoDeMexicoAmportsRailFileVehicleStageSelectByRailcarID_Result> import_spSelrozoDeMexicoAmportsRailFileVehicleStageSelectByRailcarID(Nullable<int> selrozoDeMexicoAmportsRailFileRailcarStageID)
        {
            // The parameter name must stay identical to the insert's, since both bind the same
            // procedure parameter name.
            var selrozoDeMexicoAmportsRailFileRailcarStageIDParameter = selrozoDeMexicoAmportsRailFileRailcarStageID.HasValue ?
                new ObjectParameter("SelrozoDeMexicoAmportsRailFileRailcarStageID", selrozoDeMexicoAmportsRailFileRailcarStageID) :
                new ObjectParameter("SelrozoDeMexicoAmportsRailFileRailcarStageID", typeof(int));

            // A railcar with no staged vehicles yields an empty sequence.
            return this.ExecuteFunction<import_spSelrozoDeMexicoAmportsRailFileVehicleStageSelectByRailcarID_Result>("import_spSelrozoDeMexicoAmportsRailFileVehicleStageSelectByRailcarID", selrozoDeMexicoAmportsRailFileRailcarStageIDParameter);
        }

        /// <summary>
        /// Stages one ASN record from a batch ID and twenty-three further fields, nearly all
        /// strings. Dates such as `productionStatusDateTime` and `estimatedShipDate`, and `weight`,
        /// arrive as raw text and are passed on without parsing.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spFCA660ASNStageInsert(Nullable<int> eDIImportBatchID, string vIN, string productionStatusCode, string originSPLC, string destinationSPLC, string dealerCode, string originRouteCode, string destinationRouteCode, string productionStatusDateTime, Nullable<bool> sold, string salesColorCode, string vehicleOrderNumber, string estimatedShipDate, string bodyModel, string city, string state, string shippingInstruction, string sANumber, string specialAuthorization, string sCAC, string specialServicesCode, string merlCode, string weightUnitQualifier, string weight)
        {
            // The batch ID ties the staged row to an import batch. The ID-by-stage lookup below
            // reads it back.
            var eDIImportBatchIDParameter = eDIImportBatchID.HasValue ?
                new ObjectParameter("EDIImportBatchID", eDIImportBatchID) :
                new ObjectParameter("EDIImportBatchID", typeof(int));

            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));

            var productionStatusCodeParameter = productionStatusCode != null ?
                new ObjectParameter("ProductionStatusCode", productionStatusCode) :
                new ObjectParameter("ProductionStatusCode", typeof(string));

            var originSPLCParameter = originSPLC != null ?
                new ObjectParameter("OriginSPLC", originSPLC) :
                new ObjectParameter("OriginSPLC", typeof(string));

            var destinationSPLCParameter = destinationSPLC != null ?
                new ObjectParameter("DestinationSPLC", destinationSPLC) :
                new ObjectParameter("DestinationSPLC", typeof(string));

            var dealerCodeParameter = dealerCode != null ?
                new ObjectParameter("DealerCode", dealerCode) :
                new ObjectParameter("DealerCode", typeof(string));

            var originRouteCodeParameter = originRouteCode != null ?
                new ObjectParameter("OriginRouteCode", originRouteCode) :
                new ObjectParameter("OriginRouteCode", typeof(string));

            var destinationRouteCodeParameter = destinationRouteCode != null ?
                new ObjectParameter("DestinationRouteCode", destinationRouteCode) :
                new ObjectParameter("DestinationRouteCode", typeof(string));

            // The date-time value stays a string, so a malformed value is not caught here. Any
            // parsing happens in the procedure or later.
            var productionStatusDateTimeParameter = productionStatusDateTime != null ?
                new ObjectParameter("ProductionStatusDateTime", productionStatusDateTime) :
                new ObjectParameter("ProductionStatusDateTime", typeof(string));

            // `sold` is a three-state flag: true, false, or null sent as a database null.
            var soldParameter = sold.HasValue ?
                new ObjectParameter("Sold", sold) :
                new ObjectParameter("Sold", typeof(bool));

            var salesColorCodeParameter = salesColorCode != null ?
                new ObjectParameter("SalesColorCode", salesColorCode) :
                new ObjectParameter("SalesColorCode", typeof(string));

            var vehicleOrderNumberParameter = vehicleOrderNumber != null ?
                new ObjectParameter("VehicleOrderNumber", vehicleOrderNumber) :
                new ObjectParameter("VehicleOrderNumber", typeof(string));

            var estimatedShipDateParameter = estimatedShipDate != null ?
                new ObjectParameter("EstimatedShipDate", estimatedShipDate) :
                new ObjectParameter("EstimatedShipDate", typeof(string));

            var bodyModelParameter = bodyModel != null ?
                new ObjectParameter("BodyModel", bodyModel) :
                new ObjectParameter("BodyModel", typeof(string));

            var cityParameter = city != null ?
                new ObjectParameter("City", city) :
                new ObjectParameter("City", typeof(string));

            var stateParameter = state != null ?
                new ObjectParameter("State", state) :
                new ObjectParameter("State", typeof(string));

            var shippingInstructionParameter = shippingInstruction != null ?
                new ObjectParameter("ShippingInstruction", shippingInstruction) :
                new ObjectParameter("ShippingInstruction", typeof(string));

            var sANumberParameter = sANumber != null ?
                new ObjectParameter("SANumber", sANumber) :
                new ObjectParameter("SANumber", typeof(string));

            var specialAuthorizationParameter = specialAuthorization != null ?
                new ObjectParameter("SpecialAuthorization", specialAuthorization) :
                new ObjectParameter("SpecialAuthorization", typeof(string));

            var sCACParameter = sCAC != null ?
                new ObjectParameter("SCAC", sCAC) :
                new ObjectParameter("SCAC", typeof(string));

            var specialServicesCodeParameter = specialServicesCode != null ?
                new ObjectParameter("SpecialServicesCode", specialServicesCode) :
                new ObjectParameter("SpecialServicesCode", typeof(string));

            var merlCodeParameter = merlCode != null ?
                new ObjectParameter("MerlCode", merlCode) :
                new ObjectParameter("MerlCode", typeof(string));

            var weightUnitQualifierParameter = weightUnitQualifier != null ?
                new ObjectParameter("WeightUnitQualifier", weightUnitQualifier) :
                new ObjectParameter("WeightUnitQualifier", typeof(string));

            // `weight` is text paired with `weightUnitQualifier`. No unit conversion or numeric
            // check happens in this method.
            var weightParameter = weight != null ?
                new ObjectParameter("Weight", weight) :
                new ObjectParameter("Weight", typeof(string));

            // All twenty-four parameters are passed together. Adding a field to the procedure
            // means adding both an argument and an entry in this list.
            return this.ExecuteFunction<Nullable<int>>("import_spFCA660ASNStageInsert", eDIImportBatchIDParameter, vINParameter, productionStatusCodeParameter, originSPLCParameter, destinationSPLCParameter, dealerCodeParameter, originRouteCodeParameter, destinationRouteCodeParameter, productionStatusDateTimeParameter, soldParameter, salesColorCodeParameter, vehicleOrderNumberParameter, estimatedShipDateParameter, bodyModelParameter, cityParameter, stateParameter, shippingInstructionParameter, sANumberParameter, specialAuthorizationParameter, sCACParameter, specialServicesCodeParameter, merlCodeParameter, weightUnitQualifierParameter, weightParameter);
        }

        /// <summary>
        /// Reads unprocessed ASN stage rows, limited by a retry count that is bound under the name
        /// "MaxRetyCount".
        /// </summary>
        public ObjectResult<import_spFCA660ASNStageSelectUnprocessed_Result> import_spFCA660ASNStageSelectUnprocessed(Nullable<int> maxRetyCount)
        {
            // The name string must match the procedure's parameter as spelled in the model,
            // "MaxRetyCount", not the "MaxRetryCount" used elsewhere, or binding fails.
            var maxRetyCountParameter = maxRetyCount.HasValue ?
                new ObjectParameter("MaxRetyCount", maxRetyCount) :
                new ObjectParameter("MaxRetyCount", typeof(int));

            // The rows come back as generated `import_spFCA660ASNStageSelectUnprocessed_Result`
            // objects, read once while the context is open.
            return this.ExecuteFunction<import_spFCA660ASNStageSelectUnprocessed_Result>("import_spFCA660ASNStageSelectUnprocessed", maxRetyCountParameter);
        }

        /// <summary>
        /// Maps an ASN stage row ID back to its import batch ID, the value the insert above stored
        /// with the row.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spFCA660ASNStageSelectEDIImportBatchIDByStageID(Nullable<int> fCA660ASNStageID)
        {
            // A null stage ID is sent as a database null.
            var fCA660ASNStageIDParameter = fCA660ASNStageID.HasValue ?
                new ObjectParameter("FCA660ASNStageID", fCA660ASNStageID) :
                new ObjectParameter("FCA660ASNStageID", typeof(int));

            // The result is a sequence, not a single int. A caller reading one ID takes its first
            // element and must handle an empty sequence or a null element.
            return this.ExecuteFunction<Nullable<int>>("import_spFCA660ASNStageSelectEDIImportBatchIDByStageID", fCA660ASNStageIDParameter);
        }

        /// <summary>
        /// Stages one plant-hold record with a batch ID, VIN, status and route codes, a
        /// hold/release code, a status date-time as text, a sold flag and a carrier code. It is a
        /// shorter counterpart of the ASN insert.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spFCA680PlantHoldStageInsert(Nullable<int> eDIImportBatchID, string vIN, string productionStatusCode, string originSPLC, string destinationSPLC, string holdReleaseCode, string productionStatusDateTime, Nullable<bool> sold, string sCAC)
        {
            // Same batch linkage as the ASN insert. The batch ID can be read back later by stage
            // ID.
            var eDIImportBatchIDParameter = eDIImportBatchID.HasValue ?
                new ObjectParameter("EDIImportBatchID", eDIImportBatchID) :
                new ObjectParameter("EDIImportBatchID", typeof(int));

            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));

            var productionStatusCodeParameter = productionStatusCode != null ?
                new ObjectParameter("ProductionStatusCode", productionStatusCode) :
                new ObjectParameter("ProductionStatusCode", typeof(string));

            var originSPLCParameter = originSPLC != null ?
                new ObjectParameter("OriginSPLC", originSPLC) :
                new ObjectParameter("OriginSPLC", typeof(string));

            var destinationSPLCParameter = destinationSPLC != null ?
                new ObjectParameter("DestinationSPLC", destinationSPLC) :
                new ObjectParameter("DestinationSPLC", typeof(string));

            // `holdReleaseCode` is the one field here that the ASN insert does not have. A null is
            // sent as a database null.
            var holdReleaseCodeParameter = holdReleaseCode != null ?
                new ObjectParameter("HoldReleaseCode", holdReleaseCode) :
                new ObjectParameter("HoldReleaseCode", typeof(string));

            var productionStatusDateTimeParameter = productionStatusDateTime != null ?
                new ObjectParameter("ProductionStatusDateTime", productionStatusDateTime) :
                new ObjectParameter("ProductionStatusDateTime", typeof(string));

            // `sold` keeps its three states. Null is not turned into false.
            var soldParameter = sold.HasValue ?
                new ObjectParameter("Sold", sold) :
                new ObjectParameter("Sold", typeof(bool));

            var sCACParameter = sCAC != null ?
                new ObjectParameter("SCAC", sCAC) :
                new ObjectParameter("SCAC", typeof(string));

            // Nine parameters are passed, matching the nine arguments.
            return this.ExecuteFunction<Nullable<int>>("import_spFCA680PlantHoldStageInsert", eDIImportBatchIDParameter, vINParameter, productionStatusCodeParameter, originSPLCParameter, destinationSPLCParameter, holdReleaseCodeParameter, productionStatusDateTimeParameter, soldParameter, sCACParameter);
        }

        /// <summary>
        /// Reads unprocessed plant-hold stage rows using the same "MaxRetyCount" parameter spelling
        /// as the ASN select.
        /// </summary>
        public ObjectResult<import_spFCA680PlantHoldStageSelectUnprocessed_Result> import_spFCA680PlantHoldStageSelectUnprocessed(Nullable<int> maxRetyCount)
        {
            // Keep "MaxRetyCount" as written. It must match the model's parameter name for this
            // procedure.
            var maxRetyCountParameter = maxRetyCount.HasValue ?
                new ObjectParameter("MaxRetyCount", maxRetyCount) :
                new ObjectParameter("MaxRetyCount", typeof(int));

            // Returns generated `import_spFCA680PlantHoldStageSelectUnprocessed_Result` rows, read
            // once while the context is open.
            return this.ExecuteFunction<import_spFCA680PlantHoldStageSelectUnprocessed_Result>("import_spFCA680PlantHoldStageSelectUnprocessed", maxRetyCountParameter);
        }

        /// <summary>
        /// Maps a plant-hold stage ID back to its import batch ID, as the ASN lookup does for ASN
        /// rows.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spFCA680PlantHoldStageSelectEDIImportBatchIDByStageID(Nullable<int> fCA680PlantHoldStageID)
        {
            // A null stage ID is sent as a database null.
            var fCA680PlantHoldStageIDParameter = fCA680PlantHoldStageID.HasValue ?
                new ObjectParameter("FCA680PlantHoldStageID", fCA680PlantHoldStageID) :
                new ObjectParameter("FCA680PlantHoldStageID", typeof(int));

            // A caller wanting one value must take the first element of the sequence and handle an
            // empty result or a null element.
            return this.ExecuteFunction<Nullable<int>>("import_spFCA680PlantHoldStageSelectEDIImportBatchIDByStageID", fCA680PlantHoldStageIDParameter);
        }

        /// <summary>
        /// Reads location rows for general inspection records, filtered by `maxRetryCount`, as
        /// generated `import_spGeneralInspectionStageSelectUnprocessedRecordsLocations_Result`
        /// objects.
        /// </summary>
        public ObjectResult<import_spGeneralInspectionStageSelectUnprocessedRecordsLocations_Result> import_spGeneralInspectionStageSelectUnprocessedRecordsLocations(Nullable<int> maxRetryCount)
        {
            // A null retry count becomes a database null here, as in every other select in this
            // class.
            var maxRetryCountParameter = maxRetryCount.HasValue ?
                new ObjectParameter("MaxRetryCount", maxRetryCount) :
                new ObjectParameter("MaxRetryCount", typeof(int));

            // The rows stream as they are enumerated and can be read only once.
            return this.ExecuteFunction<import_spGeneralInspectionStageSelectUnprocessedRecordsLocations_Result>("import_spGeneralInspectionStageSelectUnprocessedRecordsLocations", maxRetryCountParameter);
        }

        /// <summary>
        /// Reads general inspection stage rows for one location code under a retry limit. It is the
        /// only select here that takes two filters.
        /// </summary>
        public ObjectResult<import_spGeneralInspectionStageSelectUnprocessedRecordsByLocationCode_Result> import_spGeneralInspectionStageSelectUnprocessedRecordsByLocationCode(Nullable<int> maxRetryCount, string locationCode)
        {
            // The retry count is built the same way as in the locations query, with null sent as a
            // database null.
            var maxRetryCountParameter = maxRetryCount.HasValue ?
                new ObjectParameter("MaxRetryCount", maxRetryCount) :
                new ObjectParameter("MaxRetryCount", typeof(int));
 
            // A null location code is sent as a database null, while an empty string is sent as an
            // empty string. The two may match different rows.
            var locationCodeParameter = locationCode != null ?
                new ObjectParameter("LocationCode", locationCode) :
                new ObjectParameter("LocationCode", typeof(string));
    
            // Both parameters are passed by name. The procedure receives the retry limit and the
            // location code together in one call.
            return this.ExecuteFunction<import_spGeneralInspectionStageSelectUnprocessedRecordsByLocationCode_Result>("import_spGeneralInspectionStageSelectUnprocessedRecordsByLocationCode", maxRetryCountParameter, locationCodeParameter);
        }
    }
}
