' Records a priority change for a vehicle. It calls spVehiclePriorityInsert with the vehicle and
' event IDs plus the new and old priority, and returns the procedure's return value as an Integer.
Imports Melsabex.Data.SqlData

Public Class VehiclePriority
    Protected Const APP_RALDERIA As String = "RALDERIA"
    '----------------------------------------------------------------
    Public Shared Function Insert(ByVal intVehicleID As Integer, _
                                  ByVal intVehicleEventID As Integer, _
                                  ByVal strPriority As String, _
                                  ByVal strOldPriority As String) As Integer

        Dim arParams As New Hashtable

        ' Parameters for stored procedure
        With arParams
            .Add("@VehicleID", intVehicleID)
            .Add("@VehicleEventID", intVehicleEventID)
            ' An empty new or old priority is sent as DBNull. For example, strOldPriority = ""
            ' passes DBNull for @OldPriority.
            .Add("@Priority", IIf(strPriority = "", DBNull.Value, strPriority))
            .Add("@OldPriority", IIf(strOldPriority = "", DBNull.Value, strOldPriority))
        End With

        Return RunSql(APP_RALDERIA, "spVehiclePriorityInsert", arParams, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

End Class
