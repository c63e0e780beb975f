' Data access for vehicle events, the record of what happened to each vehicle, all through stored
' procedures on the RALDERIA connection. Each method packs its arguments into a Hashtable keyed by
' procedure parameter name and calls SqlData. It returns a reader, a DataSet, an Object whose
' shape the caller picks with ResultSetType, or the procedure's @RETURN_VALUE. Optional values are
' mostly mapped to DBNull when zero or empty. A group of fetches reads events not yet sent by EDI,
' and the two UpdateEDIDateSent subs stamp the send date, which Insert can also set when the event
' is created.
Option Strict On
Option Explicit On

Imports System.Data.SqlClient
Imports Melsabex.Data
Imports System


Public Class VehicleEvent

#Region " Code Scope "


#Region " Private/Protected "
    '** Constants
    Protected Const APP_RALDERIA As String = "RALDERIA"

#End Region

#End Region

#Region " Shared Methods "

    ''' <summary>
    ''' Looks for existing events that match these values. The caller closes the returned reader.
    ''' </summary>
    Public Shared Function CheckDuplicates(ByVal strWholeVIN As String, ByVal intEventID As Integer, ByVal strEventDate As String, ByVal intLocationID As Integer, ByVal intParkZoneID As Integer, ByVal strBayLocation As String, ByVal intStatusID As Integer) As SqlDataReader
        Dim objParams As New Hashtable

        With objParams
            .Add("@WholeVIN", strWholeVIN)
            .Add("@EventID", intEventID)
            .Add("@EventDate", strEventDate)
            .Add("@LocationID", intLocationID)
            ' A park zone of 0 and a bay location of Nothing or "" are sent as DBNull; Len returns
            ' 0 for Nothing as well as for an empty string, so both count as absent.
            .Add("@ParkZoneID", IIf(intParkZoneID = 0, DBNull.Value, intParkZoneID))
            .Add("@BayLocation", IIf(Len(strBayLocation) = 0, DBNull.Value, strBayLocation))
            .Add("@StatusID", intStatusID)
        End With

        '** Execute the stored procedure.
        Return SqlData.GetDataReader(APP_RALDERIA, "spVINActionCheckDuplicates", objParams, CommandType.StoredProcedure)
    End Function
#Region " FETCH "
    '*******************************************************************************************************
    '** Purpose:     Calls a stored procedure to fetch the events of a vehicle by its VIN
    '*******************************************************************************************************
    Public Shared Function FetchByVINNumber(ByVal strVINNumber As String, _
    Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        '** Create the parameter list.
        Dim objParams As New Hashtable

        With objParams
            .Add("@VINNumber", strVINNumber)

        End With
        '** Execute the stored procdeure
        Return SqlData.GetData(APP_RALDERIA, "spVehicleEventSelectByVINNumber", objParams, ResultSetType, CommandType.StoredProcedure)

    End Function


#End Region

#Region " INSERT "
    Public Shared Function Insert(ByVal lngVehicleID As Long, _
                                  ByVal lngEventID As Long, _
                                  ByVal strWorkDate As String, _
                                  Optional ByVal lngShift As Long = 0, _
                                  Optional ByVal lngUserID As Long = 0, _
                                  Optional ByVal strOperator As String = "", _
                                  Optional ByVal strDriver As String = "", _
                                  Optional ByVal intEventSourceRecordID As Integer = 0, _
                                  Optional ByVal strEventDate As String = "", _
                                  Optional ByVal intEventSourceID As Integer = 1, _
                                  Optional ByVal strComment As String = "", _
                                  Optional ByVal intLocationID As Integer = 0, _
                                  Optional ByVal strEDIDateSent As String = "") As Long


        Dim objParams As New Hashtable

        With objParams
            .Add("@VehicleID", lngVehicleID)
            .Add("@EventID", lngEventID)
            ' The work date is always sent as given, with no empty-to-DBNull mapping, unlike the
            ' event date further down.
            .Add("@WorkDate", strWorkDate)
            ' Numeric IDs use 0 as "not given": lngShift = 0 sends DBNull while lngShift = 2 sends
            ' 2. Strings use String.IsNullOrEmpty, so Nothing and "" both map to DBNull.
            .Add("@Shift", IIf(lngShift = 0, DBNull.Value, lngShift))
            .Add("@UserID", IIf(lngUserID = 0, DBNull.Value, lngUserID))
            .Add("@Operator", IIf(String.IsNullOrEmpty(strOperator), DBNull.Value, strOperator))
            .Add("@Driver", IIf(String.IsNullOrEmpty(strDriver), DBNull.Value, strDriver))
            .Add("@EventSourceRecordID", IIf(intEventSourceRecordID = 0, DBNull.Value, intEventSourceRecordID))
            .Add("@EventDate", IIf(String.IsNullOrEmpty(strEventDate), DBNull.Value, strEventDate))
            ' The event source defaults to 1, not 0, so only an explicit 0 sends DBNull here.
            .Add("@EventSourceID", IIf(intEventSourceID = 0, DBNull.Value, intEventSourceID))
            .Add("@Comment", IIf(String.IsNullOrEmpty(strComment), DBNull.Value, strComment))
            .Add("@LocationID", IIf(intLocationID = 0, DBNull.Value, intLocationID))
            .Add("@EDIDateSent", IIf(String.IsNullOrEmpty(strEDIDateSent), DBNull.Value, strEDIDateSent))

        End With

        '** Execute the stored procedure.
        Insert = CLng(SqlData.RunSql(APP_RALDERIA, "spVehicleEventInsert", _
        objParams, CommandType.StoredProcedure)("@RETURN_VALUE"))


    End Function
#End Region

#Region " FETCH "
    ''' <summary>
    ''' This fetch and the three below take no arguments and pass Nothing as the parameter list, so
    ''' which events they return is decided entirely by each procedure.
    ''' </summary>
    Public Shared Function FetchEDIUnsent(Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        '** Execute the stored procedure.
        FetchEDIUnsent = SqlData.GetData(APP_RALDERIA, "spVehicleEventSelectEDIUnsent", _
        Nothing, ResultSetType, CommandType.StoredProcedure)

    End Function

    Public Shared Function FetchEDIUnsentForGateEvents(Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        '** Execute the stored procedure.
        FetchEDIUnsentForGateEvents = SqlData.GetData(APP_RALDERIA, "spVehicleEventFetchEDIUnsentForGateEvents", _
        Nothing, ResultSetType, CommandType.StoredProcedure)

    End Function
    Public Shared Function FetchEDIUnsentForPutOnHoldEvents(Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        '**Execute the stored procedure
        FetchEDIUnsentForPutOnHoldEvents = SqlData.GetData(APP_RALDERIA, "spVehicleEventFetchEDIUnsentForPutOnHoldEvents", _
        Nothing, ResultSetType, CommandType.StoredProcedure)

    End Function

    Public Shared Function FetchEDIUnsentForHoldReleaseEvents(Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        '**Execute the stored procedure
        FetchEDIUnsentForHoldReleaseEvents = SqlData.GetData(APP_RALDERIA, "spVehicleEventFetchEDIUnsentForHoldReleaseEvents", _
        Nothing, ResultSetType, CommandType.StoredProcedure)

    End Function

#End Region

#Region " UPDATE "

    ''' <summary>
    ''' Sets the EDI send date of one event. The procedure's result is discarded, so the caller is
    ''' not told whether a row matched.
    ''' </summary>
    Public Shared Sub UpdateEDIDateSent(ByVal intVehicleEventID As Integer, ByVal dtmSent As Date)

        '** Create the parameter list.
        Dim objParams As New Hashtable

        With objParams
            .Add("@VehicleEventID", intVehicleEventID)
            .Add("@EDIDateSent", dtmSent)
        End With

        '** Execute the stored procedure.
        SqlData.RunSql(APP_RALDERIA, "spVehicleEventUpdateEDIDateSent", _
                              objParams, CommandType.StoredProcedure)

    End Sub

    ''' <summary>
    ''' Takes no event ID, so the procedure alone decides which events receive the date.
    ''' </summary>
    Public Shared Sub UpdateAllEDIDateSent(ByVal dtmSent As Date)

        '** Create the parameter list.
        Dim objParams As New Hashtable

        With objParams
            .Add("@EDIDateSent", dtmSent)
        End With

        '** Execute the stored procedure.
        SqlData.RunSql(APP_RALDERIA, "spVehicleEventUpdateAllEDIDateSent", _
                              objParams, CommandType.StoredProcedure)

    End Sub

    ''' <summary>
    ''' Returns a DataSet rather than a reader, so the report rows are fully loaded and the caller
    ''' keeps no reader open.
    ''' </summary>
    Public Shared Function EventRevenueByCustomer(ByVal dtmBeginDate As Date, ByVal dtmEndDate As Date) As DataSet

        Dim objParams As New Hashtable

        With objParams
            .Add("@BeginDate", dtmBeginDate)
            .Add("@EndDate", dtmEndDate)

        End With
        '** Execute the stored procdeure

        EventRevenueByCustomer = SqlData.GetDataSet(APP_RALDERIA, "spRptEventRevenueByCustomer", _
        objParams, CommandType.StoredProcedure)
    End Function

    ''' <summary>
    ''' The three manufacturer-based export fetches differ only in the procedure they call. Each
    ''' returns an SqlDataReader that the caller must dispose.
    ''' </summary>
    Public Shared Function FetchUnsentArrivalEventsByManufacturer(ByVal ManufacturerID As Integer _
                                                         ) As SqlDataReader

        Dim objParams As New Hashtable

        With objParams
            .Add("@ManufacturerID", ManufacturerID)

        End With

        '** Fetch the unsent arrival events.
        FetchUnsentArrivalEventsByManufacturer = SqlData.GetDataReader(APP_RALDERIA, "spEDIExportYardArrivalByManufacturer", _
        objParams, CommandType.StoredProcedure)

    End Function

    Public Shared Function FetchUnsentInprocessEventsByManufacturer(ByVal ManufacturerID As Integer _
                                                         ) As SqlDataReader

        Dim objParams As New Hashtable

        With objParams
            .Add("@ManufacturerID", ManufacturerID)

        End With

        '** Fetch the unsent in-process events.
        FetchUnsentInprocessEventsByManufacturer = SqlData.GetDataReader(APP_RALDERIA, "spEDIExportYardInprocessByManufacturer", _
        objParams, CommandType.StoredProcedure)

    End Function

    Public Shared Function FetchUnsentDepartureEventsByManufacturer(ByVal ManufacturerID As Integer _
                                                         ) As SqlDataReader

        Dim objParams As New Hashtable

        With objParams
            .Add("@ManufacturerID", ManufacturerID)

        End With

        '** Fetch the unsent departure events.
        FetchUnsentDepartureEventsByManufacturer = SqlData.GetDataReader(APP_RALDERIA, "spEDIExportYardDeparturesByManufacturer", _
        objParams, CommandType.StoredProcedure)

    End Function
    ''' <summary>
    ''' Returns the reader itself, so the caller reads the date column and disposes the reader.
    ''' </summary>
    Public Shared Function FetchLastEventDateByEventID(ByVal intVehicleID As Integer, ByVal intEventID As Integer) As SqlDataReader

        Dim objParams As New Hashtable

        With objParams
            .Add("@VehicleID", intVehicleID)
            .Add("@EventID", intEventID)
        End With

        '** Execute the stored procedure.
        Return SqlData.GetDataReader(APP_RALDERIA, "spVehicleEventFetchLastEventDateByEventID", _
            objParams, CommandType.StoredProcedure)

    End Function
    Public Shared Function SelectByGroupIDSourceRecordID(ByVal intVehicleID As Integer, ByVal intEventGroupID As Integer, _
                                                        ByVal intRecordSourceID As Integer, _
                                                        Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim objParams As New Hashtable

        With objParams
            .Add("@VehicleID", intVehicleID)
            .Add("@EventGroupID", intEventGroupID)
            .Add("@EventSourceRecordID", intRecordSourceID)
        End With

        Return SqlData.GetData(APP_RALDERIA, "spVehicleEventSelectByGroupIDSourceRecordID", objParams, ResultSetType, CommandType.StoredProcedure)
    End Function

    Public Shared Function Delete(ByVal intVehicleEventID As Integer) As Integer

        Dim objParams As New Hashtable

        With objParams
            .Add("@VehicleEventID", intVehicleEventID)

        End With


        Return CInt(SqlData.RunSql(APP_RALDERIA, "spVehicleEventDelete", objParams, CommandType.StoredProcedure)("@RETURN_VALUE"))

    End Function
    ''' <summary>
    ''' Both overloads run the same procedure. A call with only the vehicle ID binds to this one and
    ''' always gets an SqlDataReader, while passing a ResultSetType selects the Object-returning
    ''' overload below.
    ''' </summary>
    Public Shared Function FetchAllEventHistorybyVehicleID(ByVal intVehicleID As Integer) As SqlDataReader

        Dim objParams As New Hashtable

        With objParams
            .Add("@VehicleID", intVehicleID)

        End With

        Return SqlData.GetDataReader(APP_RALDERIA, "spVehicleEventHistorybyVehicleID", objParams, CommandType.StoredProcedure)
    End Function
    ' An overload to support the return of Gridview
    Public Shared Function FetchAllEventHistorybyVehicleID(ByVal intVehicleID As Integer, ByVal ResultSetType As ResultSetType) As Object

        Dim objParams As New Hashtable

        With objParams
            .Add("@VehicleID", intVehicleID)

        End With

        Return SqlData.GetData(APP_RALDERIA, "spVehicleEventHistorybyVehicleID", objParams, ResultSetType, CommandType.StoredProcedure)
    End Function
    ''' <summary>
    ''' ResultSetType is required here, unlike the other Object-returning fetches in this class,
    ''' which default to a reader.
    ''' </summary>
    Public Shared Function SelectByVehicleEventLocation(ByVal intVehicleID As Integer, ByVal intLocationID As Integer, ByVal intEventID As Integer, ByVal ResultSetType As ResultSetType) As Object
        Dim objParams As New Hashtable

        With objParams
            .Add("@VehicleID", intVehicleID)
            .Add("@LocationID", intLocationID)
            .Add("@EventID", intEventID)

        End With

        Return SqlData.GetData(APP_RALDERIA, "spVehicleEventSelectByVehicleIDLocationIDAndEventID", objParams, ResultSetType, CommandType.StoredProcedure)
    End Function

#End Region

#End Region

End Class
