Namespace Logging
Public Class WindowsEventLogListener
    Implements ILogListener

    Private m_strEventSource As String
    Private m_strEventLogName As String

    Public Sub New(ByVal strEventSource As String)
        Me.New(strEventSource, "Application")
    End Sub

    ''' <summary>
    ''' Both names are required. The single-argument overload writes to the Application log.
    ''' </summary>
    Public Sub New(ByVal strEventSource As String, ByVal strEventLogName As String)
        If strEventSource Is Nothing Then
            Throw New ArgumentNullException("strEventSource")
        End If
        If strEventLogName Is Nothing Then
            Throw New ArgumentNullException("strEventLogName")
        End If

        m_strEventSource = strEventSource
        m_strEventLogName = strEventLogName
    End Sub

    Public Sub WriteEntry(ByVal objLogEntry As LogEntry) Implements ILogListener.WriteEntry
        With objLogEntry
            ' DEBUG entries never reach the event log. INFO, and any type other than WARNING or
            ' ERROR, is written as Information.
            If .Type <> LogEntryType.DEBUG Then
                Dim objLogType As System.Diagnostics.EventLogEntryType = Diagnostics.EventLogEntryType.Information
                Select Case .Type
                    Case Logging.LogEntryType.WARNING
                        objLogType = Diagnostics.EventLogEntryType.Warning
                    Case Logging.LogEntryType.ERROR
                        objLogType = Diagnostics.EventLogEntryType.Error
                End Select

                ' The application code, and the token when present, are appended in parentheses. A
                ' message "Disk full" with code ABC and token 42 becomes "Disk full (Application:
                ' ABC, Token: 42)".
                Dim strLogMessage As String = IIf(.Message Is Nothing, "", .Message)
                strLogMessage &= " (Application: " & .ApplicationCode
                If Utility.SafeStringLength(.Token, False) > 0 Then
                    strLogMessage &= ", Token: " & .Token
                End If
                strLogMessage &= ")"

                ' The source is registered on first use and bound to the configured log. Creating
                ' an event source needs administrative rights.
                If Not System.Diagnostics.EventLog.SourceExists(m_strEventSource) Then
                    System.Diagnostics.EventLog.CreateEventSource(m_strEventSource, m_strEventLogName)
                End If
                System.Diagnostics.EventLog.WriteEntry(m_strEventSource, strLogMessage, objLogType)
            End If
        End With
    End Sub
End Class
End Namespace
