' Each method builds a Hashtable of named parameters and hands it, with a stored procedure name,
' to the SqlData helper, which does the database work. The fetch methods return the DataSet that
' GetDataSet builds. Insert and Update return the '@RETURN_VALUE' entry of what RunSql hands back.
' No state is kept between calls, so the methods can be called in any order.
Imports System
Imports System.Data
Imports System.Data.SqlClient

Imports Melsabex.Data

''' <summary>
''' Wrapper over the claim subrogation procedures. All calls go to the "RALDERIA" source named by
''' APP_RALDERIA, which is Public here but Private in the other classes.
''' </summary>
Public Class ClaimSubrogation
    Public Const APP_RALDERIA As String = "RALDERIA"

#Region "Fetch"

    '---------------------------------------------------------------------------
    Public Shared Function FetchByCustomerID(ByVal intCustomerID As Integer) As DataSet

        Dim params As New Hashtable
        With params
            .Add("@CustomerID", intCustomerID)
        End With

        ' The customer ID is sent as given, so 0 or a negative value is not filtered out here. The
        ' caller gets whatever DataSet GetDataSet builds.
        Return SqlData.GetDataSet(APP_RALDERIA, "spClaimSubrogationFetchByCustomerID", params, CommandType.StoredProcedure)

    End Function

    '---------------------------------------------------------------------------
    Public Shared Function FetchByID(ByVal intClaimSubrogationID As Integer) As DataSet

        Dim params As New Hashtable
        With params
            .Add("@ClaimSubrogationID", intClaimSubrogationID)
        End With

        ' Same pattern as FetchByCustomerID but keyed on one subrogation row; the result is still
        ' a DataSet, not a single record.
        Return SqlData.GetDataSet(APP_RALDERIA, "spClaimSubrogationFetchByID", params, CommandType.StoredProcedure)

    End Function

#End Region

#Region "Insert/Update"

    '-------------------------------------------------------------------------------
    Public Shared Function Insert(ByVal intCustomerID As Integer, _
                                ByVal strName As String, _
                                ByVal strAddress1 As String, _
                                ByVal strAddress2 As String, _
                                ByVal strCity As String, _
                                ByVal strState As String, _
                                ByVal strZip As String) As Integer

        ' Each string is added as given, so Nothing or an empty string goes into the table
        ' unchanged, with no DBNull mapping like the one CustomerLocation uses.
        Dim params As New Hashtable
        With params
            .Add("@CustomerID", intCustomerID)
            .Add("@Name", strName)
            .Add("@Address1", strAddress1)
            .Add("@Address2", strAddress2)
            .Add("@City", strCity)
            .Add("@State", strState)
            .Add("@Zip", strZip)
        End With

        ' The '@RETURN_VALUE' entry comes back as Object and is converted implicitly to Integer on
        ' return; a value that can't convert throws InvalidCastException.
        Return SqlData.RunSql(APP_RALDERIA, "spClaimSubrogationInsert", params, CommandType.StoredProcedure).Item("@RETURN_VALUE")

    End Function

    '-------------------------------------------------------------------------------
    Public Shared Function Update(ByVal intClaimSubrogationID As Integer, _
                                ByVal intCustomerID As Integer, _
                                ByVal strName As String, _
                                ByVal strAddress1 As String, _
                                ByVal strAddress2 As String, _
                                ByVal strCity As String, _
                                ByVal strState As String, _
                                ByVal strZip As String) As Integer

        Dim params As New Hashtable
        With params
            .Add("@ClaimSubrogationID", intClaimSubrogationID)
            .Add("@CustomerID", intCustomerID)
            .Add("@Name", strName)
            .Add("@Address1", strAddress1)
            .Add("@Address2", strAddress2)
            .Add("@City", strCity)
            .Add("@State", strState)
            .Add("@Zip", strZip)
        End With

        ' Sends the same seven fields as Insert plus the row ID; the caller gets back whatever
        ' integer the procedure returns.
        Return SqlData.RunSql(APP_RALDERIA, "spClaimSubrogationUpdate", params, CommandType.StoredProcedure).Item("@RETURN_VALUE")

    End Function

#End Region

End Class
