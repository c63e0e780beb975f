' Fetches the country list through SqlData.GetData with an empty parameter table, returning
' whichever result form the caller's ResultSetType asks for, typed as Object.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Melsabex.Data

Public Class Country

    Private Const APP_NAME As String = "RALDERIA"

#Region "Fetch"

    '-------------------------------------------------------------------------------
    Public Shared Function Fetch(ByVal ResultSetType As ResultSetType) As Object

        Dim params As New Hashtable

        Return SqlData.GetData(APP_NAME, "spCountryFetch", params, ResultSetType, CommandType.StoredProcedure)

    End Function

#End Region

End Class
