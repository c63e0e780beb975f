/*
 * Exposes a set of database stored procedures as typed C# methods on a partial context class, one
 * method per procedure. Every method works the same way. It turns each argument into a named
 * ObjectParameter: a present value is bound directly, and a null gets a typed parameter with no
 * value. It then passes the procedure name and those parameters to the inherited ExecuteFunction
 * and returns the resulting ObjectResult unchanged. The methods keep no state of their own and
 * none calls another, so any ordering between them comes from the procedures rather than from this
 * code. The three select-style methods take a few keys, while the Generic417 vehicle insert and
 * the four TALRATRO stage inserts push each field through as given.
 */
namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel {
    using System;
    using System.Data.Objects;
    using System.Data.Objects.DataClasses;
    using Melsabex.RALDERIA.EltaVik.EDI.Entity;
    
    
    public partial class EDIFVSCMS_Import_Entities : BaseContext {
        /// <summary>
        /// Runs the vehicle select procedure for one Generic417 rail car stage and returns its rows
        /// typed as import_spGeneric417VehiclesSelectByRailCarStageID_Result. Rows are read as the
        /// ObjectResult is enumerated, and an ObjectResult can be enumerated only once. A caller
        /// that needs the rows twice has to copy them into a list first. Passing null does not skip
        /// the argument; it sends a database NULL for the stage ID.
        /// </summary>
        public ObjectResult<import_spGeneric417VehiclesSelectByRailCarStageID_Result> import_spGeneric417VehiclesSelectByRailCarStageID(Nullable<int> generic417RailCarStageID) {
            ObjectParameter generic417RailCarStageIDParameter;
            // A present value is bound as is; for example an ID of 42 becomes a parameter named
            // Generic417RailCarStageID holding 42.
            if ((generic417RailCarStageID.HasValue == true)) {
                generic417RailCarStageIDParameter = new ObjectParameter("Generic417RailCarStageID", generic417RailCarStageID);
            }
            else {
                // With no value the parameter is still created, typed as int, so the procedure
                // receives every argument it declares and sees NULL for this one.
                generic417RailCarStageIDParameter = new ObjectParameter("Generic417RailCarStageID", typeof(int));
            }
            // The procedure name is a plain string looked up at run time. Renaming the function
            // import in the model without changing this string fails at this call, not at compile
            // time.
            return base.ExecuteFunction<import_spGeneric417VehiclesSelectByRailCarStageID_Result>("import_spGeneric417VehiclesSelectByRailCarStageID", generic417RailCarStageIDParameter);
        }
        
        /// <summary>
        /// Inserts one vehicle under a Generic417 rail car stage from its VIN, deck position code
        /// and dealer code, and returns the procedure's integer result set as nullable ints. Each
        /// argument is checked on its own, so any mix of nulls is accepted and each null reaches
        /// the procedure as NULL while the others keep their values. What the returned integers
        /// mean is decided by the procedure, and a null element reflects a NULL in its result.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spGeneric417VehicleStageInsert(Nullable<int> generic417RailCarStageID, string vIN, string vehicleDeckPositionCode, string dealerCode) {
            ObjectParameter generic417RailCarStageIDParameter;
            if ((generic417RailCarStageID.HasValue == true)) {
                generic417RailCarStageIDParameter = new ObjectParameter("Generic417RailCarStageID", generic417RailCarStageID);
            }
            else {
                generic417RailCarStageIDParameter = new ObjectParameter("Generic417RailCarStageID", typeof(int));
            }
            ObjectParameter vINParameter;
            // Only null counts as missing. An empty string VIN is not null, so it is sent as an
            // empty string value, not as NULL.
            if ((vIN != null)) {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
            ObjectParameter vehicleDeckPositionCodeParameter;
            if ((vehicleDeckPositionCode != null)) {
                vehicleDeckPositionCodeParameter = new ObjectParameter("VehicleDeckPositionCode", vehicleDeckPositionCode);
            }
            else {
                vehicleDeckPositionCodeParameter = new ObjectParameter("VehicleDeckPositionCode", typeof(string));
            }
            ObjectParameter dealerCodeParameter;
            // The dealer code is passed exactly as given, with no trimming or case change, so any
            // padding in the input reaches the procedure.
            if ((dealerCode != null)) {
                dealerCodeParameter = new ObjectParameter("DealerCode", dealerCode);
            }
            else {
                dealerCodeParameter = new ObjectParameter("DealerCode", typeof(string));
            }
            // The four parameters follow the argument sequence: stage ID, VIN, deck position code,
            // dealer code.
            return base.ExecuteFunction<Nullable<int>>("import_spGeneric417VehicleStageInsert", generic417RailCarStageIDParameter, vINParameter, vehicleDeckPositionCodeParameter, dealerCodeParameter);
        }
        
        /// <summary>
        /// Selects Talvedex OEM stage rows through the unprocessed-select procedure, passing
        /// maxRetryCount as its MaxRetryCount argument. Rows come back typed as
        /// import_spTalvedexOEMSelectUnprocessed_Result. How the count limits or filters the rows
        /// is decided inside the procedure, not here.
        /// </summary>
        public ObjectResult<import_spTalvedexOEMSelectUnprocessed_Result> import_spTalvedexOEMSelectUnprocessed(Nullable<int> maxRetryCount) {
            ObjectParameter maxRetryCountParameter;
            if ((maxRetryCount.HasValue == true)) {
                maxRetryCountParameter = new ObjectParameter("MaxRetryCount", maxRetryCount);
            }
            else {
                // A null limit is sent as NULL, not as zero; a caller who wants a limit of 0 has
                // to pass 0 explicitly.
                maxRetryCountParameter = new ObjectParameter("MaxRetryCount", typeof(int));
            }
            // As with the other selects, the returned rows can be enumerated once only.
            return base.ExecuteFunction<import_spTalvedexOEMSelectUnprocessed_Result>("import_spTalvedexOEMSelectUnprocessed", maxRetryCountParameter);
        }
        
        /// <summary>
        /// Sends a Talvedex OEM stage ID and a location ID to the location update procedure and
        /// returns its integer result set. Both keys are nullable and this method checks neither
        /// before the call, so a null in either reaches the procedure as NULL.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spUpdateTalvedexOEMStageLocationID(Nullable<int> talvedexOEMStageID, Nullable<int> locationID) {
            ObjectParameter talvedexOEMStageIDParameter;
            if ((talvedexOEMStageID.HasValue == true)) {
                talvedexOEMStageIDParameter = new ObjectParameter("TalvedexOEMStageID", talvedexOEMStageID);
            }
            else {
                talvedexOEMStageIDParameter = new ObjectParameter("TalvedexOEMStageID", typeof(int));
            }
            ObjectParameter locationIDParameter;
            // The location is checked separately from the stage ID. For example, the pair (7,
            // null) gives TalvedexOEMStageID = 7 and LocationID = NULL.
            if ((locationID.HasValue == true)) {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
            // The procedure's command runs inside ExecuteFunction, but any integer it selects is
            // only read when the returned ObjectResult is enumerated.
            return base.ExecuteFunction<Nullable<int>>("import_spUpdateTalvedexOEMStageLocationID", talvedexOEMStageIDParameter, locationIDParameter);
        }
        
        /// <summary>
        /// Looks up rail load location rows for one EDI partner ID and an origin and destination
        /// SPLC pair, returning them typed as import_spGetRailLoadLocationRALDERIA_Result. The
        /// partner ID and both codes are passed independently, and each null becomes NULL on its
        /// own.
        /// </summary>
        public ObjectResult<import_spGetRailLoadLocationRALDERIA_Result> import_spGetRailLoadLocationRALDERIA(Nullable<int> eDIPartnerID, string originSPLC, string destinationSPLC) {
            ObjectParameter eDIPartnerIDParameter;
            if ((eDIPartnerID.HasValue == true)) {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", eDIPartnerID);
            }
            else {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", typeof(int));
            }
            ObjectParameter originSPLCParameter;
            // The origin code is sent as given, with no trimming or case change, so an empty
            // string stays an empty string rather than turning into NULL.
            if ((originSPLC != null)) {
                originSPLCParameter = new ObjectParameter("OriginSPLC", originSPLC);
            }
            else {
                originSPLCParameter = new ObjectParameter("OriginSPLC", typeof(string));
            }
            ObjectParameter destinationSPLCParameter;
            if ((destinationSPLC != null)) {
                destinationSPLCParameter = new ObjectParameter("DestinationSPLC", destinationSPLC);
            }
            else {
                destinationSPLCParameter = new ObjectParameter("DestinationSPLC", typeof(string));
            }
            // The three parameters follow the argument sequence: partner ID, origin code,
            // destination code.
            return base.ExecuteFunction<import_spGetRailLoadLocationRALDERIA_Result>("import_spGetRailLoadLocationRALDERIA", eDIPartnerIDParameter, originSPLCParameter, destinationSPLCParameter);
        }
        
        /// <summary>
        /// Stages one 900 vehicle receipt acknowledgment by passing fourteen string fields to its
        /// insert procedure, and returns the procedure's integer result set. Every field, Date and
        /// Time included, goes through as text exactly as supplied. This method parses, trims and
        /// validates nothing, so any format rules for these values are left to the procedure or to
        /// the caller that builds the strings.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spTALRATRO900VehicleReceiptACKStageInsert(string actionCode, string vIN, string cDLCode, string receivingSCAC, string date, string time, string bayingLocation, string freightBillNumber, string indicatorCode, string errorOrWarningCode, string route, string sCAC, string sellingDivision, string dealerCode) {
            ObjectParameter actionCodeParameter;
            if ((actionCode != null)) {
                actionCodeParameter = new ObjectParameter("ActionCode", actionCode);
            }
            else {
                actionCodeParameter = new ObjectParameter("ActionCode", typeof(string));
            }
            ObjectParameter vINParameter;
            if ((vIN != null)) {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
            ObjectParameter cDLCodeParameter;
            if ((cDLCode != null)) {
                cDLCodeParameter = new ObjectParameter("CDLCode", cDLCode);
            }
            else {
                cDLCodeParameter = new ObjectParameter("CDLCode", typeof(string));
            }
            ObjectParameter receivingSCACParameter;
            if ((receivingSCAC != null)) {
                receivingSCACParameter = new ObjectParameter("ReceivingSCAC", receivingSCAC);
            }
            else {
                receivingSCACParameter = new ObjectParameter("ReceivingSCAC", typeof(string));
            }
            // Date and Time stay two separate string parameters. A time of "1405" is sent as that
            // four-character string, neither combined with the date nor converted to a DateTime.
            ObjectParameter dateParameter;
            if ((date != null)) {
                dateParameter = new ObjectParameter("Date", date);
            }
            else {
                dateParameter = new ObjectParameter("Date", typeof(string));
            }
            ObjectParameter timeParameter;
            if ((time != null)) {
                timeParameter = new ObjectParameter("Time", time);
            }
            else {
                timeParameter = new ObjectParameter("Time", typeof(string));
            }
            ObjectParameter bayingLocationParameter;
            if ((bayingLocation != null)) {
                bayingLocationParameter = new ObjectParameter("BayingLocation", bayingLocation);
            }
            else {
                bayingLocationParameter = new ObjectParameter("BayingLocation", typeof(string));
            }
            ObjectParameter freightBillNumberParameter;
            if ((freightBillNumber != null)) {
                freightBillNumberParameter = new ObjectParameter("FreightBillNumber", freightBillNumber);
            }
            else {
                freightBillNumberParameter = new ObjectParameter("FreightBillNumber", typeof(string));
            }
            ObjectParameter indicatorCodeParameter;
            if ((indicatorCode != null)) {
                indicatorCodeParameter = new ObjectParameter("IndicatorCode", indicatorCode);
            }
            else {
                indicatorCodeParameter = new ObjectParameter("IndicatorCode", typeof(string));
            }
            ObjectParameter errorOrWarningCodeParameter;
            if ((errorOrWarningCode != null)) {
                errorOrWarningCodeParameter = new ObjectParameter("ErrorOrWarningCode", errorOrWarningCode);
            }
            else {
                errorOrWarningCodeParameter = new ObjectParameter("ErrorOrWarningCode", typeof(string));
            }
            ObjectParameter routeParameter;
            if ((route != null)) {
                routeParameter = new ObjectParameter("Route", route);
            }
            else {
                routeParameter = new ObjectParameter("Route", typeof(string));
            }
            // SCAC is a separate parameter from ReceivingSCAC. Both are plain strings, so swapping
            // the two arguments at a call site compiles and is not caught here.
            ObjectParameter sCACParameter;
            if ((sCAC != null)) {
                sCACParameter = new ObjectParameter("SCAC", sCAC);
            }
            else {
                sCACParameter = new ObjectParameter("SCAC", typeof(string));
            }
            ObjectParameter sellingDivisionParameter;
            if ((sellingDivision != null)) {
                sellingDivisionParameter = new ObjectParameter("SellingDivision", sellingDivision);
            }
            else {
                sellingDivisionParameter = new ObjectParameter("SellingDivision", typeof(string));
            }
            // DealerCode closes the list. Like SellingDivision it is passed as given, and an empty
            // string is kept as an empty value rather than NULL.
            ObjectParameter dealerCodeParameter;
            if ((dealerCode != null)) {
                dealerCodeParameter = new ObjectParameter("DealerCode", dealerCode);
            }
            else {
                dealerCodeParameter = new ObjectParameter("DealerCode", typeof(string));
            }
            // The fourteen parameters follow the same sequence as the method's arguments.
            return base.ExecuteFunction<Nullable<int>>("import_spTALRATRO900VehicleReceiptACKStageInsert", actionCodeParameter, vINParameter, cDLCodeParameter, receivingSCACParameter, dateParameter, timeParameter, bayingLocationParameter, freightBillNumberParameter, indicatorCodeParameter, errorOrWarningCodeParameter, routeParameter, sCACParameter, sellingDivisionParameter, dealerCodeParameter);
        }
        
        /// <summary>
        /// Stages one 901 rail dispatch acknowledgment by sending twenty string fields to its
        /// insert procedure, and returns the procedure's integer result set. The fields named
        /// Header come before the VIN and the fields named Detail come after it, so each call
        /// carries header values together with exactly one VIN's detail values. Staging several
        /// vehicles of the same railcar therefore takes one call per VIN with the header fields
        /// repeated.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spTALRATRO901VehicleDispatchRailACKStageInsert(string actionCode, string cDLCode, string year, string carrierReferenceNumber, string railcarNumber, string railCarType, string routeCode, string date, string time, string totalVehicles, string totalGMAssignedVehicles, string vehicleOverrideRoute, string headerIndicatorCode, string headerErrorWarningCode, string vIN, string vehiclePosition, string carrierRouteOverrideIndicator, string freightBillNumber, string detailIndicatorCode, string detailErrorWarningCode) {
            ObjectParameter actionCodeParameter;
            if ((actionCode != null)) {
                actionCodeParameter = new ObjectParameter("ActionCode", actionCode);
            }
            else {
                actionCodeParameter = new ObjectParameter("ActionCode", typeof(string));
            }
            ObjectParameter cDLCodeParameter;
            if ((cDLCode != null)) {
                cDLCodeParameter = new ObjectParameter("CDLCode", cDLCode);
            }
            else {
                cDLCodeParameter = new ObjectParameter("CDLCode", typeof(string));
            }
            // Year is a string like the rest. Values such as "24" and "2024" both pass through
            // unchanged, with no length or range check.
            ObjectParameter yearParameter;
            if ((year != null)) {
                yearParameter = new ObjectParameter("Year", year);
            }
            else {
                yearParameter = new ObjectParameter("Year", typeof(string));
            }
            ObjectParameter carrierReferenceNumberParameter;
            if ((carrierReferenceNumber != null)) {
                carrierReferenceNumberParameter = new ObjectParameter("CarrierReferenceNumber", carrierReferenceNumber);
            }
            else {
                carrierReferenceNumberParameter = new ObjectParameter("CarrierReferenceNumber", typeof(string));
            }
            ObjectParameter railcarNumberParameter;
            if ((railcarNumber != null)) {
                railcarNumberParameter = new ObjectParameter("RailcarNumber", railcarNumber);
            }
            else {
                railcarNumberParameter = new ObjectParameter("RailcarNumber", typeof(string));
            }
            ObjectParameter railCarTypeParameter;
            if ((railCarType != null)) {
                railCarTypeParameter = new ObjectParameter("RailCarType", railCarType);
            }
            else {
                railCarTypeParameter = new ObjectParameter("RailCarType", typeof(string));
            }
            ObjectParameter routeCodeParameter;
            if ((routeCode != null)) {
                routeCodeParameter = new ObjectParameter("RouteCode", routeCode);
            }
            else {
                routeCodeParameter = new ObjectParameter("RouteCode", typeof(string));
            }
            ObjectParameter dateParameter;
            if ((date != null)) {
                dateParameter = new ObjectParameter("Date", date);
            }
            else {
                dateParameter = new ObjectParameter("Date", typeof(string));
            }
            ObjectParameter timeParameter;
            if ((time != null)) {
                timeParameter = new ObjectParameter("Time", time);
            }
            else {
                timeParameter = new ObjectParameter("Time", typeof(string));
            }
            // The vehicle totals are strings too; a total of "12" is sent as the text "12". This
            // method never compares either total with the other or with the number of VINs staged.
            ObjectParameter totalVehiclesParameter;
            if ((totalVehicles != null)) {
                totalVehiclesParameter = new ObjectParameter("TotalVehicles", totalVehicles);
            }
            else {
                totalVehiclesParameter = new ObjectParameter("TotalVehicles", typeof(string));
            }
            ObjectParameter totalGMAssignedVehiclesParameter;
            if ((totalGMAssignedVehicles != null)) {
                totalGMAssignedVehiclesParameter = new ObjectParameter("TotalGMAssignedVehicles", totalGMAssignedVehicles);
            }
            else {
                totalGMAssignedVehiclesParameter = new ObjectParameter("TotalGMAssignedVehicles", typeof(string));
            }
            ObjectParameter vehicleOverrideRouteParameter;
            if ((vehicleOverrideRoute != null)) {
                vehicleOverrideRouteParameter = new ObjectParameter("VehicleOverrideRoute", vehicleOverrideRoute);
            }
            else {
                vehicleOverrideRouteParameter = new ObjectParameter("VehicleOverrideRoute", typeof(string));
            }
            // Header and detail each have their own indicator and error or warning code parameters
            // under distinct names, so a header code never fills a detail parameter here.
            ObjectParameter headerIndicatorCodeParameter;
            if ((headerIndicatorCode != null)) {
                headerIndicatorCodeParameter = new ObjectParameter("HeaderIndicatorCode", headerIndicatorCode);
            }
            else {
                headerIndicatorCodeParameter = new ObjectParameter("HeaderIndicatorCode", typeof(string));
            }
            ObjectParameter headerErrorWarningCodeParameter;
            if ((headerErrorWarningCode != null)) {
                headerErrorWarningCodeParameter = new ObjectParameter("HeaderErrorWarningCode", headerErrorWarningCode);
            }
            else {
                headerErrorWarningCodeParameter = new ObjectParameter("HeaderErrorWarningCode", typeof(string));
            }
            // The VIN is the single per-vehicle key in this call. A null VIN still goes through as
            // NULL rather than stopping the insert.
            ObjectParameter vINParameter;
            if ((vIN != null)) {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
            ObjectParameter vehiclePositionParameter;
            if ((vehiclePosition != null)) {
                vehiclePositionParameter = new ObjectParameter("VehiclePosition", vehiclePosition);
            }
            else {
                vehiclePositionParameter = new ObjectParameter("VehiclePosition", typeof(string));
            }
            // CarrierRouteOverrideIndicator comes before FreightBillNumber here, the reverse of
            // the truck dispatch insert. Arguments copied between the two methods have to be
            // matched by name, not by position.
            ObjectParameter carrierRouteOverrideIndicatorParameter;
            if ((carrierRouteOverrideIndicator != null)) {
                carrierRouteOverrideIndicatorParameter = new ObjectParameter("CarrierRouteOverrideIndicator", carrierRouteOverrideIndicator);
            }
            else {
                carrierRouteOverrideIndicatorParameter = new ObjectParameter("CarrierRouteOverrideIndicator", typeof(string));
            }
            ObjectParameter freightBillNumberParameter;
            if ((freightBillNumber != null)) {
                freightBillNumberParameter = new ObjectParameter("FreightBillNumber", freightBillNumber);
            }
            else {
                freightBillNumberParameter = new ObjectParameter("FreightBillNumber", typeof(string));
            }
            ObjectParameter detailIndicatorCodeParameter;
            if ((detailIndicatorCode != null)) {
                detailIndicatorCodeParameter = new ObjectParameter("DetailIndicatorCode", detailIndicatorCode);
            }
            else {
                detailIndicatorCodeParameter = new ObjectParameter("DetailIndicatorCode", typeof(string));
            }
            ObjectParameter detailErrorWarningCodeParameter;
            if ((detailErrorWarningCode != null)) {
                detailErrorWarningCodeParameter = new ObjectParameter("DetailErrorWarningCode", detailErrorWarningCode);
            }
            else {
                detailErrorWarningCodeParameter = new ObjectParameter("DetailErrorWarningCode", typeof(string));
            }
            // All twenty parameters are passed in argument sequence.
            return base.ExecuteFunction<Nullable<int>>("import_spTALRATRO901VehicleDispatchRailACKStageInsert", actionCodeParameter, cDLCodeParameter, yearParameter, carrierReferenceNumberParameter, railcarNumberParameter, railCarTypeParameter, routeCodeParameter, dateParameter, timeParameter, totalVehiclesParameter, totalGMAssignedVehiclesParameter, vehicleOverrideRouteParameter, headerIndicatorCodeParameter, headerErrorWarningCodeParameter, vINParameter, vehiclePositionParameter, carrierRouteOverrideIndicatorParameter, freightBillNumberParameter, detailIndicatorCodeParameter, detailErrorWarningCodeParameter);
        }
        
        /// <summary>
        /// Stages one 902 truck dispatch acknowledgment by sending twenty-three string fields to
        /// its insert procedure, and returns the procedure's integer result set. Like the rail
        /// dispatch insert, it carries header fields and one VIN's detail fields in a single call.
        /// Instead of railcar fields, its header identifies the load by dispatching SCAC, load
        /// number, tractor or container identifier and trailer identifier. Every field is passed as
        /// given, and each null is sent as NULL on its own.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spTALRATRO902VehicleDispatchTruckACKStageInsert(string actionCode, string cDLCode, string dispatchingSCAC, string loadNumber, string tractorIdentifierOrContainerNumber, string trailerIdentifier, string date, string time, string totalVehicles, string totalGMAssignedVehicles, string sCACCode, string payDeliveringCarrierIndicator, string headerIndicatorCode, string headerErrorWarningCode, string vIN, string destinationCDL, string sellingDivision, string dealerCode, string carrierConvenienceDestination, string freightBillNumber, string carrierRouteOverrideIndicator, string detailIndicatorCode, string detailErrorWarningCode) {
            ObjectParameter actionCodeParameter;
            if ((actionCode != null)) {
                actionCodeParameter = new ObjectParameter("ActionCode", actionCode);
            }
            else {
                actionCodeParameter = new ObjectParameter("ActionCode", typeof(string));
            }
            ObjectParameter cDLCodeParameter;
            if ((cDLCode != null)) {
                cDLCodeParameter = new ObjectParameter("CDLCode", cDLCode);
            }
            else {
                cDLCodeParameter = new ObjectParameter("CDLCode", typeof(string));
            }
            ObjectParameter dispatchingSCACParameter;
            if ((dispatchingSCAC != null)) {
                dispatchingSCACParameter = new ObjectParameter("DispatchingSCAC", dispatchingSCAC);
            }
            else {
                dispatchingSCACParameter = new ObjectParameter("DispatchingSCAC", typeof(string));
            }
            ObjectParameter loadNumberParameter;
            if ((loadNumber != null)) {
                loadNumberParameter = new ObjectParameter("LoadNumber", loadNumber);
            }
            else {
                loadNumberParameter = new ObjectParameter("LoadNumber", typeof(string));
            }
            // A single parameter holds either a tractor identifier or a container number. The
            // method does not tell the two apart and sends the string unchanged.
            ObjectParameter tractorIdentifierOrContainerNumberParameter;
            if ((tractorIdentifierOrContainerNumber != null)) {
                tractorIdentifierOrContainerNumberParameter = new ObjectParameter("TractorIdentifierOrContainerNumber", tractorIdentifierOrContainerNumber);
            }
            else {
                tractorIdentifierOrContainerNumberParameter = new ObjectParameter("TractorIdentifierOrContainerNumber", typeof(string));
            }
            ObjectParameter trailerIdentifierParameter;
            if ((trailerIdentifier != null)) {
                trailerIdentifierParameter = new ObjectParameter("TrailerIdentifier", trailerIdentifier);
            }
            else {
                trailerIdentifierParameter = new ObjectParameter("TrailerIdentifier", typeof(string));
            }
            ObjectParameter dateParameter;
            if ((date != null)) {
                dateParameter = new ObjectParameter("Date", date);
            }
            else {
                dateParameter = new ObjectParameter("Date", typeof(string));
            }
            ObjectParameter timeParameter;
            if ((time != null)) {
                timeParameter = new ObjectParameter("Time", time);
            }
            else {
                timeParameter = new ObjectParameter("Time", typeof(string));
            }
            ObjectParameter totalVehiclesParameter;
            if ((totalVehicles != null)) {
                totalVehiclesParameter = new ObjectParameter("TotalVehicles", totalVehicles);
            }
            else {
                totalVehiclesParameter = new ObjectParameter("TotalVehicles", typeof(string));
            }
            ObjectParameter totalGMAssignedVehiclesParameter;
            if ((totalGMAssignedVehicles != null)) {
                totalGMAssignedVehiclesParameter = new ObjectParameter("TotalGMAssignedVehicles", totalGMAssignedVehicles);
            }
            else {
                totalGMAssignedVehiclesParameter = new ObjectParameter("TotalGMAssignedVehicles", typeof(string));
            }
            // This parameter is named SCACCode, unlike the SCAC parameter of the 900 insert,
            // because each name has to match this procedure's own function import.
            ObjectParameter sCACCodeParameter;
            if ((sCACCode != null)) {
                sCACCodeParameter = new ObjectParameter("SCACCode", sCACCode);
            }
            else {
                sCACCodeParameter = new ObjectParameter("SCACCode", typeof(string));
            }
            // PayDeliveringCarrierIndicator is a string, not a bool, so whatever indicator
            // characters the caller supplies go through untouched.
            ObjectParameter payDeliveringCarrierIndicatorParameter;
            if ((payDeliveringCarrierIndicator != null)) {
                payDeliveringCarrierIndicatorParameter = new ObjectParameter("PayDeliveringCarrierIndicator", payDeliveringCarrierIndicator);
            }
            else {
                payDeliveringCarrierIndicatorParameter = new ObjectParameter("PayDeliveringCarrierIndicator", typeof(string));
            }
            ObjectParameter headerIndicatorCodeParameter;
            if ((headerIndicatorCode != null)) {
                headerIndicatorCodeParameter = new ObjectParameter("HeaderIndicatorCode", headerIndicatorCode);
            }
            else {
                headerIndicatorCodeParameter = new ObjectParameter("HeaderIndicatorCode", typeof(string));
            }
            ObjectParameter headerErrorWarningCodeParameter;
            if ((headerErrorWarningCode != null)) {
                headerErrorWarningCodeParameter = new ObjectParameter("HeaderErrorWarningCode", headerErrorWarningCode);
            }
            else {
                headerErrorWarningCodeParameter = new ObjectParameter("HeaderErrorWarningCode", typeof(string));
            }
            ObjectParameter vINParameter;
            if ((vIN != null)) {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
            // DestinationCDL belongs to the detail part and is separate from the header CDLCode,
            // so each staged VIN row carries its own destination value.
            ObjectParameter destinationCDLParameter;
            if ((destinationCDL != null)) {
                destinationCDLParameter = new ObjectParameter("DestinationCDL", destinationCDL);
            }
            else {
                destinationCDLParameter = new ObjectParameter("DestinationCDL", typeof(string));
            }
            ObjectParameter sellingDivisionParameter;
            if ((sellingDivision != null)) {
                sellingDivisionParameter = new ObjectParameter("SellingDivision", sellingDivision);
            }
            else {
                sellingDivisionParameter = new ObjectParameter("SellingDivision", typeof(string));
            }
            ObjectParameter dealerCodeParameter;
            if ((dealerCode != null)) {
                dealerCodeParameter = new ObjectParameter("DealerCode", dealerCode);
            }
            else {
                dealerCodeParameter = new ObjectParameter("DealerCode", typeof(string));
            }
            ObjectParameter carrierConvenienceDestinationParameter;
            if ((carrierConvenienceDestination != null)) {
                carrierConvenienceDestinationParameter = new ObjectParameter("CarrierConvenienceDestination", carrierConvenienceDestination);
            }
            else {
                carrierConvenienceDestinationParameter = new ObjectParameter("CarrierConvenienceDestination", typeof(string));
            }
            ObjectParameter freightBillNumberParameter;
            if ((freightBillNumber != null)) {
                freightBillNumberParameter = new ObjectParameter("FreightBillNumber", freightBillNumber);
            }
            else {
                freightBillNumberParameter = new ObjectParameter("FreightBillNumber", typeof(string));
            }
            // Here CarrierRouteOverrideIndicator follows FreightBillNumber, the reverse of the
            // rail dispatch insert, which matters to any call site written with positional
            // arguments.
            ObjectParameter carrierRouteOverrideIndicatorParameter;
            if ((carrierRouteOverrideIndicator != null)) {
                carrierRouteOverrideIndicatorParameter = new ObjectParameter("CarrierRouteOverrideIndicator", carrierRouteOverrideIndicator);
            }
            else {
                carrierRouteOverrideIndicatorParameter = new ObjectParameter("CarrierRouteOverrideIndicator", typeof(string));
            }
            ObjectParameter detailIndicatorCodeParameter;
            if ((detailIndicatorCode != null)) {
                detailIndicatorCodeParameter = new ObjectParameter("DetailIndicatorCode", detailIndicatorCode);
            }
            else {
                detailIndicatorCodeParameter = new ObjectParameter("DetailIndicatorCode", typeof(string));
            }
            ObjectParameter detailErrorWarningCodeParameter;
            if ((detailErrorWarningCode != null)) {
                detailErrorWarningCodeParameter = new ObjectParameter("DetailErrorWarningCode", detailErrorWarningCode);
            }
            else {
                detailErrorWarningCodeParameter = new ObjectParameter("DetailErrorWarningCode", typeof(string));
            }
            // The twenty-three parameters are passed in argument sequence.
            return base.ExecuteFunction<Nullable<int>>("import_spTALRATRO902VehicleDispatchTruckACKStageInsert", actionCodeParameter, cDLCodeParameter, dispatchingSCACParameter, loadNumberParameter, tractorIdentifierOrContainerNumberParameter, trailerIdentifierParameter, dateParameter, timeParameter, totalVehiclesParameter, totalGMAssignedVehiclesParameter, sCACCodeParameter, payDeliveringCarrierIndicatorParameter, headerIndicatorCodeParameter, headerErrorWarningCodeParameter, vINParameter, destinationCDLParameter, sellingDivisionParameter, dealerCodeParameter, carrierConvenienceDestinationParameter, freightBillNumberParameter, carrierRouteOverrideIndicatorParameter, detailIndicatorCodeParameter, detailErrorWarningCodeParameter);
        }
        
        /// <summary>
        /// Stages one 906 rail delivery acknowledgment with fifteen string fields and returns the
        /// procedure's integer result set. Its header matches the rail dispatch insert without the
        /// railcar type and the vehicle override route. Its detail part holds only the VIN with its
        /// indicator and error or warning codes, with no vehicle position, route override or
        /// freight bill fields. As in the other inserts, each call carries one VIN.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spTALRATRO906VehicleDeliveryRailACKStageInsert(string actionCode, string cDLCode, string year, string carrierReferenceNumber, string railcarNumber, string routeCode, string date, string time, string totalVehicles, string totalGMAssignedVehicles, string headerIndicatorCode, string headerErrorWarningCode, string vIN, string detailIndicatorCode, string detailErrorWarningCode) {
            ObjectParameter actionCodeParameter;
            if ((actionCode != null)) {
                actionCodeParameter = new ObjectParameter("ActionCode", actionCode);
            }
            else {
                actionCodeParameter = new ObjectParameter("ActionCode", typeof(string));
            }
            ObjectParameter cDLCodeParameter;
            if ((cDLCode != null)) {
                cDLCodeParameter = new ObjectParameter("CDLCode", cDLCode);
            }
            else {
                cDLCodeParameter = new ObjectParameter("CDLCode", typeof(string));
            }
            // Year is sent as text exactly as given, with no check that it has a particular
            // length.
            ObjectParameter yearParameter;
            if ((year != null)) {
                yearParameter = new ObjectParameter("Year", year);
            }
            else {
                yearParameter = new ObjectParameter("Year", typeof(string));
            }
            ObjectParameter carrierReferenceNumberParameter;
            if ((carrierReferenceNumber != null)) {
                carrierReferenceNumberParameter = new ObjectParameter("CarrierReferenceNumber", carrierReferenceNumber);
            }
            else {
                carrierReferenceNumberParameter = new ObjectParameter("CarrierReferenceNumber", typeof(string));
            }
            ObjectParameter railcarNumberParameter;
            if ((railcarNumber != null)) {
                railcarNumberParameter = new ObjectParameter("RailcarNumber", railcarNumber);
            }
            else {
                railcarNumberParameter = new ObjectParameter("RailcarNumber", typeof(string));
            }
            // RouteCode follows RailcarNumber directly here because there is no RailCarType
            // argument, so argument positions differ from the rail dispatch insert from this point
            // on.
            ObjectParameter routeCodeParameter;
            if ((routeCode != null)) {
                routeCodeParameter = new ObjectParameter("RouteCode", routeCode);
            }
            else {
                routeCodeParameter = new ObjectParameter("RouteCode", typeof(string));
            }
            // Date and Time are separate strings passed as given; nothing here joins or parses
            // them.
            ObjectParameter dateParameter;
            if ((date != null)) {
                dateParameter = new ObjectParameter("Date", date);
            }
            else {
                dateParameter = new ObjectParameter("Date", typeof(string));
            }
            ObjectParameter timeParameter;
            if ((time != null)) {
                timeParameter = new ObjectParameter("Time", time);
            }
            else {
                timeParameter = new ObjectParameter("Time", typeof(string));
            }
            // Both vehicle totals go through as text; a null total is sent as NULL, not as "0".
            ObjectParameter totalVehiclesParameter;
            if ((totalVehicles != null)) {
                totalVehiclesParameter = new ObjectParameter("TotalVehicles", totalVehicles);
            }
            else {
                totalVehiclesParameter = new ObjectParameter("TotalVehicles", typeof(string));
            }
            ObjectParameter totalGMAssignedVehiclesParameter;
            if ((totalGMAssignedVehicles != null)) {
                totalGMAssignedVehiclesParameter = new ObjectParameter("TotalGMAssignedVehicles", totalGMAssignedVehicles);
            }
            else {
                totalGMAssignedVehiclesParameter = new ObjectParameter("TotalGMAssignedVehicles", typeof(string));
            }
            ObjectParameter headerIndicatorCodeParameter;
            if ((headerIndicatorCode != null)) {
                headerIndicatorCodeParameter = new ObjectParameter("HeaderIndicatorCode", headerIndicatorCode);
            }
            else {
                headerIndicatorCodeParameter = new ObjectParameter("HeaderIndicatorCode", typeof(string));
            }
            ObjectParameter headerErrorWarningCodeParameter;
            if ((headerErrorWarningCode != null)) {
                headerErrorWarningCodeParameter = new ObjectParameter("HeaderErrorWarningCode", headerErrorWarningCode);
            }
            else {
                headerErrorWarningCodeParameter = new ObjectParameter("HeaderErrorWarningCode", typeof(string));
            }
            // The VIN is the only per-vehicle key, and a null VIN still reaches the procedure as
            // NULL.
            ObjectParameter vINParameter;
            if ((vIN != null)) {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
            ObjectParameter detailIndicatorCodeParameter;
            if ((detailIndicatorCode != null)) {
                detailIndicatorCodeParameter = new ObjectParameter("DetailIndicatorCode", detailIndicatorCode);
            }
            else {
                detailIndicatorCodeParameter = new ObjectParameter("DetailIndicatorCode", typeof(string));
            }
            // The detail error or warning code is the last field. An empty string stays empty
            // here, while a null becomes NULL.
            ObjectParameter detailErrorWarningCodeParameter;
            if ((detailErrorWarningCode != null)) {
                detailErrorWarningCodeParameter = new ObjectParameter("DetailErrorWarningCode", detailErrorWarningCode);
            }
            else {
                detailErrorWarningCodeParameter = new ObjectParameter("DetailErrorWarningCode", typeof(string));
            }
            // The fifteen parameters are passed in the same sequence as the method's arguments.
            return base.ExecuteFunction<Nullable<int>>("import_spTALRATRO906VehicleDeliveryRailACKStageInsert", actionCodeParameter, cDLCodeParameter, yearParameter, carrierReferenceNumberParameter, railcarNumberParameter, routeCodeParameter, dateParameter, timeParameter, totalVehiclesParameter, totalGMAssignedVehiclesParameter, headerIndicatorCodeParameter, headerErrorWarningCodeParameter, vINParameter, detailIndicatorCodeParameter, detailErrorWarningCodeParameter);
        }
    }
}
