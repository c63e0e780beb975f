' Wraps the load-vehicle stored procedures: inserting a vehicle onto a load, reading load and
' vehicle rows, removing or deleting a vehicle from a load, and updating positions, schedules and
' actual arrival or departure times. Each Shared method builds a Hashtable of named parameters and
' passes it to SqlData with the APP_RALDERIA constant and a stored procedure name. It returns a
' DataSet, an Object, or the entry keyed "@RETURN_VALUE" from the RunSql result. The class keeps
' no state between calls, and no call order is required. Many optional arguments treat 0 or a
' blank string as "not given" and send DBNull in its place.
Imports System.Data.SqlClient
Imports Melsabex.Data
Imports Melsabex.Library
Imports Melsabex.Library.Extensions
Public Class LoadVehicle
    ''' <summary>
    ''' Passed as the first argument to every SqlData call in this class, so all of these procedures
    ''' run against the same configured target.
    ''' </summary>
    Private Const APP_RALDERIA As String = "RALDERIA"

#Region "Insert"
    ''' <summary>
    ''' Integer and Date overload for callers without accessories. It forwards every argument
    ''' unchanged, adding "" for strAccessories, to the overload below.
    ''' </summary>
    Public Shared Function Insert(intLoadID As Integer,
                                  intVehicleID As Integer,
                                  strUnitPosition As String,
                                  strSecurement As String,
                                  intOriginID As Integer,
                                  intDestinationID As Integer,
                                  dtmScheduledDepartureDate As Date,
                                  dtmActualArrivalDate As Date,
                                  dtmScheduledArrivalDate As Date,
                                  dtmActualDepartureDate As Date,
                                  intDealerID As Integer,
                                  intRouteID As Integer,
                                  strComment As String,
                                  intBeginVehicleEventID As Integer,
                                  dtmBeginDate As Date,
                                  intEndVehicleEventID As Integer,
                                  dtmEndDate As Date) As Integer

        ' The argument order here differs from the parameter order of the overload it calls only
        ' by the extra trailing "", so a signature change must be mirrored in both places.
        Return Insert(intLoadID, intVehicleID, strUnitPosition, strSecurement, intOriginID, intDestinationID, dtmScheduledDepartureDate, dtmActualArrivalDate, dtmScheduledArrivalDate, dtmActualDepartureDate, intDealerID, intRouteID, strComment, intBeginVehicleEventID, dtmBeginDate, intEndVehicleEventID, dtmEndDate, "")
    End Function

    ''' <summary>
    ''' Full Integer and Date overload. Unlike the Long and String overload further down, it hands
    ''' blank or default handling to the ToDBNull extensions instead of inline IIf checks.
    ''' </summary>
    Public Shared Function Insert(intLoadID As Integer,
                                  intVehicleID As Integer,
                                  strUnitPosition As String,
                                  strSecurement As String,
                                  intOriginID As Integer,
                                  intDestinationID As Integer,
                                  dtmScheduledDepartureDate As Date,
                                  dtmActualArrivalDate As Date,
                                  dtmScheduledArrivalDate As Date,
                                  dtmActualDepartureDate As Date,
                                  intDealerID As Integer,
                                  intRouteID As Integer,
                                  strComment As String,
                                  intBeginVehicleEventID As Integer,
                                  dtmBeginDate As Date,
                                  intEndVehicleEventID As Integer,
                                  dtmEndDate As Date,
                                  strAccessories As String) As Integer

        ' The keys are the stored procedure's parameter names. A Hashtable does not keep insertion
        ' order, so the procedure must match parameters by name, and adding the same key twice
        ' would throw an ArgumentException.
        Dim hshParmList As New Hashtable

        With hshParmList
            .Add("@LoadID", intLoadID)
            .Add("@VehicleID", intVehicleID)
            .Add("@ActualDepartureDate", dtmActualDepartureDate.ToDBNull)
            .Add("@ActualArrivalDate", dtmActualArrivalDate.ToDBNull)
            .Add("@DestinationID", intDestinationID.ToDBNull)
            ' The three string fields use the ToDBNull overload that takes "" as an argument,
            ' while @Accessories uses the one without it.
            .Add("@Comment", strComment.ToDBNull(""))
            .Add("@UnitPosition", strUnitPosition.ToDBNull(""))
            .Add("@OriginID", intOriginID.ToDBNull)
            .Add("@DealerID", intDealerID.ToDBNull)
            .Add("@Securement", strSecurement.ToDBNull(""))
            .Add("@BeginVehicleEventID", intBeginVehicleEventID.ToDBNull)
            .Add("@BeginDate", dtmBeginDate.ToDBNull)
            .Add("@EndVehicleEventID", intEndVehicleEventID.ToDBNull)
            .Add("@EndDate", dtmEndDate.ToDBNull)
            .Add("@ScheduledArrivalDate", dtmScheduledArrivalDate.ToDBNull)
            .Add("@ScheduledDepartureDate", dtmScheduledDepartureDate.ToDBNull)
            .Add("@RouteID", intRouteID.ToDBNull)
            .Add("@Accessories", strAccessories.ToDBNull)
        End With

        ' The new row's result is read from the "@RETURN_VALUE" entry of what RunSql returns and
        ' handed back as the Integer result.
        Return SqlData.RunSql(APP_RALDERIA, "spLoadVehicleInsert", hshParmList, CommandType.StoredProcedure)("@RETURN_VALUE")
    End Function

    ''' <summary>
    ''' Long and String overload where every argument after the two ids is optional. Each id of 0
    ''' and each blank or whitespace-only string becomes DBNull, so 0 can never be stored as a real
    ''' id through this path. Dates are sent as the caller's strings and are not parsed here.
    ''' </summary>
    Public Shared Function Insert(lngLoadID As Long,
                                  lngVehicleID As Long,
                                           Optional strActualArrivalDate As String = "",
                                           Optional intDestinationID As Integer = 0,
                                           Optional strComment As String = "",
                                           Optional strActualDepartureDate As String = "",
                                           Optional intOriginID As Integer = 0,
                                           Optional strUnitPosition As String = "",
                                           Optional intDealerID As Integer = 0,
                                           Optional strSecurement As String = "",
                                           Optional lngBeginVehicleEventID As Long = 0,
                                           Optional strBeginDate As String = "",
                                           Optional lngEndVehicleEventID As Long = 0,
                                           Optional strEndDate As String = "",
                                           Optional strScheduledArrivalDate As String = "",
                                           Optional strScheduledDepartureDate As String = "",
                                           Optional lngRouteID As Long = 0,
                                           Optional strAccessories As String = "") As Long
        Dim hshParmList As New Hashtable

        With hshParmList
            .Add("@LoadID", lngLoadID)
            .Add("@VehicleID", lngVehicleID)
            ' IIf evaluates both branches and .Trim runs before it, so passing Nothing for any of
            ' these strings throws a NullReferenceException. Only the emptiness test uses the
            ' trimmed text. A value such as " A1 " is sent with its spaces intact, and "   "
            ' becomes DBNull.
            .Add("@ActualDepartureDate", IIf(strActualDepartureDate.Trim.Length = 0, DBNull.Value, strActualDepartureDate))
            .Add("@ActualArrivalDate", IIf(strActualArrivalDate.Trim.Length = 0, DBNull.Value, strActualArrivalDate))
            .Add("@DestinationID", IIf(intDestinationID = 0, DBNull.Value, intDestinationID))
            .Add("@Comment", IIf(strComment.Trim.Length = 0, DBNull.Value, strComment))
            .Add("@UnitPosition", IIf(strUnitPosition.Trim.Length = 0, DBNull.Value, strUnitPosition))
            .Add("@OriginID", IIf(intOriginID = 0, DBNull.Value, intOriginID))
            .Add("@DealerID", IIf(intDealerID = 0, DBNull.Value, intDealerID))
            .Add("@Securement", IIf(strSecurement.Trim.Length = 0, DBNull.Value, strSecurement))
            .Add("@BeginVehicleEventID", IIf(lngBeginVehicleEventID = 0, DBNull.Value, lngBeginVehicleEventID))
            .Add("@BeginDate", IIf(strBeginDate.Trim.Length = 0, DBNull.Value, strBeginDate))
            .Add("@EndVehicleEventID", IIf(lngEndVehicleEventID = 0, DBNull.Value, lngEndVehicleEventID))
            .Add("@EndDate", IIf(strEndDate.Trim.Length = 0, DBNull.Value, strEndDate))
            .Add("@ScheduledArrivalDate", IIf(strScheduledArrivalDate.Trim.Length = 0, DBNull.Value, strScheduledArrivalDate))
            .Add("@ScheduledDepartureDate", IIf(strScheduledDepartureDate.Trim.Length = 0, DBNull.Value, strScheduledDepartureDate))
            .Add("@RouteID", IIf(lngRouteID = 0, DBNull.Value, lngRouteID))
            ' Accessories is the one field here that does not go through an IIf check; it uses the
            ' same ToDBNull call as the overload above.
            .Add("@Accessories", strAccessories.ToDBNull)
        End With

        ' Same procedure and return-value lookup as the Integer overload. The value comes back
        ' widened to Long.
        Return SqlData.RunSql(APP_RALDERIA, "spLoadVehicleInsert", hshParmList, CommandType.StoredProcedure)("@RETURN_VALUE")
    End Function
#End Region
#Region "Fetch"
    ''' <summary>
    ''' Reads the load rows for one vehicle. The vehicle id is always sent, and the VIN filter is
    ''' optional.
    ''' </summary>
    Public Shared Function Fetch(intVehicleID As Integer, Optional strWholeVIN As String = "", Optional bolIncludeDummyLoad As Boolean = False) As DataSet
        Dim hshParmList As New Hashtable

        With hshParmList
            .Add("@VehicleID", intVehicleID)
            ' VB's = treats Nothing as equal to "", so both Nothing and "" send DBNull here. A
            ' whitespace-only VIN is sent as-is, unlike the .Trim checks used elsewhere.
            .Add("@WholeVIN", IIf(strWholeVIN = "", DBNull.Value, strWholeVIN))
            ' Sent as a plain Boolean; the default False is passed explicitly rather than left
            ' out.
            .Add("@IsIncludeDummyLoad", bolIncludeDummyLoad)
        End With

        Return SqlData.GetDataSet(APP_RALDERIA, "spLoadVehicleGetVehicleLoad", hshParmList, CommandType.StoredProcedure)
    End Function

#End Region

#Region "Select"
    ''' <summary>
    ''' Both ids are sent even when they are 0. There is no DBNull mapping here, unlike the
    ''' location-based variant below.
    ''' </summary>
    Public Shared Function FetchVehicleNotYetArrivedByLoadID(LoadID As Integer, CarrierID As Integer) As DataSet
        Dim hshParmList As New Hashtable

        With hshParmList
            .Add("@LoadID", LoadID)
            .Add("@CarrierID", CarrierID)
        End With
        Return SqlData.GetDataSet(APP_RALDERIA, "spLoadVehicleSelectVehicleNotYetArrivedByLocationByLoadID", hshParmList, CommandType.StoredProcedure)
    End Function
    ''' <summary>
    ''' Customer and destination are always sent. Carrier and transportation mode are optional, and
    ''' 0 for either becomes DBNull.
    ''' </summary>
    Public Shared Function FetchVehicleNotYetArrived(intCustomerID As Integer, intDestinationID As Integer, Optional intCarrierID As Integer = 0, Optional intTransportationModeID As Integer = 0) As DataSet
        Dim hshParmList As New Hashtable

        With hshParmList
            .Add("@CustomerID", intCustomerID)
            .Add("@DestinationID", intDestinationID)
            ' Example: FetchVehicleNotYetArrived(5, 12) sends @CarrierID = DBNull and
            ' @TransportationModeID = DBNull, while FetchVehicleNotYetArrived(5, 12, 3) sends
            ' @CarrierID = 3.
            .Add("@CarrierID", IIf(intCarrierID = 0, DBNull.Value, intCarrierID))
            .Add("@TransportationModeID", IIf(intTransportationModeID = 0, DBNull.Value, intTransportationModeID))
        End With
        Return SqlData.GetDataSet(APP_RALDERIA, "spLoadVehicleSelectVehicleNotYetArrivedByLocation", hshParmList, CommandType.StoredProcedure)
    End Function

    ''' <summary>
    ''' Departure counterpart of FetchVehicleNotYetArrivedByLoadID. Both ids are sent unchanged,
    ''' including 0.
    ''' </summary>
    Public Shared Function FetchVehicleNotYetDepartedByLoadID(LoadID As Integer, CarrierID As Integer) As DataSet
        Dim hshParmList As New Hashtable

        With hshParmList
            .Add("@LoadID", LoadID)
            .Add("@CarrierID", CarrierID)
        End With

        Return SqlData.GetDataSet(APP_RALDERIA, "spLoadVehicleSelectVehicleNotYetDepartedByLocationByLoadID", hshParmList, CommandType.StoredProcedure)
    End Function
    ''' <summary>
    ''' Departure counterpart of FetchVehicleNotYetArrived, keyed by origin instead of destination.
    ''' The same rule applies: 0 for carrier or mode becomes DBNull.
    ''' </summary>
    Public Shared Function FetchVehicleNotYetDeparted(intCustomerID As Integer, intOriginID As Integer, Optional intCarrierID As Integer = 0, Optional intTransportationModeID As Integer = 0) As DataSet
        Dim hshParmList As New Hashtable

        With hshParmList
            .Add("@CustomerID", intCustomerID)
            .Add("@OriginID", intOriginID)
            .Add("@CarrierID", IIf(intCarrierID = 0, DBNull.Value, intCarrierID))
            .Add("@TransportationModeID", IIf(intTransportationModeID = 0, DBNull.Value, intTransportationModeID))
        End With
        Return SqlData.GetDataSet(APP_RALDERIA, "spLoadVehicleSelectVehicleNotYetDepartedByLocation", hshParmList, CommandType.StoredProcedure)
    End Function

#End Region
#Region "Delete"
    ''' <summary>
    ''' Calls a different procedure from DeleteVehicleFromLoad and also sends a vehicle event id and
    ''' an end date. The ids are Long here but Integer in DeleteVehicleFromLoad.
    ''' </summary>
    Public Shared Sub RemoveVehicleFromLoad(lngVehicleID As Long,
                                                   lngLoadID As Long,
                                                   intVehicleEventID As Integer,
                                                   strEndDate As String)
        Dim hshParmList As New Hashtable

        With hshParmList
            .Add("@VehicleID", lngVehicleID)
            .Add("@LoadID", lngLoadID)
            .Add("@VehicleEventID", intVehicleEventID)
            ' Unlike Insert, the end date is trimmed before it is sent, so "  10:00 " goes out as
            ' "10:00". A Nothing end date throws at .Trim.
            .Add("@EndDate", IIf(strEndDate.Trim.Length = 0, DBNull.Value, strEndDate.Trim))
        End With

        ' The RunSql result is discarded; callers get no confirmation value back.
        SqlData.RunSql(APP_RALDERIA, "spLoadVehicleRemoveVINFromLoad", hshParmList, CommandType.StoredProcedure)
    End Sub

    ''' <summary>
    ''' Sends only the load and vehicle ids to the delete procedure, with no event or date.
    ''' </summary>
    Public Shared Sub DeleteVehicleFromLoad(intLoadID As Integer,
                                                   intVehicleID As Integer)
        Dim hshParmList As New Hashtable

        With hshParmList
            .Add("@LoadID", intLoadID)
            .Add("@VehicleID", intVehicleID)
        End With

        SqlData.RunSql(APP_RALDERIA, "spLoadVehicleDeleteVINFromLoad", hshParmList, CommandType.StoredProcedure)
    End Sub

