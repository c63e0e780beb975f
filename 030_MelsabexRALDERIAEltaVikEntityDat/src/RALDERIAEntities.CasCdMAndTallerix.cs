/*
 * Exposes stored-procedure calls on the RALDERIAEntities data-access class, grouped into cas_,
 * cdm_, tallerix_ and dbo_ regions. Every method is a one-line pass-through. It hands its
 * arguments, in the same order and unchanged, to the same-named method on one of four instance
 * members: RALDERIA_cas_Entities_Instance, RALDERIA_CdM_Entities_Instance,
 * RALDERIA_tallerix_Entities_Instance or RALDERIA_dbo_Entities_Instance. It then returns that
 * call's ObjectResult as is. Nothing here checks, defaults or converts an argument, so nulls reach
 * the callee exactly as the caller passed them. Results are Entity Framework ObjectResult
 * sequences, either of generated *_Result row types or of a single nullable scalar, and the caller
 * decides when to enumerate them.
 */
using Melsabex.RALDERIA.EltaVik.Entity;
using System;
using System.Linq;
using System.Data.Objects;
namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    /// <summary>
    /// DataAccess Layer class containing the ObjectContext to the database
    /// Use each custom stored procedure as its own method in this class
    /// </summary>
    public partial class RALDERIAEntities : IDisposable
    {
        #region cas_ Schema wrapper functions

        /// <summary>
        /// Inserts a new Vehicle Expected Hold to database table if it does not yet exist, or updates an existing Vehicle Expected Hold.
        /// </summary>
        /// <returns>VehicleExpectedHoldID</returns>
        public ObjectResult<decimal?> cas_spVehicleExpectedHoldInsert(int? vehicleID, int? productionHoldCodeID)
        {
            // The element type is decimal? rather than int?, unlike the by-code variant further
            // down, so a caller that stores the returned ID as an int has to convert it. The value
            // is usually read with FirstOrDefault(), which gives null if no row comes back.
            return RALDERIA_cas_Entities_Instance.cas_spVehicleExpectedHoldInsert(vehicleID, productionHoldCodeID);
        }

        /// <summary>
        /// Selects the ProductionHoldCodeID by the ProductionHoldCode.
        /// </summary>
        /// <returns>ProductionHoldCodeID</returns>
        public ObjectResult<int?> cas_spProductionHoldCodeIDFetchByProductionHoldCode(string productionHoldCode) 
        { 
            // This turns a hold-code string into the int? ProductionHoldCodeID that the ID-based
            // insert and fetch methods here take. An empty result read with FirstOrDefault()
            // yields null, not 0, so callers can tell "not found" apart from a real key.
            return RALDERIA_cas_Entities_Instance.cas_spProductionHoldCodeIDFetchByProductionHoldCode(productionHoldCode); 
        }

        /// <summary>
        /// Selects the VehicleProductionHoldCodeID by the VehicleID, ProductionHoldCodeID, and ProductionHoldStatusID.
        /// </summary>
        /// <returns>VehicleProductionHoldCodeID</returns>
        public ObjectResult<int?> cas_spVehicleProductionHoldCodeIDFetchByVehicleIDProductionHoldCodeID(int? vehicleID, int? productionHoldCodeID, int? productionHoldStatusID) 
        { 
            // All three arguments are int?, so the compiler cannot catch them being passed in the
            // wrong order. A swapped vehicle and status ID compiles and silently asks a different
            // question.
            return RALDERIA_cas_Entities_Instance.cas_spVehicleProductionHoldCodeIDFetchByVehicleIDProductionHoldCodeID(vehicleID, productionHoldCodeID, productionHoldStatusID); 
        }

        /// <summary>
        /// Fetches Vehicle Production Hold Codes that have yet to be sent for EDI processing.
        /// </summary>
        /// <returns>VehicleProductionHoldCodeID, ProductionHoldCode, VIN, Vehicle, ShipToID, OriginPlantLocationID, OriginPlantLocation</returns>
        public ObjectResult<cas_spVehicleProductionHoldCodeFetchUnsent_Result> cas_spVehicleProductionHoldCodeFetchUnsent() 
        { 
            // An ObjectResult can be enumerated only once, and a second foreach over it throws
            // InvalidOperationException. Call ToList() (System.Linq is imported) if the unsent
            // rows are needed more than once, for example to send them and then mark each one.
            return RALDERIA_cas_Entities_Instance.cas_spVehicleProductionHoldCodeFetchUnsent(); 
        }

        /// <summary>
        /// Updates the Vehicle Production Hold Code EDI Date Sent time
        /// </summary>
        /// <returns>VehicleProductionHoldCodeID</returns>
        public ObjectResult<int?> cas_spVehicleProductionHoldCodeUpdateEDIDateSent(int? vehicleProductionHoldCodeID) 
        { 
            // Takes the same kind of VehicleProductionHoldCodeID that appears as a column in the
            // unsent-fetch rows. A caller marking rows as sent passes each row's ID here one call
            // at a time.
            return RALDERIA_cas_Entities_Instance.cas_spVehicleProductionHoldCodeUpdateEDIDateSent(vehicleProductionHoldCodeID); 
        }

        /// <summary>
        /// Expected and Scanned On Hold Counts by Production Hold Code
        /// </summary>
        /// <returns>ProductionHoldCode, ExpectedCount, OnLotScannedCount</returns>
        public ObjectResult<cas_spVehicleExpectedAndScannedByProductionHoldCode_Result> cas_spVehicleExpectedAndScannedByProductionHoldCode(string productionHoldCode, int? originPlantLocationID) 
        { 
            // A null originPlantLocationID is passed through unchanged. What the counts cover in
            // that case is decided by the callee, not by this wrapper.
            return RALDERIA_cas_Entities_Instance.cas_spVehicleExpectedAndScannedByProductionHoldCode(productionHoldCode, originPlantLocationID); 
        }
        /// <summary>
        /// Same argument pair and order as the expected-and-scanned count method above, but it
        /// yields status-summary rows of a different generated type. Switching between the two
        /// means changing the result type the caller reads.
        /// </summary>
        public ObjectResult<cas_spProductionHoldStatusSummaryByProductionHoldCode_Result> cas_spProductionHoldStatusSummaryByProductionHoldCode(string productionHoldCode, int? originPlantLocationID) 
        { 
            return RALDERIA_cas_Entities_Instance.cas_spProductionHoldStatusSummaryByProductionHoldCode(productionHoldCode, originPlantLocationID); 
        }
        /// <summary>
        /// The parameter is called locationID even though the method name says
        /// OriginPlantLocationID. It is the same single int? forwarded positionally.
        /// </summary>
        public ObjectResult<cas_spProductionHoldCodeFetchActiveByOriginPlantLocationID_Result> cas_spProductionHoldCodeFetchActiveByOriginPlantLocationID(int? locationID) 
        { 
            return RALDERIA_cas_Entities_Instance.cas_spProductionHoldCodeFetchActiveByOriginPlantLocationID(locationID); 
        }
        /// <summary>
        /// The flag comes first here (showInactive, customerID), unlike the dbo customer-by-user
        /// method, which takes the ID first. Because bool? and int? differ, a reversed call fails
        /// to compile rather than running wrong.
        /// </summary>
        public ObjectResult<cas_spProductionHoldStatusFetchByCustomerID_Result> cas_spProductionHoldStatusFetchByCustomerID(bool? showInactive, int? customerID) 
        { 
            return RALDERIA_cas_Entities_Instance.cas_spProductionHoldStatusFetchByCustomerID(showInactive, customerID); 
        }
        /// <summary>
        /// Only a customer ID filters this fetch. Every rework-company row the callee returns for
        /// it arrives in one ObjectResult.
        /// </summary>
        public ObjectResult<cas_spReworkCompanyFetchAllByCustomerID_Result> cas_spReworkCompanyFetchAllByCustomerID(int? customerID) 
        {                    
            return RALDERIA_cas_Entities_Instance.cas_spReworkCompanyFetchAllByCustomerID(customerID); 
        }
        /// <summary>
        /// This is the code-string counterpart of the ID-based expected-hold insert at the top of
        /// the region. It saves the separate code-to-ID lookup, and it returns int? where that one
        /// returns decimal?.
        /// </summary>
        public ObjectResult<int?> cas_spVehicleExpectedHoldInsertByCode(int? vehicleID, string productionHoldCode) 
        { 
            return RALDERIA_cas_Entities_Instance.cas_spVehicleExpectedHoldInsertByCode(vehicleID, productionHoldCode); 
        }

        #endregion cas_ Schema wrapper functions

        #region cdm_ Schema wrapper functions

        /// <summary>
        /// Inserts a RouteDefinition.
        /// </summary>
        /// <returns>RouteDefinitionID</returns>
        public ObjectResult<decimal?> cdm_spRouteDefinitionInsert(String routeCode,
                                                                   String kingRoute,
                                                                   String routeDescription,
                                                                   String originPortName,
                                                                   String destinationPortName,
                                                                   Nullable<int> marketID,
                                                                   String destinationCountryCode,
                                                                   String transportationType,
                                                                   String originPortCodeHaulawayNumber,
                                                                   String originPortCode,
                                                                   String destinationRegionName,
                                                                   Nullable<int> manufacturerID,
                                                                   Nullable<int> userID,
                                                                   Nullable<int> originCarrierID)
        {
            // Fourteen arguments go across positionally, eleven of them strings. The compiler
            // cannot detect two strings in the wrong place, such as originPortName and
            // originPortCode, so the order must match the parameter list exactly. The decimal?
            // result must be converted by callers that keep IDs as int.
            return RALDERIA_CdM_Entities_Instance.cdm_spRouteDefinitionInsert(routeCode,
                                                                                 kingRoute,
                                                                                 routeDescription,
                                                                                 originPortName,
                                                                                 destinationPortName,
                                                                                 marketID,
                                                                                 destinationCountryCode,
                                                                                 transportationType,
                                                                                 originPortCodeHaulawayNumber,
                                                                                 originPortCode,
                                                                                 destinationRegionName,
                                                                                 manufacturerID,
                                                                                 userID,
                                                                                 originCarrierID);
        }

        /// <summary>
        /// Select all route code and description.
        /// </summary>
        /// <returns>RouteDefinitionID</returns>
        public ObjectResult<cdm_spRouteDefinitionSelectAll_Result> cdm_spRouteDefinitionSelectAll()
        {
            // There is no filter argument, so every row the procedure selects is returned. Despite
            // the returns tag, each element is a cdm_spRouteDefinitionSelectAll_Result row and not
            // a bare ID.
            return RALDERIA_CdM_Entities_Instance.cdm_spRouteDefinitionSelectAll();
        }

        /// <summary>
        /// Select all route code and description by ID.
        /// </summary>
        public ObjectResult<cdm_spRouteDefinitionSelectByID_Result> cdm_spRouteDefinitionSelectByID(Nullable<int> routeCodeID)
        {
            // The routeCodeID argument is forwarded as the key. A null key is passed on as null
            // rather than rejected here.
            return RALDERIA_CdM_Entities_Instance.cdm_spRouteDefinitionSelectByID(routeCodeID);
        }

        /// <summary>
        /// Soft deletes the RouteDefinition.
        /// </summary>
        /// <returns>RouteDefinitionID</returns>
        public ObjectResult<int?> cdm_spRouteDefinitionDeactivate(int? routeCodeID, int? userID, DateTime? endEffectiveDate)
        {
            // endEffectiveDate is DateTime? and forwarded untouched. A caller wanting "now" has to
            // supply that value itself, because this wrapper adds no default.
            return RALDERIA_CdM_Entities_Instance.cdm_spRouteDefinitionDeactivate(routeCodeID, userID, endEffectiveDate);
        }

        /// <summary>
        /// departureDateRangeStart and departureDateRangeEnd are both DateTime? and adjacent, so
        /// reversing them still compiles. Keep start before end as in the signature.
        /// </summary>
        public ObjectResult<cdm_spRailCarShipperValidateKeyData_Result> cdm_spRailCarShipperValidateKeyData(string railCar,
                                                                                                                   Nullable<DateTime>  departureDateRangeStart,
                                                                                                                   Nullable<DateTime>  departureDateRangeEnd,
                                                                                                                   Nullable<int> originLocationID)
        {
            return RALDERIA_CdM_Entities_Instance.cdm_spRailCarShipperValidateKeyData(railCar,
                                                                                    departureDateRangeStart,
                                                                                    departureDateRangeEnd,
                                                                                    originLocationID);
        }
        /// <summary>
        /// This fetch and the one below it reach the same kind of export-document data by different
        /// keys: a load ID here, a shipper-number string below. Each returns its own generated row
        /// type.
        /// </summary>
        public ObjectResult<cdm_spExportShippingDocumentsSelectByLoadID_Result> cdm_spExportShippingDocumentsSelectByLoadID(Nullable<int> loadID)
        {
            return RALDERIA_CdM_Entities_Instance.cdm_spExportShippingDocumentsSelectByLoadID(loadID);
        }
        
        /// <summary>
        /// The shipper number is passed as one string. The prefix/number split used by the release
        /// and count methods further down does not apply to this call.
        /// </summary>
        public ObjectResult<cdm_spExportShippingDocumentsSelectByShipperNumber_Result> cdm_spExportShippingDocumentsSelectByShipperNumber(string shipperNumber)
        {
            return RALDERIA_CdM_Entities_Instance.cdm_spExportShippingDocumentsSelectByShipperNumber(shipperNumber);
        }
              
        /// <summary>
        /// This has the same (loadID, onHold) signature as the ungrouped insert and the
        /// group/ungroup updates below. Since all four accept identical argument types, choosing
        /// the right method name is the only thing that picks the behaviour.
        /// </summary>
        public ObjectResult<int?> cdm_spExportShippingDocumentInsertDefaultByLoadID(Nullable<int> loadID, Nullable<bool> onHold)
        {
            return RALDERIA_CdM_Entities_Instance.cdm_spExportShippingDocumentInsertDefaultByLoadID(loadID, onHold);
        }

        /// <summary>
        /// This is keyed by the overwrite row's own ID. The insert further down takes a vehicleID
        /// in the first position but the same fifteen following fields in the same order.
        /// </summary>
        public ObjectResult<int?> cdm_spExportShippingDocumentOverwriteUpdateByID(Nullable<int> exportShippingDocumentOverwriteID, string dealer, string haulAwayNumber, string pedimentoType, string pedimentoNumber,
                                                                                   string transportType, string approvalInit, string rFC, string brokerCode, string destinationCountryCode, Nullable<int> userID, 
                                                                                   string sticker1, string sticker2, string sticker3, string sticker4, string sticker5)
        {
            // Eleven strings and one int? precede the five sticker strings. Every value lands
            // purely by position, so sticker1 to sticker5 must stay in order or they end up in the
            // wrong slots.
            return RALDERIA_CdM_Entities_Instance.cdm_spExportShippingDocumentOverwriteUpdateByID(exportShippingDocumentOverwriteID, dealer, haulAwayNumber, pedimentoType, pedimentoNumber,
                                                                                                transportType, approvalInit, rFC, brokerCode, destinationCountryCode, userID,
                                                                                                sticker1, sticker2, sticker3, sticker4, sticker5);
        }

        /// <summary>
        /// Only a load ID is needed. The int? element is read like the other scalar results here,
        /// usually with FirstOrDefault().
        /// </summary>
        public ObjectResult<int?> cdm_spExportShippingDocumentsSendEDIByLoadID(Nullable<int> loadID)
        {
            return RALDERIA_CdM_Entities_Instance.cdm_spExportShippingDocumentsSendEDIByLoadID(loadID);
        }

        /// <summary>
        /// The result is a row type rather than a scalar. An empty ObjectResult here means the
        /// callee found no overwrite for that vehicle, and FirstOrDefault() then returns null.
        /// </summary>
        public ObjectResult<cdm_spExportShippingDocumentOverwriteSelectMostRecentByVehicleID_Result> cdm_spExportShippingDocumentOverwriteSelectMostRecentByVehicleID(Nullable<int> vehicleID)
        {
            return RALDERIA_CdM_Entities_Instance.cdm_spExportShippingDocumentOverwriteSelectMostRecentByVehicleID(vehicleID);
        }

        /// <summary>
        /// The field list matches the update-by-ID method except that the first argument is a
        /// vehicleID. Mixing the two up compiles, because both are int?.
        /// </summary>
        public ObjectResult<int?> cdm_spExportShippingDocumentOverwriteInsert(Nullable<int> vehicleID, string dealer, string haulAwayNumber, string pedimentoType, string pedimentoNumber, string transportType, string approvalInit, string rFC, string brokerCode, string destinationCountryCode, Nullable<int> userID, string sticker1, string sticker2, string sticker3, string sticker4, string sticker5)
        {
            return RALDERIA_CdM_Entities_Instance.cdm_spExportShippingDocumentOverwriteInsert(vehicleID, dealer, haulAwayNumber, pedimentoType, pedimentoNumber, transportType, approvalInit, rFC, brokerCode, destinationCountryCode, userID, sticker1, sticker2, sticker3, sticker4, sticker5);
        }
               
        /// <summary>
        /// Both keys are int? and are forwarded as a pair exactly as given. Nothing in this wrapper
        /// checks that the overwrite ID relates to the vehicle ID.
        /// </summary>
        public ObjectResult<int?> cdm_spExportShippingDocumentUpdateOverwriteID(Nullable<int> vehicleID, Nullable<int> exportShippingDocumentOverwriteID)
        {
            return RALDERIA_CdM_Entities_Instance.cdm_spExportShippingDocumentUpdateOverwriteID(vehicleID, exportShippingDocumentOverwriteID);
        }

        /// <summary>
        /// This has the same argument list as the grouped default insert above, and only the callee
        /// differs.
        /// </summary>
        public ObjectResult<int?> cdm_spExportShippingDocumentInsertDefaultUngroupedByLoadID(Nullable<int> loadID, Nullable<bool> onHold)
        {
            return RALDERIA_CdM_Entities_Instance.cdm_spExportShippingDocumentInsertDefaultUngroupedByLoadID(loadID, onHold);
        }

        //Alter on hold only for existing export shipping documents in a load
        public ObjectResult<int?> cdm_spExportShippingDocumentUpdateGroupByLoadID(Nullable<int> loadID, Nullable<bool> onHold)
        {
            // This shares its (loadID, onHold) signature with the ungroup method below, so calling
            // the wrong one still type-checks.
            return RALDERIA_CdM_Entities_Instance.cdm_spExportShippingDocumentUpdateGroupByLoadID(loadID, onHold);
        }

        //Clear the shipper number for existing export shipping documents in a load
        public ObjectResult<int?> cdm_spExportShippingDocumentUpdateUngroupByLoadID(Nullable<int> loadID, Nullable<bool> onHold)
        {
            // onHold is forwarded here as well, even though the comment above names only the
            // shipper-number clearing.
            return RALDERIA_CdM_Entities_Instance.cdm_spExportShippingDocumentUpdateUngroupByLoadID(loadID, onHold);
        }

        
        /// <summary>
        /// Selects the VIN, TransportType, ExpNumber by specified vehicle id and tranport mode.
        /// </summary>
        public ObjectResult<spPedimentoSelectByVehicleID_Result> spPedimentoSelectByVehicleID(Nullable<int> vehicleID, string tranportMode)
        {
            // The method name lacks the cdm_ prefix, yet it calls RALDERIA_CdM_Entities_Instance.
            // Which instance member a method uses, not its name or region, decides where the call
            // goes. The parameter spelling tranportMode is forwarded as is.
            return RALDERIA_CdM_Entities_Instance.spPedimentoSelectByVehicleID(vehicleID, tranportMode);
        }

        /// <summary>
        /// This returns price rows for a vehicle. The latest-price and select-record methods
        /// further down return different generated row types for the same vehicle key.
        /// </summary>
        public ObjectResult<spVehiclePriceSelectByVehicleID_Result> spVehiclePriceSelectByVehicleID(Nullable<int> vehicleID)
        {
            return RALDERIA_CdM_Entities_Instance.spVehiclePriceSelectByVehicleID(vehicleID);
        }

        /// <summary>
        /// Transport type is passed as a free string here. Other methods in this region identify
        /// the mode by an int? transportationModeID instead.
        /// </summary>
        public ObjectResult<spRouteDefinitionsFetchByVehicleIDByTransportType_Result> spRouteDefinitionsFetchByVehicleIDByTransportType(Nullable<int> vehicleID, string transportType)
        {
            return RALDERIA_CdM_Entities_Instance.spRouteDefinitionsFetchByVehicleIDByTransportType(vehicleID, transportType);
        }

        /// <summary>
        /// locationID and transportationModeID are both int? and adjacent, so a swapped pair
        /// compiles silently. The string transportationType follows them as a separate filter.
        /// </summary>
        public ObjectResult<cdm_spExportShippingDocumentSelectMissing_Result> cdm_spExportShippingDocumentSelectMissing(Nullable<int> locationID, Nullable<int> transportationModeID, string transportationType)
        {
            return RALDERIA_CdM_Entities_Instance.cdm_spExportShippingDocumentSelectMissing(locationID, transportationModeID, transportationType);
        }


        /// <summary>
        /// Selects the latest vehicle price infomation.
        /// </summary>
        public ObjectResult<cdm_spVehiclePriceSelectLatestByVehicleID_Result> cdm_spVehiclePriceSelectLatestByVehicleID(Nullable<int> vehicleID)
        {
            // This is a vehicleID-only fetch. Callers normally take a single row from the result
            // with FirstOrDefault().
            return RALDERIA_CdM_Entities_Instance.cdm_spVehiclePriceSelectLatestByVehicleID(vehicleID);
        }


        /// <summary>
        /// Inserts the export shipping document data. 
        /// </summary>
        public ObjectResult<int?> cdm_spExportShippingDocumentInsert(Nullable<int> vehicleID, Nullable<int> vehiclePriceID, Nullable<int> pedimentoID, Nullable<DateTime> printDate, string shipperNumberPrefix, string shipperNumber, Nullable<int> exportShippingDocumentOverwriteID, Nullable<int> routeDefinitionID, Nullable<bool> eDIOnHold, Nullable<DateTime> eDIHoldReleaseDate, Nullable<DateTime> shippingDate)
        {
            // The three leading int? IDs (vehicle, price, pedimento) and the three DateTime?
            // values (printDate, eDIHoldReleaseDate, shippingDate) are each interchangeable to the
            // compiler. Keep them in this order, or dates and keys are stored in the wrong
            // columns.
            return RALDERIA_CdM_Entities_Instance.cdm_spExportShippingDocumentInsert(vehicleID, vehiclePriceID, pedimentoID, printDate, shipperNumberPrefix, shipperNumber, exportShippingDocumentOverwriteID, routeDefinitionID, eDIOnHold, eDIHoldReleaseDate, shippingDate);
        }

        /// <summary>
        /// The three strings and plantID are forwarded positionally. A null plantID reaches the
        /// callee as null.
        /// </summary>
        public ObjectResult<cdm_spPedimentoSelectByRoute_Result> cdm_spPedimentoSelectByRoute(string originPortCode, string destinationCountryCode, string transportationType, Nullable<int> plantID)
        {
            return RALDERIA_CdM_Entities_Instance.cdm_spPedimentoSelectByRoute(originPortCode, destinationCountryCode, transportationType, plantID);
        }

        /// <summary>
        /// This takes three int? keys: vehicle, location, customer. As with every same-typed run
        /// here, their order is enforced only by the parameter names at the call site.
        /// </summary>
        public ObjectResult<cdm_spExportShippingDocumentSelectNextShipperNumber_Result> cdm_spExportShippingDocumentSelectNextShipperNumber(Nullable<int> vehicleID, Nullable<int> locationID, Nullable<int> customerID)
        {
            return RALDERIA_CdM_Entities_Instance.cdm_spExportShippingDocumentSelectNextShipperNumber(vehicleID, locationID, customerID);
        }

        /// <summary>
        /// Looks up by load ID the shipper number that the prefix/number methods below take as two
        /// separate strings.
        /// </summary>
        public ObjectResult<cdm_spExportShippingDocumentSelectShipperNumberByLoadID_Result> cdm_spExportShippingDocumentSelectShipperNumberByLoadID(Nullable<int> loadID)
        {
            return RALDERIA_CdM_Entities_Instance.cdm_spExportShippingDocumentSelectShipperNumberByLoadID(loadID);
        }

        /// <summary>
        /// This has the same parameter list as the missing-documents select above. Only the method
        /// name distinguishes the unreleased query from the missing one.
        /// </summary>
        public ObjectResult<cdm_spExportShippingDocumentSelectUnreleased_Result> cdm_spExportShippingDocumentSelectUnreleased(Nullable<int> locationID, Nullable<int> transportationModeID, string transportationType)
        {
            return RALDERIA_CdM_Entities_Instance.cdm_spExportShippingDocumentSelectUnreleased(locationID, transportationModeID, transportationType);
        }

        /// <summary>
        /// shipperNumberPrefix comes before shipperNumber. Both are strings, so reversing them
        /// compiles and targets a different shipper.
        /// </summary>
        public ObjectResult<int?> cdm_spExportShippingDocumentReleaseEDIByShipper(string shipperNumberPrefix, string shipperNumber)
        {
            return RALDERIA_CdM_Entities_Instance.cdm_spExportShippingDocumentReleaseEDIByShipper(shipperNumberPrefix, shipperNumber);
        }

        /// <summary>
        /// This uses the same prefix/number pair as the release call. Read the count with
        /// FirstOrDefault(), which gives null rather than 0 when no row is returned.
        /// </summary>
        public ObjectResult<int?> cdm_spExportShippingDocumentSelectShipperCount(string shipperNumberPrefix, string shipperNumber)
        {
            return RALDERIA_CdM_Entities_Instance.cdm_spExportShippingDocumentSelectShipperCount(shipperNumberPrefix, shipperNumber);
        }

        /// <summary>
        /// Customer ID is the only filter, and the rows come back as the generated
        /// shipping-document location type.
        /// </summary>
        public ObjectResult<cdm_spCustomerLocationSelectShippingDocumentLocations_Result> cdm_spCustomerLocationSelectShippingDocumentLocations(Nullable<int> customerID)
        {
            return RALDERIA_CdM_Entities_Instance.cdm_spCustomerLocationSelectShippingDocumentLocations(customerID);
        }

        /// <summary>
        /// Unlike the missing-documents select, this one takes codes as four strings rather than
        /// int? IDs, so plant and market must be passed as their code text.
        /// </summary>
        public ObjectResult<cdm_spExportShippingDocumentSelectMissingNonLoad_Result> cdm_spExportShippingDocumentSelectMissingNonLoad(string plantCode, string marketCode, string transportationType, string productionStatus)
        {
            return RALDERIA_CdM_Entities_Instance.cdm_spExportShippingDocumentSelectMissingNonLoad(plantCode, marketCode, transportationType, productionStatus);
        }

        /// <summary>
        /// Transportation mode is a string here, not the int? transportationModeID some
        /// neighbouring methods use.
        /// </summary>
        public ObjectResult<cdm_spTalvedexShippingRouteSelect_Result> cdm_spTalvedexShippingRouteSelect(Nullable<int> vehicleID, string transportationMode)
        {
            return RALDERIA_CdM_Entities_Instance.cdm_spTalvedexShippingRouteSelect(vehicleID, transportationMode);
        }
        
        /// <summary>
        /// This is keyed by loadID, not by a document ID. The int? result is returned like the
        /// other scalar calls.
        /// </summary>
        public ObjectResult<int?> cdm_spExportShippingDocumentDelete(Nullable<int> loadID)
        {
            return RALDERIA_CdM_Entities_Instance.cdm_spExportShippingDocumentDelete(loadID);
        }

        /// <summary>
        /// Selects the price information for a vehicle ID.
        /// </summary>
        /// <returns>Vehicle Price ID</returns>
        public ObjectResult<cdm_spVehiclePriceSelectRecord_Result> cdm_spVehiclePriceSelectRecord(Nullable<int> vehicleID, Nullable<bool> action)
        {
            // The bool? action argument is forwarded unchanged. Its meaning belongs to the callee,
            // and null is passed through as null.
            return RALDERIA_CdM_Entities_Instance.cdm_spVehiclePriceSelectRecord(vehicleID, action);
        }

        /// <summary>
        /// For vehicles that have already be assigned a Vehicle Price ID and vehicles that have no value, it updates the Vehicle Price Information.
        /// </summary>
        public ObjectResult<int?> cdm_spVehiclePriceUpdateRecord(Nullable<int> vehicleID, Nullable<bool> action)
        {
            // This shares the (vehicleID, action) signature with the select-record method above.
            // The two differ only in name and in returning int? instead of rows.
            return RALDERIA_CdM_Entities_Instance.cdm_spVehiclePriceUpdateRecord(vehicleID, action);
        }

        /// <summary>
        /// There are no arguments, so whatever the procedure reports comes back in one ObjectResult
        /// that can be enumerated once.
        /// </summary>
        public ObjectResult<cdm_spYardActivityReport_Result> cdm_spYardActivityReport()
        {
            return RALDERIA_CdM_Entities_Instance.cdm_spYardActivityReport();
        }

        /// <summary>
        /// locationID precedes transportationModeID, both int?, in the same order as the
        /// shipping-document selects above.
        /// </summary>
        public ObjectResult<cdm_spVehicleSelectAwaitingDepartureByOriginLocationID_Result> cdm_spVehicleSelectAwaitingDepartureByOriginLocationID(Nullable<int> locationID, Nullable<int> transportationModeID)
        {
            return RALDERIA_CdM_Entities_Instance.cdm_spVehicleSelectAwaitingDepartureByOriginLocationID(locationID, transportationModeID);
        }

        #endregion cdm_ Schema wrapper functions

        #region tallerix_ Schema wrapper functions

        /// <summary>
        /// vehicleID and inspectionID are both int? and go positionally, so the compiler does not
        /// catch a swap.
        /// </summary>
        public ObjectResult<tallerix_sp21ReportMasterDetailsFetch_Result> tallerix_sp21ReportMasterDetailsFetch(Nullable<int> vehicleID, Nullable<int> inspectionID)
        {
            return RALDERIA_tallerix_Entities_Instance.tallerix_sp21ReportMasterDetailsFetch(vehicleID, inspectionID);
        }

        /// <summary>
        /// This is keyed by report21ID. The vehicle-ID overload below returns a different generated
        /// row type for comments.
        /// </summary>
        public ObjectResult<tallerix_spCommentsFetchByReportID_Result> tallerix_spCommentsFetchByReportID(Nullable<int> report21ID)
        {
            return RALDERIA_tallerix_Entities_Instance.tallerix_spCommentsFetchByReportID(report21ID);
        }

        /// <summary>
        /// The parameter is a vehicleID, so this can return comments without a report ID being
        /// known first.
        /// </summary>
        public ObjectResult<tallerix_spCommentsFetchByVehicleID_Result> tallerix_spCommentsFetchByVehicleID(Nullable<int> vehicleID)
        {
            return RALDERIA_tallerix_Entities_Instance.tallerix_spCommentsFetchByVehicleID(vehicleID);
        }

        /// <summary>
        /// This and the on-board fetch below take the same report21ID and differ only in the callee
        /// and in the row type returned.
        /// </summary>
        public ObjectResult<tallerix_spInYardFetchByReportID_Result> tallerix_spInYardFetchByReportID(Nullable<int> report21ID)
        {
            return RALDERIA_tallerix_Entities_Instance.tallerix_spInYardFetchByReportID(report21ID);
        }

        public ObjectResult<tallerix_spOnBoardRailFetchByReportID_Result> tallerix_spOnBoardRailFetchByReportID(Nullable<int> report21ID)
        {
            return RALDERIA_tallerix_Entities_Instance.tallerix_spOnBoardRailFetchByReportID(report21ID);
        }

        /// <summary>
        /// There are no arguments, so the full off-load company list the procedure returns comes
        /// back.
        /// </summary>
        public ObjectResult<tallerix_spLocationOffLoadCompanyFetch_Result> tallerix_spLocationOffLoadCompanyFetch()
        {
            return RALDERIA_tallerix_Entities_Instance.tallerix_spLocationOffLoadCompanyFetch();
        }

        /// <summary>
        /// This pending list and the one below take no arguments and return separate row types.
        /// </summary>
        public ObjectResult<tallerix_spFetchPendingMelsabexSignOff_Result> tallerix_spFetchPendingMelsabexSignOff()
        {
            return RALDERIA_tallerix_Entities_Instance.tallerix_spFetchPendingMelsabexSignOff();
        }

        public ObjectResult<tallerix_spFetchPendingSignOff_Result> tallerix_spFetchPendingSignOff()
        {
            return RALDERIA_tallerix_Entities_Instance.tallerix_spFetchPendingSignOff();
        }

        /// <summary>
        /// The reject call and the sign-off call below share (report21ID, signOffName, comments).
        /// Nothing but the method name separates rejecting from signing off.
        /// </summary>
        public ObjectResult<int?> tallerix_sp21ReportMasterMelsabexReject_EF(Nullable<int> report21ID, string signOffName, string comments)
        {
            return RALDERIA_tallerix_Entities_Instance.tallerix_sp21ReportMasterMelsabexReject_EF(report21ID, signOffName, comments);
        }

        public ObjectResult<int?> tallerix_sp21ReportMasterMelsabexSignOff_EF(Nullable<int> report21ID, string signOffName, string comments)
        {
            return RALDERIA_tallerix_Entities_Instance.tallerix_sp21ReportMasterMelsabexSignOff_EF(report21ID, signOffName, comments);
        }

        /// <summary>
        /// Each of the four comment/statement update methods here takes (reportID, text, userID)
        /// and returns its own generated row type. A caller switching methods must also switch the
        /// result type it reads.
        /// </summary>
        public ObjectResult<tallerix_sp21ReportMasterUpdateInYardCommentsByID_Result> tallerix_sp21ReportMasterUpdateInYardCommentsByID(Nullable<int> reportID, string comments, Nullable<int> userID)
        {
            return RALDERIA_tallerix_Entities_Instance.tallerix_sp21ReportMasterUpdateInYardCommentsByID(reportID, comments, userID);
        }

        /// <summary>
        /// The liability statement goes through as a plain string. Null and empty strings are not
        /// told apart or altered here.
        /// </summary>
        public ObjectResult<tallerix_sp21ReportMasterUpdateLiabilityStatementByID_Result> tallerix_sp21ReportMasterUpdateLiabilityStatementByID(Nullable<int> reportID, string liabilityStatement, Nullable<int> userID)
        {
            return RALDERIA_tallerix_Entities_Instance.tallerix_sp21ReportMasterUpdateLiabilityStatementByID(reportID, liabilityStatement, userID);
        }

        /// <summary>
        /// This has the same shape as the in-yard comments update above, but the callee is
        /// distinct.
        /// </summary>
        public ObjectResult<tallerix_sp21ReportMasterUpdateOnBoardCommentsByID_Result> tallerix_sp21ReportMasterUpdateOnBoardCommentsByID(Nullable<int> reportID, string comments, Nullable<int> userID)
        {
            return RALDERIA_tallerix_Entities_Instance.tallerix_sp21ReportMasterUpdateOnBoardCommentsByID(reportID, comments, userID);
        }

        /// <summary>
        /// This is the last tallerix_ method. Like the others in the region, it calls
        /// RALDERIA_tallerix_Entities_Instance.
        /// </summary>
        public ObjectResult<tallerix_sp21ReportMasterUpdatePictureCommentsByID_Result> tallerix_sp21ReportMasterUpdatePictureCommentsByID(Nullable<int> reportID, string comments, Nullable<int> userID)
        {
            return RALDERIA_tallerix_Entities_Instance.tallerix_sp21ReportMasterUpdatePictureCommentsByID(reportID, comments, userID);
        }

        #endregion tallerix_ Schema wrapper functions

        #region dbo_ Schema wrapper functions

        /// <summary>
        /// Retrieves the Prebay Usage Detail By Hour for a given LocationID
        /// </summary>
        public ObjectResult<spRPTPrebayUsageByHourlyDetail_Result> spRPTPrebayUsageByHourlyDetail(Nullable<int> locationId, Nullable<DateTime> rangeStart, Nullable<DateTime> rangeEnd)
        {
             // rangeStart and rangeEnd are DateTime? and forwarded unchanged. Keep start before
             // end, because the compiler cannot tell them apart.
             return RALDERIA_dbo_Entities_Instance.spRPTPrebayUsageByHourlyDetail(locationId, rangeStart, rangeEnd);
        }

        public ObjectResult<spCustomerSelectByCustomerID_Result> spCustomerSelectByCustomerID(Nullable<int> customerID)
        {
            return RALDERIA_dbo_Entities_Instance.spCustomerSelectByCustomerID(customerID);
        }

        /// <summary>
        /// locationID, showInactive and userID are forwarded in order, and the user ID is passed
        /// through as given.
        /// </summary>
        public ObjectResult<spLocationSelectByUserPrivilege_Result> spLocationSelectByUserPrivilege(Nullable<int> locationID, Nullable<bool> showInactive, Nullable<int> userID)
        {
            return RALDERIA_dbo_Entities_Instance.spLocationSelectByUserPrivilege(locationID, showInactive, userID);
        }

        public ObjectResult<spLocationSelectByLocationID_Result> spLocationSelectByLocationID(Nullable<int> locationID)
        {
            return RALDERIA_dbo_Entities_Instance.spLocationSelectByLocationID(locationID);
        }

        /// <summary>
        /// Here showInactive follows the ID. This is the reverse of the cas_ status fetch, which
        /// takes the flag first.
        /// </summary>
        public ObjectResult<spCustomerSelectByUserID_Result> spCustomerSelectByUserID(Nullable<int> userID, Nullable<bool> showInactive)
        {
            return RALDERIA_dbo_Entities_Instance.spCustomerSelectByUserID(userID, showInactive);
        }

        /// <summary>
        /// rowCount is Nullable&lt;short&gt;, so an int variable needs an explicit cast, and values
        /// above 32767 do not fit. Constants such as 50 convert implicitly.
        /// </summary>
        public ObjectResult<spLocationSearch_Result> spLocationSearch(string locationName, Nullable<short> rowCount, Nullable<bool> like, Nullable<bool> showInactive, Nullable<int> userID, Nullable<int> customerID)
        {
            return RALDERIA_dbo_Entities_Instance.spLocationSearch(locationName, rowCount, like, showInactive, userID, customerID);
        }

        /// <summary>
        /// distributionList is an EF ObjectParameter used to carry a value back from the callee.
        /// With EF stored-procedure results, its Value is normally readable only after the returned
        /// ObjectResult has been fully enumerated or disposed.
        /// </summary>
        public ObjectResult<spLocationAlertSelectDistributionList_Result> spLocationAlertSelectDistributionList(Nullable<int> locationID, Nullable<int> customerID, string alertTypeCode, ObjectParameter distributionList)
        {
            return RALDERIA_dbo_Entities_Instance.spLocationAlertSelectDistributionList(locationID, customerID, alertTypeCode, distributionList);
        }

        /// <summary>
        /// This takes customer ID and alert type code in that order, without a location, unlike the
        /// distribution-list call above.
        /// </summary>
        public ObjectResult<spAlertTypeNotificationOptionFetchByAlertType_Result> spAlertTypeNotificationOptionFetchByAlertType(Nullable<int> customerID, string alertTypeCode)
        {
            return RALDERIA_dbo_Entities_Instance.spAlertTypeNotificationOptionFetchByAlertType(customerID, alertTypeCode);
        }

        /// <summary>
        /// This takes the customer IDs as one string list, where the plain location search takes a
        /// single int? customerID. It also adds a showDealers flag at the end.
        /// </summary>
        public ObjectResult<spLocationSearchByCustomerIDList_Result> spLocationSearchByCustomerIDList(string locationName, Nullable<short> rowCount, Nullable<bool> like, Nullable<bool> showInactive, Nullable<int> userID, string customerIDList, Nullable<bool> showDealers)
        {
            return RALDERIA_dbo_Entities_Instance.spLocationSearchByCustomerIDList(locationName, rowCount, like, showInactive, userID, customerIDList,showDealers);
        }

        //Fetches parkzones by locationid.
        public ObjectResult<spParkZoneSelectByLocationID_Result> spParkZoneSelectByLocationID(Nullable<int> locationID)
        {
            // The location ID is the only filter, and every park-zone row for it comes back in one
            // result.
            return RALDERIA_dbo_Entities_Instance.spParkZoneSelectByLocationID(locationID);
        }
        
        //Fetches all carriers in the Carriers lookup table.
        public ObjectResult<spCarrierLookupSelectAll_Result> spCarrierLookupSelectAll()
        {
            return RALDERIA_dbo_Entities_Instance.spCarrierLookupSelectAll();
        }

        /// <summary>
        /// customerIDs is a single string. Its flag is named showActiveOnly, whereas its neighbours
        /// take showInactive, so a true value for one should not be assumed to mean the same for
        /// the other.
        /// </summary>
        public ObjectResult<spLocationSelectByUserIDCustomerIDs_Result> spLocationSelectByUserIDCustomerIDs(Nullable<int> userID, string customerIDs, Nullable<bool> showActiveOnly)
        {
            return RALDERIA_dbo_Entities_Instance.spLocationSelectByUserIDCustomerIDs(userID, customerIDs, showActiveOnly);
        }
        
        //Fetches all Transportation Modes from TransportationMode lookup table
        public ObjectResult<spTransportationModeFetchAll_Result> spTransportationModeFetchAll(Nullable<bool> enabled)
        {
            // The enabled flag is bool? and forwarded as is, including null.
            return RALDERIA_dbo_Entities_Instance.spTransportationModeFetchAll(enabled);
        }

        //Fetches an Estimated Transit Time by its ID.
        public ObjectResult<spEstimatedTransitTimeFetchByID_Result> spEstimatedTransitTimeFetchByID(Nullable<int> iD)
        {
            // The parameter is named iD as it stands. It is a single int? key.
            return RALDERIA_dbo_Entities_Instance.spEstimatedTransitTimeFetchByID(iD);
        }

        //Insert or Update a new Estimated Transit Time row
        public ObjectResult<decimal?> spEstimatedTransitTimeInsert(Nullable<int> customerID, Nullable<int> transportationModeID, Nullable<int> originID, Nullable<int> destinationID, string borderCrossingLocation, Nullable<decimal> daysFromOriginToBorder, Nullable<decimal> daysFromBorderToDestination, Nullable<decimal> daysEstimatedTransit, Nullable<int> userID, Nullable<System.DateTime> endEffectiveDate, Nullable<int> endEffectiveDateUserID, Nullable<System.DateTime> modifyDate, Nullable<int> modifiedLastByUserID, string comment)
        {
            // Fourteen positional arguments include three adjacent decimal? day counts, two int?
            // user IDs and two DateTime? values, none of which the compiler can tell apart within
            // their type. The decimal? result has to be converted by callers that keep IDs as int.
            return RALDERIA_dbo_Entities_Instance.spEstimatedTransitTimeInsert(customerID, transportationModeID, originID, destinationID, borderCrossingLocation, daysFromOriginToBorder, daysFromBorderToDestination, daysEstimatedTransit, userID, endEffectiveDate, endEffectiveDateUserID, modifyDate, modifiedLastByUserID, comment);
        }

        #endregion dbo_ Schema wrapper functions
    }

}
