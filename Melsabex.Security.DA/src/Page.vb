Imports System.Data.SqlClient
Imports Melsabex.Data

''' <summary>
''' Pages registered in the security database (App "SecurityBase").
''' </summary>
Public Class Page

    Private Const APP_NAME As String = "SecurityBase"

    ''' <summary>
    ''' The ID of the page with this code in the application; 0 when none is registered.
    ''' </summary>
    Public Shared Function GetPageID(ByVal strPageCode As String, ByVal strApplicationCode As String) As Integer
        Dim ht As New Hashtable
        ht.Add("@PageCode", strPageCode)
        ht.Add("@ApplicationCode", strApplicationCode)
        Using dr As SqlDataReader = SqlData.GetDataReader(APP_NAME, "spPageIDSelectByPageCodeAndApplicationCode", ht, CommandType.StoredProcedure)
            If dr.Read Then Return CInt(dr(0))
        End Using
        Return 0
    End Function

End Class
