' Reads time-span owner types from the RALDERIAReports connection, always sending the ID (default
' 0) and returning the type ResultSetType asks for.
Imports Melsabex.Data
Imports Melsabex.Data.SqlData
Imports System.Collections


Public Class TimeSpanOwnerType
    Private Const APP_RALDERIAReports As String = "RALDERIAReports"

    Public Shared Function Fetch(Optional ByVal intTimeSpanOwnerTypeID As Integer = 0, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim ht As New Hashtable
        ht.Add("@TimeSpanOwnerTypeID", intTimeSpanOwnerTypeID)
        Return SqlData.GetData(APP_RALDERIAReports, "spTimeSpanOwnerTypeFetchByID", ht, ResultSetType, CommandType.StoredProcedure)
    End Function
End Class
