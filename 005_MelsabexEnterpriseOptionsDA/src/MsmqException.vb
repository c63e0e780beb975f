' Stores message-queue error records in the EnterpriseOptions data source and tracks their status.
' InsertUpdate saves the queue path, message text and error text and returns the Long under
' "@RETURN_VALUE". UpdateStatus and Fetch take a Long ID to set a status string or to read the row
' in the caller's chosen shape.
Imports Melsabex.Data
Imports System.Data.SqlClient

Public Class MsmqException

#Region " InsertUpdate "

    Public Shared Function InsertUpdate(ByVal strQueuePath As String, _
                                ByVal strQueueMessage As String, _
                                ByVal strErrorMessage As String) As Long
        Dim hst As New Hashtable
        Dim res As Hashtable

        hst.Add("@QueuePath", strQueuePath)
        hst.Add("@QueueMessage", strQueueMessage)
        hst.Add("@ErrorMessage", strErrorMessage)

        res = SqlData.RunSql(Constants.SQL_APP_EO, _
                        "spMsmqExceptionInsertUpdate", _
                        hst, _
                        CommandType.StoredProcedure)

        ' CLng gives a Long, matching the type of lngMsmqExceptionID in the other two methods.
        Return CLng(res.Item("@RETURN_VALUE"))

    End Function

#End Region

#Region " UpdateStatus "

    Public Shared Sub UpdateStatus(ByVal lngMsmqExceptionID As Long, _
                                    ByVal strStatus As String)
        Dim hst As New Hashtable

        hst.Add("@MsmqExceptionID", lngMsmqExceptionID)
        ' The status is a free string, and no set of allowed values is enforced here.
        hst.Add("@Status", strStatus)

        SqlData.RunSql(Constants.SQL_APP_EO, _
                        "spMsmqExceptionUpdateStatus", _
                        hst, _
                        CommandType.StoredProcedure)

    End Sub

#End Region

#Region " Fetch "

    Public Shared Function Fetch(ByVal lngMsmqExceptionID As Long, _
                            Optional ByVal enmResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim hst As New Hashtable()

        hst.Add("@MsmqExceptionID", lngMsmqExceptionID)

        Return SqlData.GetData(Constants.SQL_APP_EO, _
                               "spMsmqExceptionSelect", _
                               hst, enmResultSetType, _
                               CommandType.StoredProcedure, _
                               "")
    End Function

#End Region

End Class
