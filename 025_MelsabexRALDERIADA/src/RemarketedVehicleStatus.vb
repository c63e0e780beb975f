Imports Melsabex.Data

''' <summary>
''' Reads status data for a user and records vehicle status changes through stored procedures.
''' </summary>
Public Class RemarketedVehicleStatus
    Const APP_RALDERIA As String = "RALDERIA"

    ''' <summary>
    ''' Returns the Remarketed Vehicle Status data.
    ''' </summary>
    ''' <param name="intUserID">UserID</param>
    ''' <param name="ResultSetType">Value identifying the type of result set to return.</param>
    ''' <returns>Object</returns>
    Public Shared Function Fetch(ByVal intUserID As Integer, Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader) As Object
        ' The type of the returned object follows ResultSetType, so callers must cast it
        ' accordingly.
        Dim ParameterList As New Hashtable

        'Format Parameters
        ParameterList.Add("@UserID", intUserID)

        'Return result set
        Return SqlData.GetData(APP_RALDERIA, "spRemarketedVehicleStatusFetch", ParameterList, ResultSetType, CommandType.StoredProcedure)

    End Function

    ''' <summary>
    ''' Inserts a new remarketed vehicle status history record.
    ''' </summary>
    ''' <param name="intVehicleID">VehicleID</param>
    ''' <param name="intRemarketedVehicleStatusID">RemarketedVehicleStatusID</param>
    ''' <param name="intUserID">UserID</param>
    ''' <returns>Integer: New RemarketedVehicleStatusHistoryID or 0</returns>
    Public Shared Function HistoryInsert(ByVal intVehicleID As Integer, _
            ByVal intRemarketedVehicleStatusID As Integer, _
            ByVal intUserID As Integer) As Integer

        Dim ParameterList As New Hashtable
        ' Return values are keyed by parameter name. If @RETURN_VALUE is absent, the Hashtable
        ' lookup yields Nothing and CInt turns it into 0.
        Dim ReturnValues As Hashtable

        'Format Parameters
        ParameterList.Add("@VehicleID", intVehicleID)
        ParameterList.Add("@RemarketedVehicleStatusID", intRemarketedVehicleStatusID)
        ParameterList.Add("@UserID", intUserID)

        'Run SQL
        ReturnValues = SqlData.RunSql(APP_RALDERIA, "spRemarketedVehicleStatusHistoryInsert", ParameterList, CommandType.StoredProcedure)

        'Return value
        Return CInt(ReturnValues("@RETURN_VALUE"))

    End Function
End Class
