Imports Melsabex.Data
Imports Melsabex.Transactions
Imports Xunit

''' <summary>
''' Tests run against configured connections: PlainApp, SecretApp (whose value is stored encrypted)
''' and Unreachable.
''' </summary>
Public Class P001_DataTests

    <Fact>
    Public Sub ConnectionStringsAreReadAndEncEntriesDecrypted()
        ' SecretApp is read back as plain text after decryption. The configured timeout is 5.
        Assert.Equal("Server=127.0.0.1;Database=PlainDb", ConfigCache.GetConStr("PlainApp"))
        Assert.Equal("Server=127.0.0.1;Database=EncDb", ConfigCache.GetConStr("SecretApp"))
        Assert.Equal(5, ConfigCache.GetTimeout())
    End Sub

    <Fact>
    Public Sub MissingConnectionNameIsRefused()
        ' An unknown connection name throws instead of returning an empty string.
        Assert.ThrowsAny(Of Exception)(Function() ConfigCache.GetConStr("NoSuchApp"))
    End Sub

    <Fact>
    Public Sub ProcedureNotYetCachedListsNoParameters()
        ' A procedure that has never been looked up has no cache entry, so the result is Nothing
        ' rather than an empty list.
        Assert.Null(ParamCache.GetSpParametersInCache("PlainApp", "spNotCached"))
    End Sub

    <Fact>
    Public Sub UnreachableServerSurfacesAsSqlException()
        ' The connection failure must reach the caller as a SqlException, not wrapped in another
        ' exception type.
        Using New CnScope()
            Assert.ThrowsAny(Of Data.SqlClient.SqlException)(Function() SqlData.GetDataSet("Unreachable", "spNothing"))
        End Using
    End Sub

End Class
