''' <summary>
''' Entry type of Utility.WriteLogEntry: Information and Warning entries get their own subfolder.
''' </summary>
Public Enum LogEntryType
    Information
    Warning
    Error_
End Enum
