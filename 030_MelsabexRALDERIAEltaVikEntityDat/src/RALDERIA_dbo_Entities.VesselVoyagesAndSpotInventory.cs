/*
 * Exposes the model's stored-procedure function imports as typed methods on the
 * RALDERIA_dbo_Entities context. Each method turns its arguments into ObjectParameter objects and
 * passes them, with the function import name, to the ExecuteFunction the class inherits through
 * BaseContext. That call runs the procedure and returns an ObjectResult of either a generated
 * _Result type or a scalar such as string, nullable int or nullable decimal. A null argument is
 * never dropped: it becomes a parameter that carries only a CLR type, so the procedure always
 * receives its full parameter list. The methods share no state beyond the context and need no call
 * order, and each returned ObjectResult can be enumerated only once.
 */
namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
using System;
using System.Data.Objects;
using System.Data.Objects.DataClasses;
using System.Data.EntityClient;
using System.Xml.Serialization;

public partial class RALDERIA_dbo_Entities : BaseContext
{
    /// <summary>
    /// Runs spDealerSearchByNameByManufacturer with five inputs and returns its rows as
    /// spDealerSearchByNameByManufacturer_Result objects. Example: ("Port", null, false, 7, null)
    /// sends LocationName "Port", Like as a typed null, ShowInactive false, UserId 7 and
    /// ManufacturerId as a typed null. False has a value, so it is sent as false and not as null.
    /// </summary>
    public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spDealerSearchByNameByManufacturer_Result> spDealerSearchByNameByManufacturer(string locationName, Nullable<bool> like, Nullable<bool> showInactive, Nullable<int> userId, Nullable<int> manufacturerId)
    {
        ObjectParameter locationNameParameter;
        // locationName is a reference type, so the test is against null rather than HasValue; an
        // empty string is not null and is sent as an empty string value.
        if (locationName != null)
        {
            // The string "LocationName" is the parameter name the value is bound to, so it has to
            // stay in step with the parameter declared on the function import in the model.
            locationNameParameter = new ObjectParameter("LocationName", locationName);
        }
        else
        {
            // This constructor creates a parameter with a name and a type but no value, which is
            // how a null reaches the procedure with a known parameter type.
            locationNameParameter = new ObjectParameter("LocationName", typeof(string));
        }
        ObjectParameter likeParameter;
        // HasValue separates null from a real flag; true and false both take the first branch.
        if (like.HasValue)
        {
            // A Nullable that has a value boxes to the plain bool, so the parameter's type is
            // inferred as Boolean from the value.
            likeParameter = new ObjectParameter("Like", like);
        }
        else
        {
            // typeof(bool) gives the same parameter type the value branch would infer, so the
            // parameter is Boolean-typed on both paths.
            likeParameter = new ObjectParameter("Like", typeof(bool));
        }
        ObjectParameter showInactiveParameter;
        // ShowInactive follows the same rule as Like: only null reaches the type-only branch.
        if (showInactive.HasValue)
        {
            showInactiveParameter = new ObjectParameter("ShowInactive", showInactive);
        }
        else
        {
            showInactiveParameter = new ObjectParameter("ShowInactive", typeof(bool));
        }
        ObjectParameter userIdParameter;
        // UserId is optional here; a null sends a typed Int32 null rather than leaving the
        // parameter out.
        if (userId.HasValue)
        {
            userIdParameter = new ObjectParameter("UserId", userId);
        }
        else
        {
            userIdParameter = new ObjectParameter("UserId", typeof(int));
        }
        ObjectParameter manufacturerIdParameter;
        // ManufacturerId follows the same null handling as UserId.
        if (manufacturerId.HasValue)
        {
            manufacturerIdParameter = new ObjectParameter("ManufacturerId", manufacturerId);
        }
        else
        {
            manufacturerIdParameter = new ObjectParameter("ManufacturerId", typeof(int));
        }
        // The parameters are passed in the method's argument order. ExecuteFunction runs the
        // procedure at this point, and the ObjectResult it returns can be read only once, so a
        // caller that needs the rows twice must copy them first, for example with ToList.
        return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spDealerSearchByNameByManufacturer_Result>("spDealerSearchByNameByManufacturer", locationNameParameter, likeParameter, showInactiveParameter, userIdParameter, manufacturerIdParameter);
    }

