
Namespace Logging
Public Class Log

    ' ================================================================================
    '
    '  CONSTANTS
    '
    ' ================================================================================
    Private Const WinEventLog_EventSource_Log As String = "Melsabex.Library.Logging.Log"

    Public Const TOKEN_MaintenanceRequired As String = "MaintenanceRequired"
    Public Const TOKEN_Fatal As String = "Fatal"


    ' ================================================================================
    '
    '  SOMETHING WEIRD
    '
    ' ================================================================================
    Private Class ListenerRecord
        Public m_objListener As ILogListener
        Public m_aryEntryTypeFilter() As LogEntryType
        Public m_aryApplicationCodeFilter() As String
        Public m_aryTokenFilter() As String
        Public m_blnInvalidated As Boolean

        Public Sub New(ByVal objListener As ILogListener, ByVal aryEntryTypeFilter() As LogEntryType, ByVal aryApplicationCodeFilter() As String, ByVal aryTokenFilter() As String)
            If objListener Is Nothing Then
                Throw New ArgumentException("LogListener cannot be null")
            End If

            m_objListener = objListener

            m_aryEntryTypeFilter = NullEmptyArray(aryEntryTypeFilter)
            m_aryApplicationCodeFilter = NullEmptyArray(aryApplicationCodeFilter)
            m_aryTokenFilter = NullEmptyArray(aryTokenFilter)

            m_blnInvalidated = False
        End Sub

        Private Shared Function NullEmptyArray(ByVal ary As Array) As Array
            If ary IsNot Nothing AndAlso ary.Length = 0 Then
                Return Nothing
            Else
                Return ary
            End If
        End Function

        Public Sub WriteEntry(ByVal objLogEntry As LogEntry)
            If m_blnInvalidated Then
                Exit Sub
            End If

            With objLogEntry
                If m_aryEntryTypeFilter IsNot Nothing Then
                    Dim intFilter As Integer
                    Dim blnFound As Boolean = False
                    For intFilter = 0 To m_aryEntryTypeFilter.Length - 1
                        If m_aryEntryTypeFilter(intFilter) = .Type Then
                            blnFound = True
                            Exit For
                        End If
                    Next

                    If Not blnFound Then
                        Exit Sub
                    End If
                End If

                If m_aryApplicationCodeFilter IsNot Nothing Then
                    Dim intFilter As Integer
                    Dim blnFound As Boolean = False
                    For intFilter = 0 To m_aryApplicationCodeFilter.Length - 1
                        If m_aryApplicationCodeFilter(intFilter) = .ApplicationCode Then
                            blnFound = True
                            Exit For
                        End If
                    Next

                    If Not blnFound Then
                        Exit Sub
                    End If
                End If

                If m_aryTokenFilter IsNot Nothing Then
                    Dim intFilter As Integer
                    Dim blnFound As Boolean = False
                    For intFilter = 0 To m_aryTokenFilter.Length - 1
                        If m_aryTokenFilter(intFilter) = .Token Then
                            blnFound = True
                            Exit For
                        End If
                    Next

                    If Not blnFound Then
                        Exit Sub
                    End If
                End If

                Try
                    m_objListener.WriteEntry(objLogEntry)
                Catch ex As Exception
                    m_blnInvalidated = True  'This log listener is toast
                    Try
                        If Not System.Diagnostics.EventLog.SourceExists(WinEventLog_EventSource_Log) Then
                            System.Diagnostics.EventLog.CreateEventSource(WinEventLog_EventSource_Log, "Application")
                        End If
                        System.Diagnostics.EventLog.WriteEntry(WinEventLog_EventSource_Log, "Method: WriteEntry()" & vbCrLf & "Error Message: " & ex.Message & vbCrLf & vbCrLf & ex.ToString(), System.Diagnostics.EventLogEntryType.Error)
                    Catch exEventLog As Exception
                        'The Windows event log is not available, so nothing more can be recorded
                    End Try
                End Try
            End With
        End Sub
    End Class

    ' ================================================================================
    '
    '  PRIVATE STUFF
    '
    ' ================================================================================
#Region "Singleton Mojo"
    Private Shared s_objInstance As Log

    Private Sub New()
        'Delete all listeners if we get a hot restart
        m_aryListenerRecords = New ListenerRecord(9) {}
        m_intListenerRecordCount = 0
    End Sub
#End Region

