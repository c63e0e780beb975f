' Looks up production statuses and a vehicle's production status records through stored
' procedures. FetchID, the two FetchIDby methods and the vehicle-ID Fetch return the procedure's
' @RETURN_VALUE as an Integer. The other fetches return the object GetData builds, and
' VehicleProductionStatusInsert adds a status record for a vehicle event. The two Fetch overloads
' are told apart only by the type of their argument.
Imports Melsabex.Data
Imports Melsabex.Data.SqlData

Public Class ProductionStatus
    Private Const APP_NAME As String = "RALDERIA"

    ''' <summary>
    ''' Fetches the current production status for a vehicle
    ''' </summary>
    ''' <param name="intVehicleID">vehicle id</param>
    ''' <returns>current production status id</returns>
    Public Shared Function Fetch(ByVal intVehicleID As Integer) As Integer

        ' An Integer argument, as in Fetch(42), binds to this overload as an exact match. Fetch()
        ' or Fetch(ResultSetType.DataSet) binds to the list overload below.
        Dim hstParams As New Hashtable
        Dim intProductionStatusID As Integer

        'set the arguments
        With hstParams
            .Add("@VehicleID", intVehicleID)
        End With

        'run the sql command
        intProductionStatusID = CInt(SqlData.RunSql(APP_NAME, "spVehicleProductionStatusSelectCurrentStatusID", hstParams, CommandType.StoredProcedure)("@RETURN_VALUE"))

        ' CInt throws if @RETURN_VALUE cannot be converted to Integer.
        Return intProductionStatusID

    End Function

    Public Shared Function Fetch(Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        ' Sends no parameters and passes the enum to GetData as an Integer through CInt.
        Return SqlData.GetData(APP_NAME, "spProductionStatusSelectAll", Nothing, CInt(ResultSetType), CommandType.StoredProcedure)

    End Function

    Public Shared Function FetchByManufacturerID(ByVal ManufacturerID As Integer, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim htArguments As New Hashtable

        'set the arguments
        With htArguments
            .Add("@ManufacturerID", ManufacturerID)
        End With

        'run the sql command
        Return SqlData.GetData(APP_NAME, "spProductionStatusSelectByManufacturer", htArguments, CInt(ResultSetType), CommandType.StoredProcedure)

    End Function

    Public Shared Function FetchByVINNumberAndProductionStatusID(ByVal strVINNumber As String, ByVal intProductionStatusID As Integer, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim htArguments As New Hashtable

        'set the arguments
        With htArguments
            .Add("@VINNumber", strVINNumber)
            .Add("@ProductionStatusID", intProductionStatusID)
        End With

        'run the sql command
        Return SqlData.GetData(APP_NAME, "spVehicleProductionStatusSelectByWholeVIN", htArguments, CInt(ResultSetType), CommandType.StoredProcedure)

    End Function

    ''' <summary>
    ''' Looks up the ID for a status code within one manufacturer, so the manufacturer ID is
    ''' required alongside the code.
    ''' </summary>
    Public Shared Function FetchID(ByVal intManufacturerID As Integer, ByVal strProductionStatusCode As String) As Integer

        Dim hstParams As New Hashtable
        Dim intProductionStatusID As Integer

        'set the arguments
        With hstParams
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@ProductionStatusCode", strProductionStatusCode)
        End With

        'run the sql command
        intProductionStatusID = CInt(SqlData.RunSql(APP_NAME, "spProductionStatusFetchID", hstParams, CommandType.StoredProcedure)("@RETURN_VALUE"))

        Return intProductionStatusID

    End Function

    ''' <summary>
    ''' Same lookup as FetchID, but keyed by VIN instead of manufacturer ID.
    ''' </summary>
    Public Shared Function FetchIDbyVINandProductionStatusCode(ByVal strVIN As String, ByVal strProductionStatusCode As String) As Integer

        Dim hstParams As New Hashtable
        Dim intProductionStatusID As Integer

        'set the arguments
        With hstParams
            .Add("@VIN", strVIN)
            .Add("@ProductionStatusCode", strProductionStatusCode)
        End With

        'run the sql command
        intProductionStatusID = CInt(SqlData.RunSql(APP_NAME, "spProductionStatusFetchIDByVINAndProductionStatusCode", hstParams, CommandType.StoredProcedure)("@RETURN_VALUE"))

        Return intProductionStatusID

    End Function

    ''' <summary>
    ''' Same lookup again, keyed by vehicle ID.
    ''' </summary>
    Public Shared Function FetchIDbyVehicleIDandProductionStatusCode(ByVal intVehicleID As Integer, ByVal strProductionStatusCode As String) As Integer

        Dim hstParams As New Hashtable
        Dim intProductionStatusID As Integer

        'set the arguments
        With hstParams
            .Add("@VehicleID", intVehicleID)
            .Add("@ProductionStatusCode", strProductionStatusCode)
        End With

        'run the sql command
        intProductionStatusID = CInt(SqlData.RunSql(APP_NAME, "spProductionStatusFetchIDByVehicleIDAndProductionStatusCode", hstParams, CommandType.StoredProcedure)("@RETURN_VALUE"))

        Return intProductionStatusID

    End Function

    ''' <summary>
    ''' The parameter types differ from the rest of the class: the vehicle ID and status date arrive
    ''' as strings, and the status ID as a Long. They go into the hashtable in those types, with no
    ''' conversion here.
    ''' </summary>
    Public Shared Function VehicleProductionStatusInsert(ByVal strVehicleID As String, ByVal intVehicleEventID As Integer, ByVal lngProductionStatusID As Long, ByVal strProductionStatusDate As String) As Integer

        Dim htParams As New Hashtable
        Dim intReturnValue As Integer

        'set the arguments
        With htParams
            .Add("@VehicleID", strVehicleID)
            .Add("@VehicleEventID", intVehicleEventID)
            .Add("@ProductionStatusID", lngProductionStatusID)
            .Add("@ProductionStatusDate", strProductionStatusDate)
        End With

        'run the sql command
        intReturnValue = CInt(SqlData.RunSql(APP_NAME, "spVehicleProductionStatusInsert", htParams, CommandType.StoredProcedure)("@RETURN_VALUE"))

        Return intReturnValue

    End Function

    ''' <summary>
    ''' Always requests a SqlDataReader and casts it with CType, which throws InvalidCastException
    ''' if GetData returns some other non-Nothing object. The caller owns the open reader and must
    ''' close it.
    ''' </summary>
    Public Shared Function FetchByProductionStatusID(ByVal ProductionStatusID As Integer) As SqlClient.SqlDataReader

        Dim htArguments As New Hashtable

        'set the arguments
        With htArguments
            .Add("@ProductionStatusID", ProductionStatusID)
        End With

        'run the sql command
        Return CType(SqlData.GetData(APP_NAME, "spProductionStatusSelectByProductionStatusID", htArguments, ResultSetType.SqlDataReader, CommandType.StoredProcedure), SqlClient.SqlDataReader)

    End Function

End Class
