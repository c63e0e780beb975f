''' <summary>
''' Returns every zone from spZoneFetchAll with no parameters, in the result shape chosen by
''' ResultSetType.
''' </summary>
Public Class Zone

    Protected Const APP_RALDERIA As String = "RALDERIA"

    Public Shared Function FetchAll(Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Return Melsabex.Data.SqlData.GetData(APP_RALDERIA, "spZoneFetchAll", Nothing, ResultSetType, CommandType.StoredProcedure, "")

    End Function


End Class
