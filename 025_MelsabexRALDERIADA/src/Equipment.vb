' Returns the full equipment list from spEquipmentFetch as the caller's ResultSetType asks,
' sending an empty parameter table.
Imports Melsabex.Data

Public Class Equipment

    Private Const APP_NAME As String = "RALDERIA"

    Public Shared Function Fetch(ByVal ResultSetType As ResultSetType) As Object

        ' use named variables
        Dim args As New Hashtable


        Return SqlData.GetData(APP_NAME, "spEquipmentFetch", args, ResultSetType, CommandType.StoredProcedure, "")


    End Function

End Class
