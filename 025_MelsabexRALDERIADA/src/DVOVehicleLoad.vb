' Links a vehicle to a load, reads one vehicle and load pair back, and removes the link, all
' through the DVO load cross-reference procedures. Insert and Delete take the same two IDs and
' pass the procedure's return code back, while Fetch returns Object in the requested shape.
Imports Melsabex.Data

Public Class DVOVehicleLoad

    Private Const App_RALDERIA As String = "RALDERIA"

    Public Shared Function Insert(ByVal intDVOVehicleID As Integer, ByVal intLoadID As Integer) As Integer

        Dim intReturn As Integer
        'Insert DVOVehicleLoad
        Dim arParams As New Hashtable
        With arParams
            .Add("@DVOVehicleID", intDVOVehicleID)
            .Add("@LoadID", intLoadID)
        End With
        ' The return entry is converted to Integer, so an entry that is Nothing comes back as 0.
        intReturn = SqlData.RunSql(App_RALDERIA, "DVO.spDVOVehicleLoadXRefInsert", arParams, CommandType.StoredProcedure)("@RETURN_VALUE")
        Return intReturn
    End Function

    ''' <summary>
    ''' If the last argument is left out, the result is a SqlDataReader, and passing
    ''' ResultSetType.DataSet returns a DataSet to cast instead.
    ''' </summary>
    Public Shared Function Fetch(ByVal intDVOVehicleID As Integer, ByVal intLoadID As Integer, _
              Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim arParams As New Hashtable
        With arParams
            .Add("@DVOVehicleID", intDVOVehicleID)
            .Add("@LoadID", intLoadID)
        End With
        Return SqlData.GetData(App_RALDERIA, "DVO.spDVOVehicleLoadXRefFetch", arParams, ResultSetType, CommandType.StoredProcedure, "")
    End Function

    Public Shared Function Delete(ByVal intDVOVehicleID As Integer, ByVal intLoadID As Integer) As Integer

        Dim intReturn As Integer
        'Delete DVOVehicleLoad
        Dim arParams As New Hashtable
        With arParams
            .Add("@DVOVehicleID", intDVOVehicleID)
            .Add("@LoadID", intLoadID)
        End With
        intReturn = SqlData.RunSql(App_RALDERIA, "DVO.spDVOVehicleLoadXRefDelete", arParams, CommandType.StoredProcedure)("@RETURN_VALUE")
        Return intReturn
    End Function

End Class
