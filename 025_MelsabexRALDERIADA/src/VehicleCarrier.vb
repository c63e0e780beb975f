Option Strict On
Option Explicit On

Imports System.Data.SqlClient
Imports Melsabex.Data
Imports System


''' <summary>
''' Shared calls that link carriers to vehicle events and read the carrier records still due for
''' EDI. Every call uses the "RALDERIA" connection name.
''' </summary>
Public Class VehicleCarrier

#Region " Code Scope "


#Region " Private/Protected "
    '** Constants
    Protected Const APP_RALDERIA As String = "RALDERIA"
#End Region

#End Region

#Region " Shared Methods "
    ''' <summary>
    ''' Records a carrier for a vehicle event. The transportation mode is 1 when the caller gives
    ''' none. Returns the procedure's return value as an Integer.
    ''' </summary>
    Public Shared Function Insert(ByVal intVehicleID As Integer, ByVal intVehicleEventID As Integer, _
    ByVal intCarrierID As Integer, ByVal intOldCarrierID As Integer, _
    Optional ByVal intTransportationModeID As Integer = 1) As Integer


        '** Create the parameter list.
        Dim objParams As New Hashtable

        With objParams
            .Add("@VehicleID", intVehicleID)
            .Add("@VehicleEventID", intVehicleEventID)
            .Add("@CarrierID", intCarrierID)
            .Add("@TransportationModeID", intTransportationModeID)

        End With

        '** Execute the stored procedure.
        Insert = CInt(SqlData.RunSql(APP_RALDERIA, "spVehicleCarrierInsert", objParams, CommandType.StoredProcedure)("@RETURN_VALUE"))

    End Function

    ''' <summary>
    ''' Records the vehicle event with no carrier. Carrier and transportation mode are both sent as
    ''' database NULL, so the procedure must accept them as nullable.
    ''' </summary>
    Public Shared Function Insert(ByVal intVehicleID As Integer, ByVal intVehicleEventID As Integer) As Integer


        '** Create the parameter list.
        Dim objParams As New Hashtable

        With objParams
            .Add("@VehicleID", intVehicleID)
            .Add("@VehicleEventID", intVehicleEventID)
            .Add("@CarrierID", DBNull.Value)
            .Add("@TransportationModeID", DBNull.Value)


        End With

        '** Execute the stored procedure.
        Insert = CInt(SqlData.RunSql(APP_RALDERIA, "spVehicleCarrierInsert", objParams, CommandType.StoredProcedure)("@RETURN_VALUE"))

    End Function

    ''' <summary>
    ''' The caller must close the returned reader. An open SqlDataReader keeps its connection busy
    ''' until it is closed.
    ''' </summary>
    Public Shared Function FetchEDIUnsentByManufacturer(ByVal intManufacturerID As Integer) As SqlDataReader
        '************************************************************************************
        '** Purpose: Calls a stored procedure to fetch the carrier records not yet sent by EDI
        '**
        '************************************************************************************
        Dim objParams As New Hashtable

        With objParams
            .Add("@ManufacturerID", intManufacturerID)
        End With

        '** Fetch the records.
        FetchEDIUnsentByManufacturer = SqlData.GetDataReader(APP_RALDERIA, "spVehicleCarrierSelectEDIUnsentbyManufacturer", objParams, CommandType.StoredProcedure)

    End Function

    ''' <summary>
    ''' The same rule applies here: close the reader when done.
    ''' </summary>
    Public Shared Function FetchEDIUnsentCarrierDeallocationByManufacturer(ByVal intManufacturerID As Integer) As SqlDataReader
        '************************************************************************************
        '** Purpose: Calls a stored procedure to fetch the carrier deallocations not yet sent by EDI
        '**
        '************************************************************************************
        Dim objParams As New Hashtable

        With objParams
            .Add("@ManufacturerID", intManufacturerID)

        End With

        '** Fetch the records.
        FetchEDIUnsentCarrierDeallocationByManufacturer = SqlData.GetDataReader(APP_RALDERIA, "spVehicleEventCarrierDeallocateSelectEDIUnsentbyManufacturer", objParams, CommandType.StoredProcedure)

    End Function

    ''' <summary>
    ''' The vehicle-carrier ID comes back as the procedure's return value, not as a result set.
    ''' </summary>
    Public Shared Function FetchVehicleCarrierIDByVehicleIDCarrierID(ByVal intVehicleID As Integer, ByVal intCarrierID As Integer) As Integer

        '** Create the parameter list.
        Dim objParams As New Hashtable

        With objParams
            .Add("@VehicleID", intVehicleID)
            .Add("@CarrierID", intCarrierID)

        End With

        '** Execute the stored procedure.
        FetchVehicleCarrierIDByVehicleIDCarrierID = CInt(SqlData.RunSql(APP_RALDERIA, _
        "spVehicleCarrierIDFetchByVehicleIDCarrierID", objParams, CommandType.StoredProcedure)("@RETURN_VALUE"))


    End Function
#End Region

End Class
