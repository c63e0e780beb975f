' Reads and saves a per-vehicle record that holds origin and destination SPLC codes and a sales
' color code. Fetch returns it in the shape the caller picks with ResultSetType. InsertUpdate
' writes all three values through one procedure, which decides whether a row is added or changed.
Option Strict On
Option Explicit On

Imports System.Data.SqlClient
Imports Melsabex.Data
Imports System


Public Class VehicleIXMEFEN

#Region " Code Scope "


#Region " Private/Protected "
    '** Constants
    Protected Const APP_RALDERIA As String = "RALDERIA"

#End Region

#End Region

#Region " Shared Methods "
#Region " FETCH "
    Public Shared Function Fetch(ByVal intVehicleID As Integer, _
           Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        '********************************************************************************************************
        '** Purpose: Calls a stored procedure to fetch the record of a vehicle
        '********************************************************************************************************


        '** Create the parameter list.
        Dim objParams As New Hashtable
        With objParams
            .Add("@VehicleID", intVehicleID)

        End With
        Return SqlData.GetData(APP_RALDERIA, "spVehicleIXMEFENFetch", objParams, ResultSetType, CommandType.StoredProcedure)

    End Function

#End Region
#Region " INSERTUPDATE "
    ''' <summary>
    ''' The procedure's result is ignored, so the caller learns nothing about whether a row was
    ''' inserted or updated.
    ''' </summary>
    Public Shared Sub InsertUpdate(ByVal intVehicleID As Integer, _
                                   ByVal strOriginSPLC As String, _
                                   ByVal strDestinationSPLC As String, _
                                   ByVal strSalesColorCode As String)

        Dim objParams As New Hashtable
        With objParams
            .Add("@VehicleID", intVehicleID)
            ' Nothing and empty strings both become DBNull, so InsertUpdate(9, "", Nothing, "X1")
            ' sends only the color code as a value.
            .Add("@OriginSPLC", IIf((strOriginSPLC Is Nothing OrElse strOriginSPLC.Length = 0), DBNull.Value, strOriginSPLC))
            .Add("@DestinationSPLC", IIf((strDestinationSPLC Is Nothing OrElse strDestinationSPLC.Length = 0), DBNull.Value, strDestinationSPLC))
            .Add("@SalesColorCode", IIf((strSalesColorCode Is Nothing OrElse strSalesColorCode.Length = 0), DBNull.Value, strSalesColorCode))

        End With
        SqlData.RunSql(APP_RALDERIA, "spVehicleIXMEFENInsertUpdate", objParams, CommandType.StoredProcedure)

    End Sub
#End Region

#End Region

End Class
