Imports System
Imports System.Collections
Imports System.Data.SqlClient
Imports System.Data
Imports Melsabex.Data
Public Class CustomerRequest
#Region "Constants"
    Protected Const APP_RALDERIA As String = "RALDERIA"
#End Region
#Region " Insert Command "
    Public Shared Function Insert(ByVal intCustomerID As Integer, _
            ByVal strRequestDate As String, _
            ByVal strRequestor As String, _
            ByVal intUserID As Integer, _
            Optional ByVal strRequestCode As String = "", _
            Optional ByVal strDescription As String = "", _
            Optional ByVal strSQLStatement As String = "", _
            Optional ByVal strHoldNumber As String = "") As Integer
        Dim hshParams As Hashtable = New Hashtable
        With hshParams
            .Add("@CustomerID", intCustomerID)
            .Add("@RequestDate", strRequestDate)
            .Add("@Requestor", strRequestor)
            .Add("@UserID", intUserID)
            ' Each optional value that is empty or only whitespace is sent as DBNull, so the
            ' procedure receives NULL; other values go untrimmed, so " H1 " arrives as " H1 ".
            ' Passing Nothing for any of these four would fail at Trim, so callers should omit the
            ' argument or pass a string.
            .Add("@RequestCode", IIf(strRequestCode.Trim.Length = 0, DBNull.Value, strRequestCode))
            .Add("@Description", IIf(strDescription.Trim.Length = 0, DBNull.Value, strDescription))
            .Add("@SQLStatement", IIf(strSQLStatement.Trim.Length = 0, DBNull.Value, strSQLStatement))
            .Add("@HoldNumber", IIf(strHoldNumber.Trim.Length = 0, DBNull.Value, strHoldNumber))
           
        End With
        ' The integer returned is the stored procedure's return value, read from the RunSql result
        ' under "@RETURN_VALUE".
        Insert = CInt(SqlData.RunSql(APP_RALDERIA, "spCustomerRequestInsert", hshParams, CommandType.StoredProcedure)("@RETURN_VALUE"))
    End Function
#End Region

#Region "FetchForHoldMaintenance Command"

    Public Shared Function FetchForHoldMaintenance(ByVal intCustomerRequestID As Integer, ByVal intHoldCodeID As Integer) As DataSet
        Dim hshParams As New Hashtable
        With hshParams
            ' The request ID goes in under "@RequestID", not "@CustomerRequestID", because the
            ' keys must match the procedure's parameter names.
            .Add("@RequestID", intCustomerRequestID)
            .Add("@HoldCodeID", intHoldCodeID)

        End With
        ' The DataSet comes straight from GetDataSet with no further filtering or checks here.
        Return SqlData.GetDataSet(APP_RALDERIA, "spCustomerRequestFetchForHoldMaintenance", hshParams, CommandType.StoredProcedure)

    End Function

#End Region
End Class
