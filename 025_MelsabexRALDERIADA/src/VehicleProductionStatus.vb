' Reads and records vehicle production status through stored procedures keyed by APP_NAME. The
' Fetch methods return GetData output in the requested ResultSetType form, looked up by vehicle
' event, vehicle ID or whole VIN. FetchCurrentStatusID, Action, Insert and Save return an Integer
' taken from RunSql's result under "@RETURN_VALUE". Save also reads a second entry back, copying
' "@VehicleProductionStatusID" into its ByRef argument, while UpdateProductionStatus discards the
' result. Depending on the method, status IDs and dates arrive as Integer, Long, String or Date.
Imports Melsabex.Data.SqlData

Public Class VehicleProductionStatus
    ' Public members
    Protected Const APP_NAME As String = "RALDERIA"

    Public Shared Function FetchByVehicleEvent(ByVal intVehicleEventID As Integer, _
                                      Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        ' Parameters for stored procedure
        Dim arParams As New Hashtable

        With arParams
            .Add("@VehicleEventID", intVehicleEventID)
        End With

        Return GetData(APP_NAME, _
                       "spVehicleProductionStatusFetchByVehicleEventID", _
                       arParams, _
                       ResultSetType, CommandType.StoredProcedure, "")

    End Function
    '-----------------------------------------------------------------------------------

    Public Shared Function FetchCurrentStatusID(ByVal intVehicleID As Integer) As Integer

        ' Parameters for stored procedure
        Dim arParams As New Hashtable

        With arParams
            .Add("@VehicleID", intVehicleID)
        End With

        ' The current status ID is read from the "@RETURN_VALUE" entry of the result, not from a
        ' result set.
        Return RunSql(APP_NAME, _
                      "spVehicleProductionStatusSelectCurrentStatusID", _
                      arParams, _
                      CommandType.StoredProcedure)("@RETURN_VALUE")


    End Function
    '-----------------------------------------------------------------------------------

    Public Shared Function FetchCurrent(ByVal intVehicleID As Integer, _
                                      Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        ' Parameters for stored procedure
        Dim arParams As New Hashtable

        With arParams
            .Add("@VehicleID", intVehicleID)
        End With

        Return GetData(APP_NAME, _
                       "spVehicleProductionStatusFetchCurrent", _
                       arParams, _
                       ResultSetType, CommandType.StoredProcedure, "")

    End Function
    '-----------------------------------------------------------------------------------
    Public Shared Function FetchCurrentByVIN(ByVal strVIN As String, _
                                      Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        ' Parameters for stored procedure
        Dim arParams As New Hashtable

        With arParams
            .Add("@WholeVIN", strVIN)
        End With

        ' The VIN is passed as given, with no trimming and no DBNull mapping.
        Return GetData(APP_NAME, _
                       "spVehicleProductionStatusFetchCurrentByVIN", _
                       arParams, _
                       ResultSetType, CommandType.StoredProcedure, "")

    End Function

    ''' <summary>
    ''' The vehicle ID arrives as a string and the VIN as a separate argument, so the procedure can
    ''' get DBNull for the vehicle and still receive the VIN.
    ''' </summary>
    Public Shared Function Action(ByVal strVehicleID As String, _
                                  ByVal strVINNumber As String, _
                                  ByVal intVehicleEventID As Integer, _
                                  ByVal intProductionStatusID As Integer, _
                                  ByVal strProductionStatusDate As String) As Integer

        ' Parameters for stored procedure
        Dim arParams As New Hashtable

        With arParams
            ' VB's implicit conversion compares strVehicleID with the number 0. So "0" maps to
            ' DBNull, while "123" is sent as the string "123".
            .Add("@VehicleID", IIf(strVehicleID = 0, DBNull.Value, strVehicleID))
            .Add("@VINNUmber", strVINNumber)
            .Add("@VehicleEventID", intVehicleEventID)
            .Add("@ProductionStatusID", intProductionStatusID)
            ' A blank or whitespace-only date such as "   " becomes DBNull; any other string is
            ' sent untrimmed. Trim is called on the argument, so it must not be Nothing.
            .Add("@ProductionStatusDate", IIf(strProductionStatusDate.Trim.Length = 0, DBNull.Value, strProductionStatusDate))

        End With

        Return RunSql(APP_NAME, _
                      "spVehicleProductionStatusAction", _
                      arParams, _
                      CommandType.StoredProcedure)("@RETURN_VALUE")


    End Function

    '-----------------------------------------------------------------------------------
    Public Shared Function Insert(ByVal strVehicleID As String, _
                                  ByVal intVehicleEventID As Integer, _
                                  ByVal lngProductionStatusID As Long, _
                                  ByVal strProductionStatusDate As String) As Integer

        ' Parameters for stored procedure
        Dim arParams As New Hashtable

        With arParams
            ' Unlike Action, the vehicle ID string is sent exactly as given, with no mapping from
            ' 0 to DBNull.
            .Add("@VehicleID", strVehicleID)
            .Add("@VehicleEventID", intVehicleEventID)
            ' Here the status ID is a Long, while Action and UpdateProductionStatus take an
            ' Integer.
            .Add("@ProductionStatusID", lngProductionStatusID)
            .Add("@ProductionStatusDate", IIf(strProductionStatusDate.Trim.Length = 0, DBNull.Value, strProductionStatusDate))
        End With

        Return RunSql(APP_NAME, _
                      "spVehicleProductionStatusInsert", _
                      arParams, _
                      CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

    '-----------------------------------------------------------------------------------
    ''' <summary>
    ''' Records the production status code for the vehicle. Returns the ID of the vehicle event
    ''' logged for it; intVehicleProductionStatusID receives the new status row's ID.
    ''' </summary>
    Public Shared Function Save(ByVal intVehicleID As Integer, _
                                ByVal strProductionStatus As String, _
                                ByVal intManufacturerID As Integer, _
                                ByVal dtmProductionStatusDate As Date, _
                                ByVal intUserID As Integer, _
                                ByVal intEventSourceID As Integer, _
                                ByRef intVehicleProductionStatusID As Integer) As Integer

        ' Parameters for stored procedure
        Dim arParams As New Hashtable
        Dim htReturn As Hashtable

        With arParams
            .Add("@VehicleID", intVehicleID)
            .Add("@ProductionStatus", strProductionStatus)
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@ProductionStatusDate", dtmProductionStatusDate)
            .Add("@UserID", intUserID)
            .Add("@EventSourceID", intEventSourceID)
            ' The caller's current value goes in as this parameter. After the call, the caller's
            ' variable is replaced by whatever the result holds under the same key.
            .Add("@VehicleProductionStatusID", intVehicleProductionStatusID)
        End With

        htReturn = RunSql(APP_NAME, _
                      "spVehicleProductionStatusSave", _
                      arParams, _
                      CommandType.StoredProcedure)

        ' If the result has no entry under this key, the Hashtable indexer yields Nothing, and the
        ' ByRef argument becomes 0.
        intVehicleProductionStatusID = htReturn("@VehicleProductionStatusID")
        Return htReturn("@RETURN_VALUE")

    End Function

    '-----------------------------------------------------------------------------------
    Public Shared Sub UpdateProductionStatus(ByVal intUserID As Integer, _
                                             ByVal intEventSourceID As Integer, _
                                             ByVal intVehicleID As Integer, _
                                             ByVal intProductionStatusID As Integer, _
                                             ByVal dtmProductionStatusDate As Date)

        ' Parameters for stored procedure
        Dim arParams As New Hashtable

        With arParams
            ' This method takes a numeric status ID and a Date, while Save takes the status as a
            ' string code together with a manufacturer ID.
            .Add("@UserID", intUserID)
            .Add("@EventSourceID", intEventSourceID)
            .Add("@VehicleID", intVehicleID)
            .Add("@ProductionStatusID", intProductionStatusID)
            .Add("@ProductionStatusDate", dtmProductionStatusDate)
        End With

        ' The result of RunSql is discarded, so callers get no ID or return value. Use Save when
        ' the new row's ID is needed.
        RunSql(APP_NAME, _
               "spVehicleProductionStatusUpdate", _
               arParams, _
               CommandType.StoredProcedure)

    End Sub
End Class
