/*
 * Wraps a group of stored-procedure function imports behind an Entity Framework ObjectContext
 * subclass, one public method per procedure, for the ANSI 404 rail file, Talvedex 510 and Talvedex
 * 926 export data. Every method turns its arguments into ObjectParameter objects and passes them
 * to the inherited ExecuteFunction under the procedure's name. A supplied value goes in as is; a
 * null string or an empty Nullable becomes a typed parameter with no value. The returned
 * ObjectResult comes back untouched. The methods share no state beyond the context itself, and
 * nothing here enforces an order of calls, so any sequencing across procedures is up to the
 * caller.
 */
namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    #region Contexts
    
    using System;
    using System.Data.Objects;
    using System.Data.Objects.DataClasses;
    using System.Data.EntityClient;
    using Melsabex.RALDERIA.EltaVik.EDI.Entity;
    
    public partial class EDIFVSCMS_Export_Entities : BaseContext
    {
        /// <summary>
        /// Holds the same text the parameterless constructor passes as its connection name. The
        /// constructors use the literal, not this constant, so editing the constant alone changes
        /// neither which configuration entry is read nor any constructor's behaviour.
        /// </summary>
        public const string ConnectionString = "EDIFVSCMS_Export_Entities";
        /// <summary>
        /// Holds the same text every constructor passes as the default container name. The
        /// constructors use the literal, not this constant, so renaming the container in the model
        /// means updating both the constant and all three base calls.
        /// </summary>
        public const string ContainerName = "EDIFVSCMS_Export_Entities";
    
        /// <summary>
        /// Initialize a new EDIFVSCMS_Export_Entities object using the connection string found in the 'EDIFVSCMS_Export_Entities' section of the application configuration file.
        /// </summary>
        public EDIFVSCMS_Export_Entities()
            : base("EDIFVSCMS_Export_Entities", "EDIFVSCMS_Export_Entities")
        {
            // Lazy loading is switched on in each of the three constructors. That way navigation
            // properties on entities from this context load on first access whichever constructor
            // created it. Removing it from one constructor alone would make contexts behave
            // differently depending on how they were built.
            ContextOptions.LazyLoadingEnabled = true;
        }
    
        /// <summary>
        /// Initialize a new EDIFVSCMS_Export_Entities object using the given connection string.
        /// </summary>
        public EDIFVSCMS_Export_Entities(string connectionString)
            : base(connectionString, "EDIFVSCMS_Export_Entities")
        {
            // The connectionString argument is handed to the base constructor unchanged, with only
            // the container name fixed. Lazy loading is then enabled exactly as in the
            // parameterless constructor, so both creation paths behave the same.
            ContextOptions.LazyLoadingEnabled = true;

        }
    
        /// <summary>
        /// Initialize a new EDIFVSCMS_Export_Entities object.
        /// </summary>
        public EDIFVSCMS_Export_Entities(EntityConnection connection)
            : base(connection, "EDIFVSCMS_Export_Entities")
        {
            // Uses an EntityConnection the caller already built. The context does not create one
            // of its own. Lazy loading is enabled here too, so entities load navigation properties
            // the same way as with the string-based constructors.
            ContextOptions.LazyLoadingEnabled = true;

        }
        /// <summary>
        /// Runs the procedure that returns unprocessed pre-stage rows, mapped to
        /// export_spANSI404RailFilePreStageFetchUnprocessedRows_Result. The only input is
        /// maxRetryCount, forwarded as given; any filtering by it happens inside the procedure, not
        /// here. Like any ObjectResult, the returned sequence can be enumerated only once, so copy
        /// it to a list if it must be read twice.
        /// </summary>
        public ObjectResult<export_spANSI404RailFilePreStageFetchUnprocessedRows_Result> export_spANSI404RailFilePreStageFetchUnprocessedRows(Nullable<int> maxRetryCount)
        {
            ObjectParameter maxRetryCountParameter;
    
            // This HasValue test is the pattern every method repeats for each nullable value
            // argument. A present value is wrapped directly. A missing one takes the typed branch
            // below, because a bare null would give the parameter no type from which to build the
            // database command.
            if (maxRetryCount.HasValue)
            {
                // The parameter name here is lower-case maxRetryCount, unlike the Pascal-case
                // names used elsewhere. The name must match the parameter declared on the function
                // import in the model, so it should not be renamed for consistency.
                maxRetryCountParameter = new ObjectParameter("maxRetryCount", maxRetryCount);
            }
            else
            {
                // Built with typeof(int) and no value, this parameter reaches the procedure as a
                // database null. For example, calling with maxRetryCount = null sends a null int,
                // whereas 3 sends the value 3.
                maxRetryCountParameter = new ObjectParameter("maxRetryCount", typeof(int));
            }
    
            // The string names the function import in the container, not necessarily the raw
            // database procedure. Renaming the import in the model therefore means changing this
            // literal too. The call passes a single parameter.
            return ExecuteFunction<export_spANSI404RailFilePreStageFetchUnprocessedRows_Result>("export_spANSI404RailFilePreStageFetchUnprocessedRows", maxRetryCountParameter);
        }
    
        /// <summary>
        /// Stages one vehicle record through a single procedure call with 37 arguments, covering
        /// identifiers, rail car, carrier, dates, bill of lading, dealer, and origin, destination,
        /// shipper, consignee and PF addresses. It returns the procedure's single-column nullable
        /// decimal result. Each argument is wrapped independently, so any mix of nulls is accepted
        /// and passed on.
        /// </summary>
        public ObjectResult<Nullable<decimal>> export_spANSI404RailFileStageInsert(Nullable<int> aNSI404RailFilePreStageID, string vIN, string position, string railCarPrefix, string railCarNumber, Nullable<int> loadID, string carrierCode, Nullable<System.DateTime> departureDate, string billOfLadingNumber, string dealerCode, string originCity, string originState, string destinationCity, string destinationState, string shipperName, string shipperAddress, string shipperCity, string shipperState, string shipperPostalCode, string shipperCountryCode, string consigneeName, string consigneeAddress, string consigneeCity, string consigneeState, string consigneePostalCode, string consigneeCountryCode, string pFName, string pFAddress, string pFCity, string pFState, string pFPostalCode, string pFCountryCode, string commodityCode, Nullable<int> carrierID, string originRouteCode, string destinationRouteCode, string destinationCountryCode)
        {
            ObjectParameter aNSI404RailFilePreStageIDParameter;
    
            // Value arguments (int, DateTime, decimal) are tested with HasValue. Reference
            // arguments (string) are tested against null. Both kinds fall back to a typed empty
            // parameter.
            if (aNSI404RailFilePreStageID.HasValue)
            {
                aNSI404RailFilePreStageIDParameter = new ObjectParameter("ANSI404RailFilePreStageID", aNSI404RailFilePreStageID);
            }
            else
            {
                aNSI404RailFilePreStageIDParameter = new ObjectParameter("ANSI404RailFilePreStageID", typeof(int));
            }
    
            ObjectParameter vINParameter;
    
            // Only a null string is turned into a database null. An empty string is not null, so
            // it is sent as an actual empty value. For example, a vIN of "" reaches the procedure
            // as an empty string, not as null.
            if (vIN != null)
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
    
            ObjectParameter positionParameter;
    
            if (position != null)
            {
                positionParameter = new ObjectParameter("Position", position);
            }
            else
            {
                positionParameter = new ObjectParameter("Position", typeof(string));
            }
    
            ObjectParameter railCarPrefixParameter;
    
            if (railCarPrefix != null)
            {
                railCarPrefixParameter = new ObjectParameter("RailCarPrefix", railCarPrefix);
            }
            else
            {
                railCarPrefixParameter = new ObjectParameter("RailCarPrefix", typeof(string));
            }
    
            ObjectParameter railCarNumberParameter;
    
            if (railCarNumber != null)
            {
                railCarNumberParameter = new ObjectParameter("RailCarNumber", railCarNumber);
            }
            else
            {
                railCarNumberParameter = new ObjectParameter("RailCarNumber", typeof(string));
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
    
            ObjectParameter carrierCodeParameter;
    
            if (carrierCode != null)
            {
                carrierCodeParameter = new ObjectParameter("CarrierCode", carrierCode);
            }
            else
            {
                carrierCodeParameter = new ObjectParameter("CarrierCode", typeof(string));
            }
    
            ObjectParameter departureDateParameter;
    
            if (departureDate.HasValue)
            {
                departureDateParameter = new ObjectParameter("DepartureDate", departureDate);
            }
            else
            {
                // For a missing departure date the type must be System.DateTime, not
                // Nullable<DateTime>, because the parameter carries the underlying type and the
                // missing value is expressed by leaving Value unset.
                departureDateParameter = new ObjectParameter("DepartureDate", typeof(System.DateTime));
            }
    
            ObjectParameter billOfLadingNumberParameter;
    
            if (billOfLadingNumber != null)
            {
                billOfLadingNumberParameter = new ObjectParameter("BillOfLadingNumber", billOfLadingNumber);
            }
            else
            {
                billOfLadingNumberParameter = new ObjectParameter("BillOfLadingNumber", typeof(string));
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
    
            ObjectParameter originCityParameter;
    
            if (originCity != null)
            {
                originCityParameter = new ObjectParameter("OriginCity", originCity);
            }
            else
            {
                originCityParameter = new ObjectParameter("OriginCity", typeof(string));
            }
    
            ObjectParameter originStateParameter;
    
            if (originState != null)
            {
                originStateParameter = new ObjectParameter("OriginState", originState);
            }
            else
            {
                originStateParameter = new ObjectParameter("OriginState", typeof(string));
            }
    
            ObjectParameter destinationCityParameter;
    
            if (destinationCity != null)
            {
                destinationCityParameter = new ObjectParameter("DestinationCity", destinationCity);
            }
            else
            {
                destinationCityParameter = new ObjectParameter("DestinationCity", typeof(string));
            }
    
            ObjectParameter destinationStateParameter;
    
            if (destinationState != null)
            {
                destinationStateParameter = new ObjectParameter("DestinationState", destinationState);
            }
            else
            {
                destinationStateParameter = new ObjectParameter("DestinationState", typeof(string));
            }
    
            ObjectParameter shipperNameParameter;
    
            if (shipperName != null)
            {
                shipperNameParameter = new ObjectParameter("ShipperName", shipperName);
            }
            else
            {
                shipperNameParameter = new ObjectParameter("ShipperName", typeof(string));
            }
    
            ObjectParameter shipperAddressParameter;
    
            if (shipperAddress != null)
            {
                shipperAddressParameter = new ObjectParameter("ShipperAddress", shipperAddress);
            }
            else
            {
                shipperAddressParameter = new ObjectParameter("ShipperAddress", typeof(string));
            }
    
            ObjectParameter shipperCityParameter;
    
            if (shipperCity != null)
            {
                shipperCityParameter = new ObjectParameter("ShipperCity", shipperCity);
            }
            else
            {
                shipperCityParameter = new ObjectParameter("ShipperCity", typeof(string));
            }
    
            ObjectParameter shipperStateParameter;
    
            if (shipperState != null)
            {
                shipperStateParameter = new ObjectParameter("ShipperState", shipperState);
            }
            else
            {
                shipperStateParameter = new ObjectParameter("ShipperState", typeof(string));
            }
    
            ObjectParameter shipperPostalCodeParameter;
    
            if (shipperPostalCode != null)
            {
                shipperPostalCodeParameter = new ObjectParameter("ShipperPostalCode", shipperPostalCode);
            }
            else
            {
                shipperPostalCodeParameter = new ObjectParameter("ShipperPostalCode", typeof(string));
            }
    
            ObjectParameter shipperCountryCodeParameter;
    
            if (shipperCountryCode != null)
            {
                shipperCountryCodeParameter = new ObjectParameter("ShipperCountryCode", shipperCountryCode);
            }
            else
            {
                shipperCountryCodeParameter = new ObjectParameter("ShipperCountryCode", typeof(string));
            }
    
            ObjectParameter consigneeNameParameter;
    
            if (consigneeName != null)
            {
                consigneeNameParameter = new ObjectParameter("ConsigneeName", consigneeName);
            }
            else
            {
                consigneeNameParameter = new ObjectParameter("ConsigneeName", typeof(string));
            }
    
            ObjectParameter consigneeAddressParameter;
    
            if (consigneeAddress != null)
            {
                consigneeAddressParameter = new ObjectParameter("ConsigneeAddress", consigneeAddress);
            }
            else
            {
                consigneeAddressParameter = new ObjectParameter("ConsigneeAddress", typeof(string));
            }
    
            ObjectParameter consigneeCityParameter;
    
            if (consigneeCity != null)
            {
                consigneeCityParameter = new ObjectParameter("ConsigneeCity", consigneeCity);
            }
            else
            {
                consigneeCityParameter = new ObjectParameter("ConsigneeCity", typeof(string));
            }
    
            ObjectParameter consigneeStateParameter;
    
            if (consigneeState != null)
            {
                consigneeStateParameter = new ObjectParameter("ConsigneeState", consigneeState);
            }
            else
            {
                consigneeStateParameter = new ObjectParameter("ConsigneeState", typeof(string));
            }
    
            ObjectParameter consigneePostalCodeParameter;
    
            if (consigneePostalCode != null)
            {
                consigneePostalCodeParameter = new ObjectParameter("ConsigneePostalCode", consigneePostalCode);
            }
            else
            {
                consigneePostalCodeParameter = new ObjectParameter("ConsigneePostalCode", typeof(string));
            }
    
            ObjectParameter consigneeCountryCodeParameter;
    
            if (consigneeCountryCode != null)
            {
                consigneeCountryCodeParameter = new ObjectParameter("ConsigneeCountryCode", consigneeCountryCode);
            }
            else
            {
                consigneeCountryCodeParameter = new ObjectParameter("ConsigneeCountryCode", typeof(string));
            }
    
            // The PF group of six address fields follows the same null handling as the shipper and
            // consignee groups. Each field is forwarded independently, so a partial address is
            // passed through as given.
            ObjectParameter pFNameParameter;
    
            if (pFName != null)
            {
                pFNameParameter = new ObjectParameter("PFName", pFName);
            }
            else
            {
                pFNameParameter = new ObjectParameter("PFName", typeof(string));
            }
    
            ObjectParameter pFAddressParameter;
    
            if (pFAddress != null)
            {
                pFAddressParameter = new ObjectParameter("PFAddress", pFAddress);
            }
            else
            {
                pFAddressParameter = new ObjectParameter("PFAddress", typeof(string));
            }
    
            ObjectParameter pFCityParameter;
    
            if (pFCity != null)
            {
                pFCityParameter = new ObjectParameter("PFCity", pFCity);
            }
            else
            {
                pFCityParameter = new ObjectParameter("PFCity", typeof(string));
            }
    
            ObjectParameter pFStateParameter;
    
            if (pFState != null)
            {
                pFStateParameter = new ObjectParameter("PFState", pFState);
            }
            else
            {
                pFStateParameter = new ObjectParameter("PFState", typeof(string));
            }
    
            ObjectParameter pFPostalCodeParameter;
    
            if (pFPostalCode != null)
            {
                pFPostalCodeParameter = new ObjectParameter("PFPostalCode", pFPostalCode);
            }
            else
            {
                pFPostalCodeParameter = new ObjectParameter("PFPostalCode", typeof(string));
            }
    
            ObjectParameter pFCountryCodeParameter;
    
            if (pFCountryCode != null)
            {
                pFCountryCodeParameter = new ObjectParameter("PFCountryCode", pFCountryCode);
            }
            else
            {
                pFCountryCodeParameter = new ObjectParameter("PFCountryCode", typeof(string));
            }
    
            ObjectParameter commodityCodeParameter;
    
            if (commodityCode != null)
            {
                commodityCodeParameter = new ObjectParameter("CommodityCode", commodityCode);
            }
            else
            {
                commodityCodeParameter = new ObjectParameter("CommodityCode", typeof(string));
            }
    
            ObjectParameter carrierIDParameter;
    
            // The method takes both a string carrierCode and a nullable int carrierID. Each
            // becomes its own parameter and neither is derived from the other here.
            if (carrierID.HasValue)
            {
                carrierIDParameter = new ObjectParameter("CarrierID", carrierID);
            }
            else
            {
                carrierIDParameter = new ObjectParameter("CarrierID", typeof(int));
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
    
            ObjectParameter destinationCountryCodeParameter;
    
            if (destinationCountryCode != null)
            {
                destinationCountryCodeParameter = new ObjectParameter("DestinationCountryCode", destinationCountryCode);
            }
            else
            {
                destinationCountryCodeParameter = new ObjectParameter("DestinationCountryCode", typeof(string));
            }
    
            // Parameters go to ExecuteFunction in the same order as the method's arguments. Each
            // one also carries its own name, so a maintainer adding an argument must create its
            // ObjectParameter under the function import's parameter name and include it in this
            // list, or it is never sent.
            return ExecuteFunction<Nullable<decimal>>("export_spANSI404RailFileStageInsert", aNSI404RailFilePreStageIDParameter, vINParameter, positionParameter, railCarPrefixParameter, railCarNumberParameter, loadIDParameter, carrierCodeParameter, departureDateParameter, billOfLadingNumberParameter, dealerCodeParameter, originCityParameter, originStateParameter, destinationCityParameter, destinationStateParameter, shipperNameParameter, shipperAddressParameter, shipperCityParameter, shipperStateParameter, shipperPostalCodeParameter, shipperCountryCodeParameter, consigneeNameParameter, consigneeAddressParameter, consigneeCityParameter, consigneeStateParameter, consigneePostalCodeParameter, consigneeCountryCodeParameter, pFNameParameter, pFAddressParameter, pFCityParameter, pFStateParameter, pFPostalCodeParameter, pFCountryCodeParameter, commodityCodeParameter, carrierIDParameter, originRouteCodeParameter, destinationRouteCodeParameter, destinationCountryCodeParameter);
        }
    
        /// <summary>
        /// Calls the procedure that marks one pre-stage row as staged, identified by preStageID,
        /// and returns its nullable int result. Nothing is written through the context's change
        /// tracking. The update happens only inside the procedure call.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spANSI404RailFilePrestageUpdateStagedDate(Nullable<int> preStageID)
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
    
            return ExecuteFunction<Nullable<int>>("export_spANSI404RailFilePrestageUpdateStagedDate", preStageIDParameter);
        }
    
        /// <summary>
        /// Calls the procedure that sets the processed date by load rather than by pre-stage row,
        /// so one call passes a single loadID. The lower-case parameter name loadID differs from
        /// the LoadID used by the insert method; each must match its own function import.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spANSI404RailFilePreStageUpdateProcessedDate(Nullable<int> loadID)
        {
            ObjectParameter loadIDParameter;
    
            if (loadID.HasValue)
            {
                loadIDParameter = new ObjectParameter("loadID", loadID);
            }
            else
            {
                loadIDParameter = new ObjectParameter("loadID", typeof(int));
            }
    
            return ExecuteFunction<Nullable<int>>("export_spANSI404RailFilePreStageUpdateProcessedDate", loadIDParameter);
        }
    
        /// <summary>
        /// Records an error message against one pre-stage row through the procedure, taking the
        /// row's preStageID and the message text. It returns the procedure's nullable int result.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spANSI404RailFilePrestageUpdateErrorMessage(Nullable<int> preStageID, string errorMessage)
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
    
            // A null errorMessage is sent as a typed database null, not as an empty string. For
            // example, null here and "" produce different values in the procedure.
            if (errorMessage != null)
            {
                errorMessageParameter = new ObjectParameter("ErrorMessage", errorMessage);
            }
            else
            {
                errorMessageParameter = new ObjectParameter("ErrorMessage", typeof(string));
            }
    
            return ExecuteFunction<Nullable<int>>("export_spANSI404RailFilePrestageUpdateErrorMessage", preStageIDParameter, errorMessageParameter);
        }
    
        /// <summary>
        /// Fetches staged rows for a batch as export_spANSI404RailFileStageFetchByBatchID_Result
        /// objects. With batchID null, the procedure receives a null int, and what it returns in
        /// that case depends on the procedure alone.
        /// </summary>
        public ObjectResult<export_spANSI404RailFileStageFetchByBatchID_Result> export_spANSI404RailFileStageFetchByBatchID(Nullable<int> batchID)
        {
            ObjectParameter batchIDParameter;
    
            if (batchID.HasValue)
            {
                batchIDParameter = new ObjectParameter("BatchID", batchID);
            }
            else
            {
                batchIDParameter = new ObjectParameter("BatchID", typeof(int));
            }
    
            return ExecuteFunction<export_spANSI404RailFileStageFetchByBatchID_Result>("export_spANSI404RailFileStageFetchByBatchID", batchIDParameter);
        }
    
        /// <summary>
        /// Stores one junction entry for a stage row through the procedure. The stage ID is passed
        /// as an int alongside three strings, and the result is a nullable decimal. Each string may
        /// be null independently.
        /// </summary>
        public ObjectResult<Nullable<decimal>> export_spANSI404RailFileStageRouteInfo(Nullable<int> aNSI404RailFileStageID, string junctionNumber, string carrierCode, string junctionLocationCode)
        {
            ObjectParameter aNSI404RailFileStageIDParameter;
    
            if (aNSI404RailFileStageID.HasValue)
            {
                aNSI404RailFileStageIDParameter = new ObjectParameter("ANSI404RailFileStageID", aNSI404RailFileStageID);
            }
            else
            {
                aNSI404RailFileStageIDParameter = new ObjectParameter("ANSI404RailFileStageID", typeof(int));
            }
    
            ObjectParameter junctionNumberParameter;
    
            if (junctionNumber != null)
            {
                junctionNumberParameter = new ObjectParameter("JunctionNumber", junctionNumber);
            }
            else
            {
                junctionNumberParameter = new ObjectParameter("JunctionNumber", typeof(string));
            }
    
            ObjectParameter carrierCodeParameter;
    
            if (carrierCode != null)
            {
                carrierCodeParameter = new ObjectParameter("CarrierCode", carrierCode);
            }
            else
            {
                carrierCodeParameter = new ObjectParameter("CarrierCode", typeof(string));
            }
    
            ObjectParameter junctionLocationCodeParameter;
    
            if (junctionLocationCode != null)
            {
                junctionLocationCodeParameter = new ObjectParameter("JunctionLocationCode", junctionLocationCode);
            }
            else
            {
                junctionLocationCodeParameter = new ObjectParameter("JunctionLocationCode", typeof(string));
            }
    
            // The four parameters go in the order stage ID, junction number, carrier code,
            // junction location code. That order matches the argument list, though binding is by
            // each parameter's name.
            return ExecuteFunction<Nullable<decimal>>("export_spANSI404RailFileStageRouteInfo", aNSI404RailFileStageIDParameter, junctionNumberParameter, carrierCodeParameter, junctionLocationCodeParameter);
        }
    
        /// <summary>
        /// Reads the route rows for one stage ID as export_spANSI404RailFileFetchRouteInfo_Result
        /// objects. It takes the same stage ID type that the route insert method accepts.
        /// </summary>
        public ObjectResult<export_spANSI404RailFileFetchRouteInfo_Result> export_spANSI404RailFileFetchRouteInfo(Nullable<int> aNSI404RailFileStageID)
        {
            ObjectParameter aNSI404RailFileStageIDParameter;
    
            if (aNSI404RailFileStageID.HasValue)
            {
                aNSI404RailFileStageIDParameter = new ObjectParameter("ANSI404RailFileStageID", aNSI404RailFileStageID);
            }
            else
            {
                aNSI404RailFileStageIDParameter = new ObjectParameter("ANSI404RailFileStageID", typeof(int));
            }
    
            return ExecuteFunction<export_spANSI404RailFileFetchRouteInfo_Result>("export_spANSI404RailFileFetchRouteInfo", aNSI404RailFileStageIDParameter);
        }
    
        /// <summary>
        /// Stages one Talvedex 510 record. Two nullable int IDs, several text codes, two date-times
        /// carried as strings, an invoice number and a nullable decimal bill amount are passed to
        /// the procedure, which returns a nullable decimal.
        /// </summary>
        public ObjectResult<Nullable<decimal>> export_spTalvedex510StageInsert(Nullable<int> accountingTransportationTransactionID, Nullable<int> customerID, string originSPLC, string vIN, string originRouteCode, string destinationRouteCode, string dealerCode, string pickupDateTime, string dealerDeliveredDateTime, string invoiceNumber, Nullable<decimal> billAmount)
        {
            ObjectParameter accountingTransportationTransactionIDParameter;
    
            if (accountingTransportationTransactionID.HasValue)
            {
                accountingTransportationTransactionIDParameter = new ObjectParameter("AccountingTransportationTransactionID", accountingTransportationTransactionID);
            }
            else
            {
                accountingTransportationTransactionIDParameter = new ObjectParameter("AccountingTransportationTransactionID", typeof(int));
            }
    
            ObjectParameter customerIDParameter;
    
            if (customerID.HasValue)
            {
                customerIDParameter = new ObjectParameter("CustomerID", customerID);
            }
            else
            {
                customerIDParameter = new ObjectParameter("CustomerID", typeof(int));
            }
    
            ObjectParameter originSPLCParameter;
    
            if (originSPLC != null)
            {
                originSPLCParameter = new ObjectParameter("OriginSPLC", originSPLC);
            }
            else
            {
                originSPLCParameter = new ObjectParameter("OriginSPLC", typeof(string));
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
    
            ObjectParameter dealerCodeParameter;
    
            if (dealerCode != null)
            {
                dealerCodeParameter = new ObjectParameter("DealerCode", dealerCode);
            }
            else
            {
                dealerCodeParameter = new ObjectParameter("DealerCode", typeof(string));
            }
    
            ObjectParameter pickupDateTimeParameter;
    
            // Pickup and delivered date-times arrive as strings and are sent as strings. No
            // parsing or formatting happens here, so the text must already be in whatever form the
            // procedure expects.
            if (pickupDateTime != null)
            {
                pickupDateTimeParameter = new ObjectParameter("PickupDateTime", pickupDateTime);
            }
            else
            {
                pickupDateTimeParameter = new ObjectParameter("PickupDateTime", typeof(string));
            }
    
            ObjectParameter dealerDeliveredDateTimeParameter;
    
            if (dealerDeliveredDateTime != null)
            {
                dealerDeliveredDateTimeParameter = new ObjectParameter("DealerDeliveredDateTime", dealerDeliveredDateTime);
            }
            else
            {
                dealerDeliveredDateTimeParameter = new ObjectParameter("DealerDeliveredDateTime", typeof(string));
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
    
            ObjectParameter billAmountParameter;
    
            if (billAmount.HasValue)
            {
                billAmountParameter = new ObjectParameter("BillAmount", billAmount);
            }
            else
            {
                // A missing bill amount is sent as a typed null decimal. An amount of 0 is a value
                // and is sent as 0, so zero and null stay distinct for the procedure.
                billAmountParameter = new ObjectParameter("BillAmount", typeof(decimal));
            }
    
            return ExecuteFunction<Nullable<decimal>>("export_spTalvedex510StageInsert", accountingTransportationTransactionIDParameter, customerIDParameter, originSPLCParameter, vINParameter, originRouteCodeParameter, destinationRouteCodeParameter, dealerCodeParameter, pickupDateTimeParameter, dealerDeliveredDateTimeParameter, invoiceNumberParameter, billAmountParameter);
        }
    
        /// <summary>
        /// Stages one detail line under a 926 header. It takes the header stage ID as a nullable
        /// int plus line item and reason codes, and returns a nullable decimal. A caller working
        /// from the header insert's decimal result must convert it to int before passing it here.
        /// </summary>
        public ObjectResult<Nullable<decimal>> export_spTalvedex926DetailStageInsert(Nullable<int> fdTalvedex926HeaderStageID, string lineItemNumber, string reasonCode)
        {
            ObjectParameter fdTalvedex926HeaderStageIDParameter;
    
            if (fdTalvedex926HeaderStageID.HasValue)
            {
                // The parameter name begins with lower-case fd, as declared for this function
                // import. It must stay exactly this for the value to bind.
                fdTalvedex926HeaderStageIDParameter = new ObjectParameter("fdTalvedex926HeaderStageID", fdTalvedex926HeaderStageID);
            }
            else
            {
                fdTalvedex926HeaderStageIDParameter = new ObjectParameter("fdTalvedex926HeaderStageID", typeof(int));
            }
    
            ObjectParameter lineItemNumberParameter;
    
            if (lineItemNumber != null)
            {
                lineItemNumberParameter = new ObjectParameter("LineItemNumber", lineItemNumber);
            }
            else
            {
                lineItemNumberParameter = new ObjectParameter("LineItemNumber", typeof(string));
            }
    
            ObjectParameter reasonCodeParameter;
    
            if (reasonCode != null)
            {
                reasonCodeParameter = new ObjectParameter("ReasonCode", reasonCode);
            }
            else
            {
                reasonCodeParameter = new ObjectParameter("ReasonCode", typeof(string));
            }
    
            return ExecuteFunction<Nullable<decimal>>("export_spTalvedex926DetailStageInsert", fdTalvedex926HeaderStageIDParameter, lineItemNumberParameter, reasonCodeParameter);
        }
    
        /// <summary>
        /// Stages one 926 header. It passes claim and status dates, claim and carrier claim
        /// numbers, claim, paid and check amounts, status, reason and currency codes, a check
        /// number and an ackOnly int flag, and returns a nullable decimal. The result comes from
        /// the procedure, not from this method.
        /// </summary>
        public ObjectResult<Nullable<decimal>> export_spTalvedex926HeaderStageInsert(Nullable<System.DateTime> claimDate, string claimNumber, string carrierClaimNumber, Nullable<decimal> claimAmount, Nullable<decimal> paidAmount, string statusCode, Nullable<System.DateTime> statusReportDate, string reasonCode, string currencyCode, string checkNumber, Nullable<decimal> checkAmount, Nullable<int> ackOnly)
        {
            ObjectParameter claimDateParameter;
    
            if (claimDate.HasValue)
            {
                claimDateParameter = new ObjectParameter("ClaimDate", claimDate);
            }
            else
            {
                // A missing claim date becomes a typed null DateTime, just as the missing status
                // report date does below. The two dates are handled independently, so either one
                // may be absent.
                claimDateParameter = new ObjectParameter("ClaimDate", typeof(System.DateTime));
            }
    
            ObjectParameter claimNumberParameter;
    
            if (claimNumber != null)
            {
                claimNumberParameter = new ObjectParameter("ClaimNumber", claimNumber);
            }
            else
            {
                claimNumberParameter = new ObjectParameter("ClaimNumber", typeof(string));
            }
    
            ObjectParameter carrierClaimNumberParameter;
    
            if (carrierClaimNumber != null)
            {
                carrierClaimNumberParameter = new ObjectParameter("CarrierClaimNumber", carrierClaimNumber);
            }
            else
            {
                carrierClaimNumberParameter = new ObjectParameter("CarrierClaimNumber", typeof(string));
            }
    
            ObjectParameter claimAmountParameter;
    
            if (claimAmount.HasValue)
            {
                claimAmountParameter = new ObjectParameter("ClaimAmount", claimAmount);
            }
            else
            {
                claimAmountParameter = new ObjectParameter("ClaimAmount", typeof(decimal));
            }
    
            ObjectParameter paidAmountParameter;
    
            if (paidAmount.HasValue)
            {
                paidAmountParameter = new ObjectParameter("PaidAmount", paidAmount);
            }
            else
            {
                paidAmountParameter = new ObjectParameter("PaidAmount", typeof(decimal));
            }
    
            ObjectParameter statusCodeParameter;
    
            if (statusCode != null)
            {
                statusCodeParameter = new ObjectParameter("StatusCode", statusCode);
            }
            else
            {
                statusCodeParameter = new ObjectParameter("StatusCode", typeof(string));
            }
    
            ObjectParameter statusReportDateParameter;
    
            if (statusReportDate.HasValue)
            {
                statusReportDateParameter = new ObjectParameter("StatusReportDate", statusReportDate);
            }
            else
            {
                statusReportDateParameter = new ObjectParameter("StatusReportDate", typeof(System.DateTime));
            }
    
            ObjectParameter reasonCodeParameter;
    
            if (reasonCode != null)
            {
                reasonCodeParameter = new ObjectParameter("ReasonCode", reasonCode);
            }
            else
            {
                reasonCodeParameter = new ObjectParameter("ReasonCode", typeof(string));
            }
    
            ObjectParameter currencyCodeParameter;
    
            if (currencyCode != null)
            {
                currencyCodeParameter = new ObjectParameter("CurrencyCode", currencyCode);
            }
            else
            {
                currencyCodeParameter = new ObjectParameter("CurrencyCode", typeof(string));
            }
    
            ObjectParameter checkNumberParameter;
    
            if (checkNumber != null)
            {
                checkNumberParameter = new ObjectParameter("CheckNumber", checkNumber);
            }
            else
            {
                checkNumberParameter = new ObjectParameter("CheckNumber", typeof(string));
            }
    
            ObjectParameter checkAmountParameter;
    
            if (checkAmount.HasValue)
            {
                checkAmountParameter = new ObjectParameter("CheckAmount", checkAmount);
            }
            else
            {
                checkAmountParameter = new ObjectParameter("CheckAmount", typeof(decimal));
            }
    
            ObjectParameter ackOnlyParameter;
    
            // ackOnly is forwarded as a plain nullable int with no range check here. Whatever
            // values the procedure distinguishes, null reaches it as a database null and any int,
            // 0 included, reaches it as that number.
            if (ackOnly.HasValue)
            {
                ackOnlyParameter = new ObjectParameter("AckOnly", ackOnly);
            }
            else
            {
                ackOnlyParameter = new ObjectParameter("AckOnly", typeof(int));
            }
    
            // Twelve parameters are passed in declaration order. Each keeps its own name, so a
            // parameter created above but left out of this list would never reach the procedure.
            return ExecuteFunction<Nullable<decimal>>("export_spTalvedex926HeaderStageInsert", claimDateParameter, claimNumberParameter, carrierClaimNumberParameter, claimAmountParameter, paidAmountParameter, statusCodeParameter, statusReportDateParameter, reasonCodeParameter, currencyCodeParameter, checkNumberParameter, checkAmountParameter, ackOnlyParameter);
        }
    }

    #endregion
}
