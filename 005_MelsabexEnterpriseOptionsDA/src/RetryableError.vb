Imports Melsabex.Data
Imports Melsabex.Transactions

''' <summary>
''' The retryable error definitions of an application and the log of the distinct messages that
''' matched them.
''' </summary>
Public Class RetryableError

#Region " GetByApplicationCode "

    ''' <summary>
    ''' The first table holds one row a definition: fdRetryableErrorID, fdApplicationID,
    ''' fdErrorMsgTokenString, fdRetryAttempts, fdRetryLimit, fdRetryDelay, fdSendMail, fdRecipients.
    ''' </summary>
    Public Function GetByApplicationCode(ByVal strApplicationCode As String) As DataSet
        Dim ht As New Hashtable()

        ht.Add("@ApplicationCode", strApplicationCode)

        Using New CnScope()
            Return SqlData.GetDataSet(Constants.SQL_APP_EO, _
                                        "spRetryableErrorSelectByApplicationCode", _
                                        ht, _
                                        CommandType.StoredProcedure, _
                                        "")
        End Using
    End Function

#End Region

#Region " LogDistinctErrorMessage "

    Public Sub LogDistinctErrorMessage(ByVal intApplicationID As Integer, _
                                       ByVal intRetryableErrorID As Integer, _
                                       ByVal strErrorMessage As String)
        Dim ht As New Hashtable()

        ht.Add("@ApplicationID", intApplicationID)
        ht.Add("@RetryableErrorID", intRetryableErrorID)
        ht.Add("@ErrorMessage", strErrorMessage)

        Using New CnScope()
            SqlData.RunSql(Constants.SQL_APP_EO, "spRetryableErrorLogInsertDistinct", ht, CommandType.StoredProcedure)
        End Using
    End Sub

#End Region

End Class
