' Maps applications to usages in the EnterpriseOptions data source through three stored
' procedures. Both fetch methods take their result from the "@RETURN_VALUE" entry of the hashtable
' that RunSql returns, not from a result set. InsertUpdate takes the ApplicationUsageID as an
' argument, so the caller decides which ID is written alongside the application and usage.
Imports Melsabex.Data
Imports System.Data.SqlClient

Public Class ApplicationUsage

#Region " FetchID "

    Public Shared Function FetchID(ByVal intApplicationID As Integer, _
                                        ByVal intUsageID As Integer) As Integer

        Dim hst As New Hashtable()
        Dim res As Hashtable

        hst.Add("@ApplicationID", intApplicationID)
        hst.Add("@UsageID", intUsageID)

        res = SqlData.RunSql(Constants.SQL_APP_EO, _
                                    "spApplicationUsageFetchID", _
                                    hst, _
                                    CommandType.StoredProcedure)

        ' CInt throws if the entry holds DBNull. A missing key gives Nothing, which CInt converts
        ' to 0.
        Return CInt(res.Item("@RETURN_VALUE"))
    End Function

#End Region

#Region " FetchNextAvailableID "

    Public Shared Function FetchNextAvailableID() As Integer
        ' hst is declared but never assigned, so RunSql receives Nothing as its parameter table,
        ' the same value the FetchAll methods pass explicitly.
        Dim hst As Hashtable
        Dim res As Hashtable

        res = SqlData.RunSql(Constants.SQL_APP_EO, _
                                    "spApplicationUsageFetchNextAvailableID", _
                                    hst, _
                                    CommandType.StoredProcedure)

        Return CInt(res.Item("@RETURN_VALUE"))

    End Function

#End Region

#Region " InsertUpdate "

    Public Shared Sub InsertUpdate(ByVal intApplicationUsageID As Integer, _
                                    ByVal intApplicationID As Integer, _
                                    ByVal intUsageID As Integer)

        Dim hst As New Hashtable

        hst.Add("@ApplicationUsageID", intApplicationUsageID)
        hst.Add("@ApplicationID", intApplicationID)
        hst.Add("@UsageID", intUsageID)

        SqlData.RunSql(Constants.SQL_APP_EO, _
                        "spApplicationUsageInsertUpdate", _
                        hst, _
                        CommandType.StoredProcedure)
    End Sub

#End Region

End Class
