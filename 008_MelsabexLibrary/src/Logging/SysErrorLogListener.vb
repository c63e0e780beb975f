Namespace Logging
Public Class SysErrorLogListener
    Implements ILogListener

    Private m_strLogPath As String
    Private m_strNotificationList As String
    Private m_blnSendMail As Boolean

    Public Sub New(ByVal strLogPath As String, _
                   ByVal strNotificationList As String, _
                   ByVal blnSendMail As Boolean)
        m_strLogPath = strLogPath
        m_strNotificationList = strNotificationList
        m_blnSendMail = blnSendMail
    End Sub

    ''' <summary>
    ''' Entries without an Exception are ignored, so this listener records only entries that carry
    ''' one. SysError.Log gets an empty login name and no HttpRequest, because a LogEntry holds
    ''' neither. The path, notification list and mail flag are passed on unchanged from the
    ''' constructor.
    ''' </summary>
    Public Sub WriteEntry(ByVal objLogEntry As LogEntry) Implements ILogListener.WriteEntry
        With objLogEntry
            If .Exception IsNot Nothing Then
                Dim objException As Exception = .Exception
                Dim objSysError As SysError = New SysError(objException)
                Dim strLoginName As String = ""
                Dim objRequest As System.Web.HttpRequest = Nothing
                objSysError.Log(strLoginName, objRequest, m_strLogPath, m_blnSendMail, m_strNotificationList)
            End If
        End With
    End Sub

End Class
End Namespace
