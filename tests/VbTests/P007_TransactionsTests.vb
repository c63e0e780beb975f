Imports Melsabex.Transactions
Imports Xunit

''' <summary>
''' Checks how CnScope and TxScope nest: Current follows the innermost live scope, and disposing a
''' scope makes the outer one Current again.
''' </summary>
Public Class P007_TransactionsTests

    <Fact>
    Public Sub OpenOutsideAConnectionScopeIsRefused()
        ' With no scope open, Current is Nothing and Connection.Open throws. Assert.Throws demands
        ' exactly System.Exception, not a subclass.
        Assert.Null(CnScope.Current)
        Assert.Throws(Of Exception)(Function() Connection.Open(ConnectionType.SqlConnection, "Server=127.0.0.1"))
    End Sub

    <Fact>
    Public Sub ChildScopesShareTheRootConnectionsAndUnwind()
        Using objRoot As New CnScope()
            Using objChild As New CnScope()
                Assert.Same(objChild, CnScope.Current)
                ' A default child scope uses the same connection set as the root.
                Assert.Same(objRoot.Connections, objChild.Connections)
                ' RequiresNew gets its own connection set even inside the root.
                Using objNew As New CnScope(ConnectionScopeOption.RequiresNew)
                    Assert.NotSame(objRoot.Connections, objNew.Connections)
                End Using
            End Using
            ' Disposing the child makes the root Current again.
            Assert.Same(objRoot, CnScope.Current)
        End Using
        ' Disposing the root leaves no current scope.
        Assert.Null(CnScope.Current)
    End Sub

    <Fact>
    Public Sub TxScopeDefaultsToRequiredAndJoinsTheRoot()
        Using objRoot As New TxScope()
            ' The default option is Required, and the root scope creates an ambient
            ' System.Transactions transaction.
            Assert.Equal(System.Transactions.TransactionScopeOption.Required, objRoot.ScopeOption)
            Assert.NotNull(System.Transactions.Transaction.Current)
            Using objChild As New TxScope()
                Assert.Same(objChild, TxScope.Current)
                ' Each scope calls Complete before its Using ends, inner scope first.
                objChild.Complete()
            End Using
            objRoot.Complete()
        End Using
        Assert.Null(TxScope.Current)
    End Sub

    <Fact>
    Public Sub RequiredInsideSuppressRunsInATransaction()
        Using objSuppress As New TxScope(System.Transactions.TransactionScopeOption.Suppress)
            ' Suppress leaves no ambient transaction.
            Assert.Null(System.Transactions.Transaction.Current)
            ' A Required scope inside Suppress starts a new ambient transaction.
            Using objRequired As New TxScope(System.Transactions.TransactionScopeOption.Required)
                Assert.NotNull(System.Transactions.Transaction.Current)
                objRequired.Complete()
            End Using
            ' Once the inner scope is disposed, the Suppress scope is Current again.
            Assert.Same(objSuppress, TxScope.Current)
        End Using
        Assert.Null(TxScope.Current)
    End Sub

End Class
