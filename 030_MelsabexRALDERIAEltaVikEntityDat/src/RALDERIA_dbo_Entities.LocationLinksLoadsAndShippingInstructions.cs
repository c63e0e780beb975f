/*
 * Calls stored database routines through Entity Framework function imports and returns their rows
 * as typed results. Each method with arguments turns every argument into an ObjectParameter. A
 * present value becomes a parameter that holds that value. A null becomes a parameter that carries
 * only its CLR type, so the routine receives a database NULL instead of losing the argument. The
 * parameters and the import name then go to the inherited ExecuteFunction, and its ObjectResult is
 * handed back without being enumerated. The methods share no state beyond the context itself and
 * need no particular call order.
 */
namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
using System;
using System.Data.Objects;
using System.Data.Objects.DataClasses;
using System.Data.EntityClient;
using System.ComponentModel;
using System.Xml.Serialization;

/// <summary>
/// There are no comments for RALDERIA_dbo_Entities in the schema.
/// </summary>
public partial class RALDERIA_dbo_Entities : BaseContext
{

#region Function Imports
/// <summary>
/// There are no comments for dbo.spLocationDealerManufacturerSelectByID in the schema.
/// </summary>

    public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spLocationDealerManufacturerSelectByID_Result> spLocationDealerManufacturerSelectByID(Nullable<int> dealerManufacturerID)
    {

        // Every parameter in this class is built by the same two-way choice, so a missing argument
        // still reaches the routine as a typed NULL rather than being left out of the call.
        ObjectParameter dealerManufacturerIDParameter;


        // Only HasValue decides the branch, so an ID of 0 is a real value and is sent as 0, not as
        // NULL. For example, 42 gives a parameter named DealerManufacturerID that holds 42.
        if (dealerManufacturerID.HasValue)
        {

            dealerManufacturerIDParameter = new ObjectParameter("DealerManufacturerID", dealerManufacturerID);

        }

        else
        {

            // With no value, the constructor that takes a Type is used, so the parameter still
            // declares int while its value stays unset and the routine sees NULL.
            dealerManufacturerIDParameter = new ObjectParameter("DealerManufacturerID", typeof(int));

        }


        // The import name must match a function import in the model exactly, or ExecuteFunction
        // throws. Rows become spLocationDealerManufacturerSelectByID_Result objects as the
        // ObjectResult is enumerated. An ObjectResult can be enumerated only once, so a caller
        // that needs the rows twice must copy them first, for example with ToList.
        return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spLocationDealerManufacturerSelectByID_Result>("spLocationDealerManufacturerSelectByID", dealerManufacturerIDParameter);

    }/// <summary>
/// There are no comments for dbo.spLocationDealerManufacturerInsertUpdate in the schema.
/// </summary>

    public ObjectResult<Nullable<int>> spLocationDealerManufacturerInsertUpdate(Nullable<int> locationID, Nullable<int> manufacturerID, string dealerCode, string market, string region, string sellingCode)
    {

        // Six parameters are built one after another, each on its own, so any mix of present and
        // null arguments is passed through as given.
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


        // The manufacturer key follows the same rule as the location key: for example, locationID
        // 10 with manufacturerID null sends LocationID = 10 and a typed int ManufacturerID with no
        // value.
        if (manufacturerID.HasValue)
        {

            manufacturerIDParameter = new ObjectParameter("ManufacturerID", manufacturerID);

        }

        else
        {

            manufacturerIDParameter = new ObjectParameter("ManufacturerID", typeof(int));

        }


        ObjectParameter dealerCodeParameter;


        // Strings are tested against null only. An empty dealer code is not null and is sent as an
        // empty string, while null is sent as a typed string parameter with no value.
        if (dealerCode != null)
        {

            dealerCodeParameter = new ObjectParameter("DealerCode", dealerCode);

        }

        else
        {

            dealerCodeParameter = new ObjectParameter("DealerCode", typeof(string));

        }


        ObjectParameter marketParameter;


        // Market, Region and SellingCode repeat the dealer code rule, so whitespace or empty text
        // is forwarded unchanged and nothing is trimmed here.
        if (market != null)
        {

            marketParameter = new ObjectParameter("Market", market);

        }

        else
        {

            marketParameter = new ObjectParameter("Market", typeof(string));

        }


        ObjectParameter regionParameter;


        if (region != null)
        {

            regionParameter = new ObjectParameter("Region", region);

        }

        else
        {

            regionParameter = new ObjectParameter("Region", typeof(string));

        }


        ObjectParameter sellingCodeParameter;


        if (sellingCode != null)
        {

            sellingCodeParameter = new ObjectParameter("SellingCode", sellingCode);

        }

        else
        {

            sellingCodeParameter = new ObjectParameter("SellingCode", typeof(string));

        }


        // The routine's output is read as a single column of nullable ints. What that number means
        // is set by the routine, not by this method.
        return this.ExecuteFunction<Nullable<int>>("spLocationDealerManufacturerInsertUpdate", locationIDParameter, manufacturerIDParameter, dealerCodeParameter, marketParameter, regionParameter, sellingCodeParameter);

    }/// <summary>
/// There are no comments for dbo.spLocationCarrierDelete in the schema.
/// </summary>

