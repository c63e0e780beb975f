Imports Melsabex.Data
Imports Melsabex.Transactions

''' <summary>
''' Stores an exception together with the session and request it happened in.
''' </summary>
Public Class SessionException

#Region " LogException "

    ''' <summary>
    ''' Writes one row through spSessionExceptionInsert; nothing is read back, and a database
    ''' failure reaches the caller.
    ''' </summary>
    Public Shared Sub LogException(ByVal strSessionID As String, _
                                   ByVal strException As String, _
                                   ByVal strReferer As String, _
                                   ByVal strIP As String, _
                                   ByVal strLoginName As String, _
                                   ByVal strHTTPUserAgent As String, _
                                   ByVal strUrl As String, _
                                   ByVal strScreenWidth As String)
        Dim ht As New Hashtable()

        ht.Add("@SessionID", strSessionID)
        ht.Add("@Exception", strException)
        ' Referer, IP, HTTPUserAgent and Url turn Nothing into DBNull.Value. SessionID, Exception,
        ' LoginName and ScreenWidth are stored exactly as given.
        ht.Add("@Referer", IIf(strReferer Is Nothing, DBNull.Value, strReferer))
        ht.Add("@IP", IIf(strIP Is Nothing, DBNull.Value, strIP))
        ht.Add("@LoginName", strLoginName)
        ht.Add("@HTTPUserAgent", IIf(strHTTPUserAgent Is Nothing, DBNull.Value, strHTTPUserAgent))
        ht.Add("@Url", IIf(strUrl Is Nothing, DBNull.Value, strUrl))
        ht.Add("@ScreenWidth", strScreenWidth)

        ' The procedure call runs inside a connection scope, as RetryableError's calls do. The
        ' scope ends when the Using block does, even if RunSql throws.
        Using New CnScope()
            SqlData.RunSql(Constants.SQL_APP_EO, "spSessionExceptionInsert", ht, CommandType.StoredProcedure)
        End Using
    End Sub

#End Region

End Class
