Imports System.Data
Imports Melsabex
Imports System.Data.SqlClient
Imports System.Data.SqlDataReader

''' <summary>
''' Active users come from the "SecurityManager" connection key, not from RALDERIA.
''' </summary>
Public Class SecurityManager

    Public Shared Function FetchActiveUsers() As DataSet
        Return Data.SqlData.GetDataSet("SecurityManager", "spUserGetActiveUsers", Nothing, CommandType.StoredProcedure)
    End Function

End Class
