' Records dealer changes against vehicle events and reads a vehicle's current dealer, using two
' stored procedures on the RALDERIA connection. Insert stores the new and previous dealer for one
' event, and FetchCurrentDealerID returns the dealer ID the database reports as current.
Option Strict On
Option Explicit On

Imports System.Data.SqlClient
Imports Melsabex.Data
Imports System


Public Class VehicleDealer

#Region " Code Scope "


#Region " Private/Protected "
    '** Constants
    Protected Const APP_RALDERIA As String = "RALDERIA"

#End Region

#End Region

#Region " Shared Methods "
    Public Shared Function Insert(ByVal intVehicleID As Integer, ByVal intVehicleEventID As Integer, _
                                  ByVal intDealerID As Integer, ByVal intOldDealerID As Integer) As Integer


        '** Create the parameter list.
        Dim objParams As New Hashtable

        With objParams
            .Add("@VehicleID", intVehicleID)
            .Add("@VehicleEventID", intVehicleEventID)
            ' Zero stands for no dealer: a dealer or old dealer ID of 0 is sent as DBNull, so
            ' Insert(7, 30, 4, 0) records dealer 4 with no previous dealer.
            .Add("@DealerID", IIf(intDealerID = 0, DBNull.Value, intDealerID))
            .Add("@OldDealerID", IIf(intOldDealerID = 0, DBNull.Value, intOldDealerID))

        End With

        '** Execute the stored procedure.
        Return CInt(SqlData.RunSql(APP_RALDERIA, "spVehicleDealerInsert", objParams, _
         CommandType.StoredProcedure)("@RETURN_VALUE"))


    End Function
    Public Shared Function FetchCurrentDealerID(ByVal intVehicleID As Integer) As Integer

        '** Create the parameter list.
        Dim objParams As New Hashtable

        With objParams
            .Add("@VehicleID", intVehicleID)

        End With


        '** Execute the stored procedure.
        Return CInt(SqlData.RunSql(APP_RALDERIA, "spVehicleDealerSelectCurrentDealerID", objParams, _
         CommandType.StoredProcedure)("@RETURN_VALUE"))
    End Function
#End Region

End Class
