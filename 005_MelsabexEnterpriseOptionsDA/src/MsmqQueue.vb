' Lists every queue row through spMsmqQueueFetchAll, as a data reader unless the caller asks for
' another shape. FetchAll is an instance method, so a MsmqQueue object is needed to call it.
Imports Melsabex.Data

Public Class MsmqQueue

    Public Function FetchAll(Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        FetchAll = SqlData.GetData(Constants.SQL_APP_EO, _
                            "spMsmqQueueFetchAll", _
                            Nothing, ResultSetType, _
                            CommandType.StoredProcedure, _
                            "")

    End Function

End Class
