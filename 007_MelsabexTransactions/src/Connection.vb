Imports System.Data.Common
Imports System.Transactions

''' <summary>
''' Selects the ADO.NET provider that OpenNew uses to create the DbConnection.
''' </summary>
Public Enum ConnectionType
    [SqlConnection]
    OracleConnection
End Enum

''' <summary>
''' Wraps a DbConnection with the pool key under which it is reused. The key is the lower-cased
''' connection string when unenlisted, or the transaction's local identifier, "~" and the connection
''' string when enlisted.
''' </summary>
Public NotInheritable Class Connection

    Private m_strKey As String
    ''' <summary>
    ''' Holds the key from before the last change, so ConnectionPool.Add can remove the stale entry.
    ''' </summary>
    Private m_strOldKey As String
    Private m_objTxScope As TxScope
    Private m_objCnScope As CnScope
    Private m_objDbConnection As DbConnection
    Private m_objConnectionPool As ConnectionPool

    ''' <summary>
    ''' Private; instances are created only by OpenNew.
    ''' </summary>
    Private Sub New(ByVal strKey As String, ByVal DbConnection As DbConnection)

        m_strKey = strKey
        m_objDbConnection = DbConnection

        ' Gets the connection pool in the current context
        m_objConnectionPool = Melsabex.Transactions.ConnectionPool.Current
    End Sub

    Public Property Key() As String

        Get
            Return m_strKey
        End Get

        Private Set(ByVal value As String)
            ' Every key change keeps the prior key, so the pool can drop it when the connection is
            ' added again.
            m_strOldKey = m_strKey
            m_strKey = value
        End Set
    End Property

    Friend ReadOnly Property OldKey() As String
        Get
            Return m_strOldKey
        End Get
    End Property

    Public ReadOnly Property DbConnection() As DbConnection
        Get
            Return m_objDbConnection
        End Get
    End Property

    Public ReadOnly Property ConnectionPool() As ConnectionPool
        Get
            Return m_objConnectionPool
        End Get
    End Property


    ''' <summary>
    ''' Returns a pooled connection when one matches the key, and opens a new one otherwise. Throws
    ''' when no connection scope is open. Inside a transaction the key also holds the transaction
    ''' id, so each transaction gets its own connection per connection string.
    ''' </summary>
    Public Shared Function Open(ByVal enmConnectionType As ConnectionType, ByVal strConnectionString As String) As Connection

        ' Opens a connection to the database given a connection
        ' string. This automatically enlists the connection in the current
        ' transaction scope, if there is one. Returns a new instance
        ' of the Connection class.

        If CnScope.Current Is Nothing Then

            ' The method must be called inside a Connection scope
            Throw New Exception("Invoke this method inside a connection scope.")

        End If

        Dim objConnection As Connection
        Dim objCurrentPool As ConnectionPool

        ' Get a reference to this thread's connection pool
        objCurrentPool = Melsabex.Transactions.ConnectionPool.Current

        If System.Transactions.Transaction.Current Is Nothing Then

            ' The operation is not part of a transaction.

            ' Generate an unenlisted connection key and check the pool
            Dim strUnenlistedKey As String = _
                GetUnenlistedKey(strConnectionString)
            If Not objCurrentPool.TryGetConnection(strUnenlistedKey, objConnection) Then

                ' Did not find an unenlisted connection in the pool,
                ' so open a new connection and pool it. This method
                ' opens a new connection and adds it to the pool.

                objConnection = OpenNew(enmConnectionType, strConnectionString, strUnenlistedKey)
            End If

        Else

            ' The operation is part of a transaction.

            ' Generate an enlisted connection key and check the pool
            Dim strEnlistedKey As String = GetEnlistedKey(strConnectionString)
            If Not objCurrentPool.TryGetConnection(strEnlistedKey, objConnection) Then

                ' Did not find an enlisted connection in the pool,
                ' so check for an unenlisted connection in the pool. 
                ' This is possible if we were not originally part
                ' of the transaction, but later on it is promoted to
                ' a distributed transaction using this unenlisted connection.

                Dim strUnenlistedKey As String = _
                    GetUnenlistedKey(strConnectionString)
                ' An unenlisted connection with the same string is moved into the transaction
                ' instead of opening a second connection.
                If objCurrentPool.TryGetConnection(strUnenlistedKey, objConnection) Then

                    ' This unenlisted connection is part of the current 
                    ' distributed transaction; update the key and enlist in the current
                    ' transaction
                    objConnection.Key = strEnlistedKey
                    ' The key is changed before Enlist, so Enlist's call to ConnectionPool.Add
                    ' files the connection under the enlisted key and drops the unenlisted entry.
                    objConnection.Enlist()
                Else

                    ' Did not find an unenlisted connection in the pool, so
                    ' open a new connection and pool it. This method opens a new
                    ' connection and adds it to the pool.
                    objConnection = OpenNew(enmConnectionType, strConnectionString, strEnlistedKey)
                End If

            End If


        End If

        ' A connection was found in the pool.
        ' Just as a sanity check:
        ' this should never happen, unless the connection was somehow disposed
        ' outside of the transaction. This is a fatal error from which we cannot recover, 
        ' so throwing this error is justified.
        If (objConnection.DbConnection.State = ConnectionState.Closed) Then

            ' A pooled connection found closed ends the call with an exception; it is not reopened
            ' here.
            Throw New Exception("The connection was closed outside of the Melsabex.Transactions. This is unexpected.")

        End If

        Return objConnection

    End Function

    ''' <summary>
    ''' Opens a DbConnection, binds it to the current connection scope and transaction scope, and
    ''' adds it to the pool under strConnectionKey. On any failure the DbConnection is closed and
    ''' the exception rethrown.
    ''' </summary>
    Private Shared Function OpenNew(ByVal enmConnectionType As ConnectionType, _
                                    ByVal strConnectionString As String, _
                                    ByVal strConnectionKey As String) As Connection


        ' Opens a new connection and adds it to the pool.

        Dim objDbConnection As DbConnection

        Try

            ' Create a DbConnection
            Select Case (enmConnectionType)

                Case ConnectionType.SqlConnection

                    objDbConnection = New System.Data.SqlClient.SqlConnection()

                Case ConnectionType.OracleConnection
                    objDbConnection = New System.Data.OracleClient.OracleConnection()

                Case Else

                    Throw New ArgumentOutOfRangeException("ConnectionType")

            End Select


            ' Create a new connection
            Dim objNewConnection As Connection

            ' Set the connection string, and open the connection
            With objDbConnection

                .ConnectionString = strConnectionString
                ' Opening while an ambient transaction exists enlists the connection in it, unless
                ' the connection string turns enlistment off.
                .Open()
            End With


            ' Create a connection wrapper and store the DbConnection in it
            objNewConnection = New Connection(strConnectionKey, objDbConnection)
            With objNewConnection

                ' Set the current connection scope in the wrapper
                .SetConnectionScope()

                ' Set the current transaction scope in the wrapper
                .SetTransactionScope()

                ' Add the wrapper to the current connection pool
                .ConnectionPool.Add(objNewConnection)

            End With

            ' Return the wrapped connection
            Return objNewConnection

        Catch

            ' If connection was not successful at some point, close the DbConnection
            If objDbConnection IsNot Nothing Then objDbConnection.Close()

            ' Rethrows with the original stack trace.
            Throw

        End Try


    End Function


    ''' <summary>
    ''' Every new connection is bound to the current connection scope, whose root closes it on
    ''' dispose.
    ''' </summary>
    Private Sub SetConnectionScope()

        ' Enlists the current connection in the current connection scope

        ' Enroll the connection in the current connection scope. This makes sure that 
        ' the connection does not go to the pool when it is disposed; instead it is closed.

        ' Get the current connectionscope
        m_objCnScope = CnScope.Current

        ' Enlist in the current connection scope
        m_objCnScope.BindConnection(Me)

    End Sub

    ''' <summary>
    ''' Records the current TxScope and adds the connection to its list. The field stays Nothing
    ''' when there is no ambient transaction or no TxScope is open.
    ''' </summary>
    Private Sub SetTransactionScope()

        ' Enlists the current connection in the current transaction

        ' Get the current transaction
        If Transaction.Current Is Nothing Then
            m_objTxScope = Nothing
        Else

            ' Get a reference to this thread's transaction scope
            m_objTxScope = TxScope.Current

            ' If there is no transaction scope - implies that the connection is not
            ' created inside a transaction scope - quit
            If m_objTxScope IsNot Nothing Then

                ' A transaction scope object exists - implies that the connection is created inside a transaction scope

                ' Add the connection to the transaction scope
                m_objTxScope.EnlistConnection(Me)

            End If
        End If


    End Sub

    ''' <summary>
    ''' Reached for a pooled unenlisted connection once a transaction is current. The caller has
    ''' already changed the key.
    ''' </summary>
    Private Sub Enlist()

        ' Enlists this connection in a transaction. This is called
        ' by the static Open() method when an enlisted connection is
        ' found, but is in an 'unenlisted' state. This happens when a
        ' transaction is promoted to a distributed transaction.

        ' If the connection is closed, reopen it; otherwise, enlist
        ' it in the current transaction.
        If (m_objDbConnection.State = ConnectionState.Closed) Then

            ' This will auto-enlist if within a transaction scope
            m_objDbConnection.Open()

        Else

            ' Just enlist in the current transaction
            m_objDbConnection.EnlistTransaction(Transaction.Current)
        End If


        ' Set the current transaction scope in the wrapper
        SetTransactionScope()

        ' Add this connection to the pool (highly important step)
        m_objConnectionPool.Add(Me)

    End Sub

    ''' <summary>
    ''' Called while a root TxScope is disposed. Closes the connection when it has no connection
    ''' scope, is already closed, or its TxScope became distributed. Otherwise the connection goes
    ''' back to the pool under the unenlisted key, unless another connection already holds that key.
    ''' </summary>
    Friend Sub Unenlist()

        ' Unenlists the connection from the current transaction.
        ' A connection that is out of a connection scope, already closed, or
        ' part of a distributed transaction is closed.
        If Not (m_objCnScope IsNot Nothing AndAlso _
            (m_objDbConnection.State <> ConnectionState.Closed)) OrElse _
            (m_objTxScope IsNot Nothing AndAlso _
            m_objTxScope.IsDistributed) Then

            Me.Close()

        Else

            ' Determine the key of the unenlisted connection we want to keep.
            ' This is based on the connection string held in the current key,
            ' after the transaction identifier and "~".
            Dim strUnenlistedKey As String = _
                Me.Key.Substring(Me.Key.IndexOf("~"c) + 1)

            ' Make sure we are not unenlisting a connection that is already
            ' unenlisted and managed in the pool.
            If (m_objConnectionPool.Contains(strUnenlistedKey)) Then

                ' If we are unenlisting a connection that is not managed by
                ' the pool, close it. 
                If (Me.Key <> strUnenlistedKey) Then Me.Close()

            Else

                ' Update the key and add it to the pool. (This case occurs
                ' when a completed transaction enlists a connection that 
                ' does not exist in the pool.)

                Me.Key = strUnenlistedKey
                ' Add also removes the entry under the old enlisted key.
                m_objConnectionPool.Add(Me)

            End If

        End If


        ' Always leaves the transaction scope's list, so the root's Unenlist loop makes progress
        ' on every pass.
        If m_objTxScope IsNot Nothing Then m_objTxScope.UnenlistConnection(Me)
        m_objTxScope = Nothing

    End Sub

    ''' <summary>
    ''' Detaches the wrapper from the pool, the transaction scope and the connection scope without
    ''' closing the DbConnection.
    ''' </summary>
    Public Sub RemoveFromPool()

        ' Remove the wrapped connection from the connectionpool
        m_objConnectionPool.Remove(Me)

        ' If in a transaction scope, remove the wrapped connection from it
        If m_objTxScope IsNot Nothing Then
            m_objTxScope.UnenlistConnection(Me)
        End If
        m_objTxScope = Nothing

        If m_objCnScope IsNot Nothing Then
            m_objCnScope.UnbindConnection(Me)
        End If
        m_objCnScope = Nothing

    End Sub


    ''' <summary>
    ''' Disposes the DbConnection and then detaches the wrapper everywhere, so Open no longer finds
    ''' it.
    ''' </summary>
    Public Sub Close()

        ' Close this database connection

        With Me.m_objDbConnection

            ' Close the database connection
            .Close()
            .Dispose()

        End With

        ' Remove the wrapped connection from the context
        Me.RemoveFromPool()

    End Sub

    ''' <summary>
    ''' Lower-casing makes connection strings that differ only in letter case share one key:
    ''' "Server=A" and "server=a" both give "server=a".
    ''' </summary>
    Private Shared Function GetUnenlistedKey(ByVal strConnectionString As String) As String

        ' Returns a connection key for use with unenlisted connections
        Return LCase(strConnectionString)

    End Function

    ''' <summary>
    ''' Needs an ambient transaction; callers check Transaction.Current first. A local identifier
    ''' "id" with "Server=A" gives "id~server=a".
    ''' </summary>
    Private Shared Function GetEnlistedKey(ByVal strConnectionString As String) As String

        ' Returns a connection key for use with enlisted connections

        Return LCase(Transaction.Current.TransactionInformation.LocalIdentifier _
            & "~" & strConnectionString)

    End Function

End Class
