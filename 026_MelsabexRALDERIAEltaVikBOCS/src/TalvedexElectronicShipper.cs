/*
 * Creates export shipping document ("shipper") records for the LANRERIA customer's vehicles.
 * GenerateShippers reads that customer's shipping-document locations and calls the rail, marine,
 * truck and plant generators according to each location's flags, then adds up their counts. Each
 * generator selects vehicles that lack a shipper and skips any vehicle without a latest price or a
 * pedimento for its route. For the rest, one TxScope covers getting a shipper number, inserting an
 * overwrite row, inserting the shipper and logging an export event. Rail shippers share one number
 * per load and are inserted on hold. ReleaseRailShippers frees them once the shipper count for
 * that number equals the load's vehicle count.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Transactions;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.RALDERIA.EltaVik.BO;
using Melsabex.Library;
using Melsabex.Transactions;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    /// <summary>
    /// Talvedex Electronic Shipper Module to generate Export Shipper records for each Vehicle 
    /// going via Rail, Marine, Truck Load or leaving the Plant.
    /// The Rail logic is unique in that it will use the same shipper number for all of the 
    /// railcars for one Load.
    /// </summary>
    public class TalvedexElectronicShipper
    {
        #region Public Methods

        /// <summary>
        /// Routine to initiate the generation of Export Shippers across all network and market locations for the LANRERIA Talvedex Customer.
        /// </summary>
        /// <returns>int</returns>
        public static int GenerateShippers()
        {
            // Running total across all locations and transport modes; it is the value returned to
            // the caller.
            int NumberOfShippersCreated = 0;
            // The enum value is cast to int to serve as the customer ID for the location lookup.
            List<cdm_spCustomerLocationSelectShippingDocumentLocations_Result> Locations = SelectShipperLocations((int)Melsabex.RALDERIA.DA.EnumCustomer.LANRERIA);

            #region Process Shippers by Location
            // A null or empty location list skips all generation and returns 0.
            if (Locations != null && Locations.Count > 0)
            {
                foreach(cdm_spCustomerLocationSelectShippingDocumentLocations_Result Row in Locations)
                {
                    // The four flags are checked independently, so one location can produce rail,
                    // marine, truck and plant shippers in the same pass. Rail is called with mode
                    // 4 and type "X".
                    if (Row.fdGenerateRailShippingDocuments)
                        NumberOfShippersCreated = NumberOfShippersCreated + GenerateRailShippers((int)Row.fdLocationID, 4, "X");

                    // Marine uses the same mode ID as rail but type "O", so the two selections
                    // differ only by transportation type.
                    if (Row.fdGenerateMarineShippingDocuments)
                        NumberOfShippersCreated = NumberOfShippersCreated + GenerateMarineShippers((int)Row.fdLocationID, 4, "O");

                    // Truck is called with mode 5 and type "O".
                    if (Row.fdGenerateTruckShippingDocuments)
                        NumberOfShippersCreated = NumberOfShippersCreated + GenerateTruckShippers((int)Row.fdLocationID, 5, "O");

                    // Plant shippers are keyed by the location's plant code, not its location ID.
                    // They are skipped when the code is null or empty, even if the flag is set.
                    // Market "BUX", type "O" and production status "KZ" are fixed arguments.
                    if (Row.fdGeneratePlantShippingDocuments && !String.IsNullOrEmpty(Row.fdShipperPlantCode))
                        NumberOfShippersCreated = NumberOfShippersCreated + GeneratePlantShippers(Row.fdShipperPlantCode, "BUX", "O", "KZ");
                }
            }
            #endregion

            // For example, a location producing 3 rail and 2 truck shippers adds 5 to the total.
            return NumberOfShippersCreated;
        }

        /// <summary>
        /// Exceuted from GenerateShippers, routine to obtain all unshipped Vehicles in Buy Out/Plant and generate 
        /// Export Shipper Records.
        /// </summary>
        /// <param name="plantCode"></param>
        /// <param name="marketCode"></param>
        /// <param name="transportationType"></param>
        /// <param name="productionStatus"></param>
        /// <returns></returns>
        public static int GeneratePlantShippers(string plantCode, string marketCode, string transportationType, string productionStatus)
        {
            // Counts only vehicles whose scope reached Complete.
            int NumberOfShippersCreated = 0;
            // Vehicles here are not tied to a load, so the rows carry a plant ID and production
            // status date instead of a load and departure date.
            List<cdm_spExportShippingDocumentSelectMissingNonLoad_Result> Vehicles = SelectMissingPlantShippers(plantCode, marketCode, transportationType, productionStatus);
            // Captured once, so every shipper in this run gets the same print date. The
            // hold-release date later uses a fresh DateTime.Now for each vehicle.
            var now = DateTime.Now;

            #region Process Shippers
            // A null or empty selection returns 0 without touching the database further.
            if (Vehicles != null && Vehicles.Count > 0)
            {
                foreach (cdm_spExportShippingDocumentSelectMissingNonLoad_Result Vehicle in Vehicles)
                {
                    // A vehicle without a price row is skipped without error, and nothing is
                    // written for it.
                    cdm_spVehiclePriceSelectLatestByVehicleID_Result Price = SelectVehiclePrice(Vehicle.fdVehicleID);

                    if (Price != null)
                    {
                        // The (int) cast on fdPlantID throws if that value is null. A null
                        // pedimento result skips the vehicle just as a missing price does.
                        cdm_spPedimentoSelectByRoute_Result Pedimento = SelectPedimento(Vehicle.fdOriginPortCode, Vehicle.fdDestinationCountryCode, Vehicle.fdTransportationType, (int)Vehicle.fdPlantID);

                        if (Pedimento != null)
                        {
                            // The number lookup, both inserts and the event log run inside this
                            // scope, so a failure at any step before Complete leaves that
                            // vehicle's writes uncommitted.
                            using (TxScope Scope = new TxScope(TransactionScopeOption.Required))
                            {
                                // Location ID 0 is passed because plant shippers are not tied to a
                                // shipping location. The customer ID comes from the pedimento, not
                                // the enum used by GenerateShippers.
                                cdm_spExportShippingDocumentSelectNextShipperNumber_Result NextShipper = SelectNextShipperNumber(Vehicle.fdVehicleID, 0, (int)Pedimento.fdCustomerID);

                                // Throwing here leaves the scope without Complete and propagates
                                // out of the loop, so no later vehicle in this run is processed.
                                if (NextShipper == null || String.IsNullOrEmpty(NextShipper.fdShipperNumber))
                                    throw new Exception(String.Format(@"Next shipper number could not be obtained for VehicleID {0}.", Vehicle.fdVehicleID.ToString()));

                                string shipperNumberPrefix = NextShipper.fdShipperNumberPrefix;
                                string shipperNumber = NextShipper.fdShipperNumber;

                                // The haul-away number is taken from the vehicle's origin-port
                                // haulaway field. User ID is 0 and all five sticker values are
                                // null.
                                int ShipperOverwriteID = InsertShipperOverwrite(Vehicle.fdVehicleID, Price.fdDealer, Vehicle.fdOriginPortCodeHaulawayNumber, Pedimento.fdPedimentoType, Pedimento.fdPedimentoNumber, Pedimento.fdTransportType, Pedimento.fdApprovalInit, Pedimento.fdRFC, Pedimento.fdBrokerCode, Pedimento.fdDestinationCountryCode, 0, null, null, null, null, null);

                                // An ID of 0 or less is treated as a failed insert and aborts the
                                // vehicle and the rest of the run.
                                if (ShipperOverwriteID <= 0)
                                    throw new ValidationException(String.Format(@"Shipper Overwrite could not be created for VehicleID {0}, VehiclePriceID {1}, and PlantID {2}.", Vehicle.fdVehicleID.ToString(), Price.fdVehiclePriceID.ToString(), Vehicle.fdPlantID.ToString()));

                                // The shipper is inserted with EDI hold false and a release date
                                // of now, so it is not held like rail shippers. The shipping date
                                // is the production status date, and .Value throws if that date is
                                // null.
                                int ShipperID = InsertShipper(Vehicle.fdVehicleID,
                                                                       Price.fdVehiclePriceID,
                                                                       Pedimento.fdPedimentoID,
                                                                       now,
                                                                       shipperNumberPrefix,
                                                                       shipperNumber,
                                                                       ShipperOverwriteID,
                                                                       Vehicle.fdRouteDefinitionID,
                                                                       false,
                                                                       DateTime.Now,
                                                                       Vehicle.fdProductionStatusDate.Value
                                                                       );

                                if (ShipperID <= 0)
                                    throw new ValidationException(String.Format(@"Shipper could not be created for VehicleID {0}, VehiclePriceID {1}, and LoadID {2}.", Vehicle.fdVehicleID.ToString(), Price.fdVehiclePriceID.ToString(), Vehicle.fdPlantID.ToString()));

                                //Step 3: Log Shipper Exported event
                                BO.EventSource ESource = new BO.EventSource();
                                // The event source ID is looked up by name again for every
                                // vehicle.
                                int EventSourceID = ESource.FetchID("EDI-LANRERIA Shipper Exporter");
                                // Passing ShipperID ties the logged Export_Shipment event to the
                                // new shipper record. Because the call runs inside the scope, a
                                // failure here also keeps the shipper from committing.
                                int EventGroupID = (int)Melsabex.RALDERIA.BO.Vehicle.LogEvent(Melsabex.RALDERIA.DA.EnumEvent.Export_Shipment, Vehicle.fdVehicleID, 0, 0, "", "", "", "LANRERIA Export Shipper Generated", 0, EventSourceID, ShipperID, DateTime.Now.ToString());

                                // The counter rises just before Complete, so only vehicles that
                                // passed every step are counted.
                                NumberOfShippersCreated++;
                                Scope.Complete();
                            }
                        }
                    }
                }
            }
            #endregion

            // Vehicles skipped for a missing price or pedimento are not counted.
            return NumberOfShippersCreated;
        }

        /// <summary>
        /// Exceuted from GenerateShippers, routine to obtain all unshipped Vehicles in Rail Loads and generate 
        /// Export Shipper Records.
        /// </summary>
        /// <param name="locationID"></param>
        /// <param name="transportationModeID"></param>
        /// <param name="transportationType"></param>
        /// <returns></returns>
        public static int GenerateRailShippers(int locationID, int transportationModeID, string transportationType)
        {
            // Counts shippers created in this call only; releases done afterwards are not
            // included.
            int NumberOfShippersCreated = 0;
            // Selects vehicles without a shipper for this location, mode and type, each with its
            // load ID and railcar name.
            List<cdm_spExportShippingDocumentSelectMissing_Result> Vehicles = SelectMissingShippers(locationID, transportationModeID, transportationType);

            #region Process Shippers
            if (Vehicles != null && Vehicles.Count > 0)
            {
                // A single timestamp serves as the print date for every railcar shipper in this
                // run.
                DateTime now = DateTime.Now;

                foreach (cdm_spExportShippingDocumentSelectMissing_Result Vehicle in Vehicles)
                {
                    // Same rule as the other modes: no latest price means the vehicle is skipped
                    // without error.
                    cdm_spVehiclePriceSelectLatestByVehicleID_Result Price = SelectVehiclePrice(Vehicle.fdVehicleID);

                    if (Price != null)
                    {
                        cdm_spPedimentoSelectByRoute_Result Pedimento = SelectPedimento(Vehicle.fdOriginPortCode, Vehicle.fdDestinationCountryCode, Vehicle.fdTransportationType, (int)Vehicle.fdPlantID);

                        if (Pedimento != null)
                        {
                            #region Parse Rail Car Number
                            // The railcar name must contain at least one digit. Otherwise a
                            // ValidationException is thrown outside any scope, which stops the
                            // whole run before the release step.
                            if (Vehicle.fdTransportationName1.IndexOfAny("0123456789".ToCharArray()) < 0)
                                throw new ValidationException(String.Format(@"Railcar Number {0} on LoadID {1} does not follow the correct format.", Vehicle.fdTransportationName1, Vehicle.fdLoadID.ToString()));

                            // The service code is the text before the first digit, trimmed and
                            // right-padded with spaces to four characters; longer codes are not
                            // truncated. For example, "TTX 4521" gives "TTX " with a trailing
                            // space.
                            string serviceCode = Vehicle.fdTransportationName1.Substring(0, Vehicle.fdTransportationName1.IndexOfAny("0123456789".ToCharArray())).Trim().PadRight(4, ' ');
                            // The railcar number is everything from the first digit on, trimmed
                            // and left-padded with zeros to six characters. For example, "TTX
                            // 4521" gives "004521".
                            string railcarNumber = Vehicle.fdTransportationName1.Substring(Vehicle.fdTransportationName1.IndexOfAny("0123456789".ToCharArray())).Trim().PadLeft(6, '0');
                            #endregion

                            // Reusing or allocating the number happens inside the scope, together
                            // with the inserts that depend on it.
                            using (TxScope Scope = new TxScope(TransactionScopeOption.Required))
                            {
                                string shipperNumberPrefix = String.Empty;
                                string shipperNumber = String.Empty;

                                // All railcars on one load share a shipper number, so the load's
                                // existing number is looked up first.
                                cdm_spExportShippingDocumentSelectShipperNumberByLoadID_Result LoadShipper = SelectLoadShipperNumber(Vehicle.fdLoadID);

                                // Reuse applies only when the load already has a non-empty number,
                                // so the first vehicle committed on a load sets it for the others.
                                if (LoadShipper != null && !String.IsNullOrEmpty(LoadShipper.fdShipperNumber))
                                {
                                    shipperNumberPrefix = LoadShipper.fdShipperNumberPrefix;
                                    shipperNumber = LoadShipper.fdShipperNumber;
                                }
                                else
                                {
                                    // With no number yet on the load, a new one is allocated. This
                                    // location's ID is passed, unlike the plant path, which passes
                                    // 0.
                                    cdm_spExportShippingDocumentSelectNextShipperNumber_Result NextShipper = SelectNextShipperNumber(Vehicle.fdVehicleID, locationID, (int)Pedimento.fdCustomerID);

                                    // Failing to get a number aborts this vehicle and every later
                                    // one, and the release step is not reached.
                                    if (NextShipper == null || String.IsNullOrEmpty(NextShipper.fdShipperNumber))
                                        throw new Exception(String.Format(@"Next shipper number could not be obtained for VehicleID {0}.", Vehicle.fdVehicleID.ToString()));

                                    shipperNumberPrefix = NextShipper.fdShipperNumberPrefix;
                                    shipperNumber = NextShipper.fdShipperNumber;
                                }

                                // The haul-away field receives service code plus railcar number.
                                // For example, "TTX 4521" is stored as "TTX 004521".
                                int ShipperOverwriteID = InsertShipperOverwrite(Vehicle.fdVehicleID, Price.fdDealer, String.Format(@"{0}{1}", serviceCode, railcarNumber), Pedimento.fdPedimentoType, Pedimento.fdPedimentoNumber, Pedimento.fdTransportType, Pedimento.fdApprovalInit, Pedimento.fdRFC, Pedimento.fdBrokerCode, Pedimento.fdDestinationCountryCode, 0, null, null, null, null, null);

                                // An overwrite ID of 0 or less stops the run, and the exception
                                // message names the load.
                                if (ShipperOverwriteID <= 0)
                                    throw new ValidationException(String.Format(@"Shipper Overwrite could not be created for VehicleID {0}, VehiclePriceID {1}, and LoadID {2}.", Vehicle.fdVehicleID.ToString(), Price.fdVehiclePriceID.ToString(), Vehicle.fdLoadID.ToString()));

                                // Rail shippers are inserted with EDI hold true and a null release
                                // date, so they stay held until ReleaseRailShippers frees the
                                // whole load. The shipping date is the actual departure date, and
                                // the cast throws if that date is null.
                                int ShipperID = InsertShipper(Vehicle.fdVehicleID,
                                                                        Price.fdVehiclePriceID,
                                                                        Pedimento.fdPedimentoID,
                                                                        now,
                                                                        shipperNumberPrefix,
                                                                        shipperNumber,
                                                                        ShipperOverwriteID,
                                                                        (int)Vehicle.fdRouteDefinitionID,
                                                                        true,
                                                                        null,
                                                                        (DateTime)Vehicle.fdActualDepartureDate
                                                                        );

                                // A shipper ID of 0 or less also aborts before the event is
                                // logged, leaving the scope uncommitted.
                                if (ShipperID <= 0)
                                    throw new ValidationException(String.Format(@"Shipper could not be created for VehicleID {0}, VehiclePriceID {1}, and LoadID {2}.", Vehicle.fdVehicleID.ToString(), Price.fdVehiclePriceID.ToString(), Vehicle.fdLoadID.ToString()));

                                //Step 3: Log Shipper Exported event
                                BO.EventSource ESource = new BO.EventSource();
                                int EventSourceID = ESource.FetchID("EDI-LANRERIA Shipper Exporter");
                                // Same event as the other modes, tied to the new shipper ID.
                                int EventGroupID = (int)Melsabex.RALDERIA.BO.Vehicle.LogEvent(Melsabex.RALDERIA.DA.EnumEvent.Export_Shipment, Vehicle.fdVehicleID, 0, 0, "", "", "", "LANRERIA Export Shipper Generated", 0, EventSourceID, ShipperID, DateTime.Now.ToString());

                                NumberOfShippersCreated++;
                                // Complete lets this railcar's writes commit; each vehicle's
                                // writes commit separately.
                                Scope.Complete();
                            }
                        }
                    }
                }
            }
            #endregion

            // The release step runs after the loop even when no vehicles were processed, so loads
            // finished in earlier runs can still be released. Its count is discarded, and it is
            // skipped if the loop threw.
            ReleaseRailShippers(locationID, transportationModeID, transportationType);

            // The returned figure counts created shippers only, not releases.
            return NumberOfShippersCreated;
        }

        /// <summary>
        /// Exceuted from GenerateShippers, routine to obtain all unshipped Vehicles in Marine Loads and generate 
        /// Export Shipper Records.
        /// </summary>
        /// <param name="locationID"></param>
        /// <param name="transportationModeID"></param>
        /// <param name="transportationType"></param>
        /// <returns></returns>
        public static int GenerateMarineShippers(int locationID, int transportationModeID, string transportationType)
        {
            // Same flow as rail, except that there is no railcar parsing, no per-load number
            // reuse, no hold and no release step.
            int NumberOfShippersCreated = 0;
            List<cdm_spExportShippingDocumentSelectMissing_Result> Vehicles = SelectMissingShippers(locationID, transportationModeID, transportationType);

            #region Process Shippers
            if (Vehicles != null && Vehicles.Count > 0)
            {
                // Shared print date for all marine shippers created in this call.
                DateTime now = DateTime.Now;

                foreach (cdm_spExportShippingDocumentSelectMissing_Result Vehicle in Vehicles)
                {
                    // Vehicles without a latest price are skipped.
                    cdm_spVehiclePriceSelectLatestByVehicleID_Result Price = SelectVehiclePrice(Vehicle.fdVehicleID);

                    if (Price != null)
                    {
                        // The pedimento is matched on the vehicle's origin port, destination
                        // country, transportation type and plant. Its fdCustomerID decides whose
                        // numbering sequence is used.
                        cdm_spPedimentoSelectByRoute_Result Pedimento = SelectPedimento(Vehicle.fdOriginPortCode, Vehicle.fdDestinationCountryCode, Vehicle.fdTransportationType, (int)Vehicle.fdPlantID);

                        if (Pedimento != null)
                        {
                            using (TxScope Scope = new TxScope(TransactionScopeOption.Required))
                            {
                                // Every marine vehicle gets its own new shipper number, even when
                                // several share a load.
                                cdm_spExportShippingDocumentSelectNextShipperNumber_Result NextShipper = SelectNextShipperNumber(Vehicle.fdVehicleID, locationID, (int)Pedimento.fdCustomerID);

                                if (NextShipper == null || String.IsNullOrEmpty(NextShipper.fdShipperNumber))
                                    throw new Exception(String.Format(@"Next shipper number could not be obtained for VehicleID {0}.", Vehicle.fdVehicleID.ToString()));

                                string shipperNumberPrefix = NextShipper.fdShipperNumberPrefix;
                                string shipperNumber = NextShipper.fdShipperNumber;

                                // The haul-away number comes straight from the vehicle's
                                // origin-port haulaway field.
                                int ShipperOverwriteID = InsertShipperOverwrite(Vehicle.fdVehicleID, Price.fdDealer, Vehicle.fdOriginPortCodeHaulawayNumber, Pedimento.fdPedimentoType, Pedimento.fdPedimentoNumber, Pedimento.fdTransportType, Pedimento.fdApprovalInit, Pedimento.fdRFC, Pedimento.fdBrokerCode, Pedimento.fdDestinationCountryCode, 0, null, null, null, null, null);

                                if (ShipperOverwriteID <= 0)
                                    throw new ValidationException(String.Format(@"Shipper Overwrite could not be created for VehicleID {0}, VehiclePriceID {1}, and LoadID {2}.", Vehicle.fdVehicleID.ToString(), Price.fdVehiclePriceID.ToString(), Vehicle.fdLoadID.ToString()));

                                // Inserted with EDI hold false and a release date of now, so no
                                // later release step is needed. The shipping date is the actual
                                // departure date, and the cast throws if that date is null.
                                int ShipperID = InsertShipper(Vehicle.fdVehicleID,
                                                                        Price.fdVehiclePriceID,
                                                                        Pedimento.fdPedimentoID,
                                                                        now,
                                                                        shipperNumberPrefix,
                                                                        shipperNumber,
                                                                        ShipperOverwriteID,
                                                                        (int)Vehicle.fdRouteDefinitionID,
                                                                        false,
                                                                        DateTime.Now,
                                                                        (DateTime)Vehicle.fdActualDepartureDate
                                                                        );

                                if (ShipperID <= 0)
                                    throw new ValidationException(String.Format(@"Shipper could not be created for VehicleID {0}, VehiclePriceID {1}, and LoadID {2}.", Vehicle.fdVehicleID.ToString(), Price.fdVehiclePriceID.ToString(), Vehicle.fdLoadID.ToString()));

                                //Step 3: Log Shipper Exported event
                                BO.EventSource ESource = new BO.EventSource();
                                int EventSourceID = ESource.FetchID("EDI-LANRERIA Shipper Exporter");
                                int EventGroupID = (int)Melsabex.RALDERIA.BO.Vehicle.LogEvent(Melsabex.RALDERIA.DA.EnumEvent.Export_Shipment, Vehicle.fdVehicleID, 0, 0, "", "", "", "LANRERIA Export Shipper Generated", 0, EventSourceID, ShipperID, DateTime.Now.ToString());

                                NumberOfShippersCreated++;
                                // The scope commits only after the event has been logged.
                                Scope.Complete();
                            }
                        }
                    }
                }
            }
            #endregion

            // The result is the number of vehicles committed; any throw stops the loop instead of
            // returning a partial count.
            return NumberOfShippersCreated;
        }

        /// <summary>
        /// Exceuted from GenerateShippers, routine to obtain all unshipped Vehicles in Truck Loads and generate 
        /// Export Shipper Records.
        /// </summary>
        /// <param name="locationID"></param>
        /// <param name="transportationModeID"></param>
        /// <param name="transportationType"></param>
        /// <returns></returns>
        public static int GenerateTruckShippers(int locationID, int transportationModeID, string transportationType)
        {
            // The truck path matches the marine one except for the arguments GenerateShippers
            // supplies (mode 5, type "O").
            int NumberOfShippersCreated = 0;
            List<cdm_spExportShippingDocumentSelectMissing_Result> Vehicles = SelectMissingShippers(locationID, transportationModeID, transportationType);

            #region Process Shippers
            if (Vehicles != null && Vehicles.Count > 0)
            {
                // Timestamp shared as the print date for every truck shipper in this call.
                DateTime now = DateTime.Now;

                foreach (cdm_spExportShippingDocumentSelectMissing_Result Vehicle in Vehicles)
                {
                    cdm_spVehiclePriceSelectLatestByVehicleID_Result Price = SelectVehiclePrice(Vehicle.fdVehicleID);

                    if (Price != null)
                    {
                        // A missing pedimento for the route skips the vehicle silently.
                        cdm_spPedimentoSelectByRoute_Result Pedimento = SelectPedimento(Vehicle.fdOriginPortCode, Vehicle.fdDestinationCountryCode, Vehicle.fdTransportationType, (int)Vehicle.fdPlantID);

                        if (Pedimento != null)
                        {
                            using (TxScope Scope = new TxScope(TransactionScopeOption.Required))
                            {
                                // One new shipper number per truck vehicle, allocated from this
                                // location and the pedimento's customer.
                                cdm_spExportShippingDocumentSelectNextShipperNumber_Result NextShipper = SelectNextShipperNumber(Vehicle.fdVehicleID, locationID, (int)Pedimento.fdCustomerID);

                                if (NextShipper == null || String.IsNullOrEmpty(NextShipper.fdShipperNumber))
                                    throw new Exception(String.Format(@"Next shipper number could not be obtained for VehicleID {0}.", Vehicle.fdVehicleID.ToString()));

                                string shipperNumberPrefix = NextShipper.fdShipperNumberPrefix;
                                string shipperNumber = NextShipper.fdShipperNumber;

                                // The overwrite stores dealer, haul-away and pedimento details for
                                // the vehicle; user ID is 0 and the sticker values are null.
                                int ShipperOverwriteID = InsertShipperOverwrite(Vehicle.fdVehicleID, Price.fdDealer, Vehicle.fdOriginPortCodeHaulawayNumber, Pedimento.fdPedimentoType, Pedimento.fdPedimentoNumber, Pedimento.fdTransportType, Pedimento.fdApprovalInit, Pedimento.fdRFC, Pedimento.fdBrokerCode, Pedimento.fdDestinationCountryCode, 0, null, null, null, null, null);

                                if (ShipperOverwriteID <= 0)
                                    throw new ValidationException(String.Format(@"Shipper Overwrite could not be created for VehicleID {0}, VehiclePriceID {1}, and LoadID {2}.", Vehicle.fdVehicleID.ToString(), Price.fdVehiclePriceID.ToString(), Vehicle.fdLoadID.ToString()));

                                // Not held; print date is the shared run time, release date is the
                                // current time, and shipping date is the departure date.
                                int ShipperID = InsertShipper(Vehicle.fdVehicleID,
                                                                        Price.fdVehiclePriceID,
                                                                        Pedimento.fdPedimentoID,
                                                                        now,
                                                                        shipperNumberPrefix,
                                                                        shipperNumber,
                                                                        ShipperOverwriteID,
                                                                        (int)Vehicle.fdRouteDefinitionID,
                                                                        false,
                                                                        DateTime.Now,
                                                                        (DateTime)Vehicle.fdActualDepartureDate
                                                                        );

                                if (ShipperID <= 0)
                                    throw new ValidationException(String.Format(@"Shipper could not be created for VehicleID {0}, VehiclePriceID {1}, and LoadID {2}.", Vehicle.fdVehicleID.ToString(), Price.fdVehiclePriceID.ToString(), Vehicle.fdLoadID.ToString()));

                                //Step 3: Log Shipper Exported event
                                BO.EventSource ESource = new BO.EventSource();
                                int EventSourceID = ESource.FetchID("EDI-LANRERIA Shipper Exporter");
                                // The event ties the vehicle to the shipper ID, and the exporter's
                                // source name is the same for all modes.
                                int EventGroupID = (int)Melsabex.RALDERIA.BO.Vehicle.LogEvent(Melsabex.RALDERIA.DA.EnumEvent.Export_Shipment, Vehicle.fdVehicleID, 0, 0, "", "", "", "LANRERIA Export Shipper Generated", 0, EventSourceID, ShipperID, DateTime.Now.ToString());

                                NumberOfShippersCreated++;
                                Scope.Complete();
                            }
                        }
                    }
                }
            }
            #endregion

            // Returns only truck shippers committed in this call.
            return NumberOfShippersCreated;
        }

        #endregion

        #region Private Methods
        /// <summary>
        /// Exceuted from GenerateRailShippers, routine to release ALL of the rail car shippers for a load, if ALL of the 
        /// Vehicles on the Load have been shipped.
        /// </summary>
        /// <param name="locationID"></param>
        /// <param name="transportationModeID"></param>
        /// <param name="transportationType"></param>
        /// <returns></returns>
        private static int ReleaseRailShippers(int locationID, int transportationModeID, string transportationType)
        {
            // Counts shippers released successfully, but the caller ignores this value.
            int NumberOfShippersReleased = 0;
            // Selects shippers still on hold for the same location, mode and type that
            // GenerateRailShippers used, so only matching rail shippers are considered.
            List<cdm_spExportShippingDocumentSelectUnreleased_Result> Shippers = SelectUnreleasedShippers(locationID, transportationModeID, transportationType);

            #region Process Shippers
            if (Shippers != null && Shippers.Count > 0)
            {
                foreach(cdm_spExportShippingDocumentSelectUnreleased_Result Shipper in Shippers)
                {
                    // A separate context is opened for each unreleased shipper, and the count and
                    // release calls share it.
                    using (RALDERIAEntities dc = new RALDERIAEntities())
                    {
                        // Counts all shipping documents that carry this prefix and number, which
                        // for rail means one per railcar processed on the load. .Value throws if
                        // the procedure returns no value.
                        int ShipperCount = dc.cdm_spExportShippingDocumentSelectShipperCount(Shipper.fdShipperNumberPrefix, Shipper.fdShipperNumber).FirstOrDefault().Value;
                        // Counts the vehicles on the shipper's load, the target the shipper count
                        // must reach.
                        int LoadVehicleCount = dc.spLoadVehicleCountbyLoadID(Shipper.fdLoadID).FirstOrDefault().Value;

                        // Release happens only on an exact match. For example, a load of 8
                        // vehicles with 6 shippers so far stays held, and a later run with all 8
                        // releases it.
                        if (ShipperCount == LoadVehicleCount)
                        {
                            // The release procedure acts on every document with this prefix and
                            // number, so the whole load is freed at once.
                            int Result = dc.cdm_spExportShippingDocumentReleaseEDIByShipper(Shipper.fdShipperNumberPrefix, Shipper.fdShipperNumber).FirstOrDefault().Value;

                            // A zero result throws and stops releasing the remaining shippers,
                            // although the shippers created earlier in this call are already
                            // committed.
                            if (Result != 0)
                                NumberOfShippersReleased++;
                            else
                                throw new Exception(String.Format(@"Shipper {0}{1} could not be released.", Shipper.fdShipperNumberPrefix, Shipper.fdShipperNumber));
                        }
                    }
                }
            }
            #endregion

            // The returned count equals the number of shipper numbers released.
            return NumberOfShippersReleased;
        }

        /// <summary>
        /// Called from GenerateRailShippers, GenerateMarineShippers and GenerateTruckShippers.
        /// Routine to Select all missing Export Shippers for the specified transportation mode and location.
        /// </summary>
        /// <param name="locationID"></param>
        /// <param name="transportationModeID"></param>
        /// <param name="transportationType"></param>
        /// <returns></returns>
        private static List<cdm_spExportShippingDocumentSelectMissing_Result> SelectMissingShippers(int locationID, int transportationModeID, string transportationType)
        {
            using (RALDERIAEntities dc = new RALDERIAEntities())
            {
                // Returns all rows as a list so they can be used after the context is disposed; an
                // empty list means nothing is missing.
                return dc.cdm_spExportShippingDocumentSelectMissing(locationID, transportationModeID, transportationType).ToList();
            }
        }

        /// <summary>
        /// Called from GeneratePlantShippers.
        /// Routine to Select all missing Export Shippers for the specified transportation mode and plant/market.
        /// </summary>
        /// <param name="plantCode"></param>
        /// <param name="marketCode"></param>
        /// <param name="transportationType"></param>
        /// <param name="productionStatus"></param>
        /// <returns></returns>
        private static List<cdm_spExportShippingDocumentSelectMissingNonLoad_Result> SelectMissingPlantShippers(string plantCode, string marketCode, string transportationType, string productionStatus)
        {
            using (RALDERIAEntities dc = new RALDERIAEntities())
            {
                // The plant variant filters by plant code, market code, transportation type and
                // production status instead of by location.
                return dc.cdm_spExportShippingDocumentSelectMissingNonLoad(plantCode, marketCode, transportationType, productionStatus).ToList();
            }
        }

        /// <summary>
        /// Called from GenerateRailShippers, GenerateMarineShippers and GenerateTruckShippers.
        /// Routine to select the latest Vehiclke Price Row for the given Vehicle.
        /// </summary>
        /// <param name="vehicleID"></param>
        /// <returns></returns>
        private static cdm_spVehiclePriceSelectLatestByVehicleID_Result SelectVehiclePrice(int vehicleID)
        {
            using (RALDERIAEntities dc = new RALDERIAEntities())
            {
                // Returns null when the vehicle has no price row, which makes the generators skip
                // that vehicle.
                return dc.cdm_spVehiclePriceSelectLatestByVehicleID(vehicleID).FirstOrDefault();
            }
        }

        /// <summary>
        /// Calle dfrom GenerateRailShippers, GenerateMarineShippers and GenerateTruckShippers.
        /// Routine to select the appropriate Pedimento based on the origin port code, destination country, 
        /// transportation type and plant id.
        /// </summary>
        /// <param name="originPortCode"></param>
        /// <param name="destinationCountryCode"></param>
        /// <param name="transportationType"></param>
        /// <param name="plantID"></param>
        /// <returns></returns>
        private static cdm_spPedimentoSelectByRoute_Result SelectPedimento(string originPortCode, string destinationCountryCode, string transportationType, int plantID)
        {
            using (RALDERIAEntities dc = new RALDERIAEntities())
            {
                // Only the first matching row is used; null means no pedimento fits the route, and
                // the vehicle is skipped.
                return dc.cdm_spPedimentoSelectByRoute(originPortCode, destinationCountryCode, transportationType, plantID).FirstOrDefault();
            }
        }

        /// <summary>
        /// Routine to select the Shipper Number for a given Load
        /// </summary>
        /// <param name="loadID"></param>
        /// <returns>cdm_spExportShippingDocumentSelectShipperNumberByLoadID_Result</returns>
        private static cdm_spExportShippingDocumentSelectShipperNumberByLoadID_Result SelectLoadShipperNumber(int loadID)
        {
            using (RALDERIAEntities dc = new RALDERIAEntities())
            {
                // Returns null when no shipper on the load has a number yet, which triggers
                // allocation of a new number.
                return dc.cdm_spExportShippingDocumentSelectShipperNumberByLoadID(loadID).FirstOrDefault();
            }
        }

        /// <summary>
        /// Called from GenerateRailShippers, GenerateMarineShippers and GenerateTruckShippers.
        /// Routine to select the next sequence shipper number for the given location based upon the 
        /// port code of the route.
        /// </summary>
        /// <param name="vehicleID"></param>
        /// <param name="locationID"></param>
        /// <param name="customerID"></param>
        /// <returns></returns>
        private static cdm_spExportShippingDocumentSelectNextShipperNumber_Result SelectNextShipperNumber(int vehicleID, int locationID, int customerID)
        {
            using (RALDERIAEntities dc = new RALDERIAEntities())
            {
                // Returns null or a row with an empty number when allocation fails; every caller
                // treats both cases as fatal.
                return dc.cdm_spExportShippingDocumentSelectNextShipperNumber(vehicleID, locationID, customerID).FirstOrDefault();
            }
        }

        /// <summary>
        /// Called from ReleaseRailShippers.
        /// Routine to Select all unreleased shippers for the specified transportation mode and location.
        /// </summary>
        /// <param name="locationID"></param>
        /// <param name="transportationModeID"></param>
        /// <param name="transportationType"></param>
        /// <returns></returns>
        private static List<cdm_spExportShippingDocumentSelectUnreleased_Result> SelectUnreleasedShippers(int locationID, int transportationModeID, string transportationType)
        {
            using (RALDERIAEntities dc = new RALDERIAEntities())
            {
                // Materialized as a list, so ReleaseRailShippers can open its own contexts while
                // looping over the rows.
                return dc.cdm_spExportShippingDocumentSelectUnreleased(locationID, transportationModeID, transportationType).ToList();
            }
        }


        /// <summary>
        /// Returns the customer's locations with their four generation flags and plant code, which
        /// GenerateShippers uses to choose the modes to run.
        /// </summary>
        private static List<cdm_spCustomerLocationSelectShippingDocumentLocations_Result> SelectShipperLocations(int customerID)
        {
            using (RALDERIAEntities dc = new RALDERIAEntities())
            {
                return dc.cdm_spCustomerLocationSelectShippingDocumentLocations(customerID).ToList();
            }
        }
        #endregion

        #region Database Access
        /// <summary>
        /// Routine to generate a Shipping Document
        /// </summary>
        /// <param name="vehicleID"></param>
        /// <param name="vehiclePriceID"></param>
        /// <param name="pedimentoID"></param>
        /// <param name="printDate"></param>
        /// <param name="shipperNumberPrefix"></param>
        /// <param name="shipperNumber"></param>
        /// <param name="exportShippingDocumentOverwriteID"></param>
        /// <param name="routeDefinitionID"></param>
        /// <param name="ediOnHold"></param>
        /// <param name="ediHoldReleaseDate"></param>
        /// <param name="shippingDate"></param>
        /// <returns>int</returns>
        public static int InsertShipper(int vehicleID, int vehiclePriceID, int pedimentoID, DateTime printDate, string shipperNumberPrefix, string shipperNumber, int? exportShippingDocumentOverwriteID, int routeDefinitionID, 
                                                    bool ediOnHold, DateTime? ediHoldReleaseDate, DateTime shippingDate)
        {
            using (RALDERIAEntities dc = new RALDERIAEntities())
            {
                // Returns the new document's ID from the procedure. Callers treat values of 0 or
                // less as failure, and .Value throws if the procedure returns no value.
                return dc.cdm_spExportShippingDocumentInsert(vehicleID, vehiclePriceID, pedimentoID, printDate, shipperNumberPrefix, shipperNumber, exportShippingDocumentOverwriteID, routeDefinitionID, 
                                                    ediOnHold, ediHoldReleaseDate, shippingDate).FirstOrDefault().Value;
            }
        }

        /// <summary>
        /// Routine to generate a Shipping Document Overwrite
        /// </summary>
        /// <param name="vehicleID"></param>
        /// <param name="dealer"></param>
        /// <param name="haulAwayNumber"></param>
        /// <param name="pedimentoType"></param>
        /// <param name="pedimentoNumber"></param>
        /// <param name="transportType"></param>
        /// <param name="approvalInit"></param>
        /// <param name="rfc"></param>
        /// <param name="brokerCode"></param>
        /// <param name="destinationCountryCode"></param>
        /// <param name="userID"></param>
        /// <param name="sticker1"></param>
        /// <param name="sticker2"></param>
        /// <param name="sticker3"></param>
        /// <param name="sticker4"></param>
        /// <param name="sticker5"></param>
        /// <returns>int</returns>
        public static int InsertShipperOverwrite(int vehicleID, string dealer, string haulAwayNumber, string pedimentoType, string pedimentoNumber, string transportType, string approvalInit, string rfc, string brokerCode, string destinationCountryCode, int userID, string sticker1, string sticker2, string sticker3, string sticker4, string sticker5)
        {
            using (RALDERIAEntities dc = new RALDERIAEntities())
            {
                // Returns the new overwrite ID, which the shipper insert then references. .Value
                // throws on an empty or null result.
                return dc.cdm_spExportShippingDocumentOverwriteInsert(vehicleID, dealer, haulAwayNumber, pedimentoType, pedimentoNumber, transportType, approvalInit, rfc, brokerCode, destinationCountryCode, userID, sticker1, sticker2, sticker3, sticker4, sticker5).FirstOrDefault().Value;
            }
        }
        #endregion
    }
}
