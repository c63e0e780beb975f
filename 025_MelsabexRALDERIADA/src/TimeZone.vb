' Reads time zones through spTimeZoneFetch on the "RALDERIA" connection and returns them as the
' requested result set type.
Imports Melsabex.Data

Public Class TimeZone
    Private Const APP_RALDERIA As String = "RALDERIA"

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' 	Fetch the time zones from DB
    ''' </summary>
    ''' <returns>SqlDataReader</returns>
    ''' -----------------------------------------------------------------------------
    Public Shared Function Fetch(Optional ByVal intTimeZoneID As Integer = 0, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim ht As New Hashtable()
        ' @TimeZoneID is always sent, even at its default of 0, so the procedure decides what 0
        ' selects.
        ht.Add("@TimeZoneID", intTimeZoneID)
        Return SqlData.GetData(APP_RALDERIA, "spTimeZoneFetch", ht, ResultSetType, CommandType.StoredProcedure, "")
    End Function

End Class
