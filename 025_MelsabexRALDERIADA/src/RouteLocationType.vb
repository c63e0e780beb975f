' Returns every route location type from a procedure that takes no parameters, as a reader unless
' another ResultSetType is chosen.
Imports System.Collections
Imports System.Data.SqlClient
Imports System.Data.SqlDataReader
Imports Melsabex.Data

Public Class RouteLocationType
    Private Const APP_RALDERIA As String = "RALDERIA"

    Public Shared Function GetRouteLocationType(Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Return SqlData.GetData(APP_RALDERIA, "spRouteLocationTypeFetch", Nothing, ResultSetType, CommandType.StoredProcedure)
    End Function
End Class
