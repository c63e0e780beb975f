' Records and retrieves pre-bay log entries by running stored procedures through SqlData. Insert
' has two overloads: the shorter one forwards its 24 arguments, plus a fixed wildcard literal, to
' the longer one, so every insert reaches spPreBayLogInsert by the same path. Insert and Delete
' read the procedure's @RETURN_VALUE and return it as an Integer. The fetch methods return
' whatever object SqlData.GetData builds for the requested ResultSetType. Lookups are by log ID,
' by location with or without a date range, by vehicle ID, or by whole VIN.
Imports Melsabex.Library
Imports System.Data

Imports Melsabex.Data
Imports Melsabex.Data.SqlData

''' <summary>
''' All methods are Shared and run stored procedures under the "RALDERIA" application name. The class
''' holds no state.
''' </summary>
Public Class PrebayLog
    ''' <summary>
    ''' Every call in this class passes this name as the first argument to SqlData.
    ''' </summary>
    Private Const App_RALDERIA As String = "RALDERIA"
    ''' <summary>
    ''' This overload has no strWildcard and passes its arguments on by position, in the same order.
    ''' A parameter added to one overload must also be added to the other.
    ''' </summary>
    Public Shared Function Insert( _
    ByVal intLocationID As Integer, _
    ByVal intParkZoneRowBayID As Integer, _
    ByVal intParkZoneRowBayStatusID As Integer, _
    ByVal strWholeVIN As String, _
    ByVal intVehicleID As Integer, _
    ByVal intVehicleEventID As Integer, _
    ByVal intVehicleLocationID As Integer, _
    ByVal strProductionStatus As String, _
    ByVal strDealerCode As String, _
    ByVal strRouteCode As String, _
    ByVal dtmProductionDate As Date, _
    ByVal intCarrierID As Integer, _
    ByVal intUserID As Integer, _
    ByVal strOperator As String, _
    ByVal strDriver As String, _
    ByVal strComment As String, _
    ByVal dtmWorkDate As Date, _
    ByVal dtmEventDate As Date, _
    ByVal intEventSourceID As Integer, _
    ByVal intEventSourceRecordID As Integer, _
    ByVal strDeviceName As String, _
    ByVal intPrebayRuleID As Integer, _
    ByVal intPlannedCarrierID As Integer, _
    ByVal intReservationPrebayLogID As Integer _
    ) As Integer

        ' The trailing literal fills strWildcard. Because forwarding is positional, swapping two
        ' parameters of the same type, such as intCarrierID and intUserID, would still compile but
        ' would store the wrong values.
        Return Insert(
                      intLocationID, _
    intParkZoneRowBayID, _
    intParkZoneRowBayStatusID, _
    strWholeVIN, _
    intVehicleID, _
    intVehicleEventID, _
    intVehicleLocationID, _
    strProductionStatus, _
    strDealerCode, _
    strRouteCode, _
    dtmProductionDate, _
    intCarrierID, _
    intUserID, _
    strOperator, _
    strDriver, _
    strComment, _
    dtmWorkDate, _
    dtmEventDate, _
    intEventSourceID, _
    intEventSourceRecordID, _
    strDeviceName, _
    intPrebayRuleID, _
    intPlannedCarrierID, _
    intReservationPrebayLogID, _
                      "")


    End Function

    ''' <summary>
    ''' Builds one hashtable entry per procedure parameter and runs spPreBayLogInsert. The keys, not
    ''' the order of the Add calls, bind each value to a parameter. Each key must therefore match
    ''' the procedure's parameter name exactly and appear only once, because Hashtable.Add throws on
    ''' a duplicate key.
    ''' </summary>
    Public Shared Function Insert( _
    ByVal intLocationID As Integer, _
    ByVal intParkZoneRowBayID As Integer, _
    ByVal intParkZoneRowBayStatusID As Integer, _
    ByVal strWholeVIN As String, _
    ByVal intVehicleID As Integer, _
    ByVal intVehicleEventID As Integer, _
    ByVal intVehicleLocationID As Integer, _
    ByVal strProductionStatus As String, _
    ByVal strDealerCode As String, _
    ByVal strRouteCode As String, _
    ByVal dtmProductionDate As Date, _
    ByVal intCarrierID As Integer, _
    ByVal intUserID As Integer, _
    ByVal strOperator As String, _
    ByVal strDriver As String, _
    ByVal strComment As String, _
    ByVal dtmWorkDate As Date, _
    ByVal dtmEventDate As Date, _
    ByVal intEventSourceID As Integer, _
    ByVal intEventSourceRecordID As Integer, _
    ByVal strDeviceName As String, _
    ByVal intPrebayRuleID As Integer, _
    ByVal intPlannedCarrierID As Integer, _
    ByVal intReservationPrebayLogID As Integer, _
    ByVal strWildcard As String _
    ) As Integer

        Dim intReturnValue As Integer

        Dim htArguments As New Hashtable

        'set the arguments
        With htArguments
            ' Six values are added unchanged: these first four, plus EventDate and EventSourceID.
            ' Every other value passes through ToDBNull first.
            .Add("@LocationID", intLocationID)
            .Add("@ParkZoneRowBayID", intParkZoneRowBayID)
            .Add("@ParkZoneRowBayStatusID", intParkZoneRowBayStatusID)
            .Add("@WholeVIN", strWholeVIN)
            .Add("@VehicleID", intVehicleID.ToDBNull)
            .Add("@VehicleEventID", intVehicleEventID.ToDBNull)
            .Add("@VehicleLocationID", intVehicleLocationID.ToDBNull)
            .Add("@ProductionStatus", strProductionStatus.ToDBNull(""))
            ' Only the 25-argument overload lets a caller choose this value; the shorter overload
            ' always sends its fixed literal.
            .Add("@Wildcard", strWildcard.ToDBNull(""))
            .Add("@DealerCode", strDealerCode.ToDBNull(""))
            .Add("@RouteCode", strRouteCode.ToDBNull(""))
            .Add("@ProductionDate", dtmProductionDate.ToDBNull)
            .Add("@CarrierID", intCarrierID.ToDBNull)
            .Add("@UserID", intUserID.ToDBNull)
            .Add("@Operator", strOperator.ToDBNull(""))
            .Add("@Driver", strDriver.ToDBNull(""))
            .Add("@Comment", strComment.ToDBNull(""))
            .Add("@WorkDate", dtmWorkDate.ToDBNull)
            .Add("@EventDate", dtmEventDate)
            .Add("@EventSourceID", intEventSourceID)
            .Add("@EventSourceRecordID", intEventSourceRecordID.ToDBNull)
            ' Trim runs on the result of ToDBNull, so ToDBNull receives the untrimmed device name.
            ' Swapping the two calls would change what ToDBNull sees.
            .Add("@DeviceName", strDeviceName.ToDBNull("").Trim)
            .Add("@PrebayRuleID", intPrebayRuleID.ToDBNull)
            .Add("@PlannedCarrierID", intPlannedCarrierID.ToDBNull)
            .Add("@ReservationPrebayLogID", intReservationPrebayLogID.ToDBNull)
        End With

        ' RunSql's result is indexed by parameter name, and its @RETURN_VALUE entry holds the
        ' procedure's return value. CInt throws if that entry cannot be converted to Integer.
        intReturnValue = CInt(SqlData.RunSql(App_RALDERIA, "spPreBayLogInsert", htArguments, CommandType.StoredProcedure)("@RETURN_VALUE"))

        Return intReturnValue

    End Function

    ''' <summary>
    ''' ResultSetType defaults to SqlDataReader, so a call with only an ID returns an open reader
    ''' that the caller must close. The return type is Object, so callers cast it to the form they
    ''' asked for.
    ''' </summary>
    Public Shared Function Fetch(ByVal intPrebayLogID As Integer, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim htArguments As New Hashtable

        'set the arguments
        With htArguments
            .Add("@PrebayLogID", intPrebayLogID)
        End With

        Return SqlData.GetData(App_RALDERIA, "spPreBayLogFetch", htArguments, ResultSetType, CommandType.StoredProcedure)

    End Function

    ''' <summary>
    ''' Both FetchByLocationID overloads require ResultSetType, unlike the other fetches here. A
    ''' call with a location and a result type binds to this overload, and adding two dates selects
    ''' the one below.
    ''' </summary>
    Public Shared Function FetchByLocationID(ByVal intLocationID As Integer, ByVal ResultSetType As ResultSetType) As Object

        Dim htArguments As New Hashtable

        'set the arguments
        With htArguments
            .Add("@LocationID", intLocationID)
        End With

        Return SqlData.GetData(App_RALDERIA, "spPreBayLogFetchByLocationID", htArguments, ResultSetType, CommandType.StoredProcedure)

    End Function

    Public Shared Function FetchByLocationID( _
        ByVal intLocationID As Integer, _
        ByVal dtmDateStart As Date, _
        ByVal dtmDateEnd As Date, _
        ByVal ResultSetType As ResultSetType _
        ) As Object

        Dim htArguments As New Hashtable

        'set the arguments
        With htArguments
            .Add("@LocationID", intLocationID)
            ' Both range ends pass through ToDBNull, and this method applies no range check of its
            ' own. A start date later than the end date is sent as given.
            .Add("@DateStart", dtmDateStart.ToDBNull)
            .Add("@DateEnd", dtmDateEnd.ToDBNull)
        End With

        ' Only this procedure name carries the dbo schema prefix.
        Return SqlData.GetData(App_RALDERIA, "dbo.spPreBayLogFetchByLocationIDAndDateRange", htArguments, ResultSetType, CommandType.StoredProcedure)

    End Function

    ''' <summary>
    ''' VehicleID is sent unchanged here, while Insert passes the same value through ToDBNull before
    ''' storing it.
    ''' </summary>
    Public Shared Function FetchByVehicleID(ByVal intVehicleID As Integer, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim htArguments As New Hashtable

        'set the arguments
        With htArguments
            .Add("@VehicleID", intVehicleID)
        End With

        Return SqlData.GetData(App_RALDERIA, "spPreBayLogFetchByVehicleID", htArguments, ResultSetType, CommandType.StoredProcedure)

    End Function

    Public Shared Function FetchByWholeVIN(ByVal strWholeVIN As String, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim htArguments As New Hashtable

        'set the arguments
        With htArguments
            .Add("@WholeVIN", strWholeVIN)
        End With

        Return SqlData.GetData(App_RALDERIA, "spPreBayLogFetchByWholeVIN", htArguments, ResultSetType, CommandType.StoredProcedure)

    End Function

    Public Shared Function Delete(ByVal intPrebayLogID As Integer) As Integer

        Dim intReturnValue As Integer
        Dim htArguments As New Hashtable

        'set the arguments
        With htArguments
            .Add("@PrebayLogID", intPrebayLogID)
        End With

        intReturnValue = CInt(SqlData.RunSql(App_RALDERIA, "spPreBayLogDelete", htArguments, CommandType.StoredProcedure)("@RETURN_VALUE"))

        Return intReturnValue

    End Function
End Class
