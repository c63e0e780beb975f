' Reads event-control rows for an application code and usage from the Casper data source. The
' SqlDataReader from GetDataReader is returned as is, and this method neither reads nor closes it.
Imports Melsabex.Data
Imports System.Data.SqlClient

Public Class Casper

#Region " EventControlSelect "

    Public Shared Function EventControlSelect(ByVal strApplicationCode As String, _
                            ByVal intUsageID As Integer) As SqlDataReader

        Dim hst As New Hashtable

        hst.Add("@ApplicationCode", strApplicationCode)
        hst.Add("@UsageID", intUsageID)

        Return SqlData.GetDataReader(Constants.SQL_APP_CASPER, _
                                        "spScannerProfileSurveyTypeEventControlSelect", _
                                        hst, _
                                        CommandType.StoredProcedure)
    End Function

#End Region

End Class
