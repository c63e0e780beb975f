Namespace Logging
''' <summary>
''' Record passed to each ILogListener.WriteEntry. All values are fixed in the constructor and
''' exposed through read-only properties.
''' </summary>
Public Class LogEntry
    ''' <summary>
    ''' Only the type and message are required. The application code, token and exception stay
    ''' Nothing when omitted, and listeners test Token and Exception for Nothing to decide what to
    ''' write.
    ''' </summary>
    Public Sub New(ByVal enmLogEntryType As LogEntryType, ByVal strMessage As String, Optional ByVal strApplicationCode As String = Nothing, Optional ByVal strToken As String = Nothing, Optional ByVal objException As Exception = Nothing)
        m_strMessage = strMessage
        m_strApplicationCode = strApplicationCode
        m_enmType = enmLogEntryType
        m_strToken = strToken
        m_objException = objException
    End Sub

    Private m_enmType As LogEntryType
    Private m_strMessage As String
    Private m_strApplicationCode As String
    Private m_strToken As String
    Private m_objException As Exception


    Public ReadOnly Property Type() As LogEntryType
        Get
            Return m_enmType
        End Get
    End Property

    Public ReadOnly Property Message() As String
        Get
            Return m_strMessage
        End Get
    End Property

    Public ReadOnly Property ApplicationCode() As String
        Get
            Return m_strApplicationCode
        End Get
    End Property

    Public ReadOnly Property Token() As String
        Get
            Return m_strToken
        End Get
    End Property

    Public ReadOnly Property [Exception]() As Exception
        Get
            Return m_objException
        End Get
    End Property

    ''' <summary>
    ''' Error, Information and Warning map one to one. Every other EventLogEntryType, such as
    ''' SuccessAudit or FailureAudit, becomes DEBUG. WindowsEventLogListener maps the other way and
    ''' writes no DEBUG entries, so an audit type does not survive a round trip.
    ''' </summary>
    Public Shared Function EventLogEntryTypeToLogEntryType(ByVal objLogType As System.Diagnostics.EventLogEntryType) As LogEntryType
        ' This exists as a utility to help convert between the logging frameworks in for the windowsEventLogListener and the Log object
        Select Case objLogType
            Case Diagnostics.EventLogEntryType.Error
                Return LogEntryType.ERROR
            Case Diagnostics.EventLogEntryType.Information
                Return LogEntryType.INFO
            Case Diagnostics.EventLogEntryType.Warning
                Return LogEntryType.WARNING
            Case Else
                Return LogEntryType.DEBUG
        End Select
    End Function

End Class
End Namespace
