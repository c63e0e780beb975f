/*
 * Maps database stored procedures to typed methods on an entity context that derives from
 * BaseContext. Every method with arguments follows the same path. Each nullable value or string
 * argument becomes a named ObjectParameter that holds the value when one is present, or only its
 * CLR type when the argument is null. The parameters then go, with a function import name, to
 * ExecuteFunction. Results come back as ObjectResult sequences of a complex result type, strings,
 * or nullable numbers. No method keeps state of its own beyond the context, so the methods can be
 * called in any order.
 */
namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using System.Data.Objects.DataClasses;
    using Melsabex.RALDERIA.EltaVik.Entity;
    
    
    // Entities
    public partial class RALDERIA_dbo_Entities : BaseContext
    {
        /// <summary>
        /// dbo_spIDMGetCustomerLocationMfgLocIDByMfgID
        /// </summary>
        public ObjectResult<dbo_spIDMGetCustomerLocationMfgLocIDByMfgID_Result> dbo_spIDMGetCustomerLocationMfgLocIDByMfgID(Nullable<int> manufacturerID, Nullable<int> customerID)
        {
            // Every nullable argument in this class follows this pattern. With a value, the
            // ObjectParameter takes its type from the boxed value: a Nullable<int> holding 5 boxes
            // to a plain int 5. With a null, the type-only constructor is used, so the parameter
            // still has type int but no value and is sent as a database null.
            ObjectParameter manufacturerIDParameter;
            if (manufacturerID.HasValue)
            {
                // The name given to ObjectParameter must match the parameter name declared on the
                // function import. A mismatch is not caught by the compiler; it surfaces only when
                // ExecuteFunction runs. The constructor also throws if the name is not a valid
                // identifier.
                manufacturerIDParameter = new ObjectParameter("ManufacturerID", manufacturerID);
            }
            else
            {
                // A null argument cannot go through the value constructor, because no type could
                // be inferred from it. The type-only form keeps the parameter's type known. For
                // example, a null manufacturerID becomes an int-typed ManufacturerID with no
                // value.
                manufacturerIDParameter = new ObjectParameter("ManufacturerID", typeof(int));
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
    
            // The first argument names the function import in the model and is resolved only at
            // run time. The returned ObjectResult can be enumerated only once, so a caller that
            // needs the rows twice must first copy them, for example with ToList.
            return this.ExecuteFunction<dbo_spIDMGetCustomerLocationMfgLocIDByMfgID_Result>("dbo_spIDMGetCustomerLocationMfgLocIDByMfgID", manufacturerIDParameter, customerIDParameter);
        }
        /// <summary>
        /// spVehicleVesselVoyageXrefRemove
        /// </summary>
        public ObjectResult<Nullable<int>> spVehicleVesselVoyageXrefRemove(Nullable<int> vehicleID, Nullable<int> vesselVoyageID, Nullable<int> vehicleEventID)
        {
            // Each of the three arguments is null-checked on its own, so any mix may be null. For
            // example, vehicleID 12, vesselVoyageID null and vehicleEventID 7 sends 12, a typed
            // null and 7.
            ObjectParameter vehicleIDParameter;
            if (vehicleID.HasValue)
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", vehicleID);
            }
            else
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", typeof(int));
            }
    
            ObjectParameter vesselVoyageIDParameter;
            if (vesselVoyageID.HasValue)
            {
                vesselVoyageIDParameter = new ObjectParameter("VesselVoyageID", vesselVoyageID);
            }
            else
            {
                vesselVoyageIDParameter = new ObjectParameter("VesselVoyageID", typeof(int));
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
    
            // The result is a sequence of nullable ints, not a single number. A caller wanting one
            // value must enumerate it and take an element, and that element may itself be null.
            return this.ExecuteFunction<Nullable<int>>("spVehicleVesselVoyageXrefRemove", vehicleIDParameter, vesselVoyageIDParameter, vehicleEventIDParameter);
        }
        /// <summary>
        /// String arguments are reference types, so the branch tests for null instead of HasValue.
        /// Any non-null string, whitespace included, is sent exactly as given; only a null
        /// reference takes the typed-null branch.
        /// </summary>
        public ObjectResult<string> spCustomerOptionPartNumberFetchByVINOptionCode(string vIN, string optionCode)
        {
            ObjectParameter vINParameter;
            if (vIN != null)
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                // typeof(string) gives the null VIN a string type, so the procedure receives a
                // typed null rather than an untyped one.
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
    
            ObjectParameter optionCodeParameter;
            if (optionCode != null)
            {
                optionCodeParameter = new ObjectParameter("OptionCode", optionCode);
            }
            else
            {
                optionCodeParameter = new ObjectParameter("OptionCode", typeof(string));
            }
            // Each element of the result is one string, so a lookup that matches several rows
            // yields several strings, and one that matches none yields an empty sequence.
            return this.ExecuteFunction<string>("spCustomerOptionPartNumberFetchByVINOptionCode", vINParameter, optionCodeParameter);
        }
        /// <summary>
        /// spLocationCarrierSelectByLocationIDByUserID
        /// </summary>
        public ObjectResult<spLocationCarrierSelectByLocationIDByUserID_Result> spLocationCarrierSelectByLocationIDByUserID(Nullable<int> locationID, Nullable<int> userID, Nullable<bool> showActiveOnly)
        {
            // locationID and userID are wrapped independently. Passing only a location sends a
            // null UserID alongside it, and the procedure decides how that null is handled.
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(int));
            }
    
            ObjectParameter showActiveOnlyParameter;
            if (showActiveOnly.HasValue)
            {
                // A Nullable<bool> has three states here. True and false are sent as bit values,
                // while null goes through the typeof(bool) branch below and arrives as a null,
                // which is distinct from false.
                showActiveOnlyParameter = new ObjectParameter("ShowActiveOnly", showActiveOnly);
            }
            else
            {
                showActiveOnlyParameter = new ObjectParameter("ShowActiveOnly", typeof(bool));
            }
            // The three parameters are handed over together. Rows are mapped into the complex
            // result type named in the generic argument, so its columns must match that type's
            // properties.
            return this.ExecuteFunction<spLocationCarrierSelectByLocationIDByUserID_Result>("spLocationCarrierSelectByLocationIDByUserID", locationIDParameter, userIDParameter, showActiveOnlyParameter);
        }
        /// <summary>
        /// Wraps the VIN the same way as the other string lookups and returns the procedure's
        /// string rows. A null VIN is still sent, as a typed null, rather than being rejected here.
        /// </summary>
        public ObjectResult<string> spManufacturerModelFetchVINModelByVIN(string vIN)
        {
            ObjectParameter vINParameter;
            if (vIN != null)
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                // This method builds its own VIN parameter instead of sharing one with the year
                // lookup below. Each call therefore starts from a new ObjectParameter.
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
    
            return this.ExecuteFunction<string>("spManufacturerModelFetchVINModelByVIN", vINParameter);
        }
        /// <summary>
        /// Same shape as the model lookup above: one VIN parameter in, a sequence of strings out.
        /// Only the import name passed to ExecuteFunction differs.
        /// </summary>
        public ObjectResult<string> spManufacturerModelFetchVINYearByVIN(string vIN)
        {
            ObjectParameter vINParameter;
            if (vIN != null)
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
    
            return this.ExecuteFunction<string>("spManufacturerModelFetchVINYearByVIN", vINParameter);
        }
        /// <summary>
        /// A single nullable event ID is wrapped. A null is sent as an int-typed null, so the call
        /// still goes to the database rather than returning early.
        /// </summary>
        public ObjectResult<string> spVehicleCheckCallCurrentCityNameFetchByVehicleEventID(Nullable<int> vehicleEventID)
        {
            ObjectParameter vehicleEventIDParameter;
            if (vehicleEventID.HasValue)
            {
                vehicleEventIDParameter = new ObjectParameter("VehicleEventID", vehicleEventID);
            }
            else
            {
                vehicleEventIDParameter = new ObjectParameter("VehicleEventID", typeof(int));
            }
            // The result is a string sequence, so a caller expecting one name must read the first
            // element and handle an empty result.
            return this.ExecuteFunction<string>("spVehicleCheckCallCurrentCityNameFetchByVehicleEventID", vehicleEventIDParameter);
        }
        /// <summary>
        /// spCarrierSelectByCarrierIDByUserID
        /// </summary>
        public ObjectResult<spCarrierSelectByCarrierIDByUserID_Result> spCarrierSelectByCarrierIDByUserID(Nullable<int> carrierID, Nullable<int> userID)
        {
            // carrierID and userID are wrapped separately, so either may be null without affecting
            // the other.
            ObjectParameter carrierIDParameter;
            if (carrierID.HasValue)
            {
                carrierIDParameter = new ObjectParameter("CarrierID", carrierID);
            }
            else
            {
                carrierIDParameter = new ObjectParameter("CarrierID", typeof(int));
            }
    
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(int));
            }
            return this.ExecuteFunction<spCarrierSelectByCarrierIDByUserID_Result>("spCarrierSelectByCarrierIDByUserID", carrierIDParameter, userIDParameter);
        }
        /// <summary>
        /// This is the only method here that mixes a string filter with paging indexes. All four
        /// arguments are wrapped independently.
        /// </summary>
        public ObjectResult<spCarrierSelectByUserIDComboItemByFilter_Result> spCarrierSelectByUserIDComboItemByFilter(Nullable<int> userID, string filter, Nullable<int> startIndex, Nullable<int> endIndex)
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
    
            ObjectParameter filterParameter;
            if (filter != null)
            {
                filterParameter = new ObjectParameter("Filter", filter);
            }
            else
            {
                filterParameter = new ObjectParameter("Filter", typeof(string));
            }
    
            // No range is checked on startIndex or endIndex. Negative values, reversed bounds such
            // as 50 then 10, or a null for either are all passed to the procedure unchanged.
            ObjectParameter startIndexParameter;
            if (startIndex.HasValue)
            {
                startIndexParameter = new ObjectParameter("StartIndex", startIndex);
            }
            else
            {
                startIndexParameter = new ObjectParameter("StartIndex", typeof(int));
            }
    
            ObjectParameter endIndexParameter;
            if (endIndex.HasValue)
            {
                endIndexParameter = new ObjectParameter("EndIndex", endIndex);
            }
            else
            {
                endIndexParameter = new ObjectParameter("EndIndex", typeof(int));
            }
            // Parameters go to ExecuteFunction by name. The order written here follows the method
            // signature: UserID, Filter, StartIndex, EndIndex.
            return this.ExecuteFunction<spCarrierSelectByUserIDComboItemByFilter_Result>("spCarrierSelectByUserIDComboItemByFilter", userIDParameter, filterParameter, startIndexParameter, endIndexParameter);
        }
        /// <summary>
        /// spLocationCarrierSelectByCarrierLocationID
        /// </summary>
        public ObjectResult<spLocationCarrierSelectByCarrierLocationID_Result> spLocationCarrierSelectByCarrierLocationID(Nullable<int> carrierLocationID)
        {
            // A single carrier-location ID is wrapped. A null becomes an int-typed null.
            ObjectParameter carrierLocationIDParameter;
            if (carrierLocationID.HasValue)
            {
                carrierLocationIDParameter = new ObjectParameter("CarrierLocationID", carrierLocationID);
            }
            else
            {
                carrierLocationIDParameter = new ObjectParameter("CarrierLocationID", typeof(int));
            }
            return this.ExecuteFunction<spLocationCarrierSelectByCarrierLocationID_Result>("spLocationCarrierSelectByCarrierLocationID", carrierLocationIDParameter);
        }
        /// <summary>
        /// spCalvodexStorageBillingDataSelect
        /// </summary>
        public ObjectResult<spCalvodexStorageBillingDataSelect_Result> spCalvodexStorageBillingDataSelect(Nullable<global::System.DateTime> startWorkDate, Nullable<global::System.DateTime> lastWorkDate, Nullable<int> customerID, Nullable<decimal> rate)
        {
            // Null dates use typeof(DateTime) so the parameter keeps its date type. Present dates
            // are sent with whatever time of day they carry; nothing here truncates them to whole
            // days.
            ObjectParameter startWorkDateParameter;
            if (startWorkDate.HasValue)
            {
                startWorkDateParameter = new ObjectParameter("StartWorkDate", startWorkDate);
            }
            else
            {
                startWorkDateParameter = new ObjectParameter("StartWorkDate", typeof(global::System.DateTime));
            }
    
            ObjectParameter lastWorkDateParameter;
            if (lastWorkDate.HasValue)
            {
                lastWorkDateParameter = new ObjectParameter("LastWorkDate", lastWorkDate);
            }
            else
            {
                lastWorkDateParameter = new ObjectParameter("LastWorkDate", typeof(global::System.DateTime));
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
    
            // The rate is sent as the exact decimal the caller gives, for example 12.50m. Any
            // rounding comes from the database parameter mapping, not from this method.
            ObjectParameter rateParameter;
            if (rate.HasValue)
            {
                rateParameter = new ObjectParameter("Rate", rate);
            }
            else
            {
                rateParameter = new ObjectParameter("Rate", typeof(decimal));
            }
    
            // Four parameters (two dates, a customer ID and a rate) are passed together. Each row
            // is mapped to the billing result type.
            return this.ExecuteFunction<spCalvodexStorageBillingDataSelect_Result>("spCalvodexStorageBillingDataSelect", startWorkDateParameter, lastWorkDateParameter, customerIDParameter, rateParameter);
        }
    
        /// <summary>
        /// Fetches option rows by name. A null name is sent as a typed string null, not turned into
        /// an empty string.
        /// </summary>
        public ObjectResult<string> spGlobalSystemOptionFetchBySystemOptionName(string systemOptionName)
        {
            ObjectParameter systemOptionNameParameter;
            if (systemOptionName != null)
            {
                systemOptionNameParameter = new ObjectParameter("SystemOptionName", systemOptionName);
            }
            else
            {
                systemOptionNameParameter = new ObjectParameter("SystemOptionName", typeof(string));
            }
            return this.ExecuteFunction<string>("spGlobalSystemOptionFetchBySystemOptionName", systemOptionNameParameter);
        }
    
        /// <summary>
        /// Pairs with the fetch above. Both methods wrap SystemOptionName the same way, so a name
        /// that works for one is sent identically by the other.
        /// </summary>
        public ObjectResult<Nullable<int>> spGlobalSystemOptionUpdateValueBySystemOptionName(string systemOptionName, string value)
        {
            ObjectParameter systemOptionNameParameter;
            if (systemOptionName != null)
            {
                systemOptionNameParameter = new ObjectParameter("SystemOptionName", systemOptionName);
            }
            else
            {
                systemOptionNameParameter = new ObjectParameter("SystemOptionName", typeof(string));
            }
    
            ObjectParameter valueParameter;
            if (value != null)
            {
                // A non-null value is sent as given. A null value takes the branch below and
                // arrives as a string-typed null, so a caller can pass null to mean "no value" as
                // opposed to any text.
                valueParameter = new ObjectParameter("Value", value);
            }
            else
            {
                valueParameter = new ObjectParameter("Value", typeof(string));
            }
            // Returns a sequence of nullable ints from the procedure. Callers reading a status or
            // count must enumerate it.
            return this.ExecuteFunction<Nullable<int>>("spGlobalSystemOptionUpdateValueBySystemOptionName", systemOptionNameParameter, valueParameter);
        }
        /// <summary>
        /// spLoadVehicleDeleteVINFromLoad
        /// </summary>
        public ObjectResult<Nullable<int>> spLoadVehicleDeleteVINFromLoad(Nullable<int> loadID, Nullable<int> vehicleID)
        {
            // loadID and vehicleID are wrapped independently. Passing null for one does not stop
            // the call; it sends a typed null for that parameter.
            ObjectParameter loadIDParameter;
            if (loadID.HasValue)
            {
                loadIDParameter = new ObjectParameter("LoadID", loadID);
            }
            else
            {
                loadIDParameter = new ObjectParameter("LoadID", typeof(int));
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
            return this.ExecuteFunction<Nullable<int>>("spLoadVehicleDeleteVINFromLoad", loadIDParameter, vehicleIDParameter);
        }
        /// <summary>
        /// dbo_spEDIExport127Select
        /// </summary>
        public ObjectResult<dbo_spEDIExport127Select_Result> dbo_spEDIExport127Select()
        {
            // This import takes no parameters, so only the function import name is given and no
            // ObjectParameter objects are built.
            return this.ExecuteFunction<dbo_spEDIExport127Select_Result>("dbo_spEDIExport127Select");
        }
        /// <summary>
        /// spVesselVoyageSelectVinsToBeClosed
        /// </summary>
        public ObjectResult<spVesselVoyageSelectVinsToBeClosed_Result> spVesselVoyageSelectVinsToBeClosed(Nullable<int> vesselVoyageId)
        {
            // The parameter name here is spelled VesselVoyageId, with a lowercase final d, unlike
            // the ID names elsewhere. It must match the import's declared name exactly.
            ObjectParameter vesselVoyageIdParameter;
            if (vesselVoyageId.HasValue)
            {
                vesselVoyageIdParameter = new ObjectParameter("VesselVoyageId", vesselVoyageId);
            }
            else
            {
                vesselVoyageIdParameter = new ObjectParameter("VesselVoyageId", typeof(int));
            }
            return this.ExecuteFunction<spVesselVoyageSelectVinsToBeClosed_Result>("spVesselVoyageSelectVinsToBeClosed", vesselVoyageIdParameter);
        }
        /// <summary>
        /// Takes the same two arguments, wrapped the same way, as spLoadVehicleDeleteVINFromLoad.
        /// It returns the nullable int sequence produced by its own import.
        /// </summary>
        public ObjectResult<Nullable<int>> spLoadVehicleIDByLoadIDVehicleIDFetch(Nullable<int> loadID, Nullable<int> vehicleID)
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
    
            ObjectParameter vehicleIDParameter;
            if (vehicleID.HasValue)
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", vehicleID);
            }
            else
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", typeof(int));
            }
            // An empty result and a single null element are different outcomes that a caller must
            // tell apart.
            return this.ExecuteFunction<Nullable<int>>("spLoadVehicleIDByLoadIDVehicleIDFetch", loadIDParameter, vehicleIDParameter);
        }
        /// <summary>
        /// dbo_spRouteCodeSelectByLoadID
        /// </summary>
        public ObjectResult<dbo_spRouteCodeSelectByLoadID_Result> dbo_spRouteCodeSelectByLoadID(Nullable<int> loadID)
        {
            // One load ID is wrapped. A null is sent as an int-typed null.
            ObjectParameter loadIDParameter;
            if (loadID.HasValue)
            {
                loadIDParameter = new ObjectParameter("LoadID", loadID);
            }
            else
            {
                loadIDParameter = new ObjectParameter("LoadID", typeof(int));
            }
            return this.ExecuteFunction<dbo_spRouteCodeSelectByLoadID_Result>("dbo_spRouteCodeSelectByLoadID", loadIDParameter);
        }
        /// <summary>
        /// dbo_spVehicleProductionStatusSelectCurrent
        /// </summary>
        public ObjectResult<dbo_spVehicleProductionStatusSelectCurrent_Result> dbo_spVehicleProductionStatusSelectCurrent(Nullable<int> vehicleID)
        {
            // Same single-vehicle wrapping as the other vehicle lookups.
            ObjectParameter vehicleIDParameter;
            if (vehicleID.HasValue)
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", vehicleID);
            }
            else
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", typeof(int));
            }
            return this.ExecuteFunction<dbo_spVehicleProductionStatusSelectCurrent_Result>("dbo_spVehicleProductionStatusSelectCurrent", vehicleIDParameter);
        }
        /// <summary>
        /// Mixes an int and a string argument. The int uses HasValue and the string uses a null
        /// test, but both end in a typed null when absent.
        /// </summary>
        public ObjectResult<Nullable<int>> dbo_spProductionStatusSelectID(Nullable<int> manufacturerID, string productionStatusCode)
        {
            ObjectParameter manufacturerIDParameter;
            if (manufacturerID.HasValue)
            {
                manufacturerIDParameter = new ObjectParameter("ManufacturerID", manufacturerID);
            }
            else
            {
                manufacturerIDParameter = new ObjectParameter("ManufacturerID", typeof(int));
            }
    
            ObjectParameter productionStatusCodeParameter;
            if (productionStatusCode != null)
            {
                productionStatusCodeParameter = new ObjectParameter("ProductionStatusCode", productionStatusCode);
            }
            else
            {
                productionStatusCodeParameter = new ObjectParameter("ProductionStatusCode", typeof(string));
            }
            // The element type is int?, so one row with a null column reads as null rather than
            // throwing.
            return this.ExecuteFunction<Nullable<int>>("dbo_spProductionStatusSelectID", manufacturerIDParameter, productionStatusCodeParameter);
        }
        /// <summary>
        /// Four independent arguments; any of them may be null. For example, a known vehicle and
        /// status with a null event ID sends VehicleEventID as an int-typed null.
        /// </summary>
        public ObjectResult<Nullable<int>> dbo_spVehicleProductionStatusInsertEF(Nullable<int> vehicleID, Nullable<int> vehicleEventID, Nullable<int> productionStatusID, Nullable<global::System.DateTime> productionStatusDate)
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
    
            ObjectParameter productionStatusIDParameter;
            if (productionStatusID.HasValue)
            {
                productionStatusIDParameter = new ObjectParameter("ProductionStatusID", productionStatusID);
            }
            else
            {
                productionStatusIDParameter = new ObjectParameter("ProductionStatusID", typeof(int));
            }
    
            ObjectParameter productionStatusDateParameter;
            if (productionStatusDate.HasValue)
            {
                productionStatusDateParameter = new ObjectParameter("ProductionStatusDate", productionStatusDate);
            }
            else
            {
                // typeof(DateTime) keeps the null ProductionStatusDate typed as a date.
                productionStatusDateParameter = new ObjectParameter("ProductionStatusDate", typeof(global::System.DateTime));
            }
    
            // The inserted record is not tracked by the context through this call. The return
            // value is only the nullable int sequence the procedure produces.
            return this.ExecuteFunction<Nullable<int>>("dbo_spVehicleProductionStatusInsertEF", vehicleIDParameter, vehicleEventIDParameter, productionStatusIDParameter, productionStatusDateParameter);
        }
        /// <summary>
        /// dbo_spVehicleIXMEFENSelectByVehicleID
        /// </summary>
        public ObjectResult<dbo_spVehicleIXMEFENSelectByVehicleID_Result> dbo_spVehicleIXMEFENSelectByVehicleID(Nullable<int> vehicleID)
        {
            // One vehicle ID is wrapped for this lookup.
            ObjectParameter vehicleIDParameter;
            if (vehicleID.HasValue)
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", vehicleID);
            }
            else
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", typeof(int));
            }
            return this.ExecuteFunction<dbo_spVehicleIXMEFENSelectByVehicleID_Result>("dbo_spVehicleIXMEFENSelectByVehicleID", vehicleIDParameter);
        }
        /// <summary>
        /// spCustomerLocationSPLCGetByLocationIDCustomerID
        /// </summary>
        public ObjectResult<string> spCustomerLocationSPLCGetByLocationIDCustomerID(Nullable<int> locationID, Nullable<int> customerID)
        {
            // locationID and customerID are both optional here. A null for either is sent as an
            // int-typed null.
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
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
            // Yields the procedure's string column. A caller wanting a single value must take an
            // element and allow for none.
            return this.ExecuteFunction<string>("spCustomerLocationSPLCGetByLocationIDCustomerID", locationIDParameter, customerIDParameter);
        }
    
        /// <summary>
        /// Wraps one location ID and maps each returned row to
        /// spDriverRegistrationFetchActiveByLocationID_Result.
        /// </summary>
        public ObjectResult<spDriverRegistrationFetchActiveByLocationID_Result> spDriverRegistrationFetchActiveByLocationID(Nullable<int> locationID)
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
            return this.ExecuteFunction<spDriverRegistrationFetchActiveByLocationID_Result>("spDriverRegistrationFetchActiveByLocationID", locationIDParameter);
        }
    
        /// <summary>
        /// Six arguments are each wrapped on their own. Strings use null tests and the bool and
        /// ints use HasValue, so a partly filled registration reaches the procedure with typed
        /// nulls in the missing places.
        /// </summary>
        public ObjectResult<spDriverRegistrationInsert_Result> spDriverRegistrationInsert(string driverCode, string firstName, string lastName, Nullable<bool> isSupervisor, Nullable<int> locationID, Nullable<int> userID)
        {
            ObjectParameter driverCodeParameter;
            if (driverCode != null)
            {
                driverCodeParameter = new ObjectParameter("DriverCode", driverCode);
            }
            else
            {
                driverCodeParameter = new ObjectParameter("DriverCode", typeof(string));
            }
    
            ObjectParameter firstNameParameter;
            if (firstName != null)
            {
                firstNameParameter = new ObjectParameter("FirstName", firstName);
            }
            else
            {
                firstNameParameter = new ObjectParameter("FirstName", typeof(string));
            }
    
            ObjectParameter lastNameParameter;
            if (lastName != null)
            {
                lastNameParameter = new ObjectParameter("LastName", lastName);
            }
            else
            {
                lastNameParameter = new ObjectParameter("LastName", typeof(string));
            }
    
            ObjectParameter isSupervisorParameter;
            if (isSupervisor.HasValue)
            {
                // isSupervisor true or false is sent as a value; null is sent as a bool-typed null
                // instead of defaulting to false.
                isSupervisorParameter = new ObjectParameter("IsSupervisor", isSupervisor);
            }
            else
            {
                isSupervisorParameter = new ObjectParameter("IsSupervisor", typeof(bool));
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
    
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(int));
            }
            // Rows are mapped to the insert result type, which is how this method returns more
            // than a single number to the caller.
            return this.ExecuteFunction<spDriverRegistrationInsert_Result>("spDriverRegistrationInsert", driverCodeParameter, firstNameParameter, lastNameParameter, isSupervisorParameter, locationIDParameter, userIDParameter);
        }
    
        /// <summary>
        /// Takes eight arguments. endEffectiveUserID and userID are separate parameters, so a
        /// caller may send different users for the two roles, or null for either.
        /// </summary>
        public ObjectResult<Nullable<int>> spDriverRegistrationUpdateByID(Nullable<int> driverID, string firstName, string lastName, Nullable<bool> isSupervisor, Nullable<bool> active, Nullable<global::System.DateTime> endEffectiveDate, Nullable<int> endEffectiveUserID, Nullable<int> userID)
        {
            ObjectParameter driverIDParameter;
            if (driverID.HasValue)
            {
                driverIDParameter = new ObjectParameter("DriverID", driverID);
            }
            else
            {
                driverIDParameter = new ObjectParameter("DriverID", typeof(int));
            }
    
            ObjectParameter firstNameParameter;
            if (firstName != null)
            {
                firstNameParameter = new ObjectParameter("FirstName", firstName);
            }
            else
            {
                firstNameParameter = new ObjectParameter("FirstName", typeof(string));
            }
    
            ObjectParameter lastNameParameter;
            if (lastName != null)
            {
                lastNameParameter = new ObjectParameter("LastName", lastName);
            }
            else
            {
                lastNameParameter = new ObjectParameter("LastName", typeof(string));
            }
    
            ObjectParameter isSupervisorParameter;
            if (isSupervisor.HasValue)
            {
                isSupervisorParameter = new ObjectParameter("IsSupervisor", isSupervisor);
            }
            else
            {
                isSupervisorParameter = new ObjectParameter("IsSupervisor", typeof(bool));
            }
    
            ObjectParameter activeParameter;
            if (active.HasValue)
            {
                activeParameter = new ObjectParameter("Active", active);
            }
            else
            {
                activeParameter = new ObjectParameter("Active", typeof(bool));
            }
    
            // A null endEffectiveDate is sent as a DateTime-typed null. Whether that clears or
            // keeps a stored date is decided by the procedure.
            ObjectParameter endEffectiveDateParameter;
            if (endEffectiveDate.HasValue)
            {
                endEffectiveDateParameter = new ObjectParameter("EndEffectiveDate", endEffectiveDate);
            }
            else
            {
                endEffectiveDateParameter = new ObjectParameter("EndEffectiveDate", typeof(global::System.DateTime));
            }
    
            ObjectParameter endEffectiveUserIDParameter;
            if (endEffectiveUserID.HasValue)
            {
                endEffectiveUserIDParameter = new ObjectParameter("EndEffectiveUserID", endEffectiveUserID);
            }
            else
            {
                endEffectiveUserIDParameter = new ObjectParameter("EndEffectiveUserID", typeof(int));
            }
    
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(int));
            }
            // All eight parameters are passed together by name. The result is a nullable int
            // sequence.
            return this.ExecuteFunction<Nullable<int>>("spDriverRegistrationUpdateByID", driverIDParameter, firstNameParameter, lastNameParameter, isSupervisorParameter, activeParameter, endEffectiveDateParameter, endEffectiveUserIDParameter, userIDParameter);
        }
    
        /// <summary>
        /// Unlike the other calls that return a number, this one types its result elements as
        /// Nullable&lt;decimal&gt;, so a caller must read decimals and convert if it needs an int.
        /// </summary>
        public ObjectResult<Nullable<decimal>> spDriverSupervisorXRefInsert(Nullable<int> supervisorUserID, Nullable<int> driverID)
        {
            ObjectParameter supervisorUserIDParameter;
            if (supervisorUserID.HasValue)
            {
                supervisorUserIDParameter = new ObjectParameter("SupervisorUserID", supervisorUserID);
            }
            else
            {
                supervisorUserIDParameter = new ObjectParameter("SupervisorUserID", typeof(int));
            }
    
            ObjectParameter driverIDParameter;
            if (driverID.HasValue)
            {
                driverIDParameter = new ObjectParameter("DriverID", driverID);
            }
            else
            {
                driverIDParameter = new ObjectParameter("DriverID", typeof(int));
            }
            return this.ExecuteFunction<Nullable<decimal>>("spDriverSupervisorXRefInsert", supervisorUserIDParameter, driverIDParameter);
        }
    
        /// <summary>
        /// driverID and endEffectiveUserID are wrapped independently. A null user ID is still sent,
        /// as an int-typed null.
        /// </summary>
        public ObjectResult<Nullable<int>> spDriverRegistrationDisableByID(Nullable<int> driverID, Nullable<int> endEffectiveUserID)
        {
            ObjectParameter driverIDParameter;
            if (driverID.HasValue)
            {
                driverIDParameter = new ObjectParameter("DriverID", driverID);
            }
            else
            {
                driverIDParameter = new ObjectParameter("DriverID", typeof(int));
            }
    
            ObjectParameter endEffectiveUserIDParameter;
            if (endEffectiveUserID.HasValue)
            {
                endEffectiveUserIDParameter = new ObjectParameter("EndEffectiveUserID", endEffectiveUserID);
            }
            else
            {
                endEffectiveUserIDParameter = new ObjectParameter("EndEffectiveUserID", typeof(int));
            }
            // Returns the nullable int sequence produced by the import, not a flag computed in
            // this method.
            return this.ExecuteFunction<Nullable<int>>("spDriverRegistrationDisableByID", driverIDParameter, endEffectiveUserIDParameter);
        }
    
        /// <summary>
        /// One driver ID is wrapped. Each returned row maps to spDriverFetchByID_Result.
        /// </summary>
        public ObjectResult<spDriverFetchByID_Result> spDriverFetchByID(Nullable<int> driverID)
        {
            ObjectParameter driverIDParameter;
            if (driverID.HasValue)
            {
                driverIDParameter = new ObjectParameter("DriverID", driverID);
            }
            else
            {
                driverIDParameter = new ObjectParameter("DriverID", typeof(int));
            }
            return this.ExecuteFunction<spDriverFetchByID_Result>("spDriverFetchByID", driverIDParameter);
        }
    
        /// <summary>
        /// Same location wrapping as spDriverRegistrationFetchActiveByLocationID, but it calls a
        /// separate import with its own result type.
        /// </summary>
        public ObjectResult<spDriverRegistrationFetchActiveSupervisorsByLocationID_Result> spDriverRegistrationFetchActiveSupervisorsByLocationID(Nullable<int> locationID)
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
            return this.ExecuteFunction<spDriverRegistrationFetchActiveSupervisorsByLocationID_Result>("spDriverRegistrationFetchActiveSupervisorsByLocationID", locationIDParameter);
        }
    
        /// <summary>
        /// Wraps the cross-reference row ID for deletion. A null is sent as an int-typed null
        /// rather than being refused here.
        /// </summary>
        public ObjectResult<Nullable<int>> spDriverSupervisorXRefDeleteByID(Nullable<int> driverSupervisorXRefID)
        {
            ObjectParameter driverSupervisorXRefIDParameter;
            if (driverSupervisorXRefID.HasValue)
            {
                driverSupervisorXRefIDParameter = new ObjectParameter("DriverSupervisorXRefID", driverSupervisorXRefID);
            }
            else
            {
                driverSupervisorXRefIDParameter = new ObjectParameter("DriverSupervisorXRefID", typeof(int));
            }
            // As with the other nullable int results, the sequence must be enumerated, and only
            // once, to read what the procedure returned.
            return this.ExecuteFunction<Nullable<int>>("spDriverSupervisorXRefDeleteByID", driverSupervisorXRefIDParameter);
        }
    }
}
