''' <summary>
''' What SqlData.GetData returns: 1 a DataSet, 2 an open SqlDataReader. Component loads are read as
''' a DataSet.
''' </summary>
Public Enum ResultSetType
    DataSet = 1
    SqlDataReader = 2
    Component = 1
End Enum
