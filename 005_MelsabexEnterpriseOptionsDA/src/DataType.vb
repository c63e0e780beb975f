' Returns every data-type row as one DataTable. It asks GetData for a DataSet, casts the Object
' result with CType and takes Tables(0), so a result that is not a DataSet, or a DataSet with no
' tables, throws.
Imports System.Data.SqlClient
Imports Melsabex.Data

Public Class DataType

#Region " FetchAllDataType "

    Public Function FetchAllDataType() As DataTable
        Dim objData As SqlData = New SqlData

        FetchAllDataType = CType(SqlData.GetData(Constants.SQL_APP_EO, _
                                               "spDataTypeFetchAll", _
                                               Nothing, _
                                               ResultSetType.DataSet, CommandType.StoredProcedure, _
                                               ""), DataSet).Tables(0)


    End Function

#End Region

End Class
