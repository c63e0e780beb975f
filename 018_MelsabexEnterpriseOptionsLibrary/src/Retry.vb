' Decides whether a caught exception is a known transient error worth retrying, and keeps a count
' of attempts for each error between calls. Retryable definitions are rows loaded once for the
' configured application code and cached in a DataTable; each row holds a message token, an
' attempt counter, a limit, a delay and mail settings. A caller passes each caught exception to
' HandleException, which either throws a wrapped exception or logs the error, bumps the row's
' counter, sleeps and sets the retry flag. The caller then asks ShouldRetry whether to run the
' work again.
Imports Melsabex.EnterpriseOptions.DA
Imports Melsabex.Library
Imports MelsabexLibrary = Melsabex.Library

Public Class Retry

    Private m_blnRetry As Boolean
    Private m_objCaller As Object
    ''' <summary>
    ''' Cache of the definitions; its rows also carry the running fdRetryAttempts counts, so
    ''' disposing it restarts every count.
    ''' </summary>
    Private m_dtbDefinedRetryableErrors As DataTable

    Public Sub New(Optional ByVal objCaller As Object = Nothing)

        MyBase.New()

        Call Reset(objCaller)

    End Sub

    Public Property Caller() As Object
        Get
            Caller = m_objCaller
        End Get
        Set(ByVal Value As Object)
            m_objCaller = Value
        End Set
    End Property

    ''' <summary>
    ''' Loads on first use after construction or Reset. An empty ApplicationCode setting falls back
    ''' to the code "ALL"; only the first table of the returned set is kept.
    ''' </summary>
    Private ReadOnly Property DefinedRetryableErrors() As DataTable
        Get
            If m_dtbDefinedRetryableErrors Is Nothing Then

                Dim objRetryableError As RetryableError = New RetryableError
                Dim strAppCode As String = MelsabexLibrary.Config.AppSettingsEx("ApplicationCode", True)

                If strAppCode = "" Then strAppCode = "ALL"

                m_dtbDefinedRetryableErrors = objRetryableError.GetByApplicationCode(strAppCode).Tables(0)

            End If

            Return m_dtbDefinedRetryableErrors

        End Get
    End Property

    ''' <summary>
    ''' Either throws or returns normally; a normal return means the error matched a definition
    ''' still under its limit. enmErrMsgOption only shapes the message of the exception thrown when
    ''' no retry is allowed.
    ''' </summary>
    Public Sub HandleException(ByVal objException As Exception _
                             , Optional ByVal strAdditionalInfo As String = "" _
                             , Optional ByVal enmErrMsgOption As ErrMsgOption = ErrMsgOption.Default)

        Dim drwMatchingErrorDefinition As DataRow
        Dim objRetryableError As Object

        ' Cleared first so every path that jumps to ThrowError, or throws, leaves no retry
        ' pending.
        m_blnRetry = False

        If TypeOf objException Is ValidationException Then
            ' Validation errors: the user has passed in wrong parameters or incomplete information.
            Throw objException
        End If

        ' Because of OrElse, the definitions table is only loaded when the setting is not "false".
        If LCase$(Trim$(MelsabexLibrary.Config.AppSettingsEx("RetryErrors", True))) = "false" _
        OrElse DefinedRetryableErrors.Rows.Count <= 0 Then
            ' Retrying has been disabled in the config file or there's no erros that we can retry
            ' Bypass the check
            GoTo ThrowError
        End If

        ' On a miss the row argument may still hold the last row that matched but had reached its
        ' limit, which feeds the PushRetryCount message.
        If Not IsRetryable(objException, drwMatchingErrorDefinition, objRetryableError) Then
            GoTo ThrowError
        End If

        ' Log the error message
        LogError(objRetryableError, drwMatchingErrorDefinition, strAdditionalInfo)

        ' Logging happens before this increment, so the log shows the retries already done: with
        ' limit 3, the first retry logs "Retry attempt 0 of 3" and leaves the count at 1 for the
        ' next call.
        drwMatchingErrorDefinition("fdRetryAttempts") += 1

        ' Thread.Sleep takes milliseconds and blocks the calling thread for the whole delay.
        If drwMatchingErrorDefinition("fdRetryDelay") > 0 Then
            ' Wait according to the defined retry delay before retrying
            Threading.Thread.Sleep(drwMatchingErrorDefinition("fdRetryDelay"))
        End If

        m_blnRetry = True

ThrowError:

        ' Reached by a GoTo or after a retry was granted; only the former throws, keeping the
        ' original exception as InnerException.
        If Not m_blnRetry Then
            ' We have to throw an error because the definition of the error has changed
            ' Or this error is ethier not registered as a configured Retryable error or has been retried enough
            Select Case enmErrMsgOption

                Case ErrMsgOption.PushRetryCount

                    Dim strError As String = "Failed after "

                    ' The count comes from the last definition that any check matched, and is
                    ' 0 when none matched, e.g. "Failed after 2 retry attempts. [Additional info:
                    ' x]".
                    If drwMatchingErrorDefinition Is Nothing Then
                        strError &= "0"
                    Else
                        strError &= drwMatchingErrorDefinition("fdRetryAttempts")
                    End If

                    strError &= " retry attempts."

                    If strAdditionalInfo <> "" Then strError &= " [Additional info: " & strAdditionalInfo & "]"

                    Throw New Exception(strError, objException)

                Case Else

                    Throw New Exception(objException.Message, objException)

            End Select

        End If

    End Sub

    ''' <summary>
    ''' Walks the exception and its InnerException chain from the outermost inward; for a
    ''' SqlException each SqlError message is tested before the exception's own message. The first
    ''' usable match wins and its source is returned in objRetryableError. Otherwise it falls off
    ''' the end returning False, with the row set to the last exhausted match or Nothing.
    ''' </summary>
    Private Function IsRetryable(ByVal objException As Exception, ByRef drwMatchingErrorDefinition As DataRow, ByRef objRetryableError As Object) As Boolean

        Dim drwLastMatch As DataRow = Nothing

        drwMatchingErrorDefinition = Nothing
        objRetryableError = Nothing

        Do Until objException Is Nothing

            If TypeOf objException Is SqlClient.SqlException Then

                For Each objSqlError As SqlClient.SqlError In DirectCast(objException, SqlClient.SqlException).Errors
                    ' Inner SQL errors will contain the more useful information
                    If IsRetryable(objSqlError.Message, drwMatchingErrorDefinition) Then
                        objRetryableError = objSqlError
                        Return True
                    End If
                    ' Keeps an exhausted match, since the next call to the string overload clears
                    ' the ByRef argument.
                    If drwMatchingErrorDefinition IsNot Nothing Then drwLastMatch = drwMatchingErrorDefinition
                Next objSqlError

            End If

            ' The error message may contain important information so last resort to checking the exception
            If IsRetryable(objException.Message, drwMatchingErrorDefinition) Then
                objRetryableError = objException
                Return True
            End If

            If drwMatchingErrorDefinition IsNot Nothing Then drwLastMatch = drwMatchingErrorDefinition

            objException = objException.InnerException ' Check if there's an inner exception
        Loop

        drwMatchingErrorDefinition = drwLastMatch

    End Function

    ''' <summary>
    ''' Picks the first row, in table order, whose token appears in the message ignoring case, then
    ''' allows a retry only while fdRetryAttempts &lt; fdRetryLimit: with limit 3, counts 0, 1 and 2
    ''' pass and 3 fails. The matched row is returned even when its limit is reached.
    ''' </summary>
    Private Function IsRetryable(ByVal strErrorMessage As String, ByRef drwMatchingErrorDefinition As DataRow) As Boolean

        drwMatchingErrorDefinition = Nothing

        For Each drwRetryError As DataRow In DefinedRetryableErrors.Rows

            With drwRetryError
                If InStr(LCase$(strErrorMessage), LCase$(.Item("fdErrorMsgTokenString"))) > 0 Then
                    drwMatchingErrorDefinition = drwRetryError
                    Exit For
                End If
            End With

        Next

        If drwMatchingErrorDefinition IsNot Nothing AndAlso drwMatchingErrorDefinition("fdRetryAttempts") < drwMatchingErrorDefinition("fdRetryLimit") Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Returns the outcome of the latest HandleException and clears it, so each True permits one
    ''' retry. On False it calls Reset with no caller, dropping Caller and the cached counts so the
    ''' next cycle starts from zero.
    ''' </summary>
    Public Function ShouldRetry() As Boolean

        ShouldRetry = m_blnRetry

        If m_blnRetry = False Then Call Reset()

        m_blnRetry = False

    End Function

    ''' <summary>
    ''' Disposing the cache makes DefinedRetryableErrors reload the definitions on next use.
    ''' </summary>
    Public Sub Reset(Optional ByVal objCaller As Object = Nothing)

        m_blnRetry = False
        m_objCaller = objCaller

        If m_dtbDefinedRetryableErrors IsNot Nothing Then
            m_dtbDefinedRetryableErrors.Dispose()
            m_dtbDefinedRetryableErrors = Nothing
        End If

    End Sub

    ''' <summary>
    ''' objError is used late-bound, so only Exception and SqlError are accepted. The entry holds
    ''' the error text, a SqlError's procedure and server, the extra info and the attempt count.
    ''' Recipients are passed only when fdSendMail is true and fdRecipients is not null, otherwise
    ''' Nothing. The message is then recorded against the row's application and definition ids.
    ''' </summary>
    Private Sub LogError(ByVal objError As Object, ByVal drwMatchingErrorDefinition As DataRow, ByVal strAdditionalInfo As String)

        Dim strCallerName As String
        Dim strMsg As String
        Dim strRecipients As String
        Dim objRetryableError As DA.RetryableError

        If (Not TypeOf objError Is Exception) AndAlso (Not TypeOf objError Is SqlClient.SqlError) Then
            Throw New ArgumentOutOfRangeException("objError", objError.GetType.FullName & " type is not supported by this method.")
        End If

        ' Entries are attributed to the caller's type name, or to the application domain when no
        ' caller was given.
        If m_objCaller Is Nothing Then
            strCallerName = AppDomain.CurrentDomain.FriendlyName
        Else
            strCallerName = m_objCaller.GetType.FullName
        End If

        strMsg = CStr(objError.Message & " [")

        If TypeOf objError Is SqlClient.SqlError Then

            strMsg += "Procedure: " & objError.Procedure & ", DBServer: " & objError.Server

            If strAdditionalInfo <> String.Empty Then strMsg += ", "

        End If

        If strAdditionalInfo <> String.Empty Then strMsg += "Additional Info: " & strAdditionalInfo

        strMsg += ", Retry attempt " & drwMatchingErrorDefinition("fdRetryAttempts") & " of " & drwMatchingErrorDefinition("fdRetryLimit")

        strMsg += "]."

        If drwMatchingErrorDefinition.Item("fdSendMail") AndAlso Not IsDBNull(drwMatchingErrorDefinition.Item("fdRecipients")) Then
            strRecipients = drwMatchingErrorDefinition.Item("fdRecipients")
        End If

        Call MelsabexLibrary.Utility.WriteLogEntry(strCallerName, strMsg, LogEntryType.Error_, "", strRecipients, 0)

        objRetryableError = New DA.RetryableError()

        Call objRetryableError.LogDistinctErrorMessage(drwMatchingErrorDefinition.Item("fdApplicationID") _
                                                       , drwMatchingErrorDefinition.Item("fdRetryableErrorID") _
                                                       , objError.Message)

    End Sub

End Class
