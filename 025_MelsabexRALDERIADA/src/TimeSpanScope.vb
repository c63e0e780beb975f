' Reads time-span scopes from the RALDERIAReports connection, always sending the scope ID (default
' 0) and returning the type ResultSetType asks for.
Imports Melsabex.Data
Imports Melsabex.Data.SqlData
Imports System.Collections


Public Class TimeSpanScope
    Private Const APP_RALDERIAReports As String = "RALDERIAReports"

    Public Shared Function Fetch(Optional ByVal intScopeID As Integer = 0, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim ht As New Hashtable
        ht.Add("@ScopeID", intScopeID)
        Return SqlData.GetData(APP_RALDERIAReports, "spTimeSpanScopeFetch", ht, ResultSetType, CommandType.StoredProcedure)
    End Function


End Class