    public ObjectResult<Nullable<int>> spLocationCarrierDelete(Nullable<int> carrierID, Nullable<int> locationID)
    {

        // Both keys follow the null-to-typed-parameter rule, so null for either one still runs the
        // routine, with NULL in that slot, instead of failing here.
        ObjectParameter carrierIDParameter;


        if (carrierID.HasValue)
        {

            carrierIDParameter = new ObjectParameter("CarrierID", carrierID);

        }

        else
        {

            carrierIDParameter = new ObjectParameter("CarrierID", typeof(int));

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


        // The method does not look at the result. A caller that wants the returned integer must
        // enumerate the ObjectResult itself.
        return this.ExecuteFunction<Nullable<int>>("spLocationCarrierDelete", carrierIDParameter, locationIDParameter);

    }/// <summary>
/// There are no comments for dbo.spLocationCarrierInsert in the schema.
/// </summary>

    public ObjectResult<Nullable<decimal>> spLocationCarrierInsert(Nullable<int> carrierID, Nullable<int> locationID)
    {

        // The inputs are the same as in spLocationCarrierDelete, but the result column is read as
        // a nullable decimal, so a caller that wants an int has to convert it.
        ObjectParameter carrierIDParameter;


        if (carrierID.HasValue)
        {

            carrierIDParameter = new ObjectParameter("CarrierID", carrierID);

        }

        else
        {

            carrierIDParameter = new ObjectParameter("CarrierID", typeof(int));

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


        // For example, carrierID 7 with locationID null produces CarrierID = 7 and a typed int
        // LocationID with no value, and each returned row is a decimal or null.
        return this.ExecuteFunction<Nullable<decimal>>("spLocationCarrierInsert", carrierIDParameter, locationIDParameter);

    }/// <summary>
/// There are no comments for dbo.spLocationAccessorizationDeleteEF in the schema.
/// </summary>

    public ObjectResult<Nullable<int>> spLocationAccessorizationDeleteEF(Nullable<int> locationID, Nullable<int> manufacturerID)
    {

        // This has the same two-key shape as the carrier methods, with LocationID first and
        // ManufacturerID second in the call.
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


        if (manufacturerID.HasValue)
        {

            manufacturerIDParameter = new ObjectParameter("ManufacturerID", manufacturerID);

        }

        else
        {

            manufacturerIDParameter = new ObjectParameter("ManufacturerID", typeof(int));

        }


        // Returns nullable ints, like the other delete wrapper; the order of the parameters here
        // matches the order in the method signature.
        return this.ExecuteFunction<Nullable<int>>("spLocationAccessorizationDeleteEF", locationIDParameter, manufacturerIDParameter);

    }/// <summary>
/// There are no comments for dbo.spLocationAccessorizationInsertEF in the schema.
/// </summary>

    public ObjectResult<Nullable<decimal>> spLocationAccessorizationInsertEF(Nullable<int> locationID, Nullable<int> manufacturerID)
    {

        // These are the same inputs as spLocationAccessorizationDeleteEF, built the same way.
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


        if (manufacturerID.HasValue)
        {

            manufacturerIDParameter = new ObjectParameter("ManufacturerID", manufacturerID);

        }

        else
        {

            manufacturerIDParameter = new ObjectParameter("ManufacturerID", typeof(int));

        }


        // As in the carrier insert, the result is read as nullable decimal rather than int.
        return this.ExecuteFunction<Nullable<decimal>>("spLocationAccessorizationInsertEF", locationIDParameter, manufacturerIDParameter);

    }/// <summary>
/// There are no comments for dbo.spEquipmentFetchIDByName in the schema.
/// </summary>

    public ObjectResult<Nullable<int>> spEquipmentFetchIDByName(string name)
    {

        // The parameter name here is lowercase "name", and it has to match the import's parameter
        // name as it is written in the model.
        ObjectParameter nameParameter;


        // A null name becomes a typed string NULL. An empty or whitespace name is sent as it is,
        // since only null is checked.
        if (name != null)
        {

            nameParameter = new ObjectParameter("name", name);

        }

        else
        {

            nameParameter = new ObjectParameter("name", typeof(string));

        }


        // Yields nullable ints. An empty sequence and a row that holds null are different
        // outcomes, and the caller has to tell them apart.
        return this.ExecuteFunction<Nullable<int>>("spEquipmentFetchIDByName", nameParameter);

    }/// <summary>
/// There are no comments for dbo.spManufacturerFetchByManufacturerName in the schema.
/// </summary>

    public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spManufacturerFetchByManufacturerName_Result> spManufacturerFetchByManufacturerName(string manufacturerName)
    {

        // The name goes through unchanged, so any matching rules such as case sensitivity are
        // decided by the routine and the database, not here.
        ObjectParameter manufacturerNameParameter;


        if (manufacturerName != null)
        {

            manufacturerNameParameter = new ObjectParameter("manufacturerName", manufacturerName);

        }

        else
        {

            manufacturerNameParameter = new ObjectParameter("manufacturerName", typeof(string));

        }


        // Each row is materialized as spManufacturerFetchByManufacturerName_Result when the result
        // is enumerated.
        return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spManufacturerFetchByManufacturerName_Result>("spManufacturerFetchByManufacturerName", manufacturerNameParameter);

    }/// <summary>
/// There are no comments for dbo.spTransportationModeFetchByDescription in the schema.
/// </summary>

    public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spTransportationModeFetchByDescription_Result> spTransportationModeFetchByDescription(string description)
    {

        // This follows the same single-string pattern as the manufacturer lookup, with the
        // lowercase parameter name "description".
        ObjectParameter descriptionParameter;


        if (description != null)
        {

            descriptionParameter = new ObjectParameter("description", description);

        }

        else
        {

            descriptionParameter = new ObjectParameter("description", typeof(string));

        }


        // Rows arrive as spTransportationModeFetchByDescription_Result objects. Like every
        // ObjectResult here, they can be read only once.
        return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spTransportationModeFetchByDescription_Result>("spTransportationModeFetchByDescription", descriptionParameter);

    }/// <summary>
/// There are no comments for dbo.spParkZoneSelectByParkZoneID in the schema.
/// </summary>

    public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spParkZoneSelectByParkZoneID_Result> spParkZoneSelectByParkZoneID(Nullable<int> parkZoneID)
    {

        // A null parkZoneID sends a typed int NULL rather than skipping the call, so the routine
        // still runs.
        ObjectParameter parkZoneIDParameter;


        if (parkZoneID.HasValue)
        {

            parkZoneIDParameter = new ObjectParameter("ParkZoneID", parkZoneID);

        }

        else
        {

            parkZoneIDParameter = new ObjectParameter("ParkZoneID", typeof(int));

        }


        // The result type is specific to this import, and each row is created as the caller
        // enumerates.
        return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spParkZoneSelectByParkZoneID_Result>("spParkZoneSelectByParkZoneID", parkZoneIDParameter);

    }/// <summary>
/// There are no comments for dbo.spLocationFetchByDealerCodeManufacturerID in the schema.
/// </summary>

    public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spLocationFetchByDealerCodeManufacturerID_Result> spLocationFetchByDealerCodeManufacturerID(string dealerCode, Nullable<int> manufacturerID)
    {

        // Here a string key and an int key are combined; each is checked with the test that fits
        // its type, != null for the string and HasValue for the int.
        ObjectParameter dealerCodeParameter;


        if (dealerCode != null)
        {

            dealerCodeParameter = new ObjectParameter("DealerCode", dealerCode);

        }

        else
        {

            dealerCodeParameter = new ObjectParameter("DealerCode", typeof(string));

        }


        // Example: dealerCode "" with manufacturerID 3 sends an empty DealerCode string and
        // ManufacturerID = 3, because an empty string is not treated as missing.
        ObjectParameter manufacturerIDParameter;


        if (manufacturerID.HasValue)
        {

            manufacturerIDParameter = new ObjectParameter("ManufacturerID", manufacturerID);

        }

        else
        {

            manufacturerIDParameter = new ObjectParameter("ManufacturerID", typeof(int));

        }


        // Returns spLocationFetchByDealerCodeManufacturerID_Result rows. No row count is checked
        // here.
        return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spLocationFetchByDealerCodeManufacturerID_Result>("spLocationFetchByDealerCodeManufacturerID", dealerCodeParameter, manufacturerIDParameter);

    }/// <summary>
/// There are no comments for dbo.spLocationSelectByIDMLocationRailEDICode in the schema.
/// </summary>

    public ObjectResult<Nullable<int>> spLocationSelectByIDMLocationRailEDICode(string railEDICode, string manufacturerCode)
    {

        // Both inputs are strings, so each is null-checked separately and sent as a typed string
        // NULL when absent.
        ObjectParameter railEDICodeParameter;


        if (railEDICode != null)
        {

            railEDICodeParameter = new ObjectParameter("RailEDICode", railEDICode);

        }

        else
        {

            railEDICodeParameter = new ObjectParameter("RailEDICode", typeof(string));

        }


        ObjectParameter manufacturerCodeParameter;


        if (manufacturerCode != null)
        {

            manufacturerCodeParameter = new ObjectParameter("ManufacturerCode", manufacturerCode);

        }

        else
        {

            manufacturerCodeParameter = new ObjectParameter("ManufacturerCode", typeof(string));

        }


        // Despite the Select in the name, the result is read as nullable ints, not as an entity
        // type.
        return this.ExecuteFunction<Nullable<int>>("spLocationSelectByIDMLocationRailEDICode", railEDICodeParameter, manufacturerCodeParameter);

    }/// <summary>
/// There are no comments for dbo.spLoadUpdateLoadInstructions in the schema.
/// </summary>

    public ObjectResult<Nullable<int>> spLoadUpdateLoadInstructions(Nullable<int> loadID, string loadInstructions)
    {

        // The load key and the instruction text are built independently, so passing null text
        // sends NULL for LoadInstructions.
        ObjectParameter loadIDParameter;


        if (loadID.HasValue)
        {

            loadIDParameter = new ObjectParameter("LoadID", loadID);

        }

        else
        {

            loadIDParameter = new ObjectParameter("LoadID", typeof(int));

        }


        ObjectParameter loadInstructionsParameter;


        // Instruction text of any length is passed unchanged; the method does not limit it, so a
        // length rule, if any, lies with the database column or routine.
        if (loadInstructions != null)
        {

            loadInstructionsParameter = new ObjectParameter("LoadInstructions", loadInstructions);

        }

        else
        {

            loadInstructionsParameter = new ObjectParameter("LoadInstructions", typeof(string));

        }


        // The integer that comes back is not examined here; the caller has to enumerate it to read
        // it.
        return this.ExecuteFunction<Nullable<int>>("spLoadUpdateLoadInstructions", loadIDParameter, loadInstructionsParameter);

    }/// <summary>
/// There are no comments for dbo.spEquipmentSelectByEquipmentID in the schema.
/// </summary>

    public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spEquipmentSelectByEquipmentID_Result> spEquipmentSelectByEquipmentID(Nullable<int> equipmentID)
    {

        // This is the single-key lookup pattern again, with a typed int NULL when equipmentID is
        // missing.
        ObjectParameter equipmentIDParameter;


        if (equipmentID.HasValue)
        {

            equipmentIDParameter = new ObjectParameter("EquipmentID", equipmentID);

        }

        else
        {

            equipmentIDParameter = new ObjectParameter("EquipmentID", typeof(int));

        }


        // Rows arrive as spEquipmentSelectByEquipmentID_Result when enumerated.
        return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spEquipmentSelectByEquipmentID_Result>("spEquipmentSelectByEquipmentID", equipmentIDParameter);

    }/// <summary>
/// There are no comments for dbo.spManufacturerSelectByID in the schema.
/// </summary>

    public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spManufacturerSelectByID_Result> spManufacturerSelectByID(Nullable<int> manufacturerID)
    {

        // This is the same pattern as the other ID lookups, with the parameter named
        // ManufacturerID.
        ObjectParameter manufacturerIDParameter;


        if (manufacturerID.HasValue)
        {

            manufacturerIDParameter = new ObjectParameter("ManufacturerID", manufacturerID);

        }

        else
        {

            manufacturerIDParameter = new ObjectParameter("ManufacturerID", typeof(int));

        }


        // Returns spManufacturerSelectByID_Result rows from the import of the same name.
        return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spManufacturerSelectByID_Result>("spManufacturerSelectByID", manufacturerIDParameter);

    }/// <summary>
/// There are no comments for dbo.spRouteCodeJunctionBorderFetchByRouteCode in the schema.
/// </summary>

    public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dbo_spRouteCodeJunctionBorderFetchByRouteCode_Result> dbo_spRouteCodeJunctionBorderFetchByRouteCode(string originRouteCode, string destinationRouteCode, string originSCAC)
    {

        // Three string parameters are built the same way, and any of them may be null and sent as
        // a typed string NULL.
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


        ObjectParameter originSCACParameter;


        // The carrier code is checked against null only, so an empty code is forwarded as an empty
        // string.
        if (originSCAC != null)
        {

            originSCACParameter = new ObjectParameter("OriginSCAC", originSCAC);

        }

        else
        {

            originSCACParameter = new ObjectParameter("OriginSCAC", typeof(string));

        }


        // The import name passed here carries the dbo_ prefix, unlike the name in the summary
        // above, and ExecuteFunction looks up this string, not the summary.
        return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.dbo_spRouteCodeJunctionBorderFetchByRouteCode_Result>("dbo_spRouteCodeJunctionBorderFetchByRouteCode", originRouteCodeParameter, destinationRouteCodeParameter, originSCACParameter);

    }/// <summary>
/// There are no comments for dbo.spBOLCurrentNumberSelectByDescription in the schema.
/// </summary>

    public ObjectResult<Nullable<int>> dbo_spBOLCurrentNumberSelectByDescription(string description, Nullable<int> locationID, Nullable<int> year)
    {

        // The description, location and year each get their own parameter, and any of them may be
        // NULL.
        ObjectParameter descriptionParameter;


        if (description != null)
        {

            descriptionParameter = new ObjectParameter("Description", description);

        }

        else
        {

            descriptionParameter = new ObjectParameter("Description", typeof(string));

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


        ObjectParameter yearParameter;


        // Year is a plain nullable int. For example, 2000 is sent as the int 2000, and no range
        // check or date conversion happens here.
        if (year.HasValue)
        {

            yearParameter = new ObjectParameter("Year", year);

        }

        else
        {

            yearParameter = new ObjectParameter("Year", typeof(int));

        }


        // This also uses the dbo_ prefixed import name. The result comes back as nullable ints.
        return this.ExecuteFunction<Nullable<int>>("dbo_spBOLCurrentNumberSelectByDescription", descriptionParameter, locationIDParameter, yearParameter);

    }/// <summary>
/// There are no comments for dbo.spLoadVehiclesSelectCountWithoutShippers in the schema.
/// </summary>

    public ObjectResult<Nullable<int>> spLoadVehiclesSelectCountWithoutShippers(Nullable<int> loadID)
    {

        // This is a single int key; null sends a typed NULL instead of throwing.
        ObjectParameter loadIDParameter;


        if (loadID.HasValue)
        {

            loadIDParameter = new ObjectParameter("LoadID", loadID);

        }

        else
        {

            loadIDParameter = new ObjectParameter("LoadID", typeof(int));

        }


        // The count comes back as a sequence of nullable ints, so a caller reads its first element
        // to get the number.
        return this.ExecuteFunction<Nullable<int>>("spLoadVehiclesSelectCountWithoutShippers", loadIDParameter);

    }/// <summary>
/// There are no comments for dbo.spLoadFetchByName1DepartureDateRangeOriginID in the schema.
/// </summary>

    public ObjectResult<Nullable<int>> spLoadFetchByName1DepartureDateRangeOriginID(string transportationName1, Nullable<System.DateTime> departureDateRangeStart, Nullable<System.DateTime> departureDateRangeEnd, Nullable<int> originLocationID)
    {

        // Four parameters are built, and the first uses the lowercase name "transportationName1",
        // which has to match the import exactly.
        ObjectParameter transportationName1Parameter;


        if (transportationName1 != null)
        {

            transportationName1Parameter = new ObjectParameter("transportationName1", transportationName1);

        }

        else
        {

            transportationName1Parameter = new ObjectParameter("transportationName1", typeof(string));

        }


        // The two ends of the date range are independent. Passing only the start sends a NULL end,
        // and how an open end is treated is up to the routine.
        ObjectParameter departureDateRangeStartParameter;


        if (departureDateRangeStart.HasValue)
        {

            departureDateRangeStartParameter = new ObjectParameter("departureDateRangeStart", departureDateRangeStart);

        }

        else
        {

            // typeof(System.DateTime) keeps the parameter typed as DateTime when no value is
            // given.
            departureDateRangeStartParameter = new ObjectParameter("departureDateRangeStart", typeof(System.DateTime));

        }


        ObjectParameter departureDateRangeEndParameter;


        if (departureDateRangeEnd.HasValue)
        {

            departureDateRangeEndParameter = new ObjectParameter("departureDateRangeEnd", departureDateRangeEnd);

        }

        else
        {

            departureDateRangeEndParameter = new ObjectParameter("departureDateRangeEnd", typeof(System.DateTime));

        }


        ObjectParameter originLocationIDParameter;


        // The origin location ID follows the usual int rule, where 0 is sent as 0 and null as a
        // typed NULL.
        if (originLocationID.HasValue)
        {

            originLocationIDParameter = new ObjectParameter("originLocationID", originLocationID);

        }

        else
        {

            originLocationIDParameter = new ObjectParameter("originLocationID", typeof(int));

        }


        // Despite the Fetch in the name, the rows are read as nullable ints, one per returned
        // record.
        return this.ExecuteFunction<Nullable<int>>("spLoadFetchByName1DepartureDateRangeOriginID", transportationName1Parameter, departureDateRangeStartParameter, departureDateRangeEndParameter, originLocationIDParameter);

    }/// <summary>
/// There are no comments for dbo.spLocationsFetchDestinationsForRailLoading in the schema.
/// </summary>

    public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spLocationsFetchDestinationsForRailLoading_Result> spLocationsFetchDestinationsForRailLoading()
    {

        // There are no arguments, so ExecuteFunction is called with the import name alone and an
        // empty parameter list.
        return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spLocationsFetchDestinationsForRailLoading_Result>("spLocationsFetchDestinationsForRailLoading");

    }/// <summary>
/// There are no comments for dbo.spVehicleShippingInstructionsFetchByVehicleID in the schema.
/// </summary>

    public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spVehicleShippingInstructionsFetchByVehicleID_Result> spVehicleShippingInstructionsFetchByVehicleID(Nullable<int> vehicleID)
    {

        // This is the single-key pattern on VehicleID.
        ObjectParameter vehicleIDParameter;


        if (vehicleID.HasValue)
        {

            vehicleIDParameter = new ObjectParameter("VehicleID", vehicleID);

        }

        else
        {

            vehicleIDParameter = new ObjectParameter("VehicleID", typeof(int));

        }


        // Each row becomes a spVehicleShippingInstructionsFetchByVehicleID_Result when enumerated.
        return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spVehicleShippingInstructionsFetchByVehicleID_Result>("spVehicleShippingInstructionsFetchByVehicleID", vehicleIDParameter);

    }/// <summary>
/// There are no comments for dbo.spVehicleShippingInstructionsInsert in the schema.
/// </summary>

    public ObjectResult<Nullable<decimal>> spVehicleShippingInstructionsInsert(Nullable<int> vehicleID, string driverName, string preferredModeExceptionCode, string destinationStates, Nullable<int> createdByUserID)
    {

        // Five parameters are built in signature order: three strings null-checked, and two ints
        // tested with HasValue.
        ObjectParameter vehicleIDParameter;


        if (vehicleID.HasValue)
        {

            vehicleIDParameter = new ObjectParameter("VehicleID", vehicleID);

        }

        else
        {

            vehicleIDParameter = new ObjectParameter("VehicleID", typeof(int));

        }


        ObjectParameter driverNameParameter;


        // An empty driver name is forwarded as an empty string. Only null becomes a typed string
        // NULL.
        if (driverName != null)
        {

            driverNameParameter = new ObjectParameter("DriverName", driverName);

        }

        else
        {

            driverNameParameter = new ObjectParameter("DriverName", typeof(string));

        }


        ObjectParameter preferredModeExceptionCodeParameter;


        if (preferredModeExceptionCode != null)
        {

            preferredModeExceptionCodeParameter = new ObjectParameter("PreferredModeExceptionCode", preferredModeExceptionCode);

        }

        else
        {

            preferredModeExceptionCodeParameter = new ObjectParameter("PreferredModeExceptionCode", typeof(string));

        }


        ObjectParameter destinationStatesParameter;


        if (destinationStates != null)
        {

            destinationStatesParameter = new ObjectParameter("DestinationStates", destinationStates);

        }

        else
        {

            destinationStatesParameter = new ObjectParameter("DestinationStates", typeof(string));

        }


        // The creating user's ID is only in the insert wrapper; the update wrapper below has no
        // such argument.
        ObjectParameter createdByUserIDParameter;


        if (createdByUserID.HasValue)
        {

            createdByUserIDParameter = new ObjectParameter("CreatedByUserID", createdByUserID);

        }

        else
        {

            createdByUserIDParameter = new ObjectParameter("CreatedByUserID", typeof(int));

        }


        // The result is read as nullable decimal, as with the other insert wrappers here.
        return this.ExecuteFunction<Nullable<decimal>>("spVehicleShippingInstructionsInsert", vehicleIDParameter, driverNameParameter, preferredModeExceptionCodeParameter, destinationStatesParameter, createdByUserIDParameter);

    }/// <summary>
/// There are no comments for dbo.spVehicleShippingInstructionsUpdate in the schema.
/// </summary>

    public ObjectResult<Nullable<int>> spVehicleShippingInstructionsUpdate(Nullable<int> iD, string driverName, string preferredModeExceptionCode, string destinationStates)
    {

        // The update takes an ID parameter in place of VehicleID, and it has no CreatedByUserID.
        ObjectParameter iDParameter;


        if (iD.HasValue)
        {

            iDParameter = new ObjectParameter("ID", iD);

        }

        else
        {

            iDParameter = new ObjectParameter("ID", typeof(int));

        }


        ObjectParameter driverNameParameter;


        if (driverName != null)
        {

            driverNameParameter = new ObjectParameter("DriverName", driverName);

        }

        else
        {

            driverNameParameter = new ObjectParameter("DriverName", typeof(string));

        }


        ObjectParameter preferredModeExceptionCodeParameter;


        // Passing null for a text field sends NULL; whether that clears the stored value or leaves
        // it is decided by the routine.
        if (preferredModeExceptionCode != null)
        {

            preferredModeExceptionCodeParameter = new ObjectParameter("PreferredModeExceptionCode", preferredModeExceptionCode);

        }

        else
        {

            preferredModeExceptionCodeParameter = new ObjectParameter("PreferredModeExceptionCode", typeof(string));

        }


        ObjectParameter destinationStatesParameter;


        if (destinationStates != null)
        {

            destinationStatesParameter = new ObjectParameter("DestinationStates", destinationStates);

        }

        else
        {

            destinationStatesParameter = new ObjectParameter("DestinationStates", typeof(string));

        }


        // The returned integer is not examined; the caller must enumerate it to read the routine's
        // output.
        return this.ExecuteFunction<Nullable<int>>("spVehicleShippingInstructionsUpdate", iDParameter, driverNameParameter, preferredModeExceptionCodeParameter, destinationStatesParameter);

    }/// <summary>
/// There are no comments for dbo.spLoadVehicleUpdateCopiedToAccountingDate in the schema.
/// </summary>

    public ObjectResult<Nullable<int>> spLoadVehicleUpdateCopiedToAccountingDate(string loadVehicleIDList)
    {

        // The ID list is one string, passed unchanged. This method does no splitting, trimming or
        // format checks.
        ObjectParameter loadVehicleIDListParameter;


        if (loadVehicleIDList != null)
        {

            loadVehicleIDListParameter = new ObjectParameter("LoadVehicleIDList", loadVehicleIDList);

        }

        else
        {

            loadVehicleIDListParameter = new ObjectParameter("LoadVehicleIDList", typeof(string));

        }


        // The result is read as nullable ints.
        return this.ExecuteFunction<Nullable<int>>("spLoadVehicleUpdateCopiedToAccountingDate", loadVehicleIDListParameter);

    }/// <summary>
/// There are no comments for dbo.spVehicleLocationUpdateCopiedToSCADate in the schema.
/// </summary>

    public ObjectResult<Nullable<int>> spVehicleLocationUpdateCopiedToSCADate(string vehicleLocationIDList)
    {

        // This is the same one-string list pattern as spLoadVehicleUpdateCopiedToAccountingDate.
        ObjectParameter vehicleLocationIDListParameter;


        if (vehicleLocationIDList != null)
        {

            vehicleLocationIDListParameter = new ObjectParameter("VehicleLocationIDList", vehicleLocationIDList);

        }

        else
        {

            vehicleLocationIDListParameter = new ObjectParameter("VehicleLocationIDList", typeof(string));

        }


        // The result is read as nullable ints, and no check is made here.
        return this.ExecuteFunction<Nullable<int>>("spVehicleLocationUpdateCopiedToSCADate", vehicleLocationIDListParameter);

    }/// <summary>
/// There are no comments for dbo.spVehicleUpdateManufacturerRouteCodeAndManufacturerRouteCode2 in the schema.
/// </summary>

    public ObjectResult<Nullable<int>> spVehicleUpdateManufacturerRouteCodeAndManufacturerRouteCode2(string vINList, string originRouteCode, string destinationRouteCode, Nullable<bool> overRide)
    {

        // The VIN list is a single string passed as is, and its separator format is not enforced
        // here.
        ObjectParameter vINListParameter;


        if (vINList != null)
        {

            vINListParameter = new ObjectParameter("VINList", vINList);

        }

        else
        {

            vINListParameter = new ObjectParameter("VINList", typeof(string));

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


        ObjectParameter overRideParameter;


        // A nullable bool uses HasValue like the ints, so false is sent as false and only null
        // becomes NULL.
        if (overRide.HasValue)
        {

            overRideParameter = new ObjectParameter("OverRide", overRide);

        }

        else
        {

            // typeof(bool) keeps the parameter typed as bool when overRide is null.
            overRideParameter = new ObjectParameter("OverRide", typeof(bool));

        }


        // Four parameters go to the import in signature order, and the result comes back as
        // nullable ints.
        return this.ExecuteFunction<Nullable<int>>("spVehicleUpdateManufacturerRouteCodeAndManufacturerRouteCode2", vINListParameter, originRouteCodeParameter, destinationRouteCodeParameter, overRideParameter);

    }/// <summary>
/// There are no comments for dbo.spRouteLocationFetchDestinationCodesByCustomerIDUserIDOriginRouteCode in the schema.
/// </summary>

    public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spRouteLocationFetchDestinationCodesByCustomerIDUserIDOriginRouteCode_Result> spRouteLocationFetchDestinationCodesByCustomerIDUserIDOriginRouteCode(Nullable<int> customerID, Nullable<int> userID, string originRouteCode)
    {

        // Two int keys and one string are built independently, and each may be NULL.
        ObjectParameter customerIDParameter;


        if (customerID.HasValue)
        {

            customerIDParameter = new ObjectParameter("CustomerID", customerID);

        }

        else
        {

            customerIDParameter = new ObjectParameter("CustomerID", typeof(int));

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


        ObjectParameter originRouteCodeParameter;


        if (originRouteCode != null)
        {

            originRouteCodeParameter = new ObjectParameter("OriginRouteCode", originRouteCode);

        }

        else
        {

            originRouteCodeParameter = new ObjectParameter("OriginRouteCode", typeof(string));

        }


        // Rows arrive as
        // spRouteLocationFetchDestinationCodesByCustomerIDUserIDOriginRouteCode_Result objects
        // when enumerated.
        return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spRouteLocationFetchDestinationCodesByCustomerIDUserIDOriginRouteCode_Result>("spRouteLocationFetchDestinationCodesByCustomerIDUserIDOriginRouteCode", customerIDParameter, userIDParameter, originRouteCodeParameter);

    }/// <summary>
/// There are no comments for dbo.spRouteLocationFetchOriginCodesByCustomerIDUserID in the schema.
/// </summary>

    public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spRouteLocationFetchOriginCodesByCustomerIDUserID_Result> spRouteLocationFetchOriginCodesByCustomerIDUserID(Nullable<int> customerID, Nullable<int> userID)
    {

        // This is the same customer and user pair as the destination lookup, without a route code.
        ObjectParameter customerIDParameter;


        if (customerID.HasValue)
        {

            customerIDParameter = new ObjectParameter("CustomerID", customerID);

        }

        else
        {

            customerIDParameter = new ObjectParameter("CustomerID", typeof(int));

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


        // Rows arrive as spRouteLocationFetchOriginCodesByCustomerIDUserID_Result objects.
        return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spRouteLocationFetchOriginCodesByCustomerIDUserID_Result>("spRouteLocationFetchOriginCodesByCustomerIDUserID", customerIDParameter, userIDParameter);

    }/// <summary>
/// There are no comments for dbo.spVehicleEventMassInsert in the schema.
/// </summary>

    public ObjectResult<Nullable<decimal>> spVehicleEventMassInsert(string vinList, Nullable<int> eventID, Nullable<int> userID, Nullable<int> eventSourceID, Nullable<int> eventSourceRecordID, Nullable<System.DateTime> workDate, string comments)
    {

        // Seven parameters are built one by one, and each is independent of the others.
        ObjectParameter vinListParameter;


        if (vinList != null)
        {

            // This parameter is named "vinList" in lower camel case, unlike the "VINList" used
            // elsewhere here, and each must match its own import.
            vinListParameter = new ObjectParameter("vinList", vinList);

        }

        else
        {

            vinListParameter = new ObjectParameter("vinList", typeof(string));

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


        ObjectParameter userIDParameter;


        if (userID.HasValue)
        {

            userIDParameter = new ObjectParameter("UserID", userID);

        }

        else
        {

            userIDParameter = new ObjectParameter("UserID", typeof(int));

        }


        ObjectParameter eventSourceIDParameter;


        if (eventSourceID.HasValue)
        {

            eventSourceIDParameter = new ObjectParameter("EventSourceID", eventSourceID);

        }

        else
        {

            eventSourceIDParameter = new ObjectParameter("EventSourceID", typeof(int));

        }


        ObjectParameter eventSourceRecordIDParameter;


        if (eventSourceRecordID.HasValue)
        {

            eventSourceRecordIDParameter = new ObjectParameter("EventSourceRecordID", eventSourceRecordID);

        }

        else
        {

            eventSourceRecordIDParameter = new ObjectParameter("EventSourceRecordID", typeof(int));

        }


        ObjectParameter workDateParameter;


        // WorkDate uses HasValue. When it is missing, the parameter is typed DateTime with no
        // value, and no default date is filled in here.
        if (workDate.HasValue)
        {

            workDateParameter = new ObjectParameter("WorkDate", workDate);

        }

        else
        {

            workDateParameter = new ObjectParameter("WorkDate", typeof(System.DateTime));

        }


        ObjectParameter commentsParameter;


        // Comments follow the string rule, so empty text is sent as empty and null as NULL.
        if (comments != null)
        {

            commentsParameter = new ObjectParameter("Comments", comments);

        }

        else
        {

            commentsParameter = new ObjectParameter("Comments", typeof(string));

        }


        // The result is read as nullable decimal. Nothing here counts or checks how many VINs the
        // list holds.
        return this.ExecuteFunction<Nullable<decimal>>("spVehicleEventMassInsert", vinListParameter, eventIDParameter, userIDParameter, eventSourceIDParameter, eventSourceRecordIDParameter, workDateParameter, commentsParameter);

    }/// <summary>
/// There are no comments for dbo.spVehicleFetchRouteCodes in the schema.
/// </summary>

    public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spVehicleFetchRouteCodes_Result> spVehicleFetchRouteCodes(string vINList)
    {

        // The VIN list is passed unchanged as one string parameter.
        ObjectParameter vINListParameter;


        if (vINList != null)
        {

            vINListParameter = new ObjectParameter("VINList", vINList);

        }

        else
        {

            vINListParameter = new ObjectParameter("VINList", typeof(string));

        }


        // Each row is materialized as spVehicleFetchRouteCodes_Result on enumeration.
        return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spVehicleFetchRouteCodes_Result>("spVehicleFetchRouteCodes", vINListParameter);

    }/// <summary>
/// There are no comments for dbo.spMigrationIDMVINModelCopyToRALDERIA_EF in the schema.
/// </summary>

    public ObjectResult<Nullable<int>> spMigrationIDMVINModelCopyToRALDERIA_EF()
    {

        // Takes no arguments; the import is called by name alone, and its output is read as
        // nullable ints.
        return this.ExecuteFunction<Nullable<int>>("spMigrationIDMVINModelCopyToRALDERIA_EF");

    }

#endregion

}

}
