Imports Melsabex.EnterpriseOptions.Library
Imports Xunit

Public Class P018_EnterpriseOptionsLibraryTests

    <Fact>
    Public Sub ValidationErrorsAreRethrownAsTheyAre()
        Dim objRetry As New Retry(Me)
        Dim objError As New Melsabex.Library.ValidationException("bad input")
        Dim objThrown As Exception = Assert.ThrowsAny(Of Exception)(Sub() objRetry.HandleException(objError))
        Assert.Same(objError, objThrown)
        Assert.False(objRetry.ShouldRetry())
    End Sub

    <Fact>
    Public Sub RetryDisabledInConfigWrapsTheErrorWithoutRetrying()
        Dim objRetry As New Retry(Me)
        Dim objError As New InvalidOperationException("deadlock")
        Dim objThrown As Exception = Assert.ThrowsAny(Of Exception)(Sub() objRetry.HandleException(objError, "x", ErrMsgOption.PushRetryCount))
        Assert.Same(objError, objThrown.InnerException)
        Assert.Equal("Failed after 0 retry attempts. [Additional info: x]", objThrown.Message)
    End Sub

End Class
