Namespace Logging
''' <summary>
''' Severity of a Logging.LogEntry. ERROR is bracketed because Error is a keyword.
''' </summary>
Public Enum LogEntryType
    DEBUG
    INFO
    WARNING
    [ERROR]
End Enum
End Namespace
