/*
 * Turns typed C# arguments into Entity Framework ObjectParameter objects and runs the model's
 * function imports (stored procedures) through the inherited ExecuteFunction on this partial
 * context class. Every method follows the same path: each argument gets its own named parameter,
 * and a null argument becomes a typed parameter with no value. The parameters are then passed to
 * ExecuteFunction under the import's name, and an ObjectResult of that import's result type is
 * returned. The methods share no state except the context itself, and no method needs to be called
 * before another. Nine of the imports take vehicle, carrier and location fields and yield nullable
 * ints. One, the select by batch ID, yields rows of a generated result class.
 */
namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel {
    using System;
    using System.Data.EntityClient;
    using System.Data.Objects;
    using System.Data.Objects.DataClasses;
    using Melsabex.RALDERIA.EltaVik.EDI.Entity;
    
    
    public partial class EDIFVSCMS_Export_Entities : BaseContext {
        /// <summary>
        /// Runs export_spGMInspectionStageInsert with a vehicle's inspection and damage fields and
        /// returns the procedure's result set read as nullable ints, so a database null comes back
        /// as null rather than throwing. InspectionDate is the only typed argument and is a real
        /// DateTime?. The rest are strings passed as-is. The stored procedure runs when
        /// ExecuteFunction is called, not when the result is enumerated, and the returned
        /// ObjectResult can be enumerated only once.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spGMInspectionStageInsert(string vIN, Nullable<System.DateTime> inspectionDate, string inspectionAgency, string sCAC, string rampCode, string equipmentInitial, string equipmentNumber, string surveyType, string damageAreaCode, string damageAreaType, string damageSeverityCode) {
            // Each parameter name string must match the function import's parameter name exactly.
            // The C# argument name and its casing play no part in the binding, so renaming a
            // string here breaks the call at run time, not at compile time.
            ObjectParameter vINParameter;
            // Only null takes the typeof branch. An empty string is not null, so it goes to the
            // procedure as an empty string; for example, vIN = "" sends '' while vIN = null sends
            // a database null.
            if ((vIN != null)) {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else {
                // A null value gives no type to infer. The typeof(string) form declares the
                // parameter's type and leaves its value null, so the procedure receives a database
                // null for VIN.
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
            ObjectParameter inspectionDateParameter;
            // Boxing a DateTime? that has a value yields a plain boxed DateTime, so this branch
            // and the else branch both declare the parameter as DateTime. The only difference is
            // whether a value is carried.
            if ((inspectionDate.HasValue == true)) {
                inspectionDateParameter = new ObjectParameter("InspectionDate", inspectionDate);
            }
            else {
                // With no value, the type must be stated explicitly; typeof(System.DateTime) keeps
                // the parameter's type the same as in the value branch, so the import sees a
                // consistent signature either way.
                inspectionDateParameter = new ObjectParameter("InspectionDate", typeof(System.DateTime));
            }
            // From here to DamageSeverityCode, every argument is a string with the same
            // null-to-typed-null rule. No trimming, length check or format check is done, so
            // whatever the caller passes reaches the procedure unchanged.
            ObjectParameter inspectionAgencyParameter;
            if ((inspectionAgency != null)) {
                inspectionAgencyParameter = new ObjectParameter("InspectionAgency", inspectionAgency);
            }
            else {
                inspectionAgencyParameter = new ObjectParameter("InspectionAgency", typeof(string));
            }
            ObjectParameter sCACParameter;
            if ((sCAC != null)) {
                sCACParameter = new ObjectParameter("SCAC", sCAC);
            }
            else {
                sCACParameter = new ObjectParameter("SCAC", typeof(string));
            }
            ObjectParameter rampCodeParameter;
            if ((rampCode != null)) {
                rampCodeParameter = new ObjectParameter("RampCode", rampCode);
            }
            else {
                rampCodeParameter = new ObjectParameter("RampCode", typeof(string));
            }
            ObjectParameter equipmentInitialParameter;
            if ((equipmentInitial != null)) {
                equipmentInitialParameter = new ObjectParameter("EquipmentInitial", equipmentInitial);
            }
            else {
                equipmentInitialParameter = new ObjectParameter("EquipmentInitial", typeof(string));
            }
            ObjectParameter equipmentNumberParameter;
            if ((equipmentNumber != null)) {
                equipmentNumberParameter = new ObjectParameter("EquipmentNumber", equipmentNumber);
            }
            else {
                equipmentNumberParameter = new ObjectParameter("EquipmentNumber", typeof(string));
            }
            ObjectParameter surveyTypeParameter;
            if ((surveyType != null)) {
                surveyTypeParameter = new ObjectParameter("SurveyType", surveyType);
            }
            else {
                surveyTypeParameter = new ObjectParameter("SurveyType", typeof(string));
            }
            ObjectParameter damageAreaCodeParameter;
            if ((damageAreaCode != null)) {
                damageAreaCodeParameter = new ObjectParameter("DamageAreaCode", damageAreaCode);
            }
            else {
                damageAreaCodeParameter = new ObjectParameter("DamageAreaCode", typeof(string));
            }
            ObjectParameter damageAreaTypeParameter;
            if ((damageAreaType != null)) {
                damageAreaTypeParameter = new ObjectParameter("DamageAreaType", damageAreaType);
            }
            else {
                damageAreaTypeParameter = new ObjectParameter("DamageAreaType", typeof(string));
            }
            ObjectParameter damageSeverityCodeParameter;
            if ((damageSeverityCode != null)) {
                damageSeverityCodeParameter = new ObjectParameter("DamageSeverityCode", damageSeverityCode);
            }
            else {
                damageSeverityCodeParameter = new ObjectParameter("DamageSeverityCode", typeof(string));
            }
            // The parameter list here follows the method's signature order. Dropping one parameter
            // or misspelling its name makes the call fail against the function import. Any error
            // the procedure raises surfaces from this call, not from later enumeration.
            return base.ExecuteFunction<Nullable<int>>("export_spGMInspectionStageInsert", vINParameter, inspectionDateParameter, inspectionAgencyParameter, sCACParameter, rampCodeParameter, equipmentInitialParameter, equipmentNumberParameter, surveyTypeParameter, damageAreaCodeParameter, damageAreaTypeParameter, damageSeverityCodeParameter);
        }
        
        /// <summary>
        /// Runs export_spGMInspectionStageSelectByEDIBatchID with a single batch ID and returns
        /// rows as the generated export_spGMInspectionStageSelectByEDIBatchID_Result type. Unlike
        /// the insert methods, each row is a complex result object rather than a single int. The
        /// rows are read from an open data reader, so the result should be enumerated or disposed
        /// before the context is reused for another command.
        /// </summary>
        public ObjectResult<export_spGMInspectionStageSelectByEDIBatchID_Result> export_spGMInspectionStageSelectByEDIBatchID(Nullable<int> eDIBatchID) {
            ObjectParameter eDIBatchIDParameter;
            // When eDIBatchID has a value, the boxed value is a plain int. For example, 42 becomes
            // an int parameter holding 42.
            if ((eDIBatchID.HasValue == true)) {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", eDIBatchID);
            }
            else {
                // A null batch ID still sends a parameter typed as int with a null value. Which
                // rows the procedure returns for a null ID is decided by the procedure, not by
                // this method.
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", typeof(int));
            }
            // The generic type argument must match the import's declared return type. Asking for a
            // different type here would fail when results are materialized.
            return base.ExecuteFunction<export_spGMInspectionStageSelectByEDIBatchID_Result>("export_spGMInspectionStageSelectByEDIBatchID", eDIBatchIDParameter);
        }
        
        /// <summary>
        /// Runs export_spTALRATRO900VehicleReceiptStageInsert with a vehicle receipt's fields. Date
        /// and Time are strings, passed unparsed in whatever format the caller builds. PublishDate
        /// is the one typed DateTime? argument. Null rules are the same as in every other method:
        /// null becomes a typed database null, and anything else is sent as given.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spTALRATRO900VehicleReceiptStageInsert(string actionCode, string vIN, string cDLCode, string receivingSCAC, string date, string time, string bayingLocation, string freightBillNumber, Nullable<System.DateTime> publishDate) {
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
            // Date is declared as a string, not a DateTime, so a value such as "20240131" or
            // "01/31/2024" reaches the procedure as text. Interpreting it is left to the database
            // side.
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
            // BayingLocation and FreightBillNumber are free strings; an empty string is kept as
            // empty and is distinguished from null.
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
            // PublishDate follows the same nullable rule as InspectionDate: a value boxes to
            // DateTime, and no value gives a DateTime-typed null. It is the only argument of this
            // method not sent as a string.
            ObjectParameter publishDateParameter;
            if ((publishDate.HasValue == true)) {
                publishDateParameter = new ObjectParameter("PublishDate", publishDate);
            }
            else {
                publishDateParameter = new ObjectParameter("PublishDate", typeof(System.DateTime));
            }
            // Nine parameters are passed in signature order, each named to match the TRO900
            // import.
            return base.ExecuteFunction<Nullable<int>>("export_spTALRATRO900VehicleReceiptStageInsert", actionCodeParameter, vINParameter, cDLCodeParameter, receivingSCACParameter, dateParameter, timeParameter, bayingLocationParameter, freightBillNumberParameter, publishDateParameter);
        }
        
        /// <summary>
        /// Runs export_spTALRATRO901VehicleDispatchRailStageInsert for one vehicle on a rail
        /// dispatch. Every one of its fifteen arguments is a string, including Year, Date, Time and
        /// both vehicle totals. Callers therefore format numbers and dates as text before the call,
        /// and no conversion or range check happens here.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spTALRATRO901VehicleDispatchRailStageInsert(string actionCode, string cDLCode, string year, string carrierReferenceNumber, string railcarNumber, string railCarType, string routeCode, string date, string time, string totalVehicles, string totalGMAssignedVehicles, string vIN, string vehiclePosition, string carrierRouteOverrideIndicator, string freightBillNumber) {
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
            // Year is a string. A value like "2024" is sent as text, and a null goes out as a
            // string-typed database null, not as a numeric null.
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
            // TotalVehicles and TotalGMAssignedVehicles are counts held as strings. For example,
            // totalVehicles = "12" is sent as the text "12", and nothing here checks that the two
            // totals agree or that either is numeric.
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
            // VIN comes after the totals in this signature, unlike the TRO900 method where it is
            // second. Parameters bind by name, so position in the list matters only for keeping
            // the call readable against the signature.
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
            // CarrierRouteOverrideIndicator is a string flag passed unchanged. Its accepted values
            // are defined by the procedure, not checked here.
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
            // Fifteen parameters are passed; an argument left null still sends a named parameter,
            // so the import always receives its full parameter set.
            return base.ExecuteFunction<Nullable<int>>("export_spTALRATRO901VehicleDispatchRailStageInsert", actionCodeParameter, cDLCodeParameter, yearParameter, carrierReferenceNumberParameter, railcarNumberParameter, railCarTypeParameter, routeCodeParameter, dateParameter, timeParameter, totalVehiclesParameter, totalGMAssignedVehiclesParameter, vINParameter, vehiclePositionParameter, carrierRouteOverrideIndicatorParameter, freightBillNumberParameter);
        }
        
        /// <summary>
        /// Runs export_spTALRATRO902VehicleDispatchTruckStageInsert, the widest call here with
        /// nineteen string arguments describing a truck dispatch, the vehicle and its destination.
        /// As in the rail dispatch method, totals, dates and times are plain strings. Each null
        /// argument becomes a string-typed database null, and each other value is sent untouched.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spTALRATRO902VehicleDispatchTruckStageInsert(string actionCode, string cDLCode, string dispatchingSCAC, string loadNumber, string tractorIdentifierOrContainerNumber, string trailerIdentifier, string date, string time, string totalVehicles, string totalGMAssignedVehicles, string sCACCode, string payDeliveringCarrierIndicator, string vIN, string destinationCDL, string sellingDivision, string dealerCode, string carrierConvenienceDestination, string freightBillNumber, string carrierRouteOverrideIndicator) {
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
            // The import parameter TractorIdentifierOrContainerNumber holds one string; the method
            // does not check which of the two kinds of identifier was given.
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
            // SCACCode is a separate parameter from DispatchingSCAC; the two are bound
            // independently by name, and passing the same value to both is allowed.
            ObjectParameter sCACCodeParameter;
            if ((sCACCode != null)) {
                sCACCodeParameter = new ObjectParameter("SCACCode", sCACCode);
            }
            else {
                sCACCodeParameter = new ObjectParameter("SCACCode", typeof(string));
            }
            ObjectParameter payDeliveringCarrierIndicatorParameter;
            if ((payDeliveringCarrierIndicator != null)) {
                payDeliveringCarrierIndicatorParameter = new ObjectParameter("PayDeliveringCarrierIndicator", payDeliveringCarrierIndicator);
            }
            else {
                payDeliveringCarrierIndicatorParameter = new ObjectParameter("PayDeliveringCarrierIndicator", typeof(string));
            }
            ObjectParameter vINParameter;
            if ((vIN != null)) {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
            // DestinationCDL, SellingDivision, DealerCode and CarrierConvenienceDestination follow
            // the same null rule and carry no validation.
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
            // Here CarrierRouteOverrideIndicator is the last argument, after FreightBillNumber,
            // the reverse of the rail dispatch method's order. Callers passing positional
            // arguments must follow each method's own signature.
            ObjectParameter carrierRouteOverrideIndicatorParameter;
            if ((carrierRouteOverrideIndicator != null)) {
                carrierRouteOverrideIndicatorParameter = new ObjectParameter("CarrierRouteOverrideIndicator", carrierRouteOverrideIndicator);
            }
            else {
                carrierRouteOverrideIndicatorParameter = new ObjectParameter("CarrierRouteOverrideIndicator", typeof(string));
            }
            // All nineteen parameters go to the TRO902 import by name; a misspelled name string
            // would surface only when this line runs.
            return base.ExecuteFunction<Nullable<int>>("export_spTALRATRO902VehicleDispatchTruckStageInsert", actionCodeParameter, cDLCodeParameter, dispatchingSCACParameter, loadNumberParameter, tractorIdentifierOrContainerNumberParameter, trailerIdentifierParameter, dateParameter, timeParameter, totalVehiclesParameter, totalGMAssignedVehiclesParameter, sCACCodeParameter, payDeliveringCarrierIndicatorParameter, vINParameter, destinationCDLParameter, sellingDivisionParameter, dealerCodeParameter, carrierConvenienceDestinationParameter, freightBillNumberParameter, carrierRouteOverrideIndicatorParameter);
        }
        
        /// <summary>
        /// Runs export_spTALRATRO906VehicleDeliveryRailStageInsert. Its arguments match the first
        /// twelve of the rail dispatch method, from actionCode through vIN, without
        /// vehiclePosition, the route override indicator or freightBillNumber. Every argument is a
        /// string.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spTALRATRO906VehicleDeliveryRailStageInsert(string actionCode, string cDLCode, string year, string carrierReferenceNumber, string railcarNumber, string railCarType, string routeCode, string date, string time, string totalVehicles, string totalGMAssignedVehicles, string vIN) {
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
            // The totals are again strings; for example, "0" and null differ, since "0" is sent as
            // the text "0" and null as a database null.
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
            ObjectParameter vINParameter;
            if ((vIN != null)) {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
            // Twelve parameters are sent in signature order; the result is read as nullable ints
            // like the other insert methods.
            return base.ExecuteFunction<Nullable<int>>("export_spTALRATRO906VehicleDeliveryRailStageInsert", actionCodeParameter, cDLCodeParameter, yearParameter, carrierReferenceNumberParameter, railcarNumberParameter, railCarTypeParameter, routeCodeParameter, dateParameter, timeParameter, totalVehiclesParameter, totalGMAssignedVehiclesParameter, vINParameter);
        }
        
        /// <summary>
        /// Runs export_spTALRATRO907ReturnToPlantStageInsert with six string arguments: carrier,
        /// location, vehicle, date, time and reason code. Each null becomes a string-typed database
        /// null.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spTALRATRO907ReturnToPlantStageInsert(string sCAC, string cDL, string vIN, string date, string time, string reasonCode) {
            ObjectParameter sCACParameter;
            if ((sCAC != null)) {
                sCACParameter = new ObjectParameter("SCAC", sCAC);
            }
            else {
                sCACParameter = new ObjectParameter("SCAC", typeof(string));
            }
            // The import parameter is named "CDL" here, not "CDLCode" as in the TRO900 to TRO906
            // methods. The name string must match this import's declaration, so the two cannot be
            // swapped.
            ObjectParameter cDLParameter;
            if ((cDL != null)) {
                cDLParameter = new ObjectParameter("CDL", cDL);
            }
            else {
                cDLParameter = new ObjectParameter("CDL", typeof(string));
            }
            ObjectParameter vINParameter;
            if ((vIN != null)) {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else {
                vINParameter = new ObjectParameter("VIN", typeof(string));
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
            // ReasonCode is sent as given; which codes are valid is not checked here.
            ObjectParameter reasonCodeParameter;
            if ((reasonCode != null)) {
                reasonCodeParameter = new ObjectParameter("ReasonCode", reasonCode);
            }
            else {
                reasonCodeParameter = new ObjectParameter("ReasonCode", typeof(string));
            }
            // Six parameters are passed by name to the TRO907 import, and the nullable-int result
            // comes back unchanged to the caller.
            return base.ExecuteFunction<Nullable<int>>("export_spTALRATRO907ReturnToPlantStageInsert", sCACParameter, cDLParameter, vINParameter, dateParameter, timeParameter, reasonCodeParameter);
        }
        
        /// <summary>
        /// Runs export_spTALRATRO909VehicleEstimatedTimeOfCompletionStageInsert with thirteen
        /// string arguments covering the vehicle, order, shipping and carrier fields. Unlike the
        /// other insert methods, Date is its last parameter and it has no Time argument.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spTALRATRO909VehicleEstimatedTimeOfCompletionStageInsert(string vIN, string sellingSource, string modelYear, string orderNumber, string portOfOriginCDL, string shipLine, string vesselBookingNumber, string carrierReferenceNumber, string calendarYear, string cDL, string sCAC, string reasonCode, string date) {
            ObjectParameter vINParameter;
            if ((vIN != null)) {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
            ObjectParameter sellingSourceParameter;
            if ((sellingSource != null)) {
                sellingSourceParameter = new ObjectParameter("SellingSource", sellingSource);
            }
            else {
                sellingSourceParameter = new ObjectParameter("SellingSource", typeof(string));
            }
            // ModelYear and CalendarYear (further down) are separate string parameters. For
            // example, "2025" and "2024" are sent as two independent text values, and nothing here
            // relates or compares them.
            ObjectParameter modelYearParameter;
            if ((modelYear != null)) {
                modelYearParameter = new ObjectParameter("ModelYear", modelYear);
            }
            else {
                modelYearParameter = new ObjectParameter("ModelYear", typeof(string));
            }
            ObjectParameter orderNumberParameter;
            if ((orderNumber != null)) {
                orderNumberParameter = new ObjectParameter("OrderNumber", orderNumber);
            }
            else {
                orderNumberParameter = new ObjectParameter("OrderNumber", typeof(string));
            }
            ObjectParameter portOfOriginCDLParameter;
            if ((portOfOriginCDL != null)) {
                portOfOriginCDLParameter = new ObjectParameter("PortOfOriginCDL", portOfOriginCDL);
            }
            else {
                portOfOriginCDLParameter = new ObjectParameter("PortOfOriginCDL", typeof(string));
            }
            ObjectParameter shipLineParameter;
            if ((shipLine != null)) {
                shipLineParameter = new ObjectParameter("ShipLine", shipLine);
            }
            else {
                shipLineParameter = new ObjectParameter("ShipLine", typeof(string));
            }
            // ShipLine, VesselBookingNumber and CarrierReferenceNumber are passed as-is; empty
            // strings stay empty, and only null is turned into a database null.
            ObjectParameter vesselBookingNumberParameter;
            if ((vesselBookingNumber != null)) {
                vesselBookingNumberParameter = new ObjectParameter("VesselBookingNumber", vesselBookingNumber);
            }
            else {
                vesselBookingNumberParameter = new ObjectParameter("VesselBookingNumber", typeof(string));
            }
            ObjectParameter carrierReferenceNumberParameter;
            if ((carrierReferenceNumber != null)) {
                carrierReferenceNumberParameter = new ObjectParameter("CarrierReferenceNumber", carrierReferenceNumber);
            }
            else {
                carrierReferenceNumberParameter = new ObjectParameter("CarrierReferenceNumber", typeof(string));
            }
            ObjectParameter calendarYearParameter;
            if ((calendarYear != null)) {
                calendarYearParameter = new ObjectParameter("CalendarYear", calendarYear);
            }
            else {
                calendarYearParameter = new ObjectParameter("CalendarYear", typeof(string));
            }
            ObjectParameter cDLParameter;
            if ((cDL != null)) {
                cDLParameter = new ObjectParameter("CDL", cDL);
            }
            else {
                cDLParameter = new ObjectParameter("CDL", typeof(string));
            }
            ObjectParameter sCACParameter;
            if ((sCAC != null)) {
                sCACParameter = new ObjectParameter("SCAC", sCAC);
            }
            else {
                sCACParameter = new ObjectParameter("SCAC", typeof(string));
            }
            ObjectParameter reasonCodeParameter;
            if ((reasonCode != null)) {
                reasonCodeParameter = new ObjectParameter("ReasonCode", reasonCode);
            }
            else {
                reasonCodeParameter = new ObjectParameter("ReasonCode", typeof(string));
            }
            // Date is a string, as in the TRO900 to TRO907 methods, so its format is whatever the
            // caller supplies.
            ObjectParameter dateParameter;
            if ((date != null)) {
                dateParameter = new ObjectParameter("Date", date);
            }
            else {
                dateParameter = new ObjectParameter("Date", typeof(string));
            }
            // Thirteen parameters bind by name to the TRO909 import. As with every method here,
            // ObjectResult is single-pass, so callers that need the values more than once should
            // copy them into a list first.
            return base.ExecuteFunction<Nullable<int>>("export_spTALRATRO909VehicleEstimatedTimeOfCompletionStageInsert", vINParameter, sellingSourceParameter, modelYearParameter, orderNumberParameter, portOfOriginCDLParameter, shipLineParameter, vesselBookingNumberParameter, carrierReferenceNumberParameter, calendarYearParameter, cDLParameter, sCACParameter, reasonCodeParameter, dateParameter);
        }
    }
}
