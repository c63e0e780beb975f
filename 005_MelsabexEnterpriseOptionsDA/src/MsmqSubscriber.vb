' Returns the subscriber rows for one queue ID from spMsmqSubscriberFetchByMsmqQueue in the
' EnterpriseOptions data source, in the result shape the caller picks, a data reader by default.
Imports Melsabex.Data
Imports System.Data.SqlClient

Public Class MsmqSubscriber

#Region " FetchByMsmqQueue "

    Public Shared Function FetchByMsmqQueue(ByVal intMsmqQueueID As Integer, _
                            Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim hst As New Hashtable()

        hst.Add("@MsmqQueueID", intMsmqQueueID)

        FetchByMsmqQueue = SqlData.GetData(Constants.SQL_APP_EO, _
                                    "spMsmqSubscriberFetchByMsmqQueue", _
                                    hst, ResultSetType, _
                                    CommandType.StoredProcedure, _
                                    "")

    End Function

#End Region

End Class
