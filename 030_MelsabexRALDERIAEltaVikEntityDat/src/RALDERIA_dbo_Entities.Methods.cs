/*
 * Exposes a set of database stored procedures as typed methods on the RALDERIA_dbo_Entities
 * context. Each method builds one ObjectParameter per argument and names it after the procedure's
 * parameter. It then calls the inherited ExecuteFunction with a function name equal to the
 * method's own name and returns the ObjectResult unchanged. A null argument becomes a parameter
 * that carries only a CLR type and no value, so the procedure receives a database NULL. The
 * methods share no state beyond the context itself and can be called in any order.
 */
namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    using System;
    using System.Data.Common;
    using System.Data.Metadata.Edm;
    using System.Data.Objects;
    using System.Data.Objects.DataClasses;
    using Melsabex.RALDERIA.EltaVik.Entity;


    #region Contexts
    
    public partial class RALDERIA_dbo_Entities : BaseContext
    {
        #region Function Imports
        /// <summary>
        /// Looks up rows for one location id. The single argument goes through the
        /// null-to-typed-parameter pattern described below, and the result rows are materialized as
        /// spLocationLookupComboItemByValue_Result.
        /// </summary>
        public ObjectResult<spLocationLookupComboItemByValue_Result> spLocationLookupComboItemByValue(Nullable<int> locationID)
        {
            // ObjectParameter(name, value) infers its type from the value, which is impossible for
            // null, so the null case uses the type-only constructor. For example, locationID = 42
            // gives an Int32 parameter holding 42, while locationID = null gives an Int32
            // parameter whose Value is null and is sent as NULL.
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            // ExecuteFunction runs the procedure and returns a single-pass ObjectResult.
            // Enumerating it a second time throws, so callers that need the rows twice should copy
            // them into a list first.
            return ExecuteFunction<spLocationLookupComboItemByValue_Result>("spLocationLookupComboItemByValue", locationIDParameter);
        }
    
        /// <summary>
        /// Sends six parameters (two flags, a text filter, a user id and a start/end index pair).
        /// How the two indexes bound the returned rows is decided inside the procedure; this method
        /// passes them through unchecked, so start greater than end is not rejected here.
        /// </summary>
        public ObjectResult<spLocationLookupComboItemsByFilter_Result> spLocationLookupComboItemsByFilter(Nullable<int> userID, Nullable<bool> showDealers, Nullable<bool> showInactive, string filter, Nullable<int> startIndex, Nullable<int> endIndex)
        {
            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));
    
            var showDealersParameter = showDealers.HasValue ?
                new ObjectParameter("ShowDealers", showDealers) :
                new ObjectParameter("ShowDealers", typeof(bool));
    
            var showInactiveParameter = showInactive.HasValue ?
                new ObjectParameter("ShowInactive", showInactive) :
                new ObjectParameter("ShowInactive", typeof(bool));
    
            // Reference-type arguments are tested only against null. An empty string "" is
            // therefore passed as an empty string value rather than NULL, and the procedure may
            // treat the two differently.
            var filterParameter = filter != null ?
                new ObjectParameter("Filter", filter) :
                new ObjectParameter("Filter", typeof(string));
    
            var startIndexParameter = startIndex.HasValue ?
                new ObjectParameter("StartIndex", startIndex) :
                new ObjectParameter("StartIndex", typeof(int));
    
            var endIndexParameter = endIndex.HasValue ?
                new ObjectParameter("EndIndex", endIndex) :
                new ObjectParameter("EndIndex", typeof(int));
    
            return ExecuteFunction<spLocationLookupComboItemsByFilter_Result>("spLocationLookupComboItemsByFilter", userIDParameter, showDealersParameter, showInactiveParameter, filterParameter, startIndexParameter, endIndexParameter);
        }
    
        /// <summary>
        /// Takes no arguments, so ExecuteFunction receives only the function name and an empty
        /// parameter list.
        /// </summary>
        public ObjectResult<spCustomerOptionActionSelect_Result> spCustomerOptionActionSelect()
        {
            return ExecuteFunction<spCustomerOptionActionSelect_Result>("spCustomerOptionActionSelect");
        }
    
        /// <summary>
        /// The parameter names here are camelCase, unlike the PascalCase names elsewhere in this
        /// class. Each name must match the function import's parameter name exactly, so renaming
        /// one side without the other breaks the call. The six string arguments are passed as-is,
        /// with no parsing or validation of their contents.
        /// </summary>
        public ObjectResult<spEstimatedDealerDelivery_Result> spEstimatedDealerDelivery(Nullable<global::System.DateTime> rangeStart, Nullable<global::System.DateTime> rangeEnd, string customerIds, string countryIdsToDestination, string transportationModeIdsToDestination, string countryIdsDealer, string transportationModeIdsToDealer, string locationTypeIdsToDestination)
        {
            // Nullable DateTime follows the same pattern as the integer arguments: a missing bound
            // becomes a DateTime-typed NULL, not DateTime.MinValue.
            var rangeStartParameter = rangeStart.HasValue ?
                new ObjectParameter("rangeStart", rangeStart) :
                new ObjectParameter("rangeStart", typeof(global::System.DateTime));
    
            var rangeEndParameter = rangeEnd.HasValue ?
                new ObjectParameter("rangeEnd", rangeEnd) :
                new ObjectParameter("rangeEnd", typeof(global::System.DateTime));
    
            var customerIdsParameter = customerIds != null ?
                new ObjectParameter("customerIds", customerIds) :
                new ObjectParameter("customerIds", typeof(string));
    
            var countryIdsToDestinationParameter = countryIdsToDestination != null ?
                new ObjectParameter("countryIdsToDestination", countryIdsToDestination) :
                new ObjectParameter("countryIdsToDestination", typeof(string));
    
            var transportationModeIdsToDestinationParameter = transportationModeIdsToDestination != null ?
                new ObjectParameter("transportationModeIdsToDestination", transportationModeIdsToDestination) :
                new ObjectParameter("transportationModeIdsToDestination", typeof(string));
    
            var countryIdsDealerParameter = countryIdsDealer != null ?
                new ObjectParameter("countryIdsDealer", countryIdsDealer) :
                new ObjectParameter("countryIdsDealer", typeof(string));
    
            var transportationModeIdsToDealerParameter = transportationModeIdsToDealer != null ?
                new ObjectParameter("transportationModeIdsToDealer", transportationModeIdsToDealer) :
                new ObjectParameter("transportationModeIdsToDealer", typeof(string));
    
            var locationTypeIdsToDestinationParameter = locationTypeIdsToDestination != null ?
                new ObjectParameter("locationTypeIdsToDestination", locationTypeIdsToDestination) :
                new ObjectParameter("locationTypeIdsToDestination", typeof(string));
    
            return ExecuteFunction<spEstimatedDealerDelivery_Result>("spEstimatedDealerDelivery", rangeStartParameter, rangeEndParameter, customerIdsParameter, countryIdsToDestinationParameter, transportationModeIdsToDestinationParameter, countryIdsDealerParameter, transportationModeIdsToDealerParameter, locationTypeIdsToDestinationParameter);
        }
    
        /// <summary>
        /// Passes a vehicle identification string unchanged; no trimming, length check or case
        /// folding happens before it reaches the procedure.
        /// </summary>
        public ObjectResult<spVinDetailSelectByVINNumber_Result> spVinDetailSelectByVINNumber(string vINNumber)
        {
            var vINNumberParameter = vINNumber != null ?
                new ObjectParameter("VINNumber", vINNumber) :
                new ObjectParameter("VINNumber", typeof(string));
    
            return ExecuteFunction<spVinDetailSelectByVINNumber_Result>("spVinDetailSelectByVINNumber", vINNumberParameter);
        }
    
        /// <summary>
        /// The parameter name is WholeVin, which differs from the VINNumber and VIN names used by
        /// neighbouring methods. The procedure's own parameter name is what must match.
        /// </summary>
        public ObjectResult<spVehicleHoldCodeFetchHistoryByVIN_Result> spVehicleHoldCodeFetchHistoryByVIN(string wholeVin)
        {
            var wholeVinParameter = wholeVin != null ?
                new ObjectParameter("WholeVin", wholeVin) :
                new ObjectParameter("WholeVin", typeof(string));
    
            return ExecuteFunction<spVehicleHoldCodeFetchHistoryByVIN_Result>("spVehicleHoldCodeFetchHistoryByVIN", wholeVinParameter);
        }
    
        /// <summary>
        /// Same single-string pattern as the two methods above, with the parameter named VIN.
        /// </summary>
        public ObjectResult<spAllocationSelectByVIN_Result> spAllocationSelectByVIN(string vIN)
        {
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
    
            return ExecuteFunction<spAllocationSelectByVIN_Result>("spAllocationSelectByVIN", vINParameter);
        }
    
        /// <summary>
        /// Returns a scalar column rather than a complex type. Each element is a nullable int, so a
        /// row whose value is NULL yields null rather than 0, and an empty result means no row came
        /// back at all.
        /// </summary>
        public ObjectResult<Nullable<int>> spVehicleIDByWholeVIN(string wholeVin)
        {
            var wholeVinParameter = wholeVin != null ?
                new ObjectParameter("WholeVin", wholeVin) :
                new ObjectParameter("WholeVin", typeof(string));
    
            return ExecuteFunction<Nullable<int>>("spVehicleIDByWholeVIN", wholeVinParameter);
        }
    
        /// <summary>
        /// Takes a vehicle id, such as one obtained from spVehicleIDByWholeVIN. A null id is sent
        /// as NULL instead of throwing here.
        /// </summary>
        public ObjectResult<spVehicleEventHistorybyVehicleID_Result> spVehicleEventHistorybyVehicleID(Nullable<int> vehicleID)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));
    
            return ExecuteFunction<spVehicleEventHistorybyVehicleID_Result>("spVehicleEventHistorybyVehicleID", vehicleIDParameter);
        }
    
        /// <summary>
        /// Both ids are optional at this layer. Either can be null independently, giving four
        /// possible combinations that the procedure must handle.
        /// </summary>
        public ObjectResult<spManufacturerSelectByCustomerIDUserPrivilege_Result> spManufacturerSelectByCustomerIDUserPrivilege(Nullable<int> userID, Nullable<int> customerID)
        {
            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));
    
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            return ExecuteFunction<spManufacturerSelectByCustomerIDUserPrivilege_Result>("spManufacturerSelectByCustomerIDUserPrivilege", userIDParameter, customerIDParameter);
        }
    
        /// <summary>
        /// Single optional location id sent as an Int32 parameter.
        /// </summary>
        public ObjectResult<spNextDestinationLocationSelectByLocationID_Result> spNextDestinationLocationSelectByLocationID(Nullable<int> locationID)
        {
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            return ExecuteFunction<spNextDestinationLocationSelectByLocationID_Result>("spNextDestinationLocationSelectByLocationID", locationIDParameter);
        }
    
        /// <summary>
        /// The result element type is nullable decimal even though every input is an int, so
        /// callers converting the returned value to an int id must cast it explicitly.
        /// </summary>
        public ObjectResult<Nullable<decimal>> spVehicleNextDestinationLocationInsert(Nullable<int> vehicleEventID, Nullable<int> vehicleID, Nullable<int> destinationLocationID, Nullable<int> carrierID)
        {
            var vehicleEventIDParameter = vehicleEventID.HasValue ?
                new ObjectParameter("VehicleEventID", vehicleEventID) :
                new ObjectParameter("VehicleEventID", typeof(int));
    
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));
    
            var destinationLocationIDParameter = destinationLocationID.HasValue ?
                new ObjectParameter("DestinationLocationID", destinationLocationID) :
                new ObjectParameter("DestinationLocationID", typeof(int));
    
            var carrierIDParameter = carrierID.HasValue ?
                new ObjectParameter("CarrierID", carrierID) :
                new ObjectParameter("CarrierID", typeof(int));
    
            return ExecuteFunction<Nullable<decimal>>("spVehicleNextDestinationLocationInsert", vehicleEventIDParameter, vehicleIDParameter, destinationLocationIDParameter, carrierIDParameter);
        }
    
        /// <summary>
        /// Combines a string and an optional date. A null date is sent as NULL with DateTime type,
        /// and an empty string stays an empty string.
        /// </summary>
        public ObjectResult<spLoadRailSelectByTransportationName1DepartureDate_Result> spLoadRailSelectByTransportationName1DepartureDate(string transportationName1, Nullable<global::System.DateTime> departureDate)
        {
            var transportationName1Parameter = transportationName1 != null ?
                new ObjectParameter("TransportationName1", transportationName1) :
                new ObjectParameter("TransportationName1", typeof(string));
    
            var departureDateParameter = departureDate.HasValue ?
                new ObjectParameter("DepartureDate", departureDate) :
                new ObjectParameter("DepartureDate", typeof(global::System.DateTime));
    
            return ExecuteFunction<spLoadRailSelectByTransportationName1DepartureDate_Result>("spLoadRailSelectByTransportationName1DepartureDate", transportationName1Parameter, departureDateParameter);
        }
    
        /// <summary>
        /// The widest call in this class, with eleven parameters. Each is built independently, so
        /// any subset may be null. The parameter name CasperSoruceID is spelled as it stands and
        /// must keep that exact spelling to match the function import.
        /// </summary>
        public ObjectResult<Nullable<int>> spVehicleProofOfDeliveryInsert(Nullable<int> vehicleID, Nullable<int> vehicleEventID, byte[] signature, string recipientName, Nullable<int> locationID, Nullable<int> destinationLocationID, Nullable<int> carrierID, Nullable<global::System.DateTime> scanDate, Nullable<int> originLocationID, Nullable<int> casperSoruceID, string emailAddress)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));
    
            var vehicleEventIDParameter = vehicleEventID.HasValue ?
                new ObjectParameter("VehicleEventID", vehicleEventID) :
                new ObjectParameter("VehicleEventID", typeof(int));
    
            // A byte array is a reference type, so only null maps to NULL. A zero-length array is
            // sent as an empty binary value, not as NULL.
            var signatureParameter = signature != null ?
                new ObjectParameter("Signature", signature) :
                new ObjectParameter("Signature", typeof(byte[]));
    
            var recipientNameParameter = recipientName != null ?
                new ObjectParameter("RecipientName", recipientName) :
                new ObjectParameter("RecipientName", typeof(string));
    
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            var destinationLocationIDParameter = destinationLocationID.HasValue ?
                new ObjectParameter("DestinationLocationID", destinationLocationID) :
                new ObjectParameter("DestinationLocationID", typeof(int));
    
            var carrierIDParameter = carrierID.HasValue ?
                new ObjectParameter("CarrierID", carrierID) :
                new ObjectParameter("CarrierID", typeof(int));
    
            // The scan date is passed exactly as given. No time-zone or Kind conversion is applied
            // before it reaches the database.
            var scanDateParameter = scanDate.HasValue ?
                new ObjectParameter("ScanDate", scanDate) :
                new ObjectParameter("ScanDate", typeof(global::System.DateTime));
    
            var originLocationIDParameter = originLocationID.HasValue ?
                new ObjectParameter("OriginLocationID", originLocationID) :
                new ObjectParameter("OriginLocationID", typeof(int));
    
            var casperSoruceIDParameter = casperSoruceID.HasValue ?
                new ObjectParameter("CasperSoruceID", casperSoruceID) :
                new ObjectParameter("CasperSoruceID", typeof(int));
    
            var emailAddressParameter = emailAddress != null ?
                new ObjectParameter("EmailAddress", emailAddress) :
                new ObjectParameter("EmailAddress", typeof(string));
    
            // The argument order in this call follows the method's parameter order. The procedure
            // returns a column typed as nullable int.
            return ExecuteFunction<Nullable<int>>("spVehicleProofOfDeliveryInsert", vehicleIDParameter, vehicleEventIDParameter, signatureParameter, recipientNameParameter, locationIDParameter, destinationLocationIDParameter, carrierIDParameter, scanDateParameter, originLocationIDParameter, casperSoruceIDParameter, emailAddressParameter);
        }
    
        /// <summary>
        /// Parameterless call whose rows are materialized as spEDIExport510Select_Result.
        /// </summary>
        public ObjectResult<spEDIExport510Select_Result> spEDIExport510Select()
        {
            return ExecuteFunction<spEDIExport510Select_Result>("spEDIExport510Select");
        }
    
        /// <summary>
        /// Returns a nullable int column rather than rows of a complex type. A null id argument
        /// still executes the procedure, with NULL as its input.
        /// </summary>
        public ObjectResult<Nullable<int>> spAccountingTransportationTransactionExportDateUpdateByID(Nullable<int> accountingTransportationTransactionID)
        {
            var accountingTransportationTransactionIDParameter = accountingTransportationTransactionID.HasValue ?
                new ObjectParameter("AccountingTransportationTransactionID", accountingTransportationTransactionID) :
                new ObjectParameter("AccountingTransportationTransactionID", typeof(int));
    
            return ExecuteFunction<Nullable<int>>("spAccountingTransportationTransactionExportDateUpdateByID", accountingTransportationTransactionIDParameter);
        }
    
        /// <summary>
        /// Parameterless fetch, and like the others it returns a result that can be enumerated only
        /// once.
        /// </summary>
        public ObjectResult<spDriveawayDestinationsFetch_Result> spDriveawayDestinationsFetch()
        {
            return ExecuteFunction<spDriveawayDestinationsFetch_Result>("spDriveawayDestinationsFetch");
        }
    
        /// <summary>
        /// Single optional vehicle id using the same Int32 pattern as
        /// spVehicleEventHistorybyVehicleID.
        /// </summary>
        public ObjectResult<spDriveawayEventsFetchByVehicleID_Result> spDriveawayEventsFetchByVehicleID(Nullable<int> vehicleID)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));
    
            return ExecuteFunction<spDriveawayEventsFetchByVehicleID_Result>("spDriveawayEventsFetchByVehicleID", vehicleIDParameter);
        }
    
        /// <summary>
        /// Builds eight parameters, seven optional ints and one plate string. Several ids share
        /// names with other procedures in this class (VehicleID, CarrierID, OriginLocationID,
        /// DestinationLocationID), but each ObjectParameter instance is created fresh for this call
        /// only.
        /// </summary>
        public ObjectResult<Nullable<int>> spDriveawayInsert(Nullable<int> vehicleID, Nullable<int> vehicleEventID, Nullable<int> eventID, Nullable<int> carrierID, Nullable<int> originLocationID, Nullable<int> destinationLocationID, string plateNumber, Nullable<int> scannerProfileID)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));
    
            var vehicleEventIDParameter = vehicleEventID.HasValue ?
                new ObjectParameter("VehicleEventID", vehicleEventID) :
                new ObjectParameter("VehicleEventID", typeof(int));
    
            var eventIDParameter = eventID.HasValue ?
                new ObjectParameter("EventID", eventID) :
                new ObjectParameter("EventID", typeof(int));
    
            var carrierIDParameter = carrierID.HasValue ?
                new ObjectParameter("CarrierID", carrierID) :
                new ObjectParameter("CarrierID", typeof(int));
    
            var originLocationIDParameter = originLocationID.HasValue ?
                new ObjectParameter("OriginLocationID", originLocationID) :
                new ObjectParameter("OriginLocationID", typeof(int));
    
            var destinationLocationIDParameter = destinationLocationID.HasValue ?
                new ObjectParameter("DestinationLocationID", destinationLocationID) :
                new ObjectParameter("DestinationLocationID", typeof(int));
    
            // As with the other string arguments, an empty plate number is not converted to NULL.
            var plateNumberParameter = plateNumber != null ?
                new ObjectParameter("PlateNumber", plateNumber) :
                new ObjectParameter("PlateNumber", typeof(string));
    
            var scannerProfileIDParameter = scannerProfileID.HasValue ?
                new ObjectParameter("ScannerProfileID", scannerProfileID) :
                new ObjectParameter("ScannerProfileID", typeof(int));
    
            // The result column is a nullable int, so a procedure that selects no row yields an
            // empty sequence rather than a null element.
            return ExecuteFunction<Nullable<int>>("spDriveawayInsert", vehicleIDParameter, vehicleEventIDParameter, eventIDParameter, carrierIDParameter, originLocationIDParameter, destinationLocationIDParameter, plateNumberParameter, scannerProfileIDParameter);
        }
    
        /// <summary>
        /// Parameterless fetch mirroring spDriveawayDestinationsFetch, with rows typed
        /// spDriveawayOriginsFetch_Result.
        /// </summary>
        public ObjectResult<spDriveawayOriginsFetch_Result> spDriveawayOriginsFetch()
        {
            return ExecuteFunction<spDriveawayOriginsFetch_Result>("spDriveawayOriginsFetch");
        }
    
        /// <summary>
        /// Scalar nullable-int result for one location id. A location that yields no row gives an
        /// empty sequence, so callers using First would throw where FirstOrDefault would return
        /// null.
        /// </summary>
        public ObjectResult<Nullable<int>> spPrivilegeIDFetchByLocationID(Nullable<int> locationID)
        {
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            return ExecuteFunction<Nullable<int>>("spPrivilegeIDFetchByLocationID", locationIDParameter);
        }
    
        /// <summary>
        /// Optional customer id sent as Int32. Passing null still runs the procedure, with NULL as
        /// the customer id.
        /// </summary>
        public ObjectResult<spFleetGetByCustomerID_Result> spFleetGetByCustomerID(Nullable<int> customerID)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            return ExecuteFunction<spFleetGetByCustomerID_Result>("spFleetGetByCustomerID", customerIDParameter);
        }
    
        /// <summary>
        /// Parameterless counterpart of spFleetGetByCustomerID, typed spFleetFetchAll_Result.
        /// </summary>
        public ObjectResult<spFleetFetchAll_Result> spFleetFetchAll()
        {
            return ExecuteFunction<spFleetFetchAll_Result>("spFleetFetchAll");
        }
    
        /// <summary>
        /// The list of vehicle identifiers travels as one string parameter. Its delimiter and
        /// format are interpreted by the procedure, and this method does not split or validate it.
        /// </summary>
        public ObjectResult<spDriveawayEventsFetchByVINList_Result> spDriveawayEventsFetchByVINList(string vINList, Nullable<int> originLocationID, Nullable<int> destinationLocationID, Nullable<global::System.DateTime> eventDate)
        {
            var vINListParameter = vINList != null ?
                new ObjectParameter("VINList", vINList) :
                new ObjectParameter("VINList", typeof(string));
    
            var originLocationIDParameter = originLocationID.HasValue ?
                new ObjectParameter("OriginLocationID", originLocationID) :
                new ObjectParameter("OriginLocationID", typeof(int));
    
            var destinationLocationIDParameter = destinationLocationID.HasValue ?
                new ObjectParameter("DestinationLocationID", destinationLocationID) :
                new ObjectParameter("DestinationLocationID", typeof(int));
    
            // An optional date filter. Null sends a DateTime-typed NULL, so the filter value is
            // absent rather than defaulted.
            var eventDateParameter = eventDate.HasValue ?
                new ObjectParameter("EventDate", eventDate) :
                new ObjectParameter("EventDate", typeof(global::System.DateTime));
    
            // The parameter order in this call matches the method's argument order: list, origin,
            // destination, date.
            return ExecuteFunction<spDriveawayEventsFetchByVINList_Result>("spDriveawayEventsFetchByVINList", vINListParameter, originLocationIDParameter, destinationLocationIDParameter, eventDateParameter);
        }

        #endregion
    }

    #endregion

}
