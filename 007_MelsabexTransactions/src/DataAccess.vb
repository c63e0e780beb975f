Namespace DataAccess

    ''' <summary>
    ''' Shape of a DA result, passed on to SqlData.GetData: 2 a SqlDataReader.
    ''' </summary>
    Public Enum ResultSetType
        DataReader = 2
    End Enum

End Namespace
