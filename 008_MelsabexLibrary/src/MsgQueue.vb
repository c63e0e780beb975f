Imports System.Messaging

Public Class MsgQueue

    ''' <summary>
    ''' Rewrites local private queue paths to use this machine's name through GetPrivatePath; every
    ''' other path is passed to MessageQueue unchanged.
    ''' </summary>
    Public Shared Sub Send(ByVal strMessage As String, ByVal strQueuePath As String)

        'strQueuePath is either a PUBLIC string or PRIVATE string.

        Dim objQueue As MessageQueue

        Try
            '1 - Determine if (strQueuePath) is PUBLIC or PRIVATE...
            Dim aryQueuePathParts() As String = strQueuePath.Split("\"c)
            For i As Integer = 0 To aryQueuePathParts.Length - 1
                If LCase(aryQueuePathParts(i)) = "private$" Then
                    ' Only the first private$ segment is checked, and the queue name is the
                    ' segment after it, e.g. ".\private$\orders" becomes the machine name followed
                    ' by \private$\orders; a path ending in private$ throws
                    ' IndexOutOfRangeException.
                    If i = 0 OrElse aryQueuePathParts(i - 1) = "." OrElse aryQueuePathParts(i - 1) = "" OrElse LCase(aryQueuePathParts(i - 1)) = "localhost" Then strQueuePath = GetPrivatePath(aryQueuePathParts(i + 1))
                    Exit For
                End If
            Next

            objQueue = New MessageQueue(strQueuePath)
            objQueue.Send(strMessage)
        Finally
            ' Disposes the queue even when Send throws; if the constructor failed, objQueue is
            ' still Nothing and nothing is disposed.
            If objQueue IsNot Nothing Then objQueue.Dispose()
        End Try

    End Sub

    Public Shared Sub SendPublic(ByVal strMessage As String, ByVal strQueueName As String, ByVal strMachineName As String)

        Dim objQueue As MessageQueue

        Try
            ' Machine and queue names are joined with a backslash, e.g. "server" and "orders" give
            ' "server\orders".
            objQueue = New MessageQueue(strMachineName & "\" & strQueueName)
            objQueue.Send(strMessage)
        Finally
            If objQueue IsNot Nothing Then objQueue.Dispose()
        End Try

    End Sub

    Public Shared Sub SendPrivate(ByVal strMessage As String, ByVal strQueueName As String)

        Dim objQueue As MessageQueue
        Try
            objQueue = New MessageQueue(GetPrivatePath(strQueueName))
            objQueue.Send(strMessage)
        Finally
            If objQueue IsNot Nothing Then objQueue.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Always points at the local machine, so SendPrivate and Send reach a private queue by name
    ''' alone.
    ''' </summary>
    Public Shared Function GetPrivatePath(ByVal strQueueName As String) As String
        Return Environment.MachineName & "\private$\" & strQueueName
    End Function

End Class
