' Lists all companies in the shape that ResultSetType asks for, by default a SqlDataReader.
' Nothing is passed in place of a parameter Hashtable because spIDMCompanyFetchAll is called
' without arguments.
Imports Melsabex.Data

Public Class IDMCompany

    Private Const APP_RALDERIA As String = "RALDERIA"

    ''-- List all companies -------------------------------------------------
    Public Shared Function FetchAll(Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        'get data into supplied structure
        Return SqlData.GetData(APP_RALDERIA, "spIDMCompanyFetchAll", Nothing, ResultSetType, CommandType.StoredProcedure, "")
    End Function

End Class
