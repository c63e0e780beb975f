/*
 * Each method calls one stored procedure through the entity context and returns its rows. Every
 * method follows the same path. Each argument becomes a named ObjectParameter. A nullable argument
 * without a value, or a null string, becomes a parameter that carries only its type. The
 * parameters are then passed, in a fixed order, to this.ExecuteFunction under the import's name.
 * No method keeps state of its own; the context is the only thing they share. The ObjectResult a
 * caller gets back reads rows from the database as it is enumerated and can be enumerated only
 * once.
 */
namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    using System;
    using System.ComponentModel;
    using System.Data.EntityClient;
    using System.Data.Objects;
    using System.Data.Objects.DataClasses;
    using System.Xml.Serialization;
    using Melsabex.RALDERIA.EltaVik.Entity;

    public partial class RALDERIA_dbo_Entities : BaseContext
    {
        /// <summary>
        /// Runs the import with one integer argument and returns rows typed as its _Result class.
        /// The procedure runs inside ExecuteFunction, and the returned ObjectResult keeps the data
        /// reader open until it is fully enumerated or disposed. A caller that needs the rows
        /// twice, or after the context is gone, should copy them into a list first.
        /// </summary>
        public ObjectResult<spDriverSupervisorXRefFetchDriversBySupervisorUserID_Result> spDriverSupervisorXRefFetchDriversBySupervisorUserID(Nullable<int> supervisorUserID)
        {
            // Left unassigned here so that each branch below must set it; definite-assignment
            // rules stop the method from compiling if a branch forgets.
            ObjectParameter supervisorUserIDParameter;
    
            // A supplied value is sent as-is. For example, supervisorUserID = 42 yields a
            // parameter named SupervisorUserID holding 42.
            if (supervisorUserID.HasValue)
            {
                supervisorUserIDParameter = new ObjectParameter("SupervisorUserID", supervisorUserID);
            }
            else
            {
                // With no value, the parameter is built from the type alone. EF still knows it is
                // an int, and the procedure receives a database null rather than a missing
                // argument.
                supervisorUserIDParameter = new ObjectParameter("SupervisorUserID", typeof(int));
            }
    
            // The import name and the parameter names must match the model's function import
            // exactly. A mismatch compiles fine and only fails when the call runs.
            return this.ExecuteFunction<spDriverSupervisorXRefFetchDriversBySupervisorUserID_Result>("spDriverSupervisorXRefFetchDriversBySupervisorUserID", supervisorUserIDParameter);
        }
    
        /// <summary>
        /// Same shape as the supervisor lookup above, but keyed the other way: a single DriverID
        /// argument, and rows typed as spDriverSupervisorXRefFetchSupervisorsByDriverID_Result.
        /// </summary>
        public ObjectResult<spDriverSupervisorXRefFetchSupervisorsByDriverID_Result> spDriverSupervisorXRefFetchSupervisorsByDriverID(Nullable<int> driverID)
        {
            ObjectParameter driverIDParameter;
    
            if (driverID.HasValue)
            {
                driverIDParameter = new ObjectParameter("DriverID", driverID);
            }
            else
            {
                // A null driverID does not stop the call; the procedure runs with a database null,
                // and what it returns in that case depends on the procedure.
                driverIDParameter = new ObjectParameter("DriverID", typeof(int));
            }
    
            // One parameter, so order does not matter here; it does in the multi-argument methods
            // further down.
            return this.ExecuteFunction<spDriverSupervisorXRefFetchSupervisorsByDriverID_Result>("spDriverSupervisorXRefFetchSupervisorsByDriverID", driverIDParameter);
        }
    
        /// <summary>
        /// Takes two independent filters, vehicle and customer. Each one is converted on its own,
        /// so any mix of supplied and null values reaches the procedure.
        /// </summary>
        public ObjectResult<spVehicleWorkOrderItemFetchByVehicleID_Result> spVehicleWorkOrderItemFetchByVehicleID(Nullable<int> vehicleID, Nullable<int> customerID)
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
    
            // Built independently of the vehicle parameter. For example, vehicleID = 7 with
            // customerID = null sends VehicleID = 7 and a typed null CustomerID.
            ObjectParameter customerIDParameter;
    
            if (customerID.HasValue)
            {
                customerIDParameter = new ObjectParameter("CustomerID", customerID);
            }
            else
            {
                customerIDParameter = new ObjectParameter("CustomerID", typeof(int));
            }
    
            // The parameters are listed in the same order as the method's arguments: VehicleID,
            // then CustomerID.
            return this.ExecuteFunction<spVehicleWorkOrderItemFetchByVehicleID_Result>("spVehicleWorkOrderItemFetchByVehicleID", vehicleIDParameter, customerIDParameter);
        }
    
        /// <summary>
        /// Takes no arguments, so no ObjectParameter is built. ExecuteFunction is called with the
        /// name alone, and the procedure receives nothing.
        /// </summary>
        public ObjectResult<spClaimSubrogationSelect_Result> spClaimSubrogationSelect()
        {
            return this.ExecuteFunction<spClaimSubrogationSelect_Result>("spClaimSubrogationSelect");
        }
    
        /// <summary>
        /// Three optional integer filters, each converted separately with the same
        /// value-or-typed-null rule.
        /// </summary>
        public ObjectResult<spVehicleEventSelectByVehicleIDLocationIDAndEventID_Result> spVehicleEventSelectByVehicleIDLocationIDAndEventID(Nullable<int> vehicleID, Nullable<int> locationID, Nullable<int> eventID)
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
    
            ObjectParameter locationIDParameter;
    
            if (locationID.HasValue)
            {
                // For example, vehicleID = 5, locationID = null and eventID = 3 send VehicleID 5,
                // a typed null LocationID and EventID 3.
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            ObjectParameter eventIDParameter;
    
            if (eventID.HasValue)
            {
                eventIDParameter = new ObjectParameter("EventID", eventID);
            }
            else
            {
                eventIDParameter = new ObjectParameter("EventID", typeof(int));
            }
    
            // Passed as vehicle, location, event. Because the parameters carry their own names,
            // their meaning comes from the names given above, not from their position in this
            // list.
            return this.ExecuteFunction<spVehicleEventSelectByVehicleIDLocationIDAndEventID_Result>("spVehicleEventSelectByVehicleIDLocationIDAndEventID", vehicleIDParameter, locationIDParameter, eventIDParameter);
        }
    
        /// <summary>
        /// Looks up by a single park-zone id. Rows come back as spParkZoneFetch_Result.
        /// </summary>
        public ObjectResult<spParkZoneFetch_Result> spParkZoneFetch(Nullable<int> parkZoneID)
        {
            ObjectParameter parkZoneIDParameter;
    
            if (parkZoneID.HasValue)
            {
                parkZoneIDParameter = new ObjectParameter("ParkZoneID", parkZoneID);
            }
            else
            {
                parkZoneIDParameter = new ObjectParameter("ParkZoneID", typeof(int));
            }
    
            // The result is not cached. Each call to this method runs the procedure again.
            return this.ExecuteFunction<spParkZoneFetch_Result>("spParkZoneFetch", parkZoneIDParameter);
        }
    
        /// <summary>
        /// Shares its signature and conversion steps with spParkZoneFetchAnyByLocationID below. The
        /// two differ only in the import name and result type, so what separates them lies in the
        /// procedures themselves.
        /// </summary>
        public ObjectResult<spParkZoneFetchAllByLocationID_Result> spParkZoneFetchAllByLocationID(Nullable<int> locationID)
        {
            ObjectParameter locationIDParameter;
    
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            // Calls the "All" import. Swapping this name for the "Any" one would still compile,
            // because only the string changes.
            return this.ExecuteFunction<spParkZoneFetchAllByLocationID_Result>("spParkZoneFetchAllByLocationID", locationIDParameter);
        }
    
        /// <summary>
        /// Same conversion as the method above, targeting the "Any" import and its own result
        /// class.
        /// </summary>
        public ObjectResult<spParkZoneFetchAnyByLocationID_Result> spParkZoneFetchAnyByLocationID(Nullable<int> locationID)
        {
            ObjectParameter locationIDParameter;
    
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            return this.ExecuteFunction<spParkZoneFetchAnyByLocationID_Result>("spParkZoneFetchAnyByLocationID", locationIDParameter);
        }
    
        /// <summary>
        /// The method and import names spell "Prebay", while the parameter is named "PreBayRuleID".
        /// Each spelling must stay as it is to match its own entry in the model.
        /// </summary>
        public ObjectResult<spParkZoneFetchByPrebayRuleID_Result> spParkZoneFetchByPrebayRuleID(Nullable<int> preBayRuleID)
        {
            ObjectParameter preBayRuleIDParameter;
    
            if (preBayRuleID.HasValue)
            {
                preBayRuleIDParameter = new ObjectParameter("PreBayRuleID", preBayRuleID);
            }
            else
            {
                // A null rule id still runs the procedure, with a typed database null for
                // PreBayRuleID.
                preBayRuleIDParameter = new ObjectParameter("PreBayRuleID", typeof(int));
            }
    
            // The import name keeps the lower-case "b" even though the parameter above uses an
            // upper-case "B".
            return this.ExecuteFunction<spParkZoneFetchByPrebayRuleID_Result>("spParkZoneFetchByPrebayRuleID", preBayRuleIDParameter);
        }
    
        /// <summary>
        /// Parameterless, like spZoneFetch's sibling below. The procedure is called with its name
        /// only.
        /// </summary>
        public ObjectResult<spZoneFetch_Result> spZoneFetch()
        {
            return this.ExecuteFunction<spZoneFetch_Result>("spZoneFetch");
        }
    
        /// <summary>
        /// Parameterless. It differs from spZoneFetch only in the import name and result class.
        /// </summary>
        public ObjectResult<spZoneFetchAll_Result> spZoneFetchAll()
        {
            return this.ExecuteFunction<spZoneFetchAll_Result>("spZoneFetchAll");
        }
    
        /// <summary>
        /// Returns rows of a single nullable integer rather than a complex type, so a database null
        /// in that column arrives as null instead of throwing.
        /// </summary>
        public ObjectResult<Nullable<int>> spLoadFetchTransportationModeIDByLoadID(Nullable<int> loadID)
        {
            ObjectParameter loadIDParameter;
    
            if (loadID.HasValue)
            {
                loadIDParameter = new ObjectParameter("LoadID", loadID);
            }
            else
            {
                loadIDParameter = new ObjectParameter("LoadID", typeof(int));
            }
    
            // ExecuteFunction is typed to Nullable<int>, so each row's one column is read as int?.
            // If the import returns a different shape, reading the rows fails.
            return this.ExecuteFunction<Nullable<int>>("spLoadFetchTransportationModeIDByLoadID", loadIDParameter);
        }
    
        /// <summary>
        /// Mixes two optional integers with one string. Its rows are read as nullable decimals, so
        /// a caller wanting an integer must convert each value.
        /// </summary>
        public ObjectResult<Nullable<decimal>> spParkZoneInsert(Nullable<int> locationID, Nullable<int> zoneID, string description)
        {
            ObjectParameter locationIDParameter;
    
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            ObjectParameter zoneIDParameter;
    
            if (zoneID.HasValue)
            {
                zoneIDParameter = new ObjectParameter("ZoneID", zoneID);
            }
            else
            {
                zoneIDParameter = new ObjectParameter("ZoneID", typeof(int));
            }
    
            ObjectParameter descriptionParameter;
    
            // Strings are tested for null, not for emptiness. An empty string "" is sent as an
            // empty string; only null becomes a typed database null.
            if (description != null)
            {
                descriptionParameter = new ObjectParameter("Description", description);
            }
            else
            {
                // The string type lets EF send a typed null even though no value was given.
                descriptionParameter = new ObjectParameter("Description", typeof(string));
            }
    
            // The order is location, zone, description, matching the method's argument order.
            return this.ExecuteFunction<Nullable<decimal>>("spParkZoneInsert", locationIDParameter, zoneIDParameter, descriptionParameter);
        }
    
        /// <summary>
        /// Takes only a location id and returns rows of a complex result type rather than a scalar,
        /// unlike spParkZoneInsert above.
        /// </summary>
        public ObjectResult<spParkZoneInsertByLocationID_Result> spParkZoneInsertByLocationID(Nullable<int> locationID)
        {
            ObjectParameter locationIDParameter;
    
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            return this.ExecuteFunction<spParkZoneInsertByLocationID_Result>("spParkZoneInsertByLocationID", locationIDParameter);
        }
    
        /// <summary>
        /// Returns rows of one nullable integer. What that integer holds comes from the procedure,
        /// not from anything this method computes.
        /// </summary>
        public ObjectResult<Nullable<int>> spParkZoneDeleteByID(Nullable<int> parkZoneID)
        {
            ObjectParameter parkZoneIDParameter;
    
            if (parkZoneID.HasValue)
            {
                parkZoneIDParameter = new ObjectParameter("ParkZoneID", parkZoneID);
            }
            else
            {
                parkZoneIDParameter = new ObjectParameter("ParkZoneID", typeof(int));
            }
    
            // The procedure runs here even if the caller never enumerates the result, so any
            // change it makes does not wait for iteration.
            return this.ExecuteFunction<Nullable<int>>("spParkZoneDeleteByID", parkZoneIDParameter);
        }
    
        /// <summary>
        /// The leading @ lets the C# keyword default serve as the argument name. The parameter sent
        /// to the procedure is named "Default", without the @.
        /// </summary>
        public ObjectResult<Nullable<decimal>> spZoneInsert(string zoneName, string parkZone, string description, Nullable<bool> @default)
        {
            ObjectParameter zoneNameParameter;
    
            // Three strings and one nullable bool are each converted separately. Any of them may
            // be null.
            if (zoneName != null)
            {
                zoneNameParameter = new ObjectParameter("ZoneName", zoneName);
            }
            else
            {
                zoneNameParameter = new ObjectParameter("ZoneName", typeof(string));
            }
    
            ObjectParameter parkZoneParameter;
    
            if (parkZone != null)
            {
                parkZoneParameter = new ObjectParameter("ParkZone", parkZone);
            }
            else
            {
                parkZoneParameter = new ObjectParameter("ParkZone", typeof(string));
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
    
            ObjectParameter defaultParameter;
    
            // A bool? with no value becomes a typed bool null. True and false are both sent as
            // values, so false is not treated as missing.
            if (@default.HasValue)
            {
                defaultParameter = new ObjectParameter("Default", @default);
            }
            else
            {
                defaultParameter = new ObjectParameter("Default", typeof(bool));
            }
    
            // The order is name, park zone, description, default. Rows are read as nullable
            // decimals, like spParkZoneInsert.
            return this.ExecuteFunction<Nullable<decimal>>("spZoneInsert", zoneNameParameter, parkZoneParameter, descriptionParameter, defaultParameter);
        }
    
        /// <summary>
        /// Filters on both a location and a manufacturer. Each filter independently becomes a value
        /// or a typed null.
        /// </summary>
        public ObjectResult<spLocationDealerManufacturerFetchByLocationAndManufacturer_Result> spLocationDealerManufacturerFetchByLocationAndManufacturer(Nullable<int> locationID, Nullable<int> manufacturerID)
        {
            ObjectParameter locationIDParameter;
    
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            ObjectParameter manufacturerIDParameter;
    
            // For example, locationID = 10 with manufacturerID = null sends LocationID 10 and a
            // typed null ManufacturerID.
            if (manufacturerID.HasValue)
            {
                manufacturerIDParameter = new ObjectParameter("ManufacturerID", manufacturerID);
            }
            else
            {
                manufacturerIDParameter = new ObjectParameter("ManufacturerID", typeof(int));
            }
    
            // The result class here is separate from the one used by the location-only lookup
            // below, even though both read from related procedures.
            return this.ExecuteFunction<spLocationDealerManufacturerFetchByLocationAndManufacturer_Result>("spLocationDealerManufacturerFetchByLocationAndManufacturer", locationIDParameter, manufacturerIDParameter);
        }
    
        /// <summary>
        /// A location-only version of the lookup above, with its own import and result class.
        /// </summary>
        public ObjectResult<spLocationDealerManufacturerFetchByLocation_Result> spLocationDealerManufacturerFetchByLocation(Nullable<int> locationID)
        {
            ObjectParameter locationIDParameter;
    
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            return this.ExecuteFunction<spLocationDealerManufacturerFetchByLocation_Result>("spLocationDealerManufacturerFetchByLocation", locationIDParameter);
        }
    
        /// <summary>
        /// Takes one link id and returns rows of one nullable integer. A null id is still sent, as
        /// a typed null.
        /// </summary>
        public ObjectResult<Nullable<int>> spLocationDealerManufacturerDelete(Nullable<int> dealerManufacturerID)
        {
            ObjectParameter dealerManufacturerIDParameter;
    
            if (dealerManufacturerID.HasValue)
            {
                dealerManufacturerIDParameter = new ObjectParameter("DealerManufacturerID", dealerManufacturerID);
            }
            else
            {
                dealerManufacturerIDParameter = new ObjectParameter("DealerManufacturerID", typeof(int));
            }
    
            return this.ExecuteFunction<Nullable<int>>("spLocationDealerManufacturerDelete", dealerManufacturerIDParameter);
        }
    
        /// <summary>
        /// Same shape as the dealer-manufacturer delete: one integer id in, nullable integer rows
        /// out.
        /// </summary>
        public ObjectResult<Nullable<int>> spCustomerLocationDelete(Nullable<int> customerLocationID)
        {
            ObjectParameter customerLocationIDParameter;
    
            if (customerLocationID.HasValue)
            {
                customerLocationIDParameter = new ObjectParameter("CustomerLocationID", customerLocationID);
            }
            else
            {
                customerLocationIDParameter = new ObjectParameter("CustomerLocationID", typeof(int));
            }
    
            return this.ExecuteFunction<Nullable<int>>("spCustomerLocationDelete", customerLocationIDParameter);
        }
    
        /// <summary>
        /// Takes seven optional arguments, two integers, four strings and one bool, each converted
        /// with its own null rule. Rows are read as nullable decimals.
        /// </summary>
        public ObjectResult<Nullable<decimal>> spCustomerLocationInsert(Nullable<int> customerID, Nullable<int> locationID, string customerLocationCode, string customerSPLC, string customerLocationCode2, string rampCode, Nullable<bool> autoYardArrive)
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
    
            ObjectParameter locationIDParameter;
    
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            ObjectParameter customerLocationCodeParameter;
    
            if (customerLocationCode != null)
            {
                customerLocationCodeParameter = new ObjectParameter("CustomerLocationCode", customerLocationCode);
            }
            else
            {
                customerLocationCodeParameter = new ObjectParameter("CustomerLocationCode", typeof(string));
            }
    
            ObjectParameter customerSPLCParameter;
    
            // An empty SPLC string is sent as an empty string, not as null. Only null becomes a
            // typed database null.
            if (customerSPLC != null)
            {
                customerSPLCParameter = new ObjectParameter("CustomerSPLC", customerSPLC);
            }
            else
            {
                customerSPLCParameter = new ObjectParameter("CustomerSPLC", typeof(string));
            }
    
            ObjectParameter customerLocationCode2Parameter;
    
            if (customerLocationCode2 != null)
            {
                customerLocationCode2Parameter = new ObjectParameter("CustomerLocationCode2", customerLocationCode2);
            }
            else
            {
                customerLocationCode2Parameter = new ObjectParameter("CustomerLocationCode2", typeof(string));
            }
    
            ObjectParameter rampCodeParameter;
    
            if (rampCode != null)
            {
                rampCodeParameter = new ObjectParameter("RampCode", rampCode);
            }
            else
            {
                rampCodeParameter = new ObjectParameter("RampCode", typeof(string));
            }
    
            ObjectParameter autoYardArriveParameter;
    
            if (autoYardArrive.HasValue)
            {
                // For example, autoYardArrive = false is sent as false; only a bool? without a
                // value becomes a typed null.
                autoYardArriveParameter = new ObjectParameter("AutoYardArrive", autoYardArrive);
            }
            else
            {
                autoYardArriveParameter = new ObjectParameter("AutoYardArrive", typeof(bool));
            }
    
            // The seven parameters are listed in the method's argument order: customer, location,
            // the four codes, then the flag.
            return this.ExecuteFunction<Nullable<decimal>>("spCustomerLocationInsert", customerIDParameter, locationIDParameter, customerLocationCodeParameter, customerSPLCParameter, customerLocationCode2Parameter, rampCodeParameter, autoYardArriveParameter);
        }
    
        /// <summary>
        /// Keyed by the customer-location id instead of customer and location ids. Compared with
        /// the insert above, it adds ClearCustoms and ClearCustomsType.
        /// </summary>
        public ObjectResult<Nullable<int>> spCustomerLocationUpdate(Nullable<int> customerLocationID, string customerLocationCode, string customerSPLC, string customerLocationCode2, string rampCode, Nullable<bool> autoYardArrive, Nullable<bool> clearCustoms, string clearCustomsType)
        {
            ObjectParameter customerLocationIDParameter;
    
            // A null id still reaches the procedure, as a typed null integer. Which rows that
            // touches is up to the procedure.
            if (customerLocationID.HasValue)
            {
                customerLocationIDParameter = new ObjectParameter("CustomerLocationID", customerLocationID);
            }
            else
            {
                customerLocationIDParameter = new ObjectParameter("CustomerLocationID", typeof(int));
            }
    
            ObjectParameter customerLocationCodeParameter;
    
            if (customerLocationCode != null)
            {
                customerLocationCodeParameter = new ObjectParameter("CustomerLocationCode", customerLocationCode);
            }
            else
            {
                customerLocationCodeParameter = new ObjectParameter("CustomerLocationCode", typeof(string));
            }
    
            ObjectParameter customerSPLCParameter;
    
            if (customerSPLC != null)
            {
                customerSPLCParameter = new ObjectParameter("CustomerSPLC", customerSPLC);
            }
            else
            {
                customerSPLCParameter = new ObjectParameter("CustomerSPLC", typeof(string));
            }
    
            ObjectParameter customerLocationCode2Parameter;
    
            if (customerLocationCode2 != null)
            {
                customerLocationCode2Parameter = new ObjectParameter("CustomerLocationCode2", customerLocationCode2);
            }
            else
            {
                customerLocationCode2Parameter = new ObjectParameter("CustomerLocationCode2", typeof(string));
            }
    
            ObjectParameter rampCodeParameter;
    
            if (rampCode != null)
            {
                rampCodeParameter = new ObjectParameter("RampCode", rampCode);
            }
            else
            {
                rampCodeParameter = new ObjectParameter("RampCode", typeof(string));
            }
    
            ObjectParameter autoYardArriveParameter;
    
            if (autoYardArrive.HasValue)
            {
                autoYardArriveParameter = new ObjectParameter("AutoYardArrive", autoYardArrive);
            }
            else
            {
                autoYardArriveParameter = new ObjectParameter("AutoYardArrive", typeof(bool));
            }
    
            ObjectParameter clearCustomsParameter;
    
            // Nullable bool, so false is a real value and only the absence of a value becomes a
            // typed null.
            if (clearCustoms.HasValue)
            {
                clearCustomsParameter = new ObjectParameter("ClearCustoms", clearCustoms);
            }
            else
            {
                clearCustomsParameter = new ObjectParameter("ClearCustoms", typeof(bool));
            }
    
            ObjectParameter clearCustomsTypeParameter;
    
            // ClearCustomsType follows the string rule: "" is sent as-is, and null is sent as a
            // typed null.
            if (clearCustomsType != null)
            {
                clearCustomsTypeParameter = new ObjectParameter("ClearCustomsType", clearCustomsType);
            }
            else
            {
                clearCustomsTypeParameter = new ObjectParameter("ClearCustomsType", typeof(string));
            }
    
            // The order is id, the four codes, AutoYardArrive, ClearCustoms, ClearCustomsType.
            // Rows are read as nullable integers.
            return this.ExecuteFunction<Nullable<int>>("spCustomerLocationUpdate", customerLocationIDParameter, customerLocationCodeParameter, customerSPLCParameter, customerLocationCode2Parameter, rampCodeParameter, autoYardArriveParameter, clearCustomsParameter, clearCustomsTypeParameter);
        }
    
        /// <summary>
        /// Fetches by the same CustomerLocationID key that the update and delete methods take.
        /// </summary>
        public ObjectResult<spCustomerLocationFetchByID_Result> spCustomerLocationFetchByID(Nullable<int> customerLocationID)
        {
            ObjectParameter customerLocationIDParameter;
    
            if (customerLocationID.HasValue)
            {
                customerLocationIDParameter = new ObjectParameter("CustomerLocationID", customerLocationID);
            }
            else
            {
                customerLocationIDParameter = new ObjectParameter("CustomerLocationID", typeof(int));
            }
    
            return this.ExecuteFunction<spCustomerLocationFetchByID_Result>("spCustomerLocationFetchByID", customerLocationIDParameter);
        }
    
        /// <summary>
        /// A single string filter. An empty name is sent as an empty string rather than as null.
        /// </summary>
        public ObjectResult<spLocationSelectByLocationName_Result> spLocationSelectByLocationName(string locationName)
        {
            ObjectParameter locationNameParameter;
    
            if (locationName != null)
            {
                locationNameParameter = new ObjectParameter("LocationName", locationName);
            }
            else
            {
                locationNameParameter = new ObjectParameter("LocationName", typeof(string));
            }
    
            return this.ExecuteFunction<spLocationSelectByLocationName_Result>("spLocationSelectByLocationName", locationNameParameter);
        }
    
        /// <summary>
        /// Same shape as the lookup by name, but it sends LocationCode to a different import with
        /// its own result class.
        /// </summary>
        public ObjectResult<spLocationSelectByLocationCode_Result> spLocationSelectByLocationCode(string locationCode)
        {
            ObjectParameter locationCodeParameter;
    
            if (locationCode != null)
            {
                locationCodeParameter = new ObjectParameter("LocationCode", locationCode);
            }
            else
            {
                locationCodeParameter = new ObjectParameter("LocationCode", typeof(string));
            }
    
            return this.ExecuteFunction<spLocationSelectByLocationCode_Result>("spLocationSelectByLocationCode", locationCodeParameter);
        }
    
        /// <summary>
        /// The widest method here, with eight optional filters of four kinds: integers, strings, a
        /// DateTime and an integer threshold. Rows are read as nullable integers. Unlike the other
        /// imports, its import name carries a "dbo_" prefix, and the name must stay exactly as
        /// written.
        /// </summary>
        public ObjectResult<Nullable<int>> dbo_spLoadSelectForRail(Nullable<int> customerID, Nullable<int> transportationModeID, string transportationName1, string billOfLading, Nullable<int> originLocationID, Nullable<int> destinationLocationID, Nullable<System.DateTime> departureDate, Nullable<int> dateThreshold)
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
    
            ObjectParameter transportationModeIDParameter;
    
            if (transportationModeID.HasValue)
            {
                transportationModeIDParameter = new ObjectParameter("TransportationModeID", transportationModeID);
            }
            else
            {
                transportationModeIDParameter = new ObjectParameter("TransportationModeID", typeof(int));
            }
    
            ObjectParameter transportationName1Parameter;
    
            // Only null becomes a typed null; any other string, including "", is passed through
            // unchanged.
            if (transportationName1 != null)
            {
                transportationName1Parameter = new ObjectParameter("TransportationName1", transportationName1);
            }
            else
            {
                transportationName1Parameter = new ObjectParameter("TransportationName1", typeof(string));
            }
    
            ObjectParameter billOfLadingParameter;
    
            if (billOfLading != null)
            {
                billOfLadingParameter = new ObjectParameter("BillOfLading", billOfLading);
            }
            else
            {
                billOfLadingParameter = new ObjectParameter("BillOfLading", typeof(string));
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
    
            ObjectParameter departureDateParameter;
    
            // A supplied date is sent with its full time part; nothing here trims it to a day.
            if (departureDate.HasValue)
            {
                departureDateParameter = new ObjectParameter("DepartureDate", departureDate);
            }
            else
            {
                // With no date, the parameter is typed as DateTime, so the procedure receives a
                // typed database null.
                departureDateParameter = new ObjectParameter("DepartureDate", typeof(System.DateTime));
            }
    
            ObjectParameter dateThresholdParameter;
    
            if (dateThreshold.HasValue)
            {
                dateThresholdParameter = new ObjectParameter("DateThreshold", dateThreshold);
            }
            else
            {
                dateThresholdParameter = new ObjectParameter("DateThreshold", typeof(int));
            }
    
            // The order is customer, mode, name, bill of lading, origin, destination, date,
            // threshold.
            return this.ExecuteFunction<Nullable<int>>("dbo_spLoadSelectForRail", customerIDParameter, transportationModeIDParameter, transportationName1Parameter, billOfLadingParameter, originLocationIDParameter, destinationLocationIDParameter, departureDateParameter, dateThresholdParameter);
        }
    
        /// <summary>
        /// Two optional integer filters, with rows of one nullable integer. Like the rail query,
        /// the import name has the "dbo_" prefix.
        /// </summary>
        public ObjectResult<Nullable<int>> dbo_spLoadVehicleSelectByCarrierIDVehicleID(Nullable<int> carrierID, Nullable<int> vehicleID)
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
    
            ObjectParameter vehicleIDParameter;
    
            if (vehicleID.HasValue)
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", vehicleID);
            }
            else
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", typeof(int));
            }
    
            // The order is carrier, then vehicle, following the method's arguments.
            return this.ExecuteFunction<Nullable<int>>("dbo_spLoadVehicleSelectByCarrierIDVehicleID", carrierIDParameter, vehicleIDParameter);
        }
    
        /// <summary>
        /// Takes a user id and a customer id, each optional, and returns rows of its own result
        /// class.
        /// </summary>
        public ObjectResult<spPrebayLocationSelectByCustomerIDUserPrivilege_Result> spPrebayLocationSelectByCustomerIDUserPrivilege(Nullable<int> userID, Nullable<int> customerID)
        {
            ObjectParameter userIDParameter;
    
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(int));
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
    
            // The user comes first and the customer second, matching the argument order.
            return this.ExecuteFunction<spPrebayLocationSelectByCustomerIDUserPrivilege_Result>("spPrebayLocationSelectByCustomerIDUserPrivilege", userIDParameter, customerIDParameter);
        }
    
        /// <summary>
        /// Takes a single location id. It shares its conversion steps with the next method, which
        /// adds a row filter.
        /// </summary>
        public ObjectResult<spParkZoneRowFetchByLocationID_Result> spParkZoneRowFetchByLocationID(Nullable<int> locationID)
        {
            ObjectParameter locationIDParameter;
    
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            return this.ExecuteFunction<spParkZoneRowFetchByLocationID_Result>("spParkZoneRowFetchByLocationID", locationIDParameter);
        }
    
        /// <summary>
        /// Adds a string Row filter to the location lookup above. For example, locationID = 3 with
        /// row = null sends LocationID 3 and a typed null Row.
        /// </summary>
        public ObjectResult<spParkZoneRowFetchByLocationIDRow_Result> spParkZoneRowFetchByLocationIDRow(Nullable<int> locationID, string row)
        {
            ObjectParameter locationIDParameter;
    
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            ObjectParameter rowParameter;
    
            // An empty row string "" is sent as an empty string. Only null becomes a typed null.
            if (row != null)
            {
                rowParameter = new ObjectParameter("Row", row);
            }
            else
            {
                rowParameter = new ObjectParameter("Row", typeof(string));
            }
    
            return this.ExecuteFunction<spParkZoneRowFetchByLocationIDRow_Result>("spParkZoneRowFetchByLocationIDRow", locationIDParameter, rowParameter);
        }
    
        /// <summary>
        /// Filters by park-zone id instead of location id, using its own import and result class.
        /// </summary>
        public ObjectResult<spParkZoneRowFetchByParkZoneID_Result> spParkZoneRowFetchByParkZoneID(Nullable<int> parkZoneID)
        {
            ObjectParameter parkZoneIDParameter;
    
            if (parkZoneID.HasValue)
            {
                parkZoneIDParameter = new ObjectParameter("ParkZoneID", parkZoneID);
            }
            else
            {
                parkZoneIDParameter = new ObjectParameter("ParkZoneID", typeof(int));
            }
    
            return this.ExecuteFunction<spParkZoneRowFetchByParkZoneID_Result>("spParkZoneRowFetchByParkZoneID", parkZoneIDParameter);
        }
    
        /// <summary>
        /// Takes a single park-zone row id. The import name and result class both carry the
        /// "sParkZone" suffix, and both must keep it to match the model.
        /// </summary>
        public ObjectResult<spParkZoneRowFetchByParkZoneRowIDsParkZone_Result> spParkZoneRowFetchByParkZoneRowIDsParkZone(Nullable<int> parkZoneRowID)
        {
            ObjectParameter parkZoneRowIDParameter;
    
            if (parkZoneRowID.HasValue)
            {
                parkZoneRowIDParameter = new ObjectParameter("ParkZoneRowID", parkZoneRowID);
            }
            else
            {
                parkZoneRowIDParameter = new ObjectParameter("ParkZoneRowID", typeof(int));
            }
    
            // This is the last import in this part of the context. It is called the same way as
            // the rest: one parameter, with a typed null when no value is given.
            return this.ExecuteFunction<spParkZoneRowFetchByParkZoneRowIDsParkZone_Result>("spParkZoneRowFetchByParkZoneRowIDsParkZone", parkZoneRowIDParameter);
        }
    }
}
