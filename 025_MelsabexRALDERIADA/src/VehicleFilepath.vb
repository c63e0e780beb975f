' Links vehicles to stored file paths through three stored procedures on the RALDERIA connection.
' Fetch returns every link row for a vehicle as a DataSet. Insert and Delete each add or remove
' one vehicle-and-filepath pair and return the procedure's @RETURN_VALUE.
Option Strict On
Option Explicit On

Imports System.Data.SqlClient
Imports Melsabex.Data
Imports System


Public Class VehicleFilepath

#Region " Code Scope "

#Region " Private/Protected "
    '** Constants
    Private Const APP_RALDERIA As String = "RALDERIA"

#End Region

#End Region
#Region " Shared Methods "
    ''' <summary>
    ''' A DataSet is returned, so the rows are loaded in full and the caller has no reader to close.
    ''' </summary>
    Public Shared Function Fetch(ByVal intVehicleID As Integer) As DataSet
        '************************************************************************************
        '** Purpose:  fetches the records from vehicle filepath table for a vehicle
        '**
        '************************************************************************************
        Dim objParams As New Hashtable

        With objParams
            .Add("@VehicleID", intVehicleID)
        End With

        '** Fetch the records 

        Fetch = SqlData.GetDataSet(APP_RALDERIA, "spVehicleFilepathFetchByVehicleID", objParams, CommandType.StoredProcedure)
    End Function

    ''' <summary>
    ''' Both IDs are needed to pick the single link to remove, and neither is mapped to DBNull, so a
    ''' 0 is sent as 0.
    ''' </summary>
    Public Shared Function Delete(ByVal intVehicleID As Integer, ByVal intFilepathID As Integer) As Integer
        Dim objParams As New Hashtable
        With objParams
            .Add("@VehicleID", intVehicleID)
            .Add("@FilepathID", intFilepathID)
        End With

        Delete = CInt(SqlData.RunSql(APP_RALDERIA, "spVehicleFilepathDelete", objParams, CommandType.StoredProcedure)("@RETURN_VALUE"))

    End Function

    Public Shared Function Insert(ByVal intVehicleID As Integer, ByVal intFilepathID As Integer) As Integer
        Dim objParams As New Hashtable

        With objParams
            .Add("@VehicleID", intVehicleID)
            .Add("@FilepathID", intFilepathID)
        End With
        Insert = CInt(SqlData.RunSql(APP_RALDERIA, "spVehicleFilepathInsert", objParams, CommandType.StoredProcedure)("@RETURN_VALUE"))


    End Function
#End Region

End Class
