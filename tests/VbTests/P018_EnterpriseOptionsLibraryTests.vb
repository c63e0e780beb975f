Imports Melsabex.EnterpriseOptions.Library
Imports Xunit

Public Class P018_EnterpriseOptionsLibraryTests

    <Fact>
    Public Sub ValidationErrorsAreRethrownAsTheyAre()
        ' The test class itself is passed as the retry's owner.
        Dim objRetry As New Retry(Me)
        Dim objError As New Melsabex.Library.ValidationException("bad input")
        ' ThrowsAny returns whatever was thrown, so its identity can be compared.
        Dim objThrown As Exception = Assert.ThrowsAny(Of Exception)(Sub() objRetry.HandleException(objError))
        ' A ValidationException comes back as the same instance, not wrapped in another exception.
        Assert.Same(objError, objThrown)
        ' Rethrowing it leaves no retry pending.
        Assert.False(objRetry.ShouldRetry())
    End Sub

    <Fact>
    Public Sub RetryDisabledInConfigWrapsTheErrorWithoutRetrying()
        Dim objRetry As New Retry(Me)
        Dim objError As New InvalidOperationException("deadlock")
        ' With retries turned off, the error is wrapped at once: the message counts zero attempts
        ' and carries the extra text "x" in brackets.
        Dim objThrown As Exception = Assert.ThrowsAny(Of Exception)(Sub() objRetry.HandleException(objError, "x", ErrMsgOption.PushRetryCount))
        ' The original error stays reachable as the inner exception.
        Assert.Same(objError, objThrown.InnerException)
        Assert.Equal("Failed after 0 retry attempts. [Additional info: x]", objThrown.Message)
    End Sub

    <Fact>
    Public Sub LogWithoutAPageReachesTheDatabase()
        ' Log keeps its own failure in the event log, which Mono writes to files under this folder.
        Dim strDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "P018_" & Guid.NewGuid.ToString("N"))
        Environment.SetEnvironmentVariable("MONO_EVENTLOG_TYPE", "local:" & strDir)
        Try
            ' The last argument is the folder that holds the daily log file.
            Call New SysError(New Exception("session ended")).Log("P018", "", Nothing, strDir)
            ' Single demands exactly one entry from SysError, and the fresh folder means no
            ' entries from an earlier run are present.
            Dim objEntry As EventLogEntry = New EventLog("Application").Entries.Cast(Of EventLogEntry) _
                .Single(Function(objLogged) objLogged.Source = GetType(SysError).FullName)
            ' SqlClient's own text: the insert got as far as the connection to SQL Server.
            Assert.Contains("(provider: ", objEntry.Message)
        Finally
            ' Clearing the variable returns later tests to the default event log.
            Environment.SetEnvironmentVariable("MONO_EVENTLOG_TYPE", Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub LogGoesOnWhenTheDailyFileOrTheEventLogCannotBeWritten()
        Dim strDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "P018_" & Guid.NewGuid.ToString("N"))
        ' The daily file is named by today's date in yyyyMMdd form, inside the log folder.
        Dim strDailyFile As String = IO.Path.Combine(strDir, Format(Now, "yyyyMMdd") & ".log")
        IO.Directory.CreateDirectory(strDir)
        Try
            ' Another request holds the day's file: the error still reaches the database.
            Environment.SetEnvironmentVariable("MONO_EVENTLOG_TYPE", "local:" & strDir)
            ' FileShare.None keeps Log from opening the day's file while this stream is open.
            Using objHeld As New IO.FileStream(strDailyFile, IO.FileMode.Create, IO.FileAccess.Write, IO.FileShare.None)
                Call New SysError(New Exception("session ended")).Log("P018", "", Nothing, strDir)
            End Using
            Dim objEntry As EventLogEntry = New EventLog("Application").Entries.Cast(Of EventLogEntry) _
                .Single(Function(objLogged) objLogged.Source = GetType(SysError).FullName)
            Assert.Contains("(provider: ", objEntry.Message)
            ' Nor can the event log be written: Log still returns to its caller.
            Environment.SetEnvironmentVariable("MONO_EVENTLOG_TYPE", "local:" & IO.Path.Combine(strDailyFile, "EventLog"))
            ' This overload takes a request, and the test passes as long as the call returns.
            Call New SysError(New Exception("session ended")).Log("P018", CType(Nothing, Web.HttpRequest), strDir)
        Finally
            Environment.SetEnvironmentVariable("MONO_EVENTLOG_TYPE", Nothing)
        End Try
    End Sub

End Class
