Namespace Logging
''' <summary>
''' A sink that log entries are handed to.
''' </summary>
Public Interface ILogListener
    Sub WriteEntry(ByVal objLogEntry As LogEntry)
End Interface
End Namespace
