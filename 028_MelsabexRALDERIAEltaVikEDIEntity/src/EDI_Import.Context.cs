/*
 * Exposes a set of database stored procedures for EDI import staging as typed methods on the
 * partial context class EDIFVSCMS_Import_Entities. Each method turns every argument into its own
 * ObjectParameter, then passes the procedure name and those parameters to ExecuteFunction, which
 * it reaches through BaseContext. The ObjectResult comes back to the caller unchanged. A null
 * argument becomes a typed parameter with no value, so the database gets NULL while the parameter
 * type stays known. The methods share no state beyond the context itself and do no validation,
 * trimming or parsing of their own.
 */
namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using System.Data.Objects.DataClasses;
    using Melsabex.RALDERIA.EltaVik.EDI.Entity;
    
    public partial class EDIFVSCMS_Import_Entities : BaseContext
    {
      
    
    /// <summary>
    /// Sends nineteen staging fields to import_spMazdaCarrierReleaseStageInsert in one call. Every
    /// argument is optional, because each one goes through the same null test below, so the method
    /// itself never rejects a missing field. What happens with a NULL column is decided by the
    /// procedure. The result's elements are nullable ints.
    /// </summary>
    public ObjectResult<Nullable<int>> import_spMazdaCarrierReleaseStageInsert(Nullable<int> eDIImportBatchID, Nullable<int> sequenceNumber, Nullable<System.DateTime> eventDate, string vIN, string originRamp, string shipToLocation, string dealerCode, string yardZone, string yardRow, string yardBay, string railcar, string unitPosition, Nullable<System.DateTime> railDepartureDate, Nullable<System.DateTime> railETA, string shipToLocationIndicator, Nullable<bool> holdIndicator, string vessel, string voyage, string modelCode)
    {

        // When the batch ID has no value, the typed ObjectParameter constructor is used instead of
        // passing null, because a parameter without a value still needs a CLR type. It is then
        // sent as a database NULL. With a value such as 42, the parameter type is taken from the
        // boxed int.
        var eDIImportBatchIDParameter = eDIImportBatchID.HasValue ?
            new ObjectParameter("EDIImportBatchID", eDIImportBatchID) :
            new ObjectParameter("EDIImportBatchID", typeof(int));


        var sequenceNumberParameter = sequenceNumber.HasValue ?
            new ObjectParameter("SequenceNumber", sequenceNumber) :
            new ObjectParameter("SequenceNumber", typeof(int));


        var eventDateParameter = eventDate.HasValue ?
            new ObjectParameter("EventDate", eventDate) :
            new ObjectParameter("EventDate", typeof(System.DateTime));


        // Strings are tested only against null. An empty string is passed as an empty string, not
        // NULL, and nothing here trims or checks length, so a full VIN and a blank one both go
        // through exactly as given.
        var vINParameter = vIN != null ?
            new ObjectParameter("VIN", vIN) :
            new ObjectParameter("VIN", typeof(string));


        var originRampParameter = originRamp != null ?
            new ObjectParameter("OriginRamp", originRamp) :
            new ObjectParameter("OriginRamp", typeof(string));


        var shipToLocationParameter = shipToLocation != null ?
            new ObjectParameter("ShipToLocation", shipToLocation) :
            new ObjectParameter("ShipToLocation", typeof(string));


        var dealerCodeParameter = dealerCode != null ?
            new ObjectParameter("DealerCode", dealerCode) :
            new ObjectParameter("DealerCode", typeof(string));


        var yardZoneParameter = yardZone != null ?
            new ObjectParameter("YardZone", yardZone) :
            new ObjectParameter("YardZone", typeof(string));


        var yardRowParameter = yardRow != null ?
            new ObjectParameter("YardRow", yardRow) :
            new ObjectParameter("YardRow", typeof(string));


        var yardBayParameter = yardBay != null ?
            new ObjectParameter("YardBay", yardBay) :
            new ObjectParameter("YardBay", typeof(string));


        var railcarParameter = railcar != null ?
            new ObjectParameter("Railcar", railcar) :
            new ObjectParameter("Railcar", typeof(string));


        var unitPositionParameter = unitPosition != null ?
            new ObjectParameter("UnitPosition", unitPosition) :
            new ObjectParameter("UnitPosition", typeof(string));


        // Dates are passed as DateTime values as they arrive, with no time zone or Kind conversion
        // in this method. A missing date goes as a NULL of type DateTime.
        var railDepartureDateParameter = railDepartureDate.HasValue ?
            new ObjectParameter("RailDepartureDate", railDepartureDate) :
            new ObjectParameter("RailDepartureDate", typeof(System.DateTime));


        var railETAParameter = railETA.HasValue ?
            new ObjectParameter("RailETA", railETA) :
            new ObjectParameter("RailETA", typeof(System.DateTime));


        var shipToLocationIndicatorParameter = shipToLocationIndicator != null ?
            new ObjectParameter("ShipToLocationIndicator", shipToLocationIndicator) :
            new ObjectParameter("ShipToLocationIndicator", typeof(string));


        // HoldIndicator is the only bool argument in the file. An unset value goes as a NULL of
        // type bool rather than false, so a caller that means false must pass false explicitly.
        var holdIndicatorParameter = holdIndicator.HasValue ?
            new ObjectParameter("HoldIndicator", holdIndicator) :
            new ObjectParameter("HoldIndicator", typeof(bool));


        var vesselParameter = vessel != null ?
            new ObjectParameter("Vessel", vessel) :
            new ObjectParameter("Vessel", typeof(string));


        var voyageParameter = voyage != null ?
            new ObjectParameter("Voyage", voyage) :
            new ObjectParameter("Voyage", typeof(string));


        var modelCodeParameter = modelCode != null ?
            new ObjectParameter("ModelCode", modelCode) :
            new ObjectParameter("ModelCode", typeof(string));


        // The procedure name string must match the function import name in the entity model, or
        // ExecuteFunction fails at run time. The returned ObjectResult can be enumerated only
        // once, so a caller that needs the value more than once should copy it first, for example
        // with FirstOrDefault or ToList.
        return this.ExecuteFunction<Nullable<int>>("import_spMazdaCarrierReleaseStageInsert", eDIImportBatchIDParameter, sequenceNumberParameter, eventDateParameter, vINParameter, originRampParameter, shipToLocationParameter, dealerCodeParameter, yardZoneParameter, yardRowParameter, yardBayParameter, railcarParameter, unitPositionParameter, railDepartureDateParameter, railETAParameter, shipToLocationIndicatorParameter, holdIndicatorParameter, vesselParameter, voyageParameter, modelCodeParameter);
    }

    /// <summary>
    /// Takes no arguments and sends no parameters. A NULL from the procedure comes back as an int?
    /// without a value, so callers must check HasValue before doing arithmetic such as adding 1 to
    /// get a next sequence number.
    /// </summary>
    public ObjectResult<Nullable<int>> import_spMazdaCarrierReleaseStageSelectMaxSequenceNumber()
    {

        return this.ExecuteFunction<Nullable<int>>("import_spMazdaCarrierReleaseStageSelectMaxSequenceNumber");
    }

    /// <summary>
    /// Reads rows into import_spMazdaCarrierReleaseStageSelectUnprocessed_Result objects, the
    /// result type mapped for this procedure. maxRetryCount is the only input. Passing null sends
    /// NULL, and how that limit is applied is decided in the database, not here.
    /// </summary>
    public ObjectResult<import_spMazdaCarrierReleaseStageSelectUnprocessed_Result> import_spMazdaCarrierReleaseStageSelectUnprocessed(Nullable<int> maxRetryCount)
    {

        var maxRetryCountParameter = maxRetryCount.HasValue ?
            new ObjectParameter("MaxRetryCount", maxRetryCount) :
            new ObjectParameter("MaxRetryCount", typeof(int));


        return this.ExecuteFunction<import_spMazdaCarrierReleaseStageSelectUnprocessed_Result>("import_spMazdaCarrierReleaseStageSelectUnprocessed", maxRetryCountParameter);
    }

    /// <summary>
    /// Follows the same pattern for ten pedimento remittance fields. pedimentoDate and crossingDate
    /// are typed DateTime, while the pedimento, remesa and reference numbers stay strings, so any
    /// leading zeros in them reach the parameters intact.
    /// </summary>
    public ObjectResult<Nullable<int>> import_spNADPedimentoRemittanceStageInsert(Nullable<int> eDIImportBatchID, Nullable<System.DateTime> pedimentoDate, string pedimentoNumber, string remesaNumber, string pedimentoReference, string railcar, string vIN, string billOfLading, Nullable<System.DateTime> crossingDate, string customResult)
    {

        var eDIImportBatchIDParameter = eDIImportBatchID.HasValue ?
            new ObjectParameter("EDIImportBatchID", eDIImportBatchID) :
            new ObjectParameter("EDIImportBatchID", typeof(int));


        var pedimentoDateParameter = pedimentoDate.HasValue ?
            new ObjectParameter("PedimentoDate", pedimentoDate) :
            new ObjectParameter("PedimentoDate", typeof(System.DateTime));


        var pedimentoNumberParameter = pedimentoNumber != null ?
            new ObjectParameter("PedimentoNumber", pedimentoNumber) :
            new ObjectParameter("PedimentoNumber", typeof(string));


        var remesaNumberParameter = remesaNumber != null ?
            new ObjectParameter("RemesaNumber", remesaNumber) :
            new ObjectParameter("RemesaNumber", typeof(string));


        var pedimentoReferenceParameter = pedimentoReference != null ?
            new ObjectParameter("PedimentoReference", pedimentoReference) :
            new ObjectParameter("PedimentoReference", typeof(string));


        var railcarParameter = railcar != null ?
            new ObjectParameter("Railcar", railcar) :
            new ObjectParameter("Railcar", typeof(string));


        var vINParameter = vIN != null ?
            new ObjectParameter("VIN", vIN) :
            new ObjectParameter("VIN", typeof(string));


        var billOfLadingParameter = billOfLading != null ?
            new ObjectParameter("BillOfLading", billOfLading) :
            new ObjectParameter("BillOfLading", typeof(string));


        // A missing crossing date is sent as a typed NULL, exactly like pedimentoDate above. The
        // two dates are handled independently, so either one can be absent without affecting the
        // other.
        var crossingDateParameter = crossingDate.HasValue ?
            new ObjectParameter("CrossingDate", crossingDate) :
            new ObjectParameter("CrossingDate", typeof(System.DateTime));


        var customResultParameter = customResult != null ?
            new ObjectParameter("CustomResult", customResult) :
            new ObjectParameter("CustomResult", typeof(string));


        // Passes the ten parameters in the same order as the method signature. The elements of the
        // result are nullable ints, as with the other batch inserts.
        return this.ExecuteFunction<Nullable<int>>("import_spNADPedimentoRemittanceStageInsert", eDIImportBatchIDParameter, pedimentoDateParameter, pedimentoNumberParameter, remesaNumberParameter, pedimentoReferenceParameter, railcarParameter, vINParameter, billOfLadingParameter, crossingDateParameter, customResultParameter);
    }

    /// <summary>
    /// Mirrors the Mazda select. It uses the same MaxRetryCount parameter name and null handling,
    /// but returns import_spNADPedimentoRemittanceStageSelectUnprocessed_Result rows.
    /// </summary>
    public ObjectResult<import_spNADPedimentoRemittanceStageSelectUnprocessed_Result> import_spNADPedimentoRemittanceStageSelectUnprocessed(Nullable<int> maxRetryCount)
    {

        var maxRetryCountParameter = maxRetryCount.HasValue ?
            new ObjectParameter("MaxRetryCount", maxRetryCount) :
            new ObjectParameter("MaxRetryCount", typeof(int));


        return this.ExecuteFunction<import_spNADPedimentoRemittanceStageSelectUnprocessed_Result>("import_spNADPedimentoRemittanceStageSelectUnprocessed", maxRetryCountParameter);
    }

    /// <summary>
    /// Sends one dealer location record of fifteen fields. The record change type and update
    /// timestamp travel in the same call as the dealer data, so one call stages one record together
    /// with its change marker.
    /// </summary>
    public ObjectResult<Nullable<int>> import_spSelrozoDeMexicoDealerLocationStageInsert(Nullable<int> eDIImportBatchID, string recordChangeType, Nullable<System.DateTime> updateTimestamp, string dealerCode, string regionCode, string districtCode, string name, string name2, string address, string address2, string city, string state, string zip, string phoneNumber, string countryName)
    {

        var eDIImportBatchIDParameter = eDIImportBatchID.HasValue ?
            new ObjectParameter("EDIImportBatchID", eDIImportBatchID) :
            new ObjectParameter("EDIImportBatchID", typeof(int));


        var recordChangeTypeParameter = recordChangeType != null ?
            new ObjectParameter("RecordChangeType", recordChangeType) :
            new ObjectParameter("RecordChangeType", typeof(string));


        var updateTimestampParameter = updateTimestamp.HasValue ?
            new ObjectParameter("UpdateTimestamp", updateTimestamp) :
            new ObjectParameter("UpdateTimestamp", typeof(System.DateTime));


        var dealerCodeParameter = dealerCode != null ?
            new ObjectParameter("DealerCode", dealerCode) :
            new ObjectParameter("DealerCode", typeof(string));


        var regionCodeParameter = regionCode != null ?
            new ObjectParameter("RegionCode", regionCode) :
            new ObjectParameter("RegionCode", typeof(string));


        var districtCodeParameter = districtCode != null ?
            new ObjectParameter("DistrictCode", districtCode) :
            new ObjectParameter("DistrictCode", typeof(string));


        // Name and Name2, like Address and Address2 below, are separate parameters. Nothing here
        // joins or splits them, so a value longer than its column is left for the database to
        // accept or reject.
        var nameParameter = name != null ?
            new ObjectParameter("Name", name) :
            new ObjectParameter("Name", typeof(string));


        var name2Parameter = name2 != null ?
            new ObjectParameter("Name2", name2) :
            new ObjectParameter("Name2", typeof(string));


        var addressParameter = address != null ?
            new ObjectParameter("Address", address) :
            new ObjectParameter("Address", typeof(string));


        var address2Parameter = address2 != null ?
            new ObjectParameter("Address2", address2) :
            new ObjectParameter("Address2", typeof(string));


        var cityParameter = city != null ?
            new ObjectParameter("City", city) :
            new ObjectParameter("City", typeof(string));


        var stateParameter = state != null ?
            new ObjectParameter("State", state) :
            new ObjectParameter("State", typeof(string));


        var zipParameter = zip != null ?
            new ObjectParameter("Zip", zip) :
            new ObjectParameter("Zip", typeof(string));


        var phoneNumberParameter = phoneNumber != null ?
            new ObjectParameter("PhoneNumber", phoneNumber) :
            new ObjectParameter("PhoneNumber", typeof(string));


        // CountryName is the last string. As with every other string here, only null turns into
        // NULL, and a blank country is sent as an empty string.
        var countryNameParameter = countryName != null ?
            new ObjectParameter("CountryName", countryName) :
            new ObjectParameter("CountryName", typeof(string));


        return this.ExecuteFunction<Nullable<int>>("import_spSelrozoDeMexicoDealerLocationStageInsert", eDIImportBatchIDParameter, recordChangeTypeParameter, updateTimestampParameter, dealerCodeParameter, regionCodeParameter, districtCodeParameter, nameParameter, name2Parameter, addressParameter, address2Parameter, cityParameter, stateParameter, zipParameter, phoneNumberParameter, countryNameParameter);
    }

    /// <summary>
    /// Same shape as the other unprocessed selects, but it returns
    /// import_spSelrozoDeMexicoDealerLocationStageSelectUnprocessed_Result rows.
    /// </summary>
    public ObjectResult<import_spSelrozoDeMexicoDealerLocationStageSelectUnprocessed_Result> import_spSelrozoDeMexicoDealerLocationStageSelectUnprocessed(Nullable<int> maxRetryCount)
    {

        var maxRetryCountParameter = maxRetryCount.HasValue ?
            new ObjectParameter("MaxRetryCount", maxRetryCount) :
            new ObjectParameter("MaxRetryCount", typeof(int));


        return this.ExecuteFunction<import_spSelrozoDeMexicoDealerLocationStageSelectUnprocessed_Result>("import_spSelrozoDeMexicoDealerLocationStageSelectUnprocessed", maxRetryCountParameter);
    }

    /// <summary>
    /// Unlike the batch-based inserts, this one takes an EDIPartnerID instead of an
    /// EDIImportBatchID. It passes the time stamp, completion date and completion time as raw
    /// strings, so no parsing happens here. Text in any format, well formed or not, is forwarded
    /// unchanged, and any format check falls to the procedure.
    /// </summary>
    public ObjectResult<Nullable<int>> import_spGlovisMaintenanceCompleteStageInsert(Nullable<int> eDIPartnerID, string port, string timeStamp, string vIN, string customer, string pIO, string completionDate, string completionTime)
    {

        var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
            new ObjectParameter("EDIPartnerID", eDIPartnerID) :
            new ObjectParameter("EDIPartnerID", typeof(int));


        var portParameter = port != null ?
            new ObjectParameter("Port", port) :
            new ObjectParameter("Port", typeof(string));


        var timeStampParameter = timeStamp != null ?
            new ObjectParameter("TimeStamp", timeStamp) :
            new ObjectParameter("TimeStamp", typeof(string));


        var vINParameter = vIN != null ?
            new ObjectParameter("VIN", vIN) :
            new ObjectParameter("VIN", typeof(string));


        var customerParameter = customer != null ?
            new ObjectParameter("Customer", customer) :
            new ObjectParameter("Customer", typeof(string));


        // PIO is forwarded as the string given, with the same null-to-NULL rule as the other
        // strings.
        var pIOParameter = pIO != null ?
            new ObjectParameter("PIO", pIO) :
            new ObjectParameter("PIO", typeof(string));


        var completionDateParameter = completionDate != null ?
            new ObjectParameter("CompletionDate", completionDate) :
            new ObjectParameter("CompletionDate", typeof(string));


        var completionTimeParameter = completionTime != null ?
            new ObjectParameter("CompletionTime", completionTime) :
            new ObjectParameter("CompletionTime", typeof(string));


        return this.ExecuteFunction<Nullable<int>>("import_spGlovisMaintenanceCompleteStageInsert", eDIPartnerIDParameter, portParameter, timeStampParameter, vINParameter, customerParameter, pIOParameter, completionDateParameter, completionTimeParameter);
    }

    /// <summary>
    /// Here eDIImportBatchID comes last, after the five string fields, while the other inserts take
    /// their batch or partner ID first. A positional caller that copies another insert's argument
    /// order would shift every value into the wrong parameter. Priority and shippable are strings,
    /// not numbers or bools.
    /// </summary>
    public ObjectResult<Nullable<int>> import_spFCAGroupPaperRequestStageInsert1(string vON, string vIN, string shipToDealer, string priority, string shippable, Nullable<int> eDIImportBatchID)
    {

        var vONParameter = vON != null ?
            new ObjectParameter("VON", vON) :
            new ObjectParameter("VON", typeof(string));


        var vINParameter = vIN != null ?
            new ObjectParameter("VIN", vIN) :
            new ObjectParameter("VIN", typeof(string));


        var shipToDealerParameter = shipToDealer != null ?
            new ObjectParameter("ShipToDealer", shipToDealer) :
            new ObjectParameter("ShipToDealer", typeof(string));


        var priorityParameter = priority != null ?
            new ObjectParameter("Priority", priority) :
            new ObjectParameter("Priority", typeof(string));


        var shippableParameter = shippable != null ?
            new ObjectParameter("Shippable", shippable) :
            new ObjectParameter("Shippable", typeof(string));


        var eDIImportBatchIDParameter = eDIImportBatchID.HasValue ?
            new ObjectParameter("EDIImportBatchID", eDIImportBatchID) :
            new ObjectParameter("EDIImportBatchID", typeof(int));


        return this.ExecuteFunction<Nullable<int>>("import_spFCAGroupPaperRequestStageInsert1", vONParameter, vINParameter, shipToDealerParameter, priorityParameter, shippableParameter, eDIImportBatchIDParameter);
    }

    /// <summary>
    /// Takes a stage row's ID together with its end time, retry count and error message. Each
    /// nullable value independently becomes NULL when unset. errorMsg follows the string rule, so a
    /// null message sends NULL and an empty one sends an empty string.
    /// </summary>
    public ObjectResult<Nullable<int>> import_spFCAGroupPaperRequestStageProcessComplete(Nullable<System.DateTime> processEnd, Nullable<int> retryCount, Nullable<int> stageID, string errorMsg)
    {

        var processEndParameter = processEnd.HasValue ?
            new ObjectParameter("ProcessEnd", processEnd) :
            new ObjectParameter("ProcessEnd", typeof(System.DateTime));


        // retryCount is passed as given. This method does not increment it, so a caller recording
        // another attempt must supply the new count itself, for example 3 after a third try.
        var retryCountParameter = retryCount.HasValue ?
            new ObjectParameter("RetryCount", retryCount) :
            new ObjectParameter("RetryCount", typeof(int));


        var stageIDParameter = stageID.HasValue ?
            new ObjectParameter("StageID", stageID) :
            new ObjectParameter("StageID", typeof(int));


        var errorMsgParameter = errorMsg != null ?
            new ObjectParameter("ErrorMsg", errorMsg) :
            new ObjectParameter("ErrorMsg", typeof(string));


        return this.ExecuteFunction<Nullable<int>>("import_spFCAGroupPaperRequestStageProcessComplete", processEndParameter, retryCountParameter, stageIDParameter, errorMsgParameter);
    }

    /// <summary>
    /// Returns import_spFCAGroupPaperRequestStageSelectUnprocessed_Result rows, filtered by
    /// whatever the procedure does with MaxRetryCount.
    /// </summary>
    public ObjectResult<import_spFCAGroupPaperRequestStageSelectUnprocessed_Result> import_spFCAGroupPaperRequestStageSelectUnprocessed(Nullable<int> maxRetryCount)
    {

        var maxRetryCountParameter = maxRetryCount.HasValue ?
            new ObjectParameter("MaxRetryCount", maxRetryCount) :
            new ObjectParameter("MaxRetryCount", typeof(int));


        return this.ExecuteFunction<import_spFCAGroupPaperRequestStageSelectUnprocessed_Result>("import_spFCAGroupPaperRequestStageSelectUnprocessed", maxRetryCountParameter);
    }

    /// <summary>
    /// None of the FCA stage calls checks or enforces an order between them in C#. Each is an
    /// independent procedure call on this context, so any sequencing, such as marking begin before
    /// complete, is up to the caller and the database.
    /// </summary>
    public ObjectResult<Nullable<int>> import_spFCAGroupPaperRequestStageUpdateProcessBegin(Nullable<System.DateTime> processBegin, Nullable<int> stageID)
    {

        var processBeginParameter = processBegin.HasValue ?
            new ObjectParameter("ProcessBegin", processBegin) :
            new ObjectParameter("ProcessBegin", typeof(System.DateTime));


        var stageIDParameter = stageID.HasValue ?
            new ObjectParameter("StageID", stageID) :
            new ObjectParameter("StageID", typeof(int));


        return this.ExecuteFunction<Nullable<int>>("import_spFCAGroupPaperRequestStageUpdateProcessBegin", processBeginParameter, stageIDParameter);
    }

    /// <summary>
    /// Latitude, longitude and both dates are strings, so coordinates are neither range-checked nor
    /// converted to numbers here. The element type is Nullable&lt;decimal&gt;, unlike the int
    /// results of the other inserts, so assigning the result to an
    /// ObjectResult&lt;Nullable&lt;int&gt;&gt; would not compile.
    /// </summary>
    public ObjectResult<Nullable<decimal>> import_spVehicleGPSStageInsert(string vIN, string latitude, string longitude, string gPSUTCDate, Nullable<int> eDIPartnerID, string eTADate)
    {

        var vINParameter = vIN != null ?
            new ObjectParameter("VIN", vIN) :
            new ObjectParameter("VIN", typeof(string));


        var latitudeParameter = latitude != null ?
            new ObjectParameter("Latitude", latitude) :
            new ObjectParameter("Latitude", typeof(string));


        var longitudeParameter = longitude != null ?
            new ObjectParameter("Longitude", longitude) :
            new ObjectParameter("Longitude", typeof(string));


        var gPSUTCDateParameter = gPSUTCDate != null ?
            new ObjectParameter("GPSUTCDate", gPSUTCDate) :
            new ObjectParameter("GPSUTCDate", typeof(string));


        // EDIPartnerID sits between the string fields in this signature, so positional arguments
        // must follow this exact order.
        var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
            new ObjectParameter("EDIPartnerID", eDIPartnerID) :
            new ObjectParameter("EDIPartnerID", typeof(int));


        var eTADateParameter = eTADate != null ?
            new ObjectParameter("ETADate", eTADate) :
            new ObjectParameter("ETADate", typeof(string));


        return this.ExecuteFunction<Nullable<decimal>>("import_spVehicleGPSStageInsert", vINParameter, latitudeParameter, longitudeParameter, gPSUTCDateParameter, eDIPartnerIDParameter, eTADateParameter);
    }

    /// <summary>
    /// Sends one railcar departure record of thirteen fields. The four seal values are separate
    /// parameters. An unused seal is sent as NULL when it is null, but as an empty string if the
    /// caller passes an empty string, and the two may be stored differently.
    /// </summary>
    public ObjectResult<Nullable<int>> import_spMazdaRS1RailDepartureRailcarStageInsert(Nullable<int> eDIImportBatchID, Nullable<int> sequenceNumber, string railcar, string carrierCode, string seal1, string seal2, string seal3, string seal4, string billOfLading, string origin, string destination, Nullable<System.DateTime> departureDate, string railcarType)
    {

        var eDIImportBatchIDParameter = eDIImportBatchID.HasValue ?
            new ObjectParameter("EDIImportBatchID", eDIImportBatchID) :
            new ObjectParameter("EDIImportBatchID", typeof(int));


        var sequenceNumberParameter = sequenceNumber.HasValue ?
            new ObjectParameter("SequenceNumber", sequenceNumber) :
            new ObjectParameter("SequenceNumber", typeof(int));


        var railcarParameter = railcar != null ?
            new ObjectParameter("Railcar", railcar) :
            new ObjectParameter("Railcar", typeof(string));


        var carrierCodeParameter = carrierCode != null ?
            new ObjectParameter("CarrierCode", carrierCode) :
            new ObjectParameter("CarrierCode", typeof(string));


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


        var billOfLadingParameter = billOfLading != null ?
            new ObjectParameter("BillOfLading", billOfLading) :
            new ObjectParameter("BillOfLading", typeof(string));


        var originParameter = origin != null ?
            new ObjectParameter("Origin", origin) :
            new ObjectParameter("Origin", typeof(string));


        var destinationParameter = destination != null ?
            new ObjectParameter("Destination", destination) :
            new ObjectParameter("Destination", typeof(string));


        // DepartureDate is the only DateTime in this call. Origin and destination stay strings and
        // are not resolved against anything here.
        var departureDateParameter = departureDate.HasValue ?
            new ObjectParameter("DepartureDate", departureDate) :
            new ObjectParameter("DepartureDate", typeof(System.DateTime));


        var railcarTypeParameter = railcarType != null ?
            new ObjectParameter("RailcarType", railcarType) :
            new ObjectParameter("RailcarType", typeof(string));


        // Passes all thirteen parameters in signature order. As with the other inserts, the
        // ObjectResult of nullable ints must be read before the context is disposed, and it can be
        // read only once.
        return this.ExecuteFunction<Nullable<int>>("import_spMazdaRS1RailDepartureRailcarStageInsert", eDIImportBatchIDParameter, sequenceNumberParameter, railcarParameter, carrierCodeParameter, seal1Parameter, seal2Parameter, seal3Parameter, seal4Parameter, billOfLadingParameter, originParameter, destinationParameter, departureDateParameter, railcarTypeParameter);
    }

    }
}
