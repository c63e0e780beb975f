' Loads all location types as a DataSet from a stored procedure that takes no parameters.
#Region "Imports block"
Imports Melsabex.Data
Imports System.Data.SqlClient
#End Region
Public Class LocationType

    Public Shared Function GetLocationType() As DataSet
        Return SqlData.GetDataSet("RALDERIA", "spLocationTypeGetLocationType", Nothing, CommandType.StoredProcedure, String.Empty)
    End Function

End Class