    /// <summary>
    /// Takes no arguments, so ExecuteFunction gets only the function import name and returns the
    /// rows as spEquipmentFetch_Result objects.
    /// </summary>
    public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spEquipmentFetch_Result> spEquipmentFetch()
    {
        return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spEquipmentFetch_Result>("spEquipmentFetch");
    }

    /// <summary>
    /// Returns a sequence of strings, one per row the procedure yields, rather than a generated
    /// result type.
    /// </summary>
    public ObjectResult<string> spVehicleAllocationNumberFetchByVehicleID(Nullable<int> vehicleID)
    {
        ObjectParameter vehicleIDParameter;
        // A null vehicleID is still sent, as a typed Int32 null.
        if (vehicleID.HasValue)
        {
            vehicleIDParameter = new ObjectParameter("VehicleID", vehicleID);
        }
        else
        {
            vehicleIDParameter = new ObjectParameter("VehicleID", typeof(int));
        }
        return base.ExecuteFunction<string>("spVehicleAllocationNumberFetchByVehicleID", vehicleIDParameter);
    }

    /// <summary>
    /// Sends VesselVoyageId and UserId and returns the procedure's output as nullable ints, so an
    /// element can itself be null.
    /// </summary>
    public ObjectResult<Nullable<int>> spVesselVoyageClose(Nullable<int> vesselVoyageId, Nullable<int> userId)
    {
        ObjectParameter vesselVoyageIdParameter;
        if (vesselVoyageId.HasValue)
        {
            // The names here end in "Id" while several other methods use "ID"; each string is kept
            // exactly as written because the name binds the value to its parameter.
            vesselVoyageIdParameter = new ObjectParameter("VesselVoyageId", vesselVoyageId);
        }
        else
        {
            vesselVoyageIdParameter = new ObjectParameter("VesselVoyageId", typeof(int));
        }
        ObjectParameter userIdParameter;
        if (userId.HasValue)
        {
            userIdParameter = new ObjectParameter("UserId", userId);
        }
        else
        {
            userIdParameter = new ObjectParameter("UserId", typeof(int));
        }
        // The two parameters are passed in the order of the method's arguments.
        return base.ExecuteFunction<Nullable<int>>("spVesselVoyageClose", vesselVoyageIdParameter, userIdParameter);
    }

