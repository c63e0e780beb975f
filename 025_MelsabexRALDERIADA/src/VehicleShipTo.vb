' Logs a change of ship-to location for a vehicle through spVehicleShipToInsert. It passes the
' vehicle and event IDs with the new and old location, and returns the procedure's return value as
' an Integer.
Imports Melsabex.Data.SqlData

Public Class VehicleShipTo

#Region " Members and properties "
    ' Public members
    Protected Const APP_RALDERIA As String = "RALDERIA"
#End Region
#Region " Public Methods "

    Public Shared Function Insert( _
                              ByVal intVehicleID As Integer, _
                              ByVal intVehicleEventID As Integer, _
                              ByVal intShipToLocationID As Integer, _
                              ByVal intOldShipToLocationID As Integer) As Integer
        ' Stored procedure parameters
        Dim arParams As New Hashtable
        With arParams
            .Add("@VehicleID", intVehicleID)
            .Add("@VehicleEventID", intVehicleEventID)
            ' A location ID of 0 means none and is sent as DBNull. For example, passing 0 as the
            ' old location on a first assignment makes @OldShipToLocationID DBNull.
            .Add("@ShipToLocationID", IIf(intShipToLocationID = 0, DBNull.Value, intShipToLocationID))
            .Add("@OldShipToLocationID", IIf(intOldShipToLocationID = 0, DBNull.Value, intOldShipToLocationID))
        End With

        ' Execute stored procedure
        Return RunSql(APP_RALDERIA, "spVehicleShipToInsert", arParams, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function
#End Region
End Class
