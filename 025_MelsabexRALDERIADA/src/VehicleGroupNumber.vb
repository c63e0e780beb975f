Option Strict On
Option Explicit On 

Imports System.Data.SqlClient
Imports Melsabex.Data


''' <summary>
''' Group and allocation numbers for a vehicle.
''' </summary>
Public Class VehicleGroupNumber
#Region " Code Scope "

#Region " Private/Protected "
    '** Constants
    Public Const APP_RALDERIA As String = "RALDERIA"

#End Region

#End Region
#Region " Shared Methods "
    ''' <summary>
    ''' Returns the procedure's return value as an Integer.
    ''' </summary>
    Public Shared Function Insert(ByVal intVehicleID As Integer, ByVal intGroupNumber As Integer, Optional ByVal strAllocationNumber As String = Nothing) As Integer
        '************************************************************************************
        '** Purpose: Calls a stored procedure to save the group number of a vehicle
        '**
        '************************************************************************************
        Dim objParams As New Hashtable

        With objParams
            .Add("@VehicleID", intVehicleID)
            ' A group number of 0 is sent as NULL. The allocation number is sent as given, with no
            ' empty-string check.
            .Add("@GroupNumber", IIf(intGroupNumber = 0, DBNull.Value, intGroupNumber))
            .Add("@AllocationNumber", strAllocationNumber)
        End With

        '** Execute the stored procedure.
        Insert = CInt(SqlData.RunSql(APP_RALDERIA, "spVehicleGroupNumberInsert", objParams, CommandType.StoredProcedure)("@RETURN_VALUE"))
    End Function

    ''' <summary>
    ''' The caller closes the returned reader.
    ''' </summary>
    Public Shared Function Fetch(ByVal intVehicleID As Integer) As SqlDataReader
        '************************************************************************************
        '** Purpose: Calls a stored procedure to fetch the group number records of a vehicle
        '**
        '************************************************************************************
        Dim objParams As New Hashtable

        With objParams
            .Add("@VehicleID", intVehicleID)
        End With
        '** Fetch the records.
        Fetch = SqlData.GetDataReader(APP_RALDERIA, "spVehicleGroupNumberFetch", objParams, CommandType.StoredProcedure)

    End Function
#End Region


End Class
