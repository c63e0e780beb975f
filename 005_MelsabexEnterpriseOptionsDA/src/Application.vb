' Runs the spApplicationFetchAll stored procedure on the EnterpriseOptions data source with no
' parameters and returns the result in the shape the caller asks for, a data reader by default.
Imports System.Data.SqlClient
Imports Melsabex.Data


Public Class Application

#Region " FetchAll "

    Public Shared Function FetchAll(Optional ByVal enmResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Return SqlData.GetData(Constants.SQL_APP_EO, _
                                    "spApplicationFetchAll", _
                                    Nothing, _
                                    enmResultSetType, _
                                    CommandType.StoredProcedure, _
                                    "")
    End Function

#End Region

End Class
