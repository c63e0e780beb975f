Namespace DataAccess

    ''' <summary>
    ''' Shape of a DA result, passed on to SqlData.GetData: 1 a DataSet, 2 a SqlDataReader.
    ''' </summary>
    Public Enum ResultSetType
        DataSet = 1
        DataReader = 2
    End Enum

End Namespace