#Region "Instance Stuff"
    Private m_htbApplicationInfoKeyedByID As Hashtable
    Private m_htbApplicationInfoKeyedByCode As Hashtable

    Private m_aryListenerRecords() As ListenerRecord
    Private m_intListenerRecordCount As Integer

    ' ================================================================================
    ' PURPOSE:     Writes a single entry to the log
    '
    ' INPUT:       1. objLogEntry  - A LogEntry object
    '
    ' RETURN:      None
    '
    ' USAGE:
    '  Dim l_objLogEntry As LogEntry = New LogEntry(LogEntryType.INFO, _
    '                                               "A Informational Message")
    '  InstanceMakeEntry(l_objLogEntry)
    Private Sub InstanceMakeEntry(ByVal objLogEntry As LogEntry)
        Dim i As Integer
        For i = 0 To m_intListenerRecordCount - 1
            m_aryListenerRecords(i).WriteEntry(objLogEntry)
        Next
    End Sub

    ' ================================================================================
    ' PURPOSE:     Internal implementation to add a loglistener (class instance)
    '
    ' INPUT:       1. objListenerRecord - A listener record object which contains a class instance of
    '                                     a valid LogListener as well as all related filter(s)
    '
    ' RETURN:      None
    '
    ' USAGE:       None.  Private use only.
    Private Sub InstanceAddListener(ByVal objListenerRecord As ListenerRecord)
        If m_aryListenerRecords.Length = m_intListenerRecordCount Then
            'All of the space in the listener array is used up, so we need to
            'expand the array
            Dim arynewListenerRecords(m_intListenerRecordCount * 2 - 1) As ListenerRecord
            Dim i As Integer
            For i = 0 To m_intListenerRecordCount - 1
                arynewListenerRecords(i) = m_aryListenerRecords(i)
            Next

            m_aryListenerRecords = arynewListenerRecords
        End If
        m_aryListenerRecords(m_intListenerRecordCount) = objListenerRecord
        m_intListenerRecordCount += 1
    End Sub

    ' ================================================================================
    ' PURPOSE:     Internal implementation to add a loglistener
    '
    ' INPUT:       objLogListener           - Class instance of a LogListener
    '              aryApplicationCodeFilter - Application Code namespace filter for the LogListener
    '              aryEntyrTypeFilter       - EntryType filters for the LogListener
    '              aryTokenFilter           - Explicit list of Tokens to pass just to the LogListener
    '
    ' RETURN:      None
    '
    ' USAGE:       None.  Private use only.
    Private Sub InstanceAddListener(ByVal objListener As ILogListener, _
                                    ByVal aryEntryTypeFilter() As LogEntryType, _
                                    ByVal aryApplicationCodeFilter() As String, _
                                    ByVal aryTokenFilter() As String)
        InstanceAddListener(New ListenerRecord(objListener, aryEntryTypeFilter, aryApplicationCodeFilter, aryTokenFilter))
    End Sub

    ' ================================================================================
    ' PURPOSE:     Internal implementation to remove a loglistener (class instance)
    '
    ' INPUT:       1. objLogListener       - Class instance of the LogListener to be removed
    '
    ' RETURN:      None
    '
    ' USAGE:       None.  Private use only.
    Private Sub InstanceRemoveListener(ByVal objListener As ILogListener)
        Dim i As Integer
        For i = m_intListenerRecordCount - 1 To 0 Step -1 'Go backwards in case of dupes
            If m_aryListenerRecords(i).m_objListener Is objListener Then
                m_intListenerRecordCount -= 1
                Dim j As Integer
                For j = i To m_intListenerRecordCount - 1
                    m_aryListenerRecords(j) = m_aryListenerRecords(j + 1)
                Next
            End If
        Next i
    End Sub

    ' ================================================================================
    ' PURPOSE:     Internal implementation to clear all loglistener
    '
    ' INPUT:       None
    '
    ' RETURN:      None
    '
    ' USAGE:       None.  Private use only.
    Private Sub InstanceClearListeners()
        Dim i As Integer
        For i = 0 To m_intListenerRecordCount - 1
            m_aryListenerRecords(i) = Nothing
        Next
        m_intListenerRecordCount = 0
    End Sub

#End Region

