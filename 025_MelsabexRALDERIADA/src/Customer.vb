' Reads customer rows through SqlData, with each method packing its filters into a Hashtable for
' one stored procedure. Methods that take a ResultSetType return Object whose real type the caller
' picks, while FetchByCustomerLocation returns a DataSet.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Melsabex.Data

Public Class Customer

#Region "Fetch"

    '-----------------------------------------------------------------------    
    Public Shared Function Fetch(Optional ByVal CustomerID As Integer = 0, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim params As New Hashtable
        ' Only positive IDs are sent; for 0 (the default) or a negative value, @CustomerID is left
        ' out of the table entirely rather than sent as DBNull, e.g. Fetch() and Fetch(-3) both
        ' send no parameters.
        If CustomerID > 0 Then
            params.Add("@CustomerID", CustomerID)
        End If

        Return SqlData.GetData("RALDERIA", "spCustomerSelect", params, ResultSetType, CommandType.StoredProcedure)

    End Function

    '-----------------------------------------------------------------------    
    Public Shared Function FetchByCustomerLocation(ByVal intLocationID As Integer, ByVal intManufacturerID As Integer, Optional ByVal intCustomerID As Integer = 0) As DataSet

        Dim params As New Hashtable
        With params
            .Add("@LocationID", intLocationID)
            .Add("@ManufacturerID", intManufacturerID)
            ' Unlike Fetch, the default customer ID of 0 is sent as the value 0, not omitted and
            ' not DBNull.
            .Add("@CustomerID", intCustomerID)
        End With

        Return SqlData.GetDataSet("RALDERIA", "spCustomerSelectByCustomerLocation", params, CommandType.StoredProcedure)

    End Function

    '-----------------------------------------------------------------------    
    Public Shared Function FetchByUserID(ByVal intUserID As Integer, Optional ByVal blnShowInActive As Boolean = False, Optional ByVal ResultSetType As ResultSetType = ResultSetType.DataSet) As Object

        Dim params As New Hashtable
        With params
            .Add("@UserID", intUserID)
            .Add("@ShowInActive", IIf(blnShowInActive, 0, 1))
        End With

        Return SqlData.GetData("RALDERIA", "spCustomerSelectByUserID", params, ResultSetType, CommandType.StoredProcedure)


    End Function

    ''' <summary>
    ''' The default result form here is SqlDataReader, while FetchByUserID defaults to DataSet, so
    ''' callers relying on defaults get different types back.
    ''' </summary>
    Public Shared Function FecthByCode(ByVal strCustomerCode As String, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim params As New Hashtable
        With params
            .Add("@CustomerCode", strCustomerCode)
        End With
        Return SqlData.GetData("RALDERIA", "spCustomerGetByCode", params, ResultSetType, CommandType.StoredProcedure)

    End Function

#End Region

End Class
