Imports System.Data.SqlClient
Imports Melsabex.RALDERIA.DA
Imports Melsabex.Transactions
Imports Xunit

Public Class P025_RalderiaDATests

    <Fact>
    Public Sub LastEightSearchQueriesOnlyAnEightCharacterTail()
        ' Other lengths return Nothing without asking for a connection (none is open here).
        Assert.Null(Vehicle.Search("A123456", Vehicle.VINSearchMode.LastEight, ResultSetType.DataSet))
        Assert.Null(Vehicle.Search(" A12345678 ", Vehicle.VINSearchMode.LastEight, ResultSetType.DataSet))
        ' Eight characters after trimming go to the server, here an unreachable one.
        Using New CnScope()
            Assert.ThrowsAny(Of SqlException)(Function() Vehicle.Search(" A1234567 ", Vehicle.VINSearchMode.LastEight, ResultSetType.DataReader))
        End Using
    End Sub

    <Fact>
    Public Sub EveryResultSetTypeIsAValueGetDataServes()
        For Each intValue As Integer In [Enum].GetValues(GetType(ResultSetType))
            Assert.InRange(intValue, 1, 2)
        Next
        ' The callers cast these to DataSet.
        For Each enmType In {ResultSetType.DataSetODS, ResultSetType.Complete, ResultSetType.WithDetails, ResultSetType.MULTIPLE_RESULT_SETS, ResultSetType.Username}
            Assert.Equal(ResultSetType.DataSet, enmType)
        Next
    End Sub

End Class