#Region "Public API"
    ' ================================================================================
    '                               STATIC HELPER FUNCTION
    '                               ======================
    ' ================================================================================
    Private Shared Function GetInstance() As Log
        If s_objInstance Is Nothing Then
            s_objInstance = New Log()
        End If
        Return s_objInstance
    End Function

    ' ================================================================================
    '                              STATIC MAKE ENTRY FUNCTION
    '                              ==========================
    '
    ' PURPOSE:     Static version for Log.MakeEntry
    '
    ' INPUT:       1. objLogEntry  - A LogEntry object
    '
    ' RETURN:      None
    '
    ' USAGE:
    '  - Dim l_objLogEntry As New LogEntry(LogEntryType.INFO, "A Informational Message")
    '  - Log.MakeEntry(l_objLogEntry)
    '
    Public Shared Sub MakeEntry(ByVal objLogEntry As LogEntry)
        If s_objInstance IsNot Nothing Then
            s_objInstance.InstanceMakeEntry(objLogEntry)
        End If
    End Sub
    Public Shared Sub Debug(ByVal strMessage As String, _
                            Optional ByVal strApplicationCode As String = Nothing, _
                            Optional ByVal strToken As String = Nothing)
        MakeEntry(New LogEntry(LogEntryType.DEBUG, strMessage, strApplicationCode, strToken))
    End Sub
    Public Shared Sub Info(ByVal strMessage As String, _
                           Optional ByVal strApplicationCode As String = Nothing, _
                           Optional ByVal strToken As String = Nothing)
        MakeEntry(New LogEntry(LogEntryType.INFO, strMessage, strApplicationCode, strToken))
    End Sub
    Public Shared Sub Warn(ByVal strMessage As String, _
                           Optional ByVal strApplicationCode As String = Nothing, _
                           Optional ByVal strToken As String = Nothing)
        MakeEntry(New LogEntry(LogEntryType.WARNING, strMessage, strApplicationCode, strToken))
    End Sub
    Public Shared Sub [Error](ByVal strMessage As String, _
                           Optional ByVal strApplicationCode As String = Nothing, _
                           Optional ByVal strToken As String = Nothing)
        MakeEntry(New LogEntry(LogEntryType.ERROR, strMessage, strApplicationCode, strToken))
    End Sub

    ' Since VB.NET doesn't have constant arrays as default values, these can be used
    Public Shared ReadOnly NoApplicationCodeFilter() As String = Nothing
    Public Shared ReadOnly NoEntryTypeFilter() As LogEntryType = Nothing

    ' These are some useful constant arrays
    Public Shared ReadOnly EntryTypeFilter_AllLessDEBUG() As LogEntryType = New LogEntryType() {LogEntryType.ERROR, LogEntryType.WARNING, LogEntryType.INFO}
    Public Shared ReadOnly EntryTypeFilter_ErrorAndWarning() As LogEntryType = New LogEntryType() {LogEntryType.ERROR, LogEntryType.WARNING}

    ' ================================================================================
    ' PURPOSE:     Add a loglistener with full filtering capabilites
    '
    ' INPUT:       objLogListener           - Class instance of a LogListener
    '              aryApplicationCodeFilter - Application Code filter for the LogListener as a string array
    '              aryEntyrTypeFilter       - EntryType filter for the LogListener
    '              aryTokenFilter           - Explicit list of Tokens to pass just to the LogListener
    '
    ' RETURN:      None
    '
    ' USAGE:
    Public Shared Sub AddListener(ByVal objLogListener As ILogListener)
        AddListener(objLogListener, NoApplicationCodeFilter, CType(Nothing, LogEntryType()), CType(Nothing, String()))
    End Sub
    Public Shared Sub AddListener(ByVal objLogListener As ILogListener, _
                                  ByVal strApplicationCodeFilter As String, _
                                  ByVal enmEntryTypeFilter As LogEntryType)
        AddListener(objLogListener, strApplicationCodeFilter, New LogEntryType() {enmEntryTypeFilter}, CType(Nothing, String()))
    End Sub
    Public Shared Sub AddListener(ByVal objLogListener As ILogListener, _
                                  ByVal strApplicationCodeFilter As String, _
                                  Optional ByVal aryEntryTypeFilter() As LogEntryType = Nothing, _
                                  Optional ByVal aryTokenFilter() As String = Nothing)
        Dim aryFilters() As String = NoApplicationCodeFilter
        If strApplicationCodeFilter IsNot Nothing Then
            aryFilters = New String() {strApplicationCodeFilter}
        End If
        AddListener(objLogListener, aryFilters, aryEntryTypeFilter, aryTokenFilter)
    End Sub
    Public Shared Sub AddListener(ByVal objLogListener As ILogListener, _
                                  ByVal aryApplicationCodeFilter() As String, _
                                  Optional ByVal aryEntryTypeFilter() As LogEntryType = Nothing, _
                                  Optional ByVal aryTokenFilter() As String = Nothing)
        GetInstance().InstanceAddListener(objLogListener, aryEntryTypeFilter, aryApplicationCodeFilter, aryTokenFilter)
    End Sub

    ' ================================================================================
    ' PURPOSE:     Removes a LogListener from the Log
    '
    ' INPUT:       objLogListener           - Class instance of a LogListener
    '
    ' RETURN:      None
    '
    ' USAGE:
    Public Shared Sub RemoveListener(ByVal objLogListener As ILogListener)
        GetInstance().InstanceRemoveListener(objLogListener)
    End Sub

    ' ================================================================================
    ' PURPOSE:     Clears all loglistener from the log
    '
    ' INPUT:       None.
    '
    ' RETURN:      None
    '
    ' USAGE:
    Public Shared Sub ClearListeners()
        GetInstance().InstanceClearListeners()
    End Sub
#End Region

End Class
End Namespace
