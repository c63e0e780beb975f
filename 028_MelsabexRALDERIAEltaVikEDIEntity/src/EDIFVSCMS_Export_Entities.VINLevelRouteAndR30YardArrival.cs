#pragma warning disable 1591

namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    using System;
    using System.Data.Common;
    using System.Data.Objects;
    using System.Data.EntityClient;
    
    public partial class EDIFVSCMS_Export_Entities : BaseContext
    {
        /// <summary>
        /// Runs the detail-by-header select procedure for one header stage ID and returns its rows
        /// as typed result objects. The returned ObjectResult can be enumerated only once, so a
        /// caller that needs the rows twice must first copy them into a list.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spSelrozoDeMexicoExportDocumentDetailStageSelectByHeaderID_Result> export_spSelrozoDeMexicoExportDocumentDetailStageSelectByHeaderID(Nullable<int> selrozoDeMexicoExportDocumentHeaderStageID)
        {
            // ObjectParameter's value constructor rejects null, so a missing ID takes the else
            // branch, which builds the parameter from the type alone. That parameter has no value
            // and reaches the procedure as NULL, while a value such as 17 is sent as 17. Every
            // nullable argument in this file is handled the same way.
            var selrozoDeMexicoExportDocumentHeaderStageIDParameter = selrozoDeMexicoExportDocumentHeaderStageID.HasValue ?
                new ObjectParameter("SelrozoDeMexicoExportDocumentHeaderStageID", selrozoDeMexicoExportDocumentHeaderStageID) :
                new ObjectParameter("SelrozoDeMexicoExportDocumentHeaderStageID", typeof(int));
            // The first string is a procedure name that the compiler does not check, so a name
            // that does not match the model fails only when this call runs.
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spSelrozoDeMexicoExportDocumentDetailStageSelectByHeaderID_Result>("export_spSelrozoDeMexicoExportDocumentDetailStageSelectByHeaderID", selrozoDeMexicoExportDocumentHeaderStageIDParameter);
        }
    
        /// <summary>
        /// Inserts one export document header stage row from twenty-four arguments, of which three
        /// are dates and twenty-one are strings. It returns the procedure's nullable int rows
        /// without reading them, so the caller must enumerate the ObjectResult, for instance with
        /// FirstOrDefault, to get the value.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spSelrozoDeMexicoExportDocumentHeaderStageInsert(string invoiceNumber, string modeIdentifier, string plantCode, string plantName, string dispatchCity, string dispatchState, string dispatchLocationCode, string destinationCity, string destinationLocationCode, string countryOfCustomsClearance, string transportationMode, Nullable<System.DateTime> shipmentDate, string vesselName, Nullable<System.DateTime> invoiceDate, string incotermCode, string supplierCode, string recipientCode, string billingCountry, string billingEntity, string invoiceNumberCancelled, Nullable<System.DateTime> invoiceDateCancelled, string voyageNumber, string shippingInstructions, string recordType)
        {
            // String arguments are tested with != null rather than for emptiness. An empty string
            // "" is therefore sent as an empty string, and only null becomes a typed NULL
            // parameter. Any trimming or blank-to-null conversion has to happen before the call.
            var invoiceNumberParameter = invoiceNumber != null ?
                new ObjectParameter("InvoiceNumber", invoiceNumber) :
                new ObjectParameter("InvoiceNumber", typeof(string));
    
            var modeIdentifierParameter = modeIdentifier != null ?
                new ObjectParameter("ModeIdentifier", modeIdentifier) :
                new ObjectParameter("ModeIdentifier", typeof(string));
    
            var plantCodeParameter = plantCode != null ?
                new ObjectParameter("PlantCode", plantCode) :
                new ObjectParameter("PlantCode", typeof(string));
    
            var plantNameParameter = plantName != null ?
                new ObjectParameter("PlantName", plantName) :
                new ObjectParameter("PlantName", typeof(string));
    
            var dispatchCityParameter = dispatchCity != null ?
                new ObjectParameter("DispatchCity", dispatchCity) :
                new ObjectParameter("DispatchCity", typeof(string));
    
            var dispatchStateParameter = dispatchState != null ?
                new ObjectParameter("DispatchState", dispatchState) :
                new ObjectParameter("DispatchState", typeof(string));
    
            var dispatchLocationCodeParameter = dispatchLocationCode != null ?
                new ObjectParameter("DispatchLocationCode", dispatchLocationCode) :
                new ObjectParameter("DispatchLocationCode", typeof(string));
    
            var destinationCityParameter = destinationCity != null ?
                new ObjectParameter("DestinationCity", destinationCity) :
                new ObjectParameter("DestinationCity", typeof(string));
    
            var destinationLocationCodeParameter = destinationLocationCode != null ?
                new ObjectParameter("DestinationLocationCode", destinationLocationCode) :
                new ObjectParameter("DestinationLocationCode", typeof(string));
    
            var countryOfCustomsClearanceParameter = countryOfCustomsClearance != null ?
                new ObjectParameter("CountryOfCustomsClearance", countryOfCustomsClearance) :
                new ObjectParameter("CountryOfCustomsClearance", typeof(string));
    
            var transportationModeParameter = transportationMode != null ?
                new ObjectParameter("TransportationMode", transportationMode) :
                new ObjectParameter("TransportationMode", typeof(string));
    
            // Date arguments are tested with HasValue. The null branch is typed as
            // System.DateTime, so a missing date still produces a parameter of the right type,
            // with no value.
            var shipmentDateParameter = shipmentDate.HasValue ?
                new ObjectParameter("ShipmentDate", shipmentDate) :
                new ObjectParameter("ShipmentDate", typeof(System.DateTime));
    
            var vesselNameParameter = vesselName != null ?
                new ObjectParameter("VesselName", vesselName) :
                new ObjectParameter("VesselName", typeof(string));
    
            var invoiceDateParameter = invoiceDate.HasValue ?
                new ObjectParameter("InvoiceDate", invoiceDate) :
                new ObjectParameter("InvoiceDate", typeof(System.DateTime));
    
            var incotermCodeParameter = incotermCode != null ?
                new ObjectParameter("IncotermCode", incotermCode) :
                new ObjectParameter("IncotermCode", typeof(string));
    
            var supplierCodeParameter = supplierCode != null ?
                new ObjectParameter("SupplierCode", supplierCode) :
                new ObjectParameter("SupplierCode", typeof(string));
    
            var recipientCodeParameter = recipientCode != null ?
                new ObjectParameter("RecipientCode", recipientCode) :
                new ObjectParameter("RecipientCode", typeof(string));
    
            var billingCountryParameter = billingCountry != null ?
                new ObjectParameter("BillingCountry", billingCountry) :
                new ObjectParameter("BillingCountry", typeof(string));
    
            var billingEntityParameter = billingEntity != null ?
                new ObjectParameter("BillingEntity", billingEntity) :
                new ObjectParameter("BillingEntity", typeof(string));
    
            // The cancelled invoice number and the cancelled date below are independent arguments.
            // The code does not require that both or neither be supplied, so no pairing rule
            // between them is checked here.
            var invoiceNumberCancelledParameter = invoiceNumberCancelled != null ?
                new ObjectParameter("InvoiceNumberCancelled", invoiceNumberCancelled) :
                new ObjectParameter("InvoiceNumberCancelled", typeof(string));
    
            var invoiceDateCancelledParameter = invoiceDateCancelled.HasValue ?
                new ObjectParameter("InvoiceDateCancelled", invoiceDateCancelled) :
                new ObjectParameter("InvoiceDateCancelled", typeof(System.DateTime));
    
            var voyageNumberParameter = voyageNumber != null ?
                new ObjectParameter("VoyageNumber", voyageNumber) :
                new ObjectParameter("VoyageNumber", typeof(string));
    
            var shippingInstructionsParameter = shippingInstructions != null ?
                new ObjectParameter("ShippingInstructions", shippingInstructions) :
                new ObjectParameter("ShippingInstructions", typeof(string));
    
            // RecordType is a plain string like the others; no set of allowed values is checked
            // here, so whatever the caller passes is sent as given.
            var recordTypeParameter = recordType != null ?
                new ObjectParameter("RecordType", recordType) :
                new ObjectParameter("RecordType", typeof(string));
    
            // All twenty-four parameters go into one call in the same order as the method's
            // arguments. Adding a field means adding an argument, a parameter block and an entry
            // here, and the new name must also exist on the procedure's function import.
            return base.ExecuteFunction<Nullable<int>>("export_spSelrozoDeMexicoExportDocumentHeaderStageInsert", invoiceNumberParameter, modeIdentifierParameter, plantCodeParameter, plantNameParameter, dispatchCityParameter, dispatchStateParameter, dispatchLocationCodeParameter, destinationCityParameter, destinationLocationCodeParameter, countryOfCustomsClearanceParameter, transportationModeParameter, shipmentDateParameter, vesselNameParameter, invoiceDateParameter, incotermCodeParameter, supplierCodeParameter, recipientCodeParameter, billingCountryParameter, billingEntityParameter, invoiceNumberCancelledParameter, invoiceDateCancelledParameter, voyageNumberParameter, shippingInstructionsParameter, recordTypeParameter);
        }
    
        /// <summary>
        /// Fetches the header stage rows for one EDI batch ID as typed result objects. With the
        /// detail select above, a caller can read the headers for a batch and then the details for
        /// each header ID, though nothing here ties the two calls together.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spSelrozoDeMexicoExportDocumentHeaderStageSelectByEDIBatchID_Result> export_spSelrozoDeMexicoExportDocumentHeaderStageSelectByEDIBatchID(Nullable<int> eDIBatchID)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new ObjectParameter("EDIBatchID", eDIBatchID) :
                new ObjectParameter("EDIBatchID", typeof(int));
            // Passing null for the batch ID still runs the procedure with a NULL parameter. Which
            // rows come back then is not decided by this method.
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spSelrozoDeMexicoExportDocumentHeaderStageSelectByEDIBatchID_Result>("export_spSelrozoDeMexicoExportDocumentHeaderStageSelectByEDIBatchID", eDIBatchIDParameter);
        }
    
        /// <summary>
        /// Takes a partner ID and a batch ID and returns the procedure's nullable int result
        /// unread. Both parameters are always built, so for example partner 5 with a null batch ID
        /// sends 5 and NULL.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spVINLevelRouteDetailStageBatchByEDIPartnerID(Nullable<int> eDIPartnerID, Nullable<int> eDIBatchID)
        {
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new ObjectParameter("EDIPartnerID", typeof(int));
    
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new ObjectParameter("EDIBatchID", eDIBatchID) :
                new ObjectParameter("EDIBatchID", typeof(int));
    
            return base.ExecuteFunction<Nullable<int>>("export_spVINLevelRouteDetailStageBatchByEDIPartnerID", eDIPartnerIDParameter, eDIBatchIDParameter);
        }
    
        /// <summary>
        /// Stages one route detail row for a partner from the partner ID plus twelve string fields.
        /// TransportCost and InsuranceCost are strings, so no numeric parsing or formatting happens
        /// here, and a value such as "1250.00" reaches the procedure exactly as given.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spVINLevelRouteDetailStageInsert(Nullable<int> eDIPartnerID, string unitID, string uRN, string vIN, string origin, string firstLegDestinationCode, string firstLegTransportMode, string carrierCode, string distributorDestinationCode, string distributorTransportMode, string shipToDealer, string transportCost, string insuranceCost)
        {
            // The partner ID is the only argument here checked with HasValue; the other twelve are
            // strings checked against null.
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new ObjectParameter("EDIPartnerID", typeof(int));
    
            var unitIDParameter = unitID != null ?
                new ObjectParameter("UnitID", unitID) :
                new ObjectParameter("UnitID", typeof(string));
    
            var uRNParameter = uRN != null ?
                new ObjectParameter("URN", uRN) :
                new ObjectParameter("URN", typeof(string));
    
            // The VIN value passes through unchecked: length, case and characters are not tested
            // here.
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
    
            var originParameter = origin != null ?
                new ObjectParameter("Origin", origin) :
                new ObjectParameter("Origin", typeof(string));
    
            var firstLegDestinationCodeParameter = firstLegDestinationCode != null ?
                new ObjectParameter("FirstLegDestinationCode", firstLegDestinationCode) :
                new ObjectParameter("FirstLegDestinationCode", typeof(string));
    
            var firstLegTransportModeParameter = firstLegTransportMode != null ?
                new ObjectParameter("FirstLegTransportMode", firstLegTransportMode) :
                new ObjectParameter("FirstLegTransportMode", typeof(string));
    
            var carrierCodeParameter = carrierCode != null ?
                new ObjectParameter("CarrierCode", carrierCode) :
                new ObjectParameter("CarrierCode", typeof(string));
    
            var distributorDestinationCodeParameter = distributorDestinationCode != null ?
                new ObjectParameter("DistributorDestinationCode", distributorDestinationCode) :
                new ObjectParameter("DistributorDestinationCode", typeof(string));
    
            var distributorTransportModeParameter = distributorTransportMode != null ?
                new ObjectParameter("DistributorTransportMode", distributorTransportMode) :
                new ObjectParameter("DistributorTransportMode", typeof(string));
    
            var shipToDealerParameter = shipToDealer != null ?
                new ObjectParameter("ShipToDealer", shipToDealer) :
                new ObjectParameter("ShipToDealer", typeof(string));
    
            // A cost written with a comma, such as "1,250.00", is sent unchanged, because these
            // arguments are never converted to numbers in this method.
            var transportCostParameter = transportCost != null ?
                new ObjectParameter("TransportCost", transportCost) :
                new ObjectParameter("TransportCost", typeof(string));
    
            var insuranceCostParameter = insuranceCost != null ?
                new ObjectParameter("InsuranceCost", insuranceCost) :
                new ObjectParameter("InsuranceCost", typeof(string));
    
            // Thirteen parameters are passed in argument order, with the partner ID first.
            return base.ExecuteFunction<Nullable<int>>("export_spVINLevelRouteDetailStageInsert", eDIPartnerIDParameter, unitIDParameter, uRNParameter, vINParameter, originParameter, firstLegDestinationCodeParameter, firstLegTransportModeParameter, carrierCodeParameter, distributorDestinationCodeParameter, distributorTransportModeParameter, shipToDealerParameter, transportCostParameter, insuranceCostParameter);
        }
    
        /// <summary>
        /// Returns the procedure's nullable int result for one partner ID. As with every
        /// ObjectResult here, the caller must enumerate it to read the number, and the element
        /// itself may be null because its type is Nullable&lt;int&gt;.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spVINLevelRouteDetailStageUnbatchedCountByEDIPartnerID(Nullable<int> eDIPartnerID)
        {
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new ObjectParameter("EDIPartnerID", typeof(int));
            return base.ExecuteFunction<Nullable<int>>("export_spVINLevelRouteDetailStageUnbatchedCountByEDIPartnerID", eDIPartnerIDParameter);
        }
    
        /// <summary>
        /// Fetches typed partner rows for an EDI profile ID. This method sits in the same partial
        /// class as the route and yard methods and shares only the context with them.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spDamagePreventionFetchEDIPartnerToExport_Result> export_spDamagePreventionFetchEDIPartnerToExport(Nullable<int> eDIProfileID)
        {
            var eDIProfileIDParameter = eDIProfileID.HasValue ?
                new ObjectParameter("EDIProfileID", eDIProfileID) :
                new ObjectParameter("EDIProfileID", typeof(int));
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spDamagePreventionFetchEDIPartnerToExport_Result>("export_spDamagePreventionFetchEDIPartnerToExport", eDIProfileIDParameter);
        }
    
        /// <summary>
        /// Takes a location ID and a manufacturer ID. The same two arguments, under the same
        /// parameter names, also go to export_spR30BatchUnbatchedRecords below.
        /// </summary>
        public ObjectResult<Nullable<int>> Export_spR30CountUnbatchedRecords(Nullable<int> locationID, Nullable<int> manufacturerID)
        {
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            var manufacturerIDParameter = manufacturerID.HasValue ?
                new ObjectParameter("ManufacturerID", manufacturerID) :
                new ObjectParameter("ManufacturerID", typeof(int));
    
            // Unlike its neighbours, this procedure name starts with a capital E. The string is
            // used exactly as written, so changing its case here alone changes the name that is
            // looked up.
            return base.ExecuteFunction<Nullable<int>>("Export_spR30CountUnbatchedRecords", locationIDParameter, manufacturerIDParameter);
        }
    
        /// <summary>
        /// Stages one yard arrival row from three IDs, five strings and an event date. The result
        /// element is Nullable&lt;decimal&gt;, not int, so a caller must read the value as a
        /// decimal and convert it if needed, e.g. (int?)result.FirstOrDefault().
        /// </summary>
        public ObjectResult<Nullable<decimal>> export_spR30YardArrivalManufacturerStageInsert(Nullable<int> locationID, Nullable<int> manufacturerID, Nullable<int> vehicleEventID, string vIN, string railCar, string transportationType, string carrierCode, Nullable<System.DateTime> eventDate, string receivingCode)
        {
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            var manufacturerIDParameter = manufacturerID.HasValue ?
                new ObjectParameter("ManufacturerID", manufacturerID) :
                new ObjectParameter("ManufacturerID", typeof(int));
    
            var vehicleEventIDParameter = vehicleEventID.HasValue ?
                new ObjectParameter("VehicleEventID", vehicleEventID) :
                new ObjectParameter("VehicleEventID", typeof(int));
    
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
    
            var railCarParameter = railCar != null ?
                new ObjectParameter("RailCar", railCar) :
                new ObjectParameter("RailCar", typeof(string));
    
            var transportationTypeParameter = transportationType != null ?
                new ObjectParameter("TransportationType", transportationType) :
                new ObjectParameter("TransportationType", typeof(string));
    
            var carrierCodeParameter = carrierCode != null ?
                new ObjectParameter("CarrierCode", carrierCode) :
                new ObjectParameter("CarrierCode", typeof(string));
    
            // A null event date is sent as a typed NULL rather than being replaced with the
            // current time; no clock is read anywhere in this code.
            var eventDateParameter = eventDate.HasValue ?
                new ObjectParameter("EventDate", eventDate) :
                new ObjectParameter("EventDate", typeof(System.DateTime));
    
            var receivingCodeParameter = receivingCode != null ?
                new ObjectParameter("ReceivingCode", receivingCode) :
                new ObjectParameter("ReceivingCode", typeof(string));
    
            // Nine parameters are passed in argument order. Location comes before manufacturer
            // here, while the carrier allocation insert below takes manufacturer first, so
            // positional callers must not assume the same order in the two inserts.
            return base.ExecuteFunction<Nullable<decimal>>("export_spR30YardArrivalManufacturerStageInsert", locationIDParameter, manufacturerIDParameter, vehicleEventIDParameter, vINParameter, railCarParameter, transportationTypeParameter, carrierCodeParameter, eventDateParameter, receivingCodeParameter);
        }
    
        /// <summary>
        /// Takes a batch ID plus the location and manufacturer pair and returns the procedure's
        /// nullable int result. The batch ID comes from the caller and is not created in this
        /// method.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spR30BatchUnbatchedRecords(Nullable<int> eDIBatchID, Nullable<int> locationID, Nullable<int> manufacturerID)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new ObjectParameter("EDIBatchID", eDIBatchID) :
                new ObjectParameter("EDIBatchID", typeof(int));
    
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            var manufacturerIDParameter = manufacturerID.HasValue ?
                new ObjectParameter("ManufacturerID", manufacturerID) :
                new ObjectParameter("ManufacturerID", typeof(int));
    
            // The batch ID is sent first, ahead of the location and manufacturer pair that the
            // count method above also takes.
            return base.ExecuteFunction<Nullable<int>>("export_spR30BatchUnbatchedRecords", eDIBatchIDParameter, locationIDParameter, manufacturerIDParameter);
        }
    
        /// <summary>
        /// Fetches typed result rows for one partner ID, its only input. A null partner ID is sent
        /// as NULL.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spR30LocationIDFetchUnbatched_Result> export_spR30LocationIDFetchUnbatched(Nullable<int> eDIPartnerID)
        {
            var eDIPartnerIDParameter = eDIPartnerID.HasValue ?
                new ObjectParameter("EDIPartnerID", eDIPartnerID) :
                new ObjectParameter("EDIPartnerID", typeof(int));
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spR30LocationIDFetchUnbatched_Result>("export_spR30LocationIDFetchUnbatched", eDIPartnerIDParameter);
        }
    
        /// <summary>
        /// Returns the procedure's nullable int result for a batch ID. This method and the fetch
        /// below both take only EDIBatchID, so the same batch number can be passed to each.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spR30CountByEDIBatchID(Nullable<int> eDIBatchID)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new ObjectParameter("EDIBatchID", eDIBatchID) :
                new ObjectParameter("EDIBatchID", typeof(int));
            return base.ExecuteFunction<Nullable<int>>("export_spR30CountByEDIBatchID", eDIBatchIDParameter);
        }
    
        /// <summary>
        /// Fetches yard arrival stage rows for one batch ID as typed results. The rows are read
        /// while the ObjectResult is enumerated, so that enumeration should happen while this
        /// context is still in use.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spR30YardArrivalManufacturerStageFetchByEDIBatchID_Result> export_spR30YardArrivalManufacturerStageFetchByEDIBatchID(Nullable<int> eDIBatchID)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new ObjectParameter("EDIBatchID", eDIBatchID) :
                new ObjectParameter("EDIBatchID", typeof(int));
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spR30YardArrivalManufacturerStageFetchByEDIBatchID_Result>("export_spR30YardArrivalManufacturerStageFetchByEDIBatchID", eDIBatchIDParameter);
        }

        /// <summary>
        /// Stages a vessel departure record from three nullable IDs: vehicle, vehicle event and
        /// load. It takes no strings or dates and returns the procedure's nullable int result.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spVesselDeparturePreStageInsert(Nullable<int> vehicleID, Nullable<int> vehicleEventID, Nullable<int> loadID)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));
    
            var vehicleEventIDParameter = vehicleEventID.HasValue ?
                new ObjectParameter("VehicleEventID", vehicleEventID) :
                new ObjectParameter("VehicleEventID", typeof(int));
    
            // A null load ID still produces a parameter, so all three parameters are always sent
            // to the procedure, with a value or as NULL.
            var loadIDParameter = loadID.HasValue ?
                new ObjectParameter("LoadID", loadID) :
                new ObjectParameter("LoadID", typeof(int));
    
            return base.ExecuteFunction<Nullable<int>>("export_spVesselDeparturePreStageInsert", vehicleIDParameter, vehicleEventIDParameter, loadIDParameter);
        }
    
        /// <summary>
        /// Fetches carrier allocation stage rows for one batch ID. It follows the same shape as the
        /// yard arrival fetch above but returns its own result type.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spR30YardCarrierAllocationManufacturerStageFetchByEDIBatchID_Result> export_spR30YardCarrierAllocationManufacturerStageFetchByEDIBatchID(Nullable<int> eDIBatchID)
        {
            var eDIBatchIDParameter = eDIBatchID.HasValue ?
                new ObjectParameter("EDIBatchID", eDIBatchID) :
                new ObjectParameter("EDIBatchID", typeof(int));
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.export_spR30YardCarrierAllocationManufacturerStageFetchByEDIBatchID_Result>("export_spR30YardCarrierAllocationManufacturerStageFetchByEDIBatchID", eDIBatchIDParameter);
        }
    
        /// <summary>
        /// Stages one carrier allocation row from eleven arguments, with manufacturer before
        /// location, the reverse of the yard arrival insert. The result element is again
        /// Nullable&lt;decimal&gt;, so the same decimal handling applies to its return value.
        /// </summary>
        public ObjectResult<Nullable<decimal>> export_spR30YardCarrierAllocationManufacturerStageInsert(Nullable<int> manufacturerID, Nullable<int> locationID, Nullable<int> vehicleEventID, Nullable<System.DateTime> eventDate, string vIN, string sCAC, string dealerCode, Nullable<int> groupNumber, string bayLocation, Nullable<int> transportationModeID, string allocationNumber)
        {
            var manufacturerIDParameter = manufacturerID.HasValue ?
                new ObjectParameter("ManufacturerID", manufacturerID) :
                new ObjectParameter("ManufacturerID", typeof(int));
    
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            var vehicleEventIDParameter = vehicleEventID.HasValue ?
                new ObjectParameter("VehicleEventID", vehicleEventID) :
                new ObjectParameter("VehicleEventID", typeof(int));
    
            var eventDateParameter = eventDate.HasValue ?
                new ObjectParameter("EventDate", eventDate) :
                new ObjectParameter("EventDate", typeof(System.DateTime));
    
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
    
            // The carrier code argument is sent under the parameter name SCAC as an unchecked
            // string, the same way VIN is handled above.
            var sCACParameter = sCAC != null ?
                new ObjectParameter("SCAC", sCAC) :
                new ObjectParameter("SCAC", typeof(string));
    
            var dealerCodeParameter = dealerCode != null ?
                new ObjectParameter("DealerCode", dealerCode) :
                new ObjectParameter("DealerCode", typeof(string));
    
            // GroupNumber is an int, so a missing value becomes a typed int NULL; 0 is a real
            // value and is sent as 0, not treated as missing.
            var groupNumberParameter = groupNumber.HasValue ?
                new ObjectParameter("GroupNumber", groupNumber) :
                new ObjectParameter("GroupNumber", typeof(int));
    
            var bayLocationParameter = bayLocation != null ?
                new ObjectParameter("BayLocation", bayLocation) :
                new ObjectParameter("BayLocation", typeof(string));
    
            // TransportationModeID is an int here, while other methods take the transport mode as
            // a string. Callers must therefore supply an ID for this method rather than a mode
            // string.
            var transportationModeIDParameter = transportationModeID.HasValue ?
                new ObjectParameter("TransportationModeID", transportationModeID) :
                new ObjectParameter("TransportationModeID", typeof(int));
    
            var allocationNumberParameter = allocationNumber != null ?
                new ObjectParameter("AllocationNumber", allocationNumber) :
                new ObjectParameter("AllocationNumber", typeof(string));
    
            // Parameters are listed in argument order, manufacturer first. Each ObjectParameter is
            // created inside this call, so no parameter instance is shared between two executions
            // or across threads.
            return base.ExecuteFunction<Nullable<decimal>>("export_spR30YardCarrierAllocationManufacturerStageInsert", manufacturerIDParameter, locationIDParameter, vehicleEventIDParameter, eventDateParameter, vINParameter, sCACParameter, dealerCodeParameter, groupNumberParameter, bayLocationParameter, transportationModeIDParameter, allocationNumberParameter);
        }
    }
}

#pragma warning restore 1591
