' Writes and reads a queue of vehicle hold actions tied to a customer request through RALDERIA
' stored procedures. Insert adds a VIN, hold code and action for a request, the two fetches read
' that request's queue rows, and UpdateByCustomerRequestID records the outcome for a single queue
' row. Every method builds a Hashtable of named parameters for SqlData and keeps no state in the
' class. Unlike the bill rate classes, both fetches default to a DataSet.
Imports System
Imports System.Collections
Imports System.Data.SqlClient
Imports System.Data
Imports Melsabex.Data
Public Class CustomerRequestVehicleHoldQueue
#Region "Constants"
    ''' <summary>
    ''' Declared Protected rather than Private, so derived classes can reuse the same application
    ''' key.
    ''' </summary>
    Protected Const APP_RALDERIA As String = "RALDERIA"
#End Region
#Region " Insert Command "
    Public Shared Function Insert(ByVal intCustomerRequestID As Integer, ByVal intHoldCodeID As Integer, ByVal strWholeVIN As String, ByVal strAction As String) As Integer
        Dim hshParams As Hashtable = New Hashtable
        With hshParams
            .Add("@CustomerRequestID", intCustomerRequestID)
            .Add("@HoldCodeID", intHoldCodeID)
            .Add("@WholeVIN", strWholeVIN)
            .Add("@Action", strAction)

        End With
        ' The "@RETURN_VALUE" entry of the RunSql result is converted explicitly with CInt before
        ' it is returned.
        Insert = CInt(SqlData.RunSql(APP_RALDERIA, "spCustomerRequestVehicleHoldQueueInsert", hshParams, CommandType.StoredProcedure)("@RETURN_VALUE"))
    End Function
#End Region
#Region "Fetch By CustomerRequestID"

    Public Shared Function FetchByCustomerRequestID(ByVal intCustomerRequestID As Integer, Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.DataSet) As Object
        Dim hshParams As Hashtable = New Hashtable

        With hshParams
            .Add("@CustomerRequestID", intCustomerRequestID)

        End With

        FetchByCustomerRequestID = SqlData.GetData(APP_RALDERIA, "spCustomerRequestVehcleHoldQueueGetActiveQueue", hshParams, ResultSetType, CommandType.StoredProcedure)
    End Function


#End Region
#Region "Overloaded Update by CustomerRequestID"
    ''' <summary>
    ''' Picks the row by the queue row ID, not by a customer request ID. An empty or whitespace
    ''' error message is sent as DBNull, and strErrorMsg must not be Nothing because .Trim is called
    ''' on it.
    ''' </summary>
    Public Shared Sub UpdateByCustomerRequestID(ByVal intCustomerRequestVehicleHoldQueueID As Integer, ByVal strErrorMsg As String, ByVal chrAction As Char)
        Dim hshParams As Hashtable = New Hashtable

        With hshParams
            .Add("@CustomerRequestVehicleHoldQueueID", intCustomerRequestVehicleHoldQueueID)
            .Add("@ErrorMsg", IIf(strErrorMsg.Trim.Length = 0, DBNull.Value, strErrorMsg))
            .Add("@Action", chrAction)


        End With

        SqlData.RunSql(APP_RALDERIA, "spCustomerRequestVehicleHoldQueueUpdate", hshParams, CommandType.StoredProcedure)
    End Sub

#End Region
#Region "Fetch unprocessed records By CustomerRequestID"

    ''' <summary>
    ''' Takes the same single parameter as FetchByCustomerRequestID but calls
    ''' spCustomerRequestVehicleHoldQueueGetErrorByCustomerRequestID instead.
    ''' </summary>
    Public Shared Function FetchUnprocessRecordByCustomerRequestID(ByVal intCustomerRequestID As Integer, Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.DataSet) As Object
        Dim hshParams As Hashtable = New Hashtable

        With hshParams
            .Add("@CustomerRequestID", intCustomerRequestID)
        End With

        FetchUnprocessRecordByCustomerRequestID = SqlData.GetData(APP_RALDERIA, "spCustomerRequestVehicleHoldQueueGetErrorByCustomerRequestID", hshParams, ResultSetType, CommandType.StoredProcedure)
    End Function


#End Region
End Class