    /// <summary>
    /// Sends VehicleID and a ReturnLocationIDOnly flag and returns
    /// spVehicleLocationFetchCurrentByVehicleID_Result rows.
    /// </summary>
    public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spVehicleLocationFetchCurrentByVehicleID_Result> spVehicleLocationFetchCurrentByVehicleID(Nullable<int> vehicleID, Nullable<bool> returnLocationIDOnly)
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
        ObjectParameter returnLocationIDOnlyParameter;
        // The flag only becomes a parameter value here; the C# result type stays
        // spVehicleLocationFetchCurrentByVehicleID_Result whatever the flag is, so any change in
        // shape has to fit that type.
        if (returnLocationIDOnly.HasValue)
        {
            returnLocationIDOnlyParameter = new ObjectParameter("ReturnLocationIDOnly", returnLocationIDOnly);
        }
        else
        {
            returnLocationIDOnlyParameter = new ObjectParameter("ReturnLocationIDOnly", typeof(bool));
        }
        return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spVehicleLocationFetchCurrentByVehicleID_Result>("spVehicleLocationFetchCurrentByVehicleID", vehicleIDParameter, returnLocationIDOnlyParameter);
    }

    /// <summary>
    /// Runs spVehicleEventSelectByID with one optional id and returns
    /// spVehicleEventSelectByID_Result rows.
    /// </summary>
    public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spVehicleEventSelectByID_Result> spVehicleEventSelectByID(Nullable<int> vehicleEventID)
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
        return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spVehicleEventSelectByID_Result>("spVehicleEventSelectByID", vehicleEventIDParameter);
    }

    /// <summary>
    /// Runs spVesselVoyageBookingVINList for one VesselVoyageID and returns its rows as
    /// spVesselVoyageBookingVINList_Result objects.
    /// </summary>
    public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spVesselVoyageBookingVINList_Result> spVesselVoyageBookingVINList(Nullable<int> vesselVoyageID)
    {
        ObjectParameter vesselVoyageIDParameter;
        if (vesselVoyageID.HasValue)
        {
            vesselVoyageIDParameter = new ObjectParameter("VesselVoyageID", vesselVoyageID);
        }
        else
        {
            vesselVoyageIDParameter = new ObjectParameter("VesselVoyageID", typeof(int));
        }
        return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spVesselVoyageBookingVINList_Result>("spVesselVoyageBookingVINList", vesselVoyageIDParameter);
    }

    /// <summary>
    /// Runs spVesselVoyageCarrierLocations for one CarrierID and returns
    /// spVesselVoyageCarrierLocations_Result rows.
    /// </summary>
    public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spVesselVoyageCarrierLocations_Result> spVesselVoyageCarrierLocations(Nullable<int> carrierID)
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
        return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spVesselVoyageCarrierLocations_Result>("spVesselVoyageCarrierLocations", carrierIDParameter);
    }

    /// <summary>
    /// Mixes an int and a string input and returns a sequence of strings. Example: (12, null) sends
    /// ManufacturerID 12 and OptionCode as a typed string null, while (null, "") sends a typed
    /// Int32 null and an empty-string OptionCode.
    /// </summary>
    public ObjectResult<string> spCustomerOptionPartNumberFetchByManufacturerIDOptionCode(Nullable<int> manufacturerID, string optionCode)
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
        ObjectParameter optionCodeParameter;
        // optionCode is tested against null only, so an empty or whitespace string is passed as it
        // stands.
        if (optionCode != null)
        {
            optionCodeParameter = new ObjectParameter("OptionCode", optionCode);
        }
        else
        {
            optionCodeParameter = new ObjectParameter("OptionCode", typeof(string));
        }
        return base.ExecuteFunction<string>("spCustomerOptionPartNumberFetchByManufacturerIDOptionCode", manufacturerIDParameter, optionCodeParameter);
    }

    /// <summary>
    /// The function import name keeps its dbo_ prefix, so this string and the name in the model
    /// have to agree on it.
    /// </summary>
    public ObjectResult<Nullable<int>> dbo_spVehicleVesselVoyageXRefUpdateStatusID(Nullable<int> vehicleVesselVoyageXRefID, Nullable<int> statusID)
    {
        ObjectParameter vehicleVesselVoyageXRefIDParameter;
        if (vehicleVesselVoyageXRefID.HasValue)
        {
            vehicleVesselVoyageXRefIDParameter = new ObjectParameter("VehicleVesselVoyageXRefID", vehicleVesselVoyageXRefID);
        }
        else
        {
            // Both ids on this method are optional on the C# side; a null for either is sent as a
            // typed Int32 null.
            vehicleVesselVoyageXRefIDParameter = new ObjectParameter("VehicleVesselVoyageXRefID", typeof(int));
        }
        ObjectParameter statusIDParameter;
        if (statusID.HasValue)
        {
            statusIDParameter = new ObjectParameter("StatusID", statusID);
        }
        else
        {
            statusIDParameter = new ObjectParameter("StatusID", typeof(int));
        }
        // The result is a sequence of nullable ints taken from whatever the procedure returns.
        return base.ExecuteFunction<Nullable<int>>("dbo_spVehicleVesselVoyageXRefUpdateStatusID", vehicleVesselVoyageXRefIDParameter, statusIDParameter);
    }

    /// <summary>
    /// Runs dbo_spVesselVoyageSelectTransitEDIUnsent for one CarrierID and returns
    /// dbo_spVesselVoyageSelectTransitEDIUnsent_Result rows.
    /// </summary>
    public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dbo_spVesselVoyageSelectTransitEDIUnsent_Result> dbo_spVesselVoyageSelectTransitEDIUnsent(Nullable<int> carrierID)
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
        return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.dbo_spVesselVoyageSelectTransitEDIUnsent_Result>("dbo_spVesselVoyageSelectTransitEDIUnsent", carrierIDParameter);
    }

    /// <summary>
    /// Sends one VesselVoyageID to dbo_spVesselVoyageUpdateTransitEDIDateSent and returns its
    /// output as nullable ints.
    /// </summary>
    public ObjectResult<Nullable<int>> dbo_spVesselVoyageUpdateTransitEDIDateSent(Nullable<int> vesselVoyageID)
    {
        ObjectParameter vesselVoyageIDParameter;
        if (vesselVoyageID.HasValue)
        {
            vesselVoyageIDParameter = new ObjectParameter("VesselVoyageID", vesselVoyageID);
        }
        else
        {
            vesselVoyageIDParameter = new ObjectParameter("VesselVoyageID", typeof(int));
        }
        // The procedure has already run when this returns, even if the caller never enumerates the
        // result.
        return base.ExecuteFunction<Nullable<int>>("dbo_spVesselVoyageUpdateTransitEDIDateSent", vesselVoyageIDParameter);
    }

    /// <summary>
    /// Runs dbo_spVehicleVesselVoyageSelectTransitEDIUnsentByVesselVoyageID for one VesselVoyageID
    /// and returns its rows in the generated result type of the same name.
    /// </summary>
    public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dbo_spVehicleVesselVoyageSelectTransitEDIUnsentByVesselVoyageID_Result> dbo_spVehicleVesselVoyageSelectTransitEDIUnsentByVesselVoyageID(Nullable<int> vesselVoyageID)
    {
        ObjectParameter vesselVoyageIDParameter;
        if (vesselVoyageID.HasValue)
        {
            vesselVoyageIDParameter = new ObjectParameter("VesselVoyageID", vesselVoyageID);
        }
        else
        {
            vesselVoyageIDParameter = new ObjectParameter("VesselVoyageID", typeof(int));
        }
        return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.dbo_spVehicleVesselVoyageSelectTransitEDIUnsentByVesselVoyageID_Result>("dbo_spVehicleVesselVoyageSelectTransitEDIUnsentByVesselVoyageID", vesselVoyageIDParameter);
    }

    /// <summary>
    /// Takes a status string and returns nullable ints from
    /// dbo_spVehicleVesselVoyageXRefStatusSelectIDByStatus.
    /// </summary>
    public ObjectResult<Nullable<int>> dbo_spVehicleVesselVoyageXRefStatusSelectIDByStatus(string status)
    {
        ObjectParameter statusParameter;
        // A null status goes out as a typed string null, while an empty string is sent as a value,
        // so the two can give different results.
        if (status != null)
        {
            statusParameter = new ObjectParameter("Status", status);
        }
        else
        {
            statusParameter = new ObjectParameter("Status", typeof(string));
        }
        return base.ExecuteFunction<Nullable<int>>("dbo_spVehicleVesselVoyageXRefStatusSelectIDByStatus", statusParameter);
    }

    /// <summary>
    /// Sends the value as VehicleVesselVoyageID, which is spelled differently from
    /// VehicleVesselVoyageXRefID on dbo_spVehicleVesselVoyageXRefUpdateStatusID.
    /// </summary>
    public ObjectResult<Nullable<int>> dbo_spVehicleVesselVoyageXRefSelectStatusID(Nullable<int> vehicleVesselVoyageID)
    {
        ObjectParameter vehicleVesselVoyageIDParameter;
        if (vehicleVesselVoyageID.HasValue)
        {
            vehicleVesselVoyageIDParameter = new ObjectParameter("VehicleVesselVoyageID", vehicleVesselVoyageID);
        }
        else
        {
            vehicleVesselVoyageIDParameter = new ObjectParameter("VehicleVesselVoyageID", typeof(int));
        }
        return base.ExecuteFunction<Nullable<int>>("dbo_spVehicleVesselVoyageXRefSelectStatusID", vehicleVesselVoyageIDParameter);
    }

    /// <summary>
    /// Runs dbo_spCountrySelectByID for one CountryID and returns dbo_spCountrySelectByID_Result
    /// rows.
    /// </summary>
    public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dbo_spCountrySelectByID_Result> dbo_spCountrySelectByID(Nullable<int> countryID)
    {
        ObjectParameter countryIDParameter;
        if (countryID.HasValue)
        {
            countryIDParameter = new ObjectParameter("CountryID", countryID);
        }
        else
        {
            countryIDParameter = new ObjectParameter("CountryID", typeof(int));
        }
        return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.dbo_spCountrySelectByID_Result>("dbo_spCountrySelectByID", countryIDParameter);
    }

    /// <summary>
    /// Returns the output of dbo_spVehicleVesselVoyageFinalizedCountByVesselVoyageID as nullable
    /// ints; an element is null when the procedure returns a null value.
    /// </summary>
    public ObjectResult<Nullable<int>> dbo_spVehicleVesselVoyageFinalizedCountByVesselVoyageID(Nullable<int> vesselVoyageID)
    {
        ObjectParameter vesselVoyageIDParameter;
        if (vesselVoyageID.HasValue)
        {
            vesselVoyageIDParameter = new ObjectParameter("VesselVoyageID", vesselVoyageID);
        }
        else
        {
            vesselVoyageIDParameter = new ObjectParameter("VesselVoyageID", typeof(int));
        }
        return base.ExecuteFunction<Nullable<int>>("dbo_spVehicleVesselVoyageFinalizedCountByVesselVoyageID", vesselVoyageIDParameter);
    }

    /// <summary>
    /// Same shape as the transit variant: one VesselVoyageID in and nullable ints out, sent to
    /// dbo_spVesselVoyageUpdateCustomsEDIDateSent.
    /// </summary>
    public ObjectResult<Nullable<int>> dbo_spVesselVoyageUpdateCustomsEDIDateSent(Nullable<int> vesselVoyageID)
    {
        ObjectParameter vesselVoyageIDParameter;
        if (vesselVoyageID.HasValue)
        {
            vesselVoyageIDParameter = new ObjectParameter("VesselVoyageID", vesselVoyageID);
        }
        else
        {
            vesselVoyageIDParameter = new ObjectParameter("VesselVoyageID", typeof(int));
        }
        return base.ExecuteFunction<Nullable<int>>("dbo_spVesselVoyageUpdateCustomsEDIDateSent", vesselVoyageIDParameter);
    }

    /// <summary>
    /// Sends VehicleID and PortLocationID and returns nullable ints from
    /// dbo_spLoadVehicleSelectLoadIDByVehicleIDPortLocationID.
    /// </summary>
    public ObjectResult<Nullable<int>> dbo_spLoadVehicleSelectLoadIDByVehicleIDPortLocationID(Nullable<int> vehicleID, Nullable<int> portLocationID)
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
        ObjectParameter portLocationIDParameter;
        if (portLocationID.HasValue)
        {
            portLocationIDParameter = new ObjectParameter("PortLocationID", portLocationID);
        }
        else
        {
            portLocationIDParameter = new ObjectParameter("PortLocationID", typeof(int));
        }
        // The two parameters are passed in the method's argument order, VehicleID then
        // PortLocationID.
        return base.ExecuteFunction<Nullable<int>>("dbo_spLoadVehicleSelectLoadIDByVehicleIDPortLocationID", vehicleIDParameter, portLocationIDParameter);
    }

    /// <summary>
    /// Runs spLocationSpotInventoryFetchByLocationID for one LocationID and returns its rows in the
    /// matching generated result type.
    /// </summary>
    public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spLocationSpotInventoryFetchByLocationID_Result> spLocationSpotInventoryFetchByLocationID(Nullable<int> locationID)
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
        return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spLocationSpotInventoryFetchByLocationID_Result>("spLocationSpotInventoryFetchByLocationID", locationIDParameter);
    }

    /// <summary>
    /// Like the LocationID-only fetch, but also sends a VIN string, with its own result type,
    /// spLocationSpotInventoryFetchByLocationIDVIN_Result.
    /// </summary>
    public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spLocationSpotInventoryFetchByLocationIDVIN_Result> spLocationSpotInventoryFetchByLocationIDVIN(Nullable<int> locationID, string vIN)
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
        ObjectParameter vINParameter;
        // The vIN value is passed as given; nothing here trims it or changes its case.
        if (vIN != null)
        {
            vINParameter = new ObjectParameter("VIN", vIN);
        }
        else
        {
            vINParameter = new ObjectParameter("VIN", typeof(string));
        }
        return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spLocationSpotInventoryFetchByLocationIDVIN_Result>("spLocationSpotInventoryFetchByLocationIDVIN", locationIDParameter, vINParameter);
    }

    /// <summary>
    /// Builds eleven parameters, one per argument, and returns nullable decimals from
    /// spLocationSpotInventoryInsert. Example: (5, "ABC", null, 3, null, null, null, 2, 44, null,
    /// null) sends LocationID 5, VIN "ABC", UserID 3, EventSourceID 2 and EventSourceRecordID 44,
    /// with the other six parameters sent as typed nulls.
    /// </summary>
    public ObjectResult<Nullable<decimal>> spLocationSpotInventoryInsert(Nullable<int> locationID, string vIN, Nullable<System.DateTime> scanUTCDate, Nullable<int> userID, string latitude, string longitude, string @operator, Nullable<int> eventSourceID, Nullable<int> eventSourceRecordID, Nullable<System.DateTime> workDate, Nullable<System.DateTime> eventDate)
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
        ObjectParameter vINParameter;
        if (vIN != null)
        {
            vINParameter = new ObjectParameter("VIN", vIN);
        }
        else
        {
            vINParameter = new ObjectParameter("VIN", typeof(string));
        }
        ObjectParameter scanUTCDateParameter;
        // A date with a value is sent as given; a null date becomes a DateTime-typed null.
        if (scanUTCDate.HasValue)
        {
            scanUTCDateParameter = new ObjectParameter("ScanUTCDate", scanUTCDate);
        }
        else
        {
            scanUTCDateParameter = new ObjectParameter("ScanUTCDate", typeof(System.DateTime));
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
        ObjectParameter latitudeParameter;
        // Latitude and longitude are strings here, so they are tested against null and passed
        // through without any numeric parsing.
        if (latitude != null)
        {
            latitudeParameter = new ObjectParameter("Latitude", latitude);
        }
        else
        {
            latitudeParameter = new ObjectParameter("Latitude", typeof(string));
        }
        ObjectParameter longitudeParameter;
        if (longitude != null)
        {
            longitudeParameter = new ObjectParameter("Longitude", longitude);
        }
        else
        {
            longitudeParameter = new ObjectParameter("Longitude", typeof(string));
        }
        ObjectParameter operatorParameter;
        // The @ prefix lets the C# keyword operator serve as a parameter name; the name sent to
        // the procedure is "Operator", without the @.
        if (@operator != null)
        {
            operatorParameter = new ObjectParameter("Operator", @operator);
        }
        else
        {
            operatorParameter = new ObjectParameter("Operator", typeof(string));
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
        // EventSourceRecordID is handled separately from EventSourceID, and either can be null on
        // its own.
        if (eventSourceRecordID.HasValue)
        {
            eventSourceRecordIDParameter = new ObjectParameter("EventSourceRecordID", eventSourceRecordID);
        }
        else
        {
            eventSourceRecordIDParameter = new ObjectParameter("EventSourceRecordID", typeof(int));
        }
        ObjectParameter workDateParameter;
        if (workDate.HasValue)
        {
            workDateParameter = new ObjectParameter("WorkDate", workDate);
        }
        else
        {
            workDateParameter = new ObjectParameter("WorkDate", typeof(System.DateTime));
        }
        ObjectParameter eventDateParameter;
        if (eventDate.HasValue)
        {
            eventDateParameter = new ObjectParameter("EventDate", eventDate);
        }
        else
        {
            eventDateParameter = new ObjectParameter("EventDate", typeof(System.DateTime));
        }
        // All eleven parameters are passed in the method's argument order; the result element type
        // is decimal, not int.
        return base.ExecuteFunction<Nullable<decimal>>("spLocationSpotInventoryInsert", locationIDParameter, vINParameter, scanUTCDateParameter, userIDParameter, latitudeParameter, longitudeParameter, operatorParameter, eventSourceIDParameter, eventSourceRecordIDParameter, workDateParameter, eventDateParameter);
    }

    /// <summary>
    /// Sends VehicleID and LocationID and returns strings from spVehicleLocationFetchBayLocation,
    /// one per row.
    /// </summary>
    public ObjectResult<string> spVehicleLocationFetchBayLocation(Nullable<int> vehicleID, Nullable<int> locationID)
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
            locationIDParameter = new ObjectParameter("LocationID", locationID);
        }
        else
        {
            locationIDParameter = new ObjectParameter("LocationID", typeof(int));
        }
        return base.ExecuteFunction<string>("spVehicleLocationFetchBayLocation", vehicleIDParameter, locationIDParameter);
    }

    /// <summary>
    /// Takes no arguments and returns spVesselVoyageDestinationLocations_Result rows.
    /// </summary>
    public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spVesselVoyageDestinationLocations_Result> spVesselVoyageDestinationLocations()
    {
        return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spVesselVoyageDestinationLocations_Result>("spVesselVoyageDestinationLocations");
    }

    /// <summary>
    /// Sends VesselVoyageId, BookingNumber and DestinationLocationId, which use the "Id" spelling,
    /// and returns nullable ints.
    /// </summary>
    public ObjectResult<Nullable<int>> spVesselVoyageUpdateBookingNumberDestination(Nullable<int> vesselVoyageId, string bookingNumber, Nullable<int> destinationLocationId)
    {
        ObjectParameter vesselVoyageIdParameter;
        if (vesselVoyageId.HasValue)
        {
            vesselVoyageIdParameter = new ObjectParameter("VesselVoyageId", vesselVoyageId);
        }
        else
        {
            vesselVoyageIdParameter = new ObjectParameter("VesselVoyageId", typeof(int));
        }
        ObjectParameter bookingNumberParameter;
        // A null booking number goes out as a typed string null, not as an empty string.
        if (bookingNumber != null)
        {
            bookingNumberParameter = new ObjectParameter("BookingNumber", bookingNumber);
        }
        else
        {
            bookingNumberParameter = new ObjectParameter("BookingNumber", typeof(string));
        }
        ObjectParameter destinationLocationIdParameter;
        if (destinationLocationId.HasValue)
        {
            destinationLocationIdParameter = new ObjectParameter("DestinationLocationId", destinationLocationId);
        }
        else
        {
            destinationLocationIdParameter = new ObjectParameter("DestinationLocationId", typeof(int));
        }
        return base.ExecuteFunction<Nullable<int>>("spVesselVoyageUpdateBookingNumberDestination", vesselVoyageIdParameter, bookingNumberParameter, destinationLocationIdParameter);
    }

    /// <summary>
    /// Builds six parameters for spVesselVoyageWebInsert and returns its output as nullable ints.
    /// Here the names end in "ID", unlike the "Id" spelling on
    /// spVesselVoyageUpdateBookingNumberDestination.
    /// </summary>
    public ObjectResult<Nullable<int>> spVesselVoyageWebInsert(Nullable<int> vesselID, string voyage, Nullable<int> locationID, Nullable<System.DateTime> scheduledDepartureDate, string bookingNumber, Nullable<int> destinationLocationID)
    {
        ObjectParameter vesselIDParameter;
        if (vesselID.HasValue)
        {
            vesselIDParameter = new ObjectParameter("VesselID", vesselID);
        }
        else
        {
            vesselIDParameter = new ObjectParameter("VesselID", typeof(int));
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
        ObjectParameter locationIDParameter;
        if (locationID.HasValue)
        {
            locationIDParameter = new ObjectParameter("LocationID", locationID);
        }
        else
        {
            locationIDParameter = new ObjectParameter("LocationID", typeof(int));
        }
        ObjectParameter scheduledDepartureDateParameter;
        // ScheduledDepartureDate is optional; null becomes a DateTime-typed null.
        if (scheduledDepartureDate.HasValue)
        {
            scheduledDepartureDateParameter = new ObjectParameter("ScheduledDepartureDate", scheduledDepartureDate);
        }
        else
        {
            scheduledDepartureDateParameter = new ObjectParameter("ScheduledDepartureDate", typeof(System.DateTime));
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
        ObjectParameter destinationLocationIDParameter;
        if (destinationLocationID.HasValue)
        {
            destinationLocationIDParameter = new ObjectParameter("DestinationLocationID", destinationLocationID);
        }
        else
        {
            destinationLocationIDParameter = new ObjectParameter("DestinationLocationID", typeof(int));
        }
        return base.ExecuteFunction<Nullable<int>>("spVesselVoyageWebInsert", vesselIDParameter, voyageParameter, locationIDParameter, scheduledDepartureDateParameter, bookingNumberParameter, destinationLocationIDParameter);
    }

    /// <summary>
    /// Sends a vehicle id, string coordinates, a position date and two optional ids to
    /// spVehicleTransitPositionInsert and returns nullable decimals.
    /// </summary>
    public ObjectResult<Nullable<decimal>> spVehicleTransitPositionInsert(Nullable<int> vehicleID, string latitude, string longitude, Nullable<System.DateTime> positionUTCDate, Nullable<int> loadVehicleID, Nullable<int> vehicleEventID)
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
        ObjectParameter latitudeParameter;
        if (latitude != null)
        {
            latitudeParameter = new ObjectParameter("Latitude", latitude);
        }
        else
        {
            latitudeParameter = new ObjectParameter("Latitude", typeof(string));
        }
        ObjectParameter longitudeParameter;
        if (longitude != null)
        {
            longitudeParameter = new ObjectParameter("Longitude", longitude);
        }
        else
        {
            longitudeParameter = new ObjectParameter("Longitude", typeof(string));
        }
        ObjectParameter positionUTCDateParameter;
        if (positionUTCDate.HasValue)
        {
            positionUTCDateParameter = new ObjectParameter("PositionUTCDate", positionUTCDate);
        }
        else
        {
            positionUTCDateParameter = new ObjectParameter("PositionUTCDate", typeof(System.DateTime));
        }
        ObjectParameter loadVehicleIDParameter;
        // LoadVehicleID and VehicleEventID are independent; either can be null while the other has
        // a value.
        if (loadVehicleID.HasValue)
        {
            loadVehicleIDParameter = new ObjectParameter("LoadVehicleID", loadVehicleID);
        }
        else
        {
            loadVehicleIDParameter = new ObjectParameter("LoadVehicleID", typeof(int));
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
        return base.ExecuteFunction<Nullable<decimal>>("spVehicleTransitPositionInsert", vehicleIDParameter, latitudeParameter, longitudeParameter, positionUTCDateParameter, loadVehicleIDParameter, vehicleEventIDParameter);
    }

    /// <summary>
    /// Runs spVehicleTransitPositionAllFetchByVehicleID for one VehicleID and returns its rows in
    /// the matching generated result type.
    /// </summary>
    public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spVehicleTransitPositionAllFetchByVehicleID_Result> spVehicleTransitPositionAllFetchByVehicleID(Nullable<int> vehicleID)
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
        return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spVehicleTransitPositionAllFetchByVehicleID_Result>("spVehicleTransitPositionAllFetchByVehicleID", vehicleIDParameter);
    }

    /// <summary>
    /// Takes a LoadID and returns strings from dbo_spVesselVoyageSelectBookingNumberByLoadID, one
    /// per row, so no rows means an empty sequence.
    /// </summary>
    public ObjectResult<string> dbo_spVesselVoyageSelectBookingNumberByLoadID(Nullable<int> loadID)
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
        return base.ExecuteFunction<string>("dbo_spVesselVoyageSelectBookingNumberByLoadID", loadIDParameter);
    }

    /// <summary>
    /// Sends VesselVoyageID and LoadID to dbo_spVesselVoyageUpdateLoadID and returns nullable ints.
    /// </summary>
    public ObjectResult<Nullable<int>> dbo_spVesselVoyageUpdateLoadID(Nullable<int> vesselVoyageID, Nullable<int> loadID)
    {
        ObjectParameter vesselVoyageIDParameter;
        if (vesselVoyageID.HasValue)
        {
            vesselVoyageIDParameter = new ObjectParameter("VesselVoyageID", vesselVoyageID);
        }
        else
        {
            vesselVoyageIDParameter = new ObjectParameter("VesselVoyageID", typeof(int));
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
        return base.ExecuteFunction<Nullable<int>>("dbo_spVesselVoyageUpdateLoadID", vesselVoyageIDParameter, loadIDParameter);
    }

    /// <summary>
    /// Takes no arguments and returns spCurrencyFetchAll_Result rows.
    /// </summary>
    public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spCurrencyFetchAll_Result> spCurrencyFetchAll()
    {
        return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.spCurrencyFetchAll_Result>("spCurrencyFetchAll");
    }

    /// <summary>
    /// Reads through dbo_spVesselVoyageSelectLoadID for one VesselVoyageID and returns nullable
    /// ints, each of which can be null.
    /// </summary>
    public ObjectResult<Nullable<int>> dbo_spVesselVoyageSelectLoadID(Nullable<int> vesselVoyageID)
    {
        ObjectParameter vesselVoyageIDParameter;
        if (vesselVoyageID.HasValue)
        {
            vesselVoyageIDParameter = new ObjectParameter("VesselVoyageID", vesselVoyageID);
        }
        else
        {
            vesselVoyageIDParameter = new ObjectParameter("VesselVoyageID", typeof(int));
        }
        return base.ExecuteFunction<Nullable<int>>("dbo_spVesselVoyageSelectLoadID", vesselVoyageIDParameter);
    }
}

}
