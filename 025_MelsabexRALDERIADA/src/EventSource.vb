Imports Melsabex.Data

''' <summary>
''' Looks up an event source ID by name.
''' </summary>
Public Class EventSource

    ''-- Normal variable declarations ----------------------------------------------

    Protected Const APP_RALDERIA As String = "RALDERIA"


    ''-- Fetch returns ------------------------------------------------------------
    Public Shared Function FetchID(ByVal strEventSource As String) As Integer
        'create argument hashtable for SqlData()
        Dim arParams As New Hashtable
        ' The ID comes back as the procedure's return value, not as a result set, and is converted
        ' to Integer.
        arParams.Add("@EventSource", strEventSource)
        'get data into supplied structure
        Return SqlData.RunSql(APP_RALDERIA, "spEventSourceFetchID", arParams, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

End Class
