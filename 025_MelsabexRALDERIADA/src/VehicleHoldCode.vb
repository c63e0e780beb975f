Option Strict On
Option Explicit On

Imports Microsoft.VisualBasic
Imports Melsabex.Data

''' <summary>
''' Database access class for the VehicleHoldCode table.
''' </summary>

Public Class VehicleHoldCode

    ''' <summary>
    ''' Every SqlData call in this class passes this value as its first argument.
    ''' </summary>
    Public Const APP_RALDERIA As String = "RALDERIA"

    ''' <summary>
    ''' The runtime type of the returned Object follows ResultSetType. With the default
    ''' SqlDataReader, the caller must cast it and close the reader.
    ''' </summary>
    Public Shared Function FetchHistory(ByVal strWholeVIN As String, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader) As Object

        Dim htbParams As New Hashtable
        With htbParams
            .Add("@WholeVin", strWholeVIN)
        End With

        FetchHistory = SqlData.GetData(APP_RALDERIA, "spVehicleHoldCodeFetchHistoryByVIN", htbParams, ResultSetType, CommandType.StoredProcedure)
    End Function

    Public Shared Function SelectCurrentHolds(ByVal intVehicleID As Integer, ByVal intHoldCodeID As Integer, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader) As Object

        Dim htbParams As New Hashtable
        With htbParams
            ' Both IDs are sent as given, so zero reaches the procedure as zero rather than as a
            ' database null.
            .Add("@VehicleID", intVehicleID)
            .Add("@HoldCodeID", intHoldCodeID)
        End With

        SelectCurrentHolds = SqlData.GetData(APP_RALDERIA, "spVehicleHoldCodeSelectCurrentHoldsByVehicleID", htbParams, ResultSetType, CommandType.StoredProcedure)
    End Function

    ''' <summary>
    ''' Identifies if vehicle is on hold based on customer, manufacturer, and location
    ''' </summary>
    ''' <param name="customerID">CustomerID identifies customer owner of the vehicles</param>
    ''' <param name="manufacturerID">ManufacturerID identifies manufacture of the vehicles</param>
    ''' <param name="locationID">LocationID identifies location of the vehicles</param>
    ''' <returns>The result set</returns>
    Public Shared Function VehicleOnHoldByCustomerManufactuerAndLocation(customerID As Integer, manufacturerID As Integer, locationID As Integer, Optional ByVal resultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim htbParams As New Hashtable
        With htbParams
            .Add("@CustomerID", customerID)
            .Add("@ManufacturerID", manufacturerID)
            .Add("@LocationID", locationID)
        End With

        ' The bracketed, schema-qualified name must match the stored procedure exactly, spelling
        ' included.
        Return SqlData.GetData(App_RALDERIA, "[dbo].[spVehicleOnHoldByCustomerManufactuerAndLocation]", htbParams, resultSetType, CommandType.StoredProcedure)

    End Function

End Class
