' Links carriers to customers through stored procedures on the 'RALDERIA' source. The two fetch
' methods send the same customer and carrier pair to different procedures and return the form
' chosen by ResultSetType. Insert and Delete each wrap their single RunSql call in a
' TransactionScope and return the procedure's '@RETURN_VALUE'.
Imports melsabex.Data

Imports System.Transactions

Imports System.Data
Imports System.Data.SqlClient

Public Class CustomerCarrier

    Private Const APP_RALDERIA As String = "RALDERIA"

#Region "Fetch"

    '-------------------------------------------------------------------------------
    Public Shared Function Fetch(ByVal intCustomerID As Integer, _
                                ByVal intCarrierID As Integer, _
                                Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object


        Dim params As New Hashtable
        With params
            .Add("@CustomerID", intCustomerID)
            .Add("@CarrierID", intCarrierID)
        End With

        Return SqlData.GetData(APP_RALDERIA, "spCustomerCarrierFetch", params, ResultSetType, CommandType.StoredProcedure)

    End Function

    '-------------------------------------------------------------------------------
    Public Shared Function FetchWithCarrierInfo(ByVal intCustomerID As Integer, _
                                ByVal intCarrierID As Integer, _
                                Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object


        Dim params As New Hashtable
        With params
            .Add("@CustomerID", intCustomerID)
            .Add("@CarrierID", intCarrierID)
        End With

        ' Same parameters as Fetch; only the procedure name differs.
        Return SqlData.GetData(APP_RALDERIA, "spCustomerCarrierFetchWithCarrierInfo", params, ResultSetType, CommandType.StoredProcedure)

    End Function

#End Region

#Region "Insert/Update"

    '-------------------------------------------------------------------------------
    Public Shared Function Insert(ByVal intCarrierID As Integer, ByVal customerID As String) As Integer

        Dim params As New Hashtable
        With params
            .Add("@CarrierID", intCarrierID)
            .Add("@CustomerID", customerID)
        End With

        Dim intReturnValue As Integer
        ' The scope makes the call run inside an ambient transaction, and any connection that
        ' enlists in it commits only if Complete runs. An exception from RunSql skips Complete, so
        ' disposing the scope rolls the work back.
        Using scope As New TransactionScope

            ' The return value is read and stored before Complete, so a failure reading
            ' '@RETURN_VALUE' also leaves the transaction uncommitted.
            intReturnValue = SqlData.RunSql(APP_RALDERIA, "spCustomerCarrierInsert", params, CommandType.StoredProcedure).Item("@RETURN_VALUE")

            ' commit tran
            scope.Complete()

        End Using

        ' Returned only after the scope is disposed, which is when the transaction actually
        ' commits.
        Return intReturnValue

    End Function


#End Region

#Region "Delete"
    Public Shared Function Delete(ByVal lngCarrierID As Long, ByVal strCustomerID As String) As Integer
        Dim params As New Hashtable
        With params
            .Add("@CarrierID", lngCarrierID)
            .Add("@CustomerID", strCustomerID)
        End With

        Dim intReturnValue As Integer
        ' Same commit-or-roll-back handling as Insert: Complete runs only if both the delete call
        ' and the return-value read succeed.
        Using scope As New TransactionScope

            intReturnValue = SqlData.RunSql(APP_RALDERIA, "spCustomerCarrierDelete", params, CommandType.StoredProcedure).Item("@RETURN_VALUE")

            ' commit tran
            scope.Complete()

        End Using

        Return intReturnValue

    End Function
#End Region
End Class
