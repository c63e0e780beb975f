''' <summary>
''' Sort direction for each property a PropertyComparer orders by.
''' </summary>
Public Enum PropertyComparerDirection
    ASC
    DESC
End Enum
