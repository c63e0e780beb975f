' Lists option actions and looks up an action's ID by its code, both through procedures on the
' 'RALDERIA' source.
Imports melsabex.Data
Imports System.Data
Imports System.Data.SqlClient
Public Class CustomerOptionAction
    Private Const APP_RALDERIA As String = "RALDERIA"

    Public Shared Function Fetch(Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        ' Passes Nothing as the parameter table, rather than the empty Hashtable that
        ' Country.Fetch passes.
        Return SqlData.GetData(APP_RALDERIA, "spCustomerOptionActionSelect", Nothing, ResultSetType, CommandType.StoredProcedure)

    End Function
    Public Shared Function FetchID(ByVal strActionCode As String) As Integer
        Dim params As Hashtable
        params = New Hashtable
        params.Add("@ActionCode", strActionCode)
        Return SqlData.RunSql(APP_RALDERIA, "spCustomerOptionActionFetchIDByCode", params, CommandType.StoredProcedure).Item("@RETURN_VALUE")

    End Function
End Class