#End Region
#Region "Update"
    ''' <summary>
    ''' Returns every load-vehicle row for one load as a DataSet. The Long id is passed through
    ''' unchanged.
    ''' </summary>
    Public Shared Function GetVehicleFromLoadID(lngLoadID As Long) As DataSet
        Dim hshParmList As New Hashtable

        With hshParmList
            .Add("@LoadID", lngLoadID)
        End With

        Return SqlData.GetDataSet(APP_RALDERIA, "spLoadVehicleGetByLoadID", hshParmList, CommandType.StoredProcedure)

    End Function

    ''' <summary>
    ''' Updates one load-vehicle row by its own id. Each optional argument left at "" or 0, or a
    ''' whitespace-only string, is sent as DBNull. Whether DBNull clears a column or leaves it
    ''' unchanged depends on the procedure.
    ''' </summary>
    Public Shared Sub UpdateLoadVehicle(intLoadVehicleID As Integer,
                                               Optional strUnitPosition As String = "",
                                               Optional strScheduledDepartureDate As String = "",
                                               Optional strScheduledArrivalDate As String = "",
                                               Optional intOriginID As Integer = 0,
                                               Optional intDestinationID As Integer = 0,
                                               Optional intRouteID As Integer = 0,
                                               Optional intDealerID As Integer = 0,
                                               Optional strSecurement As String = "",
                                               Optional strComment As String = "",
                                               Optional strAccessories As String = "")
        Dim hshParmList As New Hashtable

        With hshParmList
            .Add("@LoadVehicleID", intLoadVehicleID)
            ' The same .Trim-before-IIf rule as Insert applies: Nothing throws, and non-blank text
            ' keeps its surrounding spaces.
            .Add("@UnitPosition", IIf(strUnitPosition.Trim.Length = 0, DBNull.Value, strUnitPosition))
            .Add("@ScheduledDepartureDate", IIf(strScheduledDepartureDate.Trim.Length = 0, DBNull.Value, strScheduledDepartureDate))
            .Add("@ScheduledArrivalDate", IIf(strScheduledArrivalDate.Trim.Length = 0, DBNull.Value, strScheduledArrivalDate))
            .Add("@OriginID", IIf(intOriginID = 0, DBNull.Value, intOriginID))
            .Add("@DestinationID", IIf(intDestinationID = 0, DBNull.Value, intDestinationID))
            .Add("@RouteID", IIf(intRouteID = 0, DBNull.Value, intRouteID))
            .Add("@DealerID", IIf(intDealerID = 0, DBNull.Value, intDealerID))
            .Add("@Securement", IIf(strSecurement.Trim.Length = 0, DBNull.Value, strSecurement))
            .Add("@Comment", IIf(strComment.Trim.Length = 0, DBNull.Value, strComment))
            ' Accessories goes through ToDBNull instead of the IIf pattern used for the other
            ' fields.
            .Add("@Accessories", strAccessories.ToDBNull)
        End With

        SqlData.RunSql(APP_RALDERIA, "spLoadVehicleUpdateByLoadVehicleID", hshParmList, CommandType.StoredProcedure)
    End Sub
    ''' <summary>
    ''' Sends one call that departs vehicles matching the load, scheduled departure, customer and
    ''' origin, and records the given vehicle event id.
    ''' </summary>
    Public Shared Sub DepartVehicleByScheduledDepartureDate(intLoadID As Integer,
                                                                strScheduledDepartureDate As String,
                                                                intCustomerID As Integer,
                                                                intOriginID As Integer,
                                                                intVehicleEventID As Integer,
                                                                Optional strActualDepartureDate As String = "")
        Dim hshParmList As New Hashtable

        With hshParmList
            .Add("@LoadID", intLoadID)
            ' The scheduled departure date is passed as given, with no blank-to-DBNull mapping, so
            ' "" reaches the procedure as an empty string.
            .Add("@ScheduledDepartureDate", strScheduledDepartureDate)
            .Add("@CustomerID", intCustomerID)
            .Add("@OriginID", intOriginID)
            .Add("@VehicleEventID", intVehicleEventID)
            ' The actual departure date is optional. A blank value becomes DBNull, and any other
            ' value is sent trimmed.
            .Add("@ActualDepartureDate", IIf(strActualDepartureDate.Trim.Length = 0, DBNull.Value, strActualDepartureDate.Trim))
        End With

        SqlData.RunSql(APP_RALDERIA, "spLoadVehicleDepartVehiclesByScheduledDepartureDate", hshParmList, CommandType.StoredProcedure)
    End Sub
    ''' <summary>
    ''' Sets actual arrival and departure times for one vehicle on one load. Either value may be
    ''' left out.
    ''' </summary>
    Public Shared Sub UpdateLoadVehicleArrivalDepartureDate(intLoadID As Integer,
                                                                    intVehicleID As Integer,
                                                                    Optional strActualArrivalDate As String = "",
                                                                    Optional strActualDepartureDate As String = "")
        Dim hshParmList As New Hashtable

        With hshParmList
            .Add("@LoadID", intLoadID)
            .Add("@VehicleID", intVehicleID)
            ' String.IsNullOrEmpty maps Nothing and "" to DBNull without throwing, but "   " is
            ' sent as-is. This differs from the .Trim checks used by the other methods.
            .Add("@ArrivalDate", IIf(String.IsNullOrEmpty(strActualArrivalDate), DBNull.Value, strActualArrivalDate))
            .Add("@DepartureDate", IIf(String.IsNullOrEmpty(strActualDepartureDate), DBNull.Value, strActualDepartureDate))
        End With

        SqlData.RunSql(APP_RALDERIA, "spLoadVehicleUpdateArrivalDepartureTime", hshParmList, CommandType.StoredProcedure)
    End Sub
    ''' <summary>
    ''' The load id arrives as a String and is sent as a string parameter. A blank VIN or load id
    ''' becomes DBNull, and Nothing for either throws at .Trim.
    ''' </summary>
    Public Shared Function FetchLoadCarrierIDByVIN(strWholeVIN As String, strLoadID As String) As Integer
        Dim hshParmList As New Hashtable

        With hshParmList
            .Add("@WholeVIN", IIf(strWholeVIN.Trim.Length = 0, DBNull.Value, strWholeVIN))
            .Add("@LoadID", IIf(strLoadID.Trim.Length = 0, DBNull.Value, strLoadID))
        End With

        ' The carrier id is taken from the "@RETURN_VALUE" entry of the RunSql result.
        Return SqlData.RunSql(APP_RALDERIA, "spLoadVehicleSelectCarrierIDByVIN", hshParmList, CommandType.StoredProcedure)("@RETURN_VALUE")
    End Function

#End Region

#Region "This region is auto-generated by the VB.Net Data Object Generator (171225)"
    ''' <summary>
    ''' Reads one load-vehicle row by its id. ResultSetType is passed through to GetData, which
    ''' decides the shape of the returned Object. "tbLoadVehicle" is supplied as the table name.
    ''' </summary>
    Public Shared Function [Select](intLoadVehicleID As Integer, ResultSetType As ResultSetType) As Object
        Dim hshParmList As New Hashtable

        With hshParmList
            .Add("@LoadVehicleID", intLoadVehicleID)
        End With

        Return SqlData.GetData(APP_RALDERIA, "spLoadVehicleSelect", hshParmList, ResultSetType, CommandType.StoredProcedure, "tbLoadVehicle")

    End Function
#End Region

#Region "Extended attributes"
    ''' <summary>
    ''' Queries an auto-update setting for a customer and origin location and returns the
    ''' procedure's return value as an Integer.
    ''' </summary>
    Public Shared Function LoadVehicleAutoUpdateSelectByCustomerIDLocationID(customerID As Integer, locationID As Integer) As Integer
        Dim hshParmList As New Hashtable
        With hshParmList
            .Add("@CustomerID", customerID)
            ' The argument is named locationID but is bound to @OriginLocationID, so it must be an
            ' origin location.
            .Add("@OriginLocationID", locationID)
        End With
        ' The procedure name includes its schema, [config], so it is called outside the default
        ' schema.
        Return SqlData.RunSql(APP_RALDERIA, "[config].[spLoadVehicleAutoUpdateSelectByCustomerIDLocationID]", hshParmList, CommandType.StoredProcedure)("@RETURN_VALUE")
    End Function

    ''' <summary>
    ''' Returns the Integer that the [CdM] route-definition procedure gives for one vehicle, read
    ''' from its return value.
    ''' </summary>
    Public Shared Function LoadVehicleDestinationSelectByRouteDefinition(vehicleID As Integer) As Integer
        Dim hshParmList As New Hashtable
        With hshParmList
            .Add("@VehicleID", vehicleID)
        End With
        ' This call is schema-qualified as well. The vehicle id is sent unchanged, including 0.
        Return SqlData.RunSql(APP_RALDERIA, "[CdM].[spVehicleDestinationSelectByRouteDefinition]", hshParmList, CommandType.StoredProcedure)("@RETURN_VALUE")
    End Function
#End Region
End Class
