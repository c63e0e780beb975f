/*
 * Exposes a set of database functions as typed C# methods on a partial context class, so callers
 * pass ordinary nullable CLR values instead of building parameters themselves. Every method
 * follows one path: for each argument it builds an ObjectParameter that carries either the value
 * or, when the argument is null, only the declared CLR type. It then hands the function name and
 * all the parameters to the inherited ExecuteFunction and returns the resulting ObjectResult
 * unchanged. The methods keep no fields, share no state beyond the context instance and never call
 * one another, so any ordering between staging inserts, batch updates and lookups is left to the
 * caller.
 */
namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using Melsabex.RALDERIA.EltaVik.EDI.Entity;
    
    public partial class EDIFVSCMS_Export_Entities : BaseContext
    {
        /// <summary>
        /// Sends a batch ID, a partner batch string, a pro bill number and a stage ID to the
        /// function of the same name and returns the nullable ints it yields. For example,
        /// eDIBatchID = 7, partnerBatch = null, proBillNumber = "" and stageID = null become: an
        /// int parameter holding 7, a string parameter with no value, a string parameter holding an
        /// empty string, and an int parameter with no value.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spTalvedex510UpdateProBillNumberByEDIBatchID(Nullable<int> eDIBatchID, string partnerBatch, string proBillNumber, Nullable<int> stageID)
        {
            // Each parameter variable is declared unassigned and set in exactly one branch below.
            // Definite assignment therefore guarantees that every parameter passed to
            // ExecuteFunction exists, even if a branch is later edited.
            ObjectParameter eDIBatchIDParameter;
    
            // HasValue, not a comparison with zero, decides the branch, so an ID of 0 is sent as
            // the value 0 and only a missing value becomes a typed null.
            if (eDIBatchID.HasValue)
            {
                // Passing the nullable itself rather than .Value is enough: boxing a Nullable<int>
                // that has a value yields a boxed int, so the parameter's type is inferred as int
                // from the value.
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", eDIBatchID);
            }
            else
            {
                // With no value, the parameter is built from the type alone and holds no value,
                // which reaches the function as a database null. The explicit typeof(int) is
                // required because a null value leaves nothing to infer the parameter's type from.
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", typeof(int));
            }
    
            ObjectParameter partnerBatchParameter;
    
            // Strings are tested only against null. An empty or whitespace string counts as a
            // value and is sent as such, so a caller who wants a database null must pass null
            // rather than "".
            if (partnerBatch != null)
            {
                partnerBatchParameter = new ObjectParameter("PartnerBatch", partnerBatch);
            }
            else
            {
                // The null branch names typeof(string) so that the parameter still has a declared
                // type even though it carries no value.
                partnerBatchParameter = new ObjectParameter("PartnerBatch", typeof(string));
            }
    
            ObjectParameter proBillNumberParameter;
    
            if (proBillNumber != null)
            {
                proBillNumberParameter = new ObjectParameter("ProBillNumber", proBillNumber);
            }
            else
            {
                proBillNumberParameter = new ObjectParameter("ProBillNumber", typeof(string));
            }
    
            ObjectParameter stageIDParameter;
    
            if (stageID.HasValue)
            {
                stageIDParameter = new ObjectParameter("StageID", stageID);
            }
            else
            {
                stageIDParameter = new ObjectParameter("StageID", typeof(int));
            }
    
            // The function name and each parameter name are plain strings, so the compiler does
            // not check them. They must match the function import and its parameter names as
            // mapped in the model, or the mismatch only appears when this line runs.
            return base.ExecuteFunction<Nullable<int>>("export_spTalvedex510UpdateProBillNumberByEDIBatchID", eDIBatchIDParameter, partnerBatchParameter, proBillNumberParameter, stageIDParameter);
        }
    
        /// <summary>
        /// Passes eight lookup keys (customer, carrier code, origin and destination location IDs,
        /// origin and destination route codes, shipment date and load ID) and returns one typed
        /// _Result object per row the function yields. Every key may be null, and nothing here
        /// requires at least one of them to be set.
        /// </summary>
        public ObjectResult<export_spRailCarrierShipmentInformation404EmbargoLookupSelect_Result> export_spRailCarrierShipmentInformation404EmbargoLookupSelect(Nullable<int> customerID, string carrierCode, Nullable<int> originLocationID, Nullable<int> destinationLocationID, string originRouteCode, string destinationRouteCode, Nullable<System.DateTime> shipmentDate, Nullable<int> loadID)
        {
            ObjectParameter customerIDParameter;
    
            if (customerID.HasValue)
            {
                customerIDParameter = new ObjectParameter("CustomerID", customerID);
            }
            else
            {
                customerIDParameter = new ObjectParameter("CustomerID", typeof(int));
            }
    
            ObjectParameter carrierCodeParameter;
    
            // Like the other string arguments, the carrier code is sent exactly as given, with no
            // trimming or case change, so " ABC" and "ABC" reach the function as different values.
            if (carrierCode != null)
            {
                carrierCodeParameter = new ObjectParameter("CarrierCode", carrierCode);
            }
            else
            {
                carrierCodeParameter = new ObjectParameter("CarrierCode", typeof(string));
            }
    
            ObjectParameter originLocationIDParameter;
    
            if (originLocationID.HasValue)
            {
                originLocationIDParameter = new ObjectParameter("OriginLocationID", originLocationID);
            }
            else
            {
                originLocationIDParameter = new ObjectParameter("OriginLocationID", typeof(int));
            }
    
            ObjectParameter destinationLocationIDParameter;
    
            if (destinationLocationID.HasValue)
            {
                destinationLocationIDParameter = new ObjectParameter("DestinationLocationID", destinationLocationID);
            }
            else
            {
                destinationLocationIDParameter = new ObjectParameter("DestinationLocationID", typeof(int));
            }
    
            ObjectParameter originRouteCodeParameter;
    
            if (originRouteCode != null)
            {
                originRouteCodeParameter = new ObjectParameter("OriginRouteCode", originRouteCode);
            }
            else
            {
                originRouteCodeParameter = new ObjectParameter("OriginRouteCode", typeof(string));
            }
    
            ObjectParameter destinationRouteCodeParameter;
    
            if (destinationRouteCode != null)
            {
                destinationRouteCodeParameter = new ObjectParameter("DestinationRouteCode", destinationRouteCode);
            }
            else
            {
                destinationRouteCodeParameter = new ObjectParameter("DestinationRouteCode", typeof(string));
            }
    
            ObjectParameter shipmentDateParameter;
    
            if (shipmentDate.HasValue)
            {
                // The DateTime is passed exactly as supplied, including its time of day and Kind.
                // No truncation to a date and no time-zone conversion happen in this method.
                shipmentDateParameter = new ObjectParameter("ShipmentDate", shipmentDate);
            }
            else
            {
                // The null branch names System.DateTime, the underlying value type, not
                // Nullable<DateTime>; whether the value is missing is shown by the absence of a
                // value, not by the type.
                shipmentDateParameter = new ObjectParameter("ShipmentDate", typeof(System.DateTime));
            }
    
            ObjectParameter loadIDParameter;
    
            if (loadID.HasValue)
            {
                loadIDParameter = new ObjectParameter("LoadID", loadID);
            }
            else
            {
                loadIDParameter = new ObjectParameter("LoadID", typeof(int));
            }
    
            // The returned ObjectResult can be enumerated only once. A caller that needs the
            // embargo rows more than once should copy them into a list first.
            return base.ExecuteFunction<export_spRailCarrierShipmentInformation404EmbargoLookupSelect_Result>("export_spRailCarrierShipmentInformation404EmbargoLookupSelect", customerIDParameter, carrierCodeParameter, originLocationIDParameter, destinationLocationIDParameter, originRouteCodeParameter, destinationRouteCodeParameter, shipmentDateParameter, loadIDParameter);
        }
    
        /// <summary>
        /// Selects rows by partner ID and batch ID together. Either ID may be null and is then
        /// passed on as a database null rather than being rejected here.
        /// </summary>
        public ObjectResult<export_spDamagePreventionInspectionStageSelectByEDIPartnerIDEDIBatchID_Result> export_spDamagePreventionInspectionStageSelectByEDIPartnerIDEDIBatchID(Nullable<int> eDIPartnerID, Nullable<int> eDIBatchID)
        {
            ObjectParameter eDIPartnerIDParameter;
    
            if (eDIPartnerID.HasValue)
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", eDIPartnerID);
            }
            else
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", typeof(int));
            }
    
            ObjectParameter eDIBatchIDParameter;
    
            if (eDIBatchID.HasValue)
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", eDIBatchID);
            }
            else
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", typeof(int));
            }
    
            // The rows are materialized into the matching _Result type, so the function's result
            // columns must match that type's properties.
            return base.ExecuteFunction<export_spDamagePreventionInspectionStageSelectByEDIPartnerIDEDIBatchID_Result>("export_spDamagePreventionInspectionStageSelectByEDIPartnerIDEDIBatchID", eDIPartnerIDParameter, eDIBatchIDParameter);
        }
    
        /// <summary>
        /// Takes twenty-four arguments, in three kinds: three integer IDs (partner, location and
        /// load), two DateTime values (actual departure and arrival) and nineteen strings. Each
        /// argument is converted into a parameter by the same null-or-value rule. It is the only
        /// insert wrapper in this file whose result is a sequence of nullable decimals rather than
        /// nullable ints, so callers must read the returned value as decimal.
        /// </summary>
        public ObjectResult<Nullable<decimal>> export_spIndiaAutoDumpTruckInTransitStageInsert(Nullable<int> eDIPartnerID, string vIN, string manufacturerName, string vINModelName, Nullable<int> locationID, string origin, string destination, string modeIdentifier, string transportationName1, Nullable<int> loadID, string carrierName, Nullable<System.DateTime> actualDepartureDate, Nullable<System.DateTime> actualArrivalDate, string invoiceNumber, string invoiceDate, string dealerName, string dealerCode, string dealerCity, string dealerState, string loadDriver, string custom1, string custom2, string allCheckCallRemarks, string transportationMode)
        {
            ObjectParameter eDIPartnerIDParameter;
    
            if (eDIPartnerID.HasValue)
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", eDIPartnerID);
            }
            else
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", typeof(int));
            }
    
            ObjectParameter vINParameter;
    
            if (vIN != null)
            {
                // The VIN is sent as given, with no length or character check, so any validation
                // of it happens in the caller or in the function.
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
    
            ObjectParameter manufacturerNameParameter;
    
            if (manufacturerName != null)
            {
                manufacturerNameParameter = new ObjectParameter("ManufacturerName", manufacturerName);
            }
            else
            {
                manufacturerNameParameter = new ObjectParameter("ManufacturerName", typeof(string));
            }
    
            ObjectParameter vINModelNameParameter;
    
            if (vINModelName != null)
            {
                vINModelNameParameter = new ObjectParameter("VINModelName", vINModelName);
            }
            else
            {
                vINModelNameParameter = new ObjectParameter("VINModelName", typeof(string));
            }
    
            ObjectParameter locationIDParameter;
    
            if (locationID.HasValue)
            {
                // locationID, like loadID below, is an int parameter; a null here is sent as a
                // database null even though the string origin and destination may both be set.
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            ObjectParameter originParameter;
    
            if (origin != null)
            {
                originParameter = new ObjectParameter("Origin", origin);
            }
            else
            {
                originParameter = new ObjectParameter("Origin", typeof(string));
            }
    
            ObjectParameter destinationParameter;
    
            if (destination != null)
            {
                destinationParameter = new ObjectParameter("Destination", destination);
            }
            else
            {
                destinationParameter = new ObjectParameter("Destination", typeof(string));
            }
    
            ObjectParameter modeIdentifierParameter;
    
            if (modeIdentifier != null)
            {
                modeIdentifierParameter = new ObjectParameter("ModeIdentifier", modeIdentifier);
            }
            else
            {
                modeIdentifierParameter = new ObjectParameter("ModeIdentifier", typeof(string));
            }
    
            ObjectParameter transportationName1Parameter;
    
            if (transportationName1 != null)
            {
                transportationName1Parameter = new ObjectParameter("TransportationName1", transportationName1);
            }
            else
            {
                transportationName1Parameter = new ObjectParameter("TransportationName1", typeof(string));
            }
    
            ObjectParameter loadIDParameter;
    
            if (loadID.HasValue)
            {
                loadIDParameter = new ObjectParameter("LoadID", loadID);
            }
            else
            {
                loadIDParameter = new ObjectParameter("LoadID", typeof(int));
            }
    
            ObjectParameter carrierNameParameter;
    
            if (carrierName != null)
            {
                carrierNameParameter = new ObjectParameter("CarrierName", carrierName);
            }
            else
            {
                carrierNameParameter = new ObjectParameter("CarrierName", typeof(string));
            }
    
            ObjectParameter actualDepartureDateParameter;
    
            // The departure and arrival dates are independent: either may be missing, and nothing
            // here checks that the arrival is later than the departure.
            if (actualDepartureDate.HasValue)
            {
                actualDepartureDateParameter = new ObjectParameter("ActualDepartureDate", actualDepartureDate);
            }
            else
            {
                actualDepartureDateParameter = new ObjectParameter("ActualDepartureDate", typeof(System.DateTime));
            }
    
            ObjectParameter actualArrivalDateParameter;
    
            if (actualArrivalDate.HasValue)
            {
                actualArrivalDateParameter = new ObjectParameter("ActualArrivalDate", actualArrivalDate);
            }
            else
            {
                actualArrivalDateParameter = new ObjectParameter("ActualArrivalDate", typeof(System.DateTime));
            }
    
            ObjectParameter invoiceNumberParameter;
    
            if (invoiceNumber != null)
            {
                invoiceNumberParameter = new ObjectParameter("InvoiceNumber", invoiceNumber);
            }
            else
            {
                invoiceNumberParameter = new ObjectParameter("InvoiceNumber", typeof(string));
            }
    
            // InvoiceDate is a string parameter, unlike the two DateTime arguments above. It is
            // passed through as text with no parsing or format check, so its format is whatever
            // the caller supplies.
            ObjectParameter invoiceDateParameter;
    
            if (invoiceDate != null)
            {
                invoiceDateParameter = new ObjectParameter("InvoiceDate", invoiceDate);
            }
            else
            {
                invoiceDateParameter = new ObjectParameter("InvoiceDate", typeof(string));
            }
    
            ObjectParameter dealerNameParameter;
    
            if (dealerName != null)
            {
                dealerNameParameter = new ObjectParameter("DealerName", dealerName);
            }
            else
            {
                dealerNameParameter = new ObjectParameter("DealerName", typeof(string));
            }
    
            ObjectParameter dealerCodeParameter;
    
            if (dealerCode != null)
            {
                dealerCodeParameter = new ObjectParameter("DealerCode", dealerCode);
            }
            else
            {
                dealerCodeParameter = new ObjectParameter("DealerCode", typeof(string));
            }
    
            ObjectParameter dealerCityParameter;
    
            if (dealerCity != null)
            {
                dealerCityParameter = new ObjectParameter("DealerCity", dealerCity);
            }
            else
            {
                dealerCityParameter = new ObjectParameter("DealerCity", typeof(string));
            }
    
            ObjectParameter dealerStateParameter;
    
            if (dealerState != null)
            {
                dealerStateParameter = new ObjectParameter("DealerState", dealerState);
            }
            else
            {
                dealerStateParameter = new ObjectParameter("DealerState", typeof(string));
            }
    
            ObjectParameter loadDriverParameter;
    
            if (loadDriver != null)
            {
                loadDriverParameter = new ObjectParameter("LoadDriver", loadDriver);
            }
            else
            {
                loadDriverParameter = new ObjectParameter("LoadDriver", typeof(string));
            }
    
            // Custom1 and Custom2 are free-form strings handled exactly like the named fields,
            // with null sent as a database null.
            ObjectParameter custom1Parameter;
    
            if (custom1 != null)
            {
                custom1Parameter = new ObjectParameter("Custom1", custom1);
            }
            else
            {
                custom1Parameter = new ObjectParameter("Custom1", typeof(string));
            }
    
            ObjectParameter custom2Parameter;
    
            if (custom2 != null)
            {
                custom2Parameter = new ObjectParameter("Custom2", custom2);
            }
            else
            {
                custom2Parameter = new ObjectParameter("Custom2", typeof(string));
            }
    
            ObjectParameter allCheckCallRemarksParameter;
    
            if (allCheckCallRemarks != null)
            {
                allCheckCallRemarksParameter = new ObjectParameter("AllCheckCallRemarks", allCheckCallRemarks);
            }
            else
            {
                allCheckCallRemarksParameter = new ObjectParameter("AllCheckCallRemarks", typeof(string));
            }
    
            ObjectParameter transportationModeParameter;
    
            if (transportationMode != null)
            {
                transportationModeParameter = new ObjectParameter("TransportationMode", transportationMode);
            }
            else
            {
                transportationModeParameter = new ObjectParameter("TransportationMode", typeof(string));
            }
    
            // The parameters are listed in signature order. Adding or removing an argument means
            // changing the signature, its if/else block and this list together, or the function
            // receives a different set of parameters from the one intended.
            return base.ExecuteFunction<Nullable<decimal>>("export_spIndiaAutoDumpTruckInTransitStageInsert", eDIPartnerIDParameter, vINParameter, manufacturerNameParameter, vINModelNameParameter, locationIDParameter, originParameter, destinationParameter, modeIdentifierParameter, transportationName1Parameter, loadIDParameter, carrierNameParameter, actualDepartureDateParameter, actualArrivalDateParameter, invoiceNumberParameter, invoiceDateParameter, dealerNameParameter, dealerCodeParameter, dealerCityParameter, dealerStateParameter, loadDriverParameter, custom1Parameter, custom2Parameter, allCheckCallRemarksParameter, transportationModeParameter);
        }
    
        /// <summary>
        /// Sends one header stage ID and returns the nullable ints the function yields. The result
        /// is a sequence, so a caller reading a single count must handle an empty result as well as
        /// a null element.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spVesselBookingRequest300DetailStageCountSelectByHeaderID(Nullable<int> headerStageID)
        {
            ObjectParameter headerStageIDParameter;
    
            if (headerStageID.HasValue)
            {
                headerStageIDParameter = new ObjectParameter("HeaderStageID", headerStageID);
            }
            else
            {
                headerStageIDParameter = new ObjectParameter("HeaderStageID", typeof(int));
            }
    
            // The parameter name used here is HeaderStageID, while the detail select below uses
            // HeaderID for its header key. Each name must match its own function's parameter.
            return base.ExecuteFunction<Nullable<int>>("export_spVesselBookingRequest300DetailStageCountSelectByHeaderID", headerStageIDParameter);
        }
    
        /// <summary>
        /// Inserts one detail stage entry tied to a header stage ID and a pre-stage ID. Weight is
        /// an int while volume and the three dimensions are decimals, so a weight must already be a
        /// whole number when it reaches this method.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spVesselBookingRequest300DetailStageInsert(Nullable<int> vesselBookingRequest300HeaderStageID, Nullable<int> vesselBookingRequest300PreStageID, Nullable<int> weight, string weightMeasurementType, Nullable<decimal> volume, string volumeMeasurementType, Nullable<decimal> length, Nullable<decimal> width, Nullable<decimal> height, string measurementType, string description, string vIN, string modelCode)
        {
            ObjectParameter vesselBookingRequest300HeaderStageIDParameter;
    
            if (vesselBookingRequest300HeaderStageID.HasValue)
            {
                vesselBookingRequest300HeaderStageIDParameter = new ObjectParameter("VesselBookingRequest300HeaderStageID", vesselBookingRequest300HeaderStageID);
            }
            else
            {
                vesselBookingRequest300HeaderStageIDParameter = new ObjectParameter("VesselBookingRequest300HeaderStageID", typeof(int));
            }
    
            ObjectParameter vesselBookingRequest300PreStageIDParameter;
    
            if (vesselBookingRequest300PreStageID.HasValue)
            {
                // The pre-stage ID parameter uses the same null-or-value rule as the header ID
                // above. Nothing here requires either link to be present.
                vesselBookingRequest300PreStageIDParameter = new ObjectParameter("VesselBookingRequest300PreStageID", vesselBookingRequest300PreStageID);
            }
            else
            {
                vesselBookingRequest300PreStageIDParameter = new ObjectParameter("VesselBookingRequest300PreStageID", typeof(int));
            }
    
            ObjectParameter weightParameter;
    
            if (weight.HasValue)
            {
                weightParameter = new ObjectParameter("Weight", weight);
            }
            else
            {
                // This typeof(int) must stay in step with weight's int type in the signature. If
                // the argument type changed, this branch would need the same change, or a null
                // weight would be sent with a different type from a set one.
                weightParameter = new ObjectParameter("Weight", typeof(int));
            }
    
            ObjectParameter weightMeasurementTypeParameter;
    
            if (weightMeasurementType != null)
            {
                weightMeasurementTypeParameter = new ObjectParameter("WeightMeasurementType", weightMeasurementType);
            }
            else
            {
                weightMeasurementTypeParameter = new ObjectParameter("WeightMeasurementType", typeof(string));
            }
    
            ObjectParameter volumeParameter;
    
            if (volume.HasValue)
            {
                volumeParameter = new ObjectParameter("Volume", volume);
            }
            else
            {
                // Volume and the dimensions use typeof(decimal), which matches their
                // Nullable<decimal> arguments.
                volumeParameter = new ObjectParameter("Volume", typeof(decimal));
            }
    
            ObjectParameter volumeMeasurementTypeParameter;
    
            if (volumeMeasurementType != null)
            {
                volumeMeasurementTypeParameter = new ObjectParameter("VolumeMeasurementType", volumeMeasurementType);
            }
            else
            {
                volumeMeasurementTypeParameter = new ObjectParameter("VolumeMeasurementType", typeof(string));
            }
    
            ObjectParameter lengthParameter;
    
            if (length.HasValue)
            {
                // Length, width and height are each optional on their own. Nothing checks that all
                // three are given together or that MeasurementType is set whenever one of them is.
                lengthParameter = new ObjectParameter("Length", length);
            }
            else
            {
                lengthParameter = new ObjectParameter("Length", typeof(decimal));
            }
    
            ObjectParameter widthParameter;
    
            if (width.HasValue)
            {
                widthParameter = new ObjectParameter("Width", width);
            }
            else
            {
                widthParameter = new ObjectParameter("Width", typeof(decimal));
            }
    
            ObjectParameter heightParameter;
    
            if (height.HasValue)
            {
                heightParameter = new ObjectParameter("Height", height);
            }
            else
            {
                heightParameter = new ObjectParameter("Height", typeof(decimal));
            }
    
            ObjectParameter measurementTypeParameter;
    
            if (measurementType != null)
            {
                // MeasurementType is separate from WeightMeasurementType and
                // VolumeMeasurementType; the caller supplies each unit string independently.
                measurementTypeParameter = new ObjectParameter("MeasurementType", measurementType);
            }
            else
            {
                measurementTypeParameter = new ObjectParameter("MeasurementType", typeof(string));
            }
    
            ObjectParameter descriptionParameter;
    
            if (description != null)
            {
                descriptionParameter = new ObjectParameter("Description", description);
            }
            else
            {
                descriptionParameter = new ObjectParameter("Description", typeof(string));
            }
    
            ObjectParameter vINParameter;
    
            if (vIN != null)
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
    
            ObjectParameter modelCodeParameter;
    
            if (modelCode != null)
            {
                modelCodeParameter = new ObjectParameter("ModelCode", modelCode);
            }
            else
            {
                modelCodeParameter = new ObjectParameter("ModelCode", typeof(string));
            }
    
            // Thirteen parameters are passed here, one for each argument, in signature order; the
            // header and pre-stage IDs come first.
            return base.ExecuteFunction<Nullable<int>>("export_spVesselBookingRequest300DetailStageInsert", vesselBookingRequest300HeaderStageIDParameter, vesselBookingRequest300PreStageIDParameter, weightParameter, weightMeasurementTypeParameter, volumeParameter, volumeMeasurementTypeParameter, lengthParameter, widthParameter, heightParameter, measurementTypeParameter, descriptionParameter, vINParameter, modelCodeParameter);
        }
    
        /// <summary>
        /// Selects detail rows by header ID and returns them as typed _Result objects. A null
        /// header ID is still sent to the function, as a database null.
        /// </summary>
        public ObjectResult<export_spVesselBookingRequest300DetailStageSelectByHeaderID_Result> export_spVesselBookingRequest300DetailStageSelectByHeaderID(Nullable<int> headerID)
        {
            ObjectParameter headerIDParameter;
    
            if (headerID.HasValue)
            {
                headerIDParameter = new ObjectParameter("HeaderID", headerID);
            }
            else
            {
                headerIDParameter = new ObjectParameter("HeaderID", typeof(int));
            }
    
            return base.ExecuteFunction<export_spVesselBookingRequest300DetailStageSelectByHeaderID_Result>("export_spVesselBookingRequest300DetailStageSelectByHeaderID", headerIDParameter);
        }
    
        /// <summary>
        /// Looks up header stage IDs by vessel, voyage, booking number and reservation action code.
        /// The result is a sequence, so a caller expecting one ID must decide how to treat zero,
        /// several or null values.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spVesselBookingRequest300HeaderStageIDSelectByVesselVoyageBookingNumber(string vessel, string voyage, string bookingNumber, string reservationActionCode)
        {
            ObjectParameter vesselParameter;
    
            if (vessel != null)
            {
                vesselParameter = new ObjectParameter("Vessel", vessel);
            }
            else
            {
                vesselParameter = new ObjectParameter("Vessel", typeof(string));
            }
    
            ObjectParameter voyageParameter;
    
            if (voyage != null)
            {
                voyageParameter = new ObjectParameter("Voyage", voyage);
            }
            else
            {
                voyageParameter = new ObjectParameter("Voyage", typeof(string));
            }
    
            ObjectParameter bookingNumberParameter;
    
            if (bookingNumber != null)
            {
                bookingNumberParameter = new ObjectParameter("BookingNumber", bookingNumber);
            }
            else
            {
                bookingNumberParameter = new ObjectParameter("BookingNumber", typeof(string));
            }
    
            ObjectParameter reservationActionCodeParameter;
    
            if (reservationActionCode != null)
            {
                reservationActionCodeParameter = new ObjectParameter("ReservationActionCode", reservationActionCode);
            }
            else
            {
                reservationActionCodeParameter = new ObjectParameter("ReservationActionCode", typeof(string));
            }
    
            // All four arguments are strings that are sent as given. An empty string in any of
            // them is passed as an empty value, not as a database null.
            return base.ExecuteFunction<Nullable<int>>("export_spVesselBookingRequest300HeaderStageIDSelectByVesselVoyageBookingNumber", vesselParameter, voyageParameter, bookingNumberParameter, reservationActionCodeParameter);
        }
    
        /// <summary>
        /// Sends a single carrier ID and returns the nullable ints the function yields. Which rows
        /// count as unbatched is decided entirely by the function, not here.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spVesselBookingRequest300HeaderStageIDSelectUnbatched(Nullable<int> carrierID)
        {
            ObjectParameter carrierIDParameter;
    
            if (carrierID.HasValue)
            {
                carrierIDParameter = new ObjectParameter("CarrierID", carrierID);
            }
            else
            {
                carrierIDParameter = new ObjectParameter("CarrierID", typeof(int));
            }
    
            return base.ExecuteFunction<Nullable<int>>("export_spVesselBookingRequest300HeaderStageIDSelectUnbatched", carrierIDParameter);
        }
    
        /// <summary>
        /// Inserts a header stage entry from eleven arguments: six strings, two estimated dates and
        /// three integer IDs (origin port, destination port and carrier). It shares vessel, voyage,
        /// booking number and reservation action code with the lookup method above; the parameter
        /// names in both methods must match their own functions.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spVesselBookingRequest300HeaderStageInsert(string bookingNumber, string sCAC, Nullable<System.DateTime> estimatedSailingDate, Nullable<System.DateTime> estimatedPortArrivalDate, string vesselCode, string vessel, string voyage, Nullable<int> originPortLocationID, Nullable<int> destinationPortLocationID, string reservationActionCode, Nullable<int> carrierID)
        {
            ObjectParameter bookingNumberParameter;
    
            if (bookingNumber != null)
            {
                bookingNumberParameter = new ObjectParameter("BookingNumber", bookingNumber);
            }
            else
            {
                bookingNumberParameter = new ObjectParameter("BookingNumber", typeof(string));
            }
    
            ObjectParameter sCACParameter;
    
            if (sCAC != null)
            {
                // The parameter name is the upper-case string "SCAC" while the C# argument is
                // sCAC. Only the string reaches the function, so renaming the argument changes
                // nothing there.
                sCACParameter = new ObjectParameter("SCAC", sCAC);
            }
            else
            {
                sCACParameter = new ObjectParameter("SCAC", typeof(string));
            }
    
            ObjectParameter estimatedSailingDateParameter;
    
            if (estimatedSailingDate.HasValue)
            {
                // The sailing and arrival dates are independent nullable values. No ordering
                // between them is checked in this method.
                estimatedSailingDateParameter = new ObjectParameter("EstimatedSailingDate", estimatedSailingDate);
            }
            else
            {
                estimatedSailingDateParameter = new ObjectParameter("EstimatedSailingDate", typeof(System.DateTime));
            }
    
            ObjectParameter estimatedPortArrivalDateParameter;
    
            if (estimatedPortArrivalDate.HasValue)
            {
                estimatedPortArrivalDateParameter = new ObjectParameter("EstimatedPortArrivalDate", estimatedPortArrivalDate);
            }
            else
            {
                estimatedPortArrivalDateParameter = new ObjectParameter("EstimatedPortArrivalDate", typeof(System.DateTime));
            }
    
            ObjectParameter vesselCodeParameter;
    
            if (vesselCode != null)
            {
                vesselCodeParameter = new ObjectParameter("VesselCode", vesselCode);
            }
            else
            {
                vesselCodeParameter = new ObjectParameter("VesselCode", typeof(string));
            }
    
            ObjectParameter vesselParameter;
    
            if (vessel != null)
            {
                vesselParameter = new ObjectParameter("Vessel", vessel);
            }
            else
            {
                vesselParameter = new ObjectParameter("Vessel", typeof(string));
            }
    
            ObjectParameter voyageParameter;
    
            if (voyage != null)
            {
                voyageParameter = new ObjectParameter("Voyage", voyage);
            }
            else
            {
                voyageParameter = new ObjectParameter("Voyage", typeof(string));
            }
    
            ObjectParameter originPortLocationIDParameter;
    
            // The port location IDs are ints. A missing port is sent as a database null, not as 0.
            if (originPortLocationID.HasValue)
            {
                originPortLocationIDParameter = new ObjectParameter("OriginPortLocationID", originPortLocationID);
            }
            else
            {
                originPortLocationIDParameter = new ObjectParameter("OriginPortLocationID", typeof(int));
            }
    
            ObjectParameter destinationPortLocationIDParameter;
    
            if (destinationPortLocationID.HasValue)
            {
                destinationPortLocationIDParameter = new ObjectParameter("DestinationPortLocationID", destinationPortLocationID);
            }
            else
            {
                destinationPortLocationIDParameter = new ObjectParameter("DestinationPortLocationID", typeof(int));
            }
    
            ObjectParameter reservationActionCodeParameter;
    
            if (reservationActionCode != null)
            {
                reservationActionCodeParameter = new ObjectParameter("ReservationActionCode", reservationActionCode);
            }
            else
            {
                reservationActionCodeParameter = new ObjectParameter("ReservationActionCode", typeof(string));
            }
    
            ObjectParameter carrierIDParameter;
    
            if (carrierID.HasValue)
            {
                carrierIDParameter = new ObjectParameter("CarrierID", carrierID);
            }
            else
            {
                carrierIDParameter = new ObjectParameter("CarrierID", typeof(int));
            }
    
            // The return type is a sequence of nullable ints, not a single value, so reading the
            // first element is left to the caller.
            return base.ExecuteFunction<Nullable<int>>("export_spVesselBookingRequest300HeaderStageInsert", bookingNumberParameter, sCACParameter, estimatedSailingDateParameter, estimatedPortArrivalDateParameter, vesselCodeParameter, vesselParameter, voyageParameter, originPortLocationIDParameter, destinationPortLocationIDParameter, reservationActionCodeParameter, carrierIDParameter);
        }
    
        /// <summary>
        /// Selects header stage rows by batch ID and returns typed _Result objects. They can be
        /// enumerated only once, so callers that walk them more than once should buffer them first.
        /// </summary>
        public ObjectResult<export_spVesselBookingRequest300HeaderStageSelectByEDIBatchID_Result> export_spVesselBookingRequest300HeaderStageSelectByEDIBatchID(Nullable<int> eDIBatchID)
        {
            ObjectParameter eDIBatchIDParameter;
    
            if (eDIBatchID.HasValue)
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", eDIBatchID);
            }
            else
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", typeof(int));
            }
    
            return base.ExecuteFunction<export_spVesselBookingRequest300HeaderStageSelectByEDIBatchID_Result>("export_spVesselBookingRequest300HeaderStageSelectByEDIBatchID", eDIBatchIDParameter);
        }
    
        /// <summary>
        /// Sends a header stage ID together with a batch ID and a partner ID. All three may be
        /// null, and each is then passed on as a database null.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spVesselBookingRequest300HeaderStageUpdateEDIBatchID(Nullable<int> vesselBookingRequest300HeaderStageID, Nullable<int> eDIBatchID, Nullable<int> eDIPartnerID)
        {
            ObjectParameter vesselBookingRequest300HeaderStageIDParameter;
    
            if (vesselBookingRequest300HeaderStageID.HasValue)
            {
                vesselBookingRequest300HeaderStageIDParameter = new ObjectParameter("VesselBookingRequest300HeaderStageID", vesselBookingRequest300HeaderStageID);
            }
            else
            {
                vesselBookingRequest300HeaderStageIDParameter = new ObjectParameter("VesselBookingRequest300HeaderStageID", typeof(int));
            }
    
            ObjectParameter eDIBatchIDParameter;
    
            if (eDIBatchID.HasValue)
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", eDIBatchID);
            }
            else
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", typeof(int));
            }
    
            ObjectParameter eDIPartnerIDParameter;

            // The partner ID uses the same HasValue branch as the two IDs above, so an ID of 0 is
            // sent as the value 0, not as null.
            if (eDIPartnerID.HasValue)
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", eDIPartnerID);
            }
            else
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", typeof(int));
            }

            return base.ExecuteFunction<Nullable<int>>("export_spVesselBookingRequest300HeaderStageUpdateEDIBatchID", vesselBookingRequest300HeaderStageIDParameter, eDIBatchIDParameter, eDIPartnerIDParameter);
        }
    
        /// <summary>
        /// Inserts a pre-stage entry from three integer IDs (vehicle, vehicle event and load) and
        /// returns the nullable ints the function yields.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spVesselBookingRequest300PreStageInsert(Nullable<int> vehicleID, Nullable<int> vehicleEventID, Nullable<int> loadID)
        {
            ObjectParameter vehicleIDParameter;
    
            if (vehicleID.HasValue)
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", vehicleID);
            }
            else
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", typeof(int));
            }
    
            ObjectParameter vehicleEventIDParameter;
    
            if (vehicleEventID.HasValue)
            {
                vehicleEventIDParameter = new ObjectParameter("VehicleEventID", vehicleEventID);
            }
            else
            {
                vehicleEventIDParameter = new ObjectParameter("VehicleEventID", typeof(int));
            }
    
            ObjectParameter loadIDParameter;
    
            if (loadID.HasValue)
            {
                loadIDParameter = new ObjectParameter("LoadID", loadID);
            }
            else
            {
                loadIDParameter = new ObjectParameter("LoadID", typeof(int));
            }
    
            return base.ExecuteFunction<Nullable<int>>("export_spVesselBookingRequest300PreStageInsert", vehicleIDParameter, vehicleEventIDParameter, loadIDParameter);
        }
    
        /// <summary>
        /// Sends a retry limit and returns typed _Result rows. The limit is passed as given: null
        /// becomes a database null, and zero or negative values are not checked here.
        /// </summary>
        public ObjectResult<export_spVesselBookingRequest300PreStageSelectUnprocessed_Result> export_spVesselBookingRequest300PreStageSelectUnprocessed(Nullable<int> maxRetryCount)
        {
            ObjectParameter maxRetryCountParameter;
    
            if (maxRetryCount.HasValue)
            {
                maxRetryCountParameter = new ObjectParameter("MaxRetryCount", maxRetryCount);
            }
            else
            {
                maxRetryCountParameter = new ObjectParameter("MaxRetryCount", typeof(int));
            }
    
            return base.ExecuteFunction<export_spVesselBookingRequest300PreStageSelectUnprocessed_Result>("export_spVesselBookingRequest300PreStageSelectUnprocessed", maxRetryCountParameter);
        }
    
        /// <summary>
        /// Records an error message against a pre-stage ID. A null message is sent as a database
        /// null and an empty string as an empty value, so the function receives the two
        /// differently.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spVesselBookingRequest300PreStageUpdateErrorMessage(Nullable<int> preStageID, string errorMessage)
        {
            ObjectParameter preStageIDParameter;
    
            if (preStageID.HasValue)
            {
                preStageIDParameter = new ObjectParameter("PreStageID", preStageID);
            }
            else
            {
                preStageIDParameter = new ObjectParameter("PreStageID", typeof(int));
            }

            ObjectParameter errorMessageParameter;
    
            if (errorMessage != null)
            {
                // The message is sent unaltered, with no truncation, so its length is limited only
                // by what the function's parameter accepts.
                errorMessageParameter = new ObjectParameter("ErrorMessage", errorMessage);
            }
            else
            {
                errorMessageParameter = new ObjectParameter("ErrorMessage", typeof(string));
            }
    
            // This call returns a sequence of nullable ints like the other update wrappers;
            // callers that ignore it still run the function, because ExecuteFunction is called
            // here.
            return base.ExecuteFunction<Nullable<int>>("export_spVesselBookingRequest300PreStageUpdateErrorMessage", preStageIDParameter, errorMessageParameter);
        }
    }
}
