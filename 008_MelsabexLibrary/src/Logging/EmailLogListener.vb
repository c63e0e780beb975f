Namespace Logging
Public Class EmailLogListener
    Implements ILogListener

    Dim m_objEmail As New Email

    Private m_strSendTo As String
    Private m_strFrom As String

    ''' <summary>
    ''' The sender address defaults to a fixed placeholder mailbox when the caller gives none. The
    ''' recipient is required and is stored as given.
    ''' </summary>
    Public Sub New(ByVal strSendTo As String, Optional ByVal strFrom As String = "ExceptionManager@mailhost.example")
        m_strSendTo = strSendTo
        m_strFrom = strFrom
    End Sub

    Public Sub WriteEntry(ByVal objLogEntry As LogEntry) Implements ILogListener.WriteEntry
        With objLogEntry
            ' Each entry is mailed synchronously through the shared Email.Send, as plain text at
            ' normal priority. For ApplicationCode "ABC", type ERROR and machine WEB1, the subject
            ' reads "ABC ERROR message from WEB1". The body gives the time, application and type,
            ' then a Token line only when a token is set, then a blank line and the message.
            Melsabex.Library.Email.Send(m_strSendTo, _
                                     m_strFrom, _
                                     .ApplicationCode & " " & .Type.ToString & " message from " & System.Environment.MachineName, _
                                     "Time: " & Date.Now.ToString & System.Environment.NewLine & _
                                     "Application: " & .ApplicationCode & System.Environment.NewLine & _
                                     "Entry Type: " & .Type.ToString & System.Environment.NewLine & _
                                     IIf(.Token Is Nothing, String.Empty, "Token: " & .Token & System.Environment.NewLine) & _
                                     System.Environment.NewLine & _
                                     .Message, _
                                     "", _
                                     System.Web.Mail.MailFormat.Text, _
                                     "", _
                                     "", _
                                     System.Web.Mail.MailPriority.Normal)
        End With
    End Sub

End Class
End Namespace
