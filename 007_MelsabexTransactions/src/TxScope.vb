Imports System.Transactions
Imports System.Configuration
''' <summary>
''' Wraps System.Transactions.TransactionScope in its own per-thread stack. Only a root scope
''' creates a TransactionScope. Child scopes share the root's connection list and only report
''' completion upward. A root commits only when it and its child scopes called Complete.
''' </summary>
Public NotInheritable Class TxScope
    Implements IDisposable


    Private m_blnIsDisposed As Boolean
    Private m_objContext As Context
    Private m_objNextScope As TxScope
    Private m_objPreviousScope As TxScope
    ''' <summary>
    ''' Created only when no connection scope was open, so connections opened inside this scope have
    ''' a scope to bind to.
    ''' </summary>
    Private m_objInternalCnScope As CnScope
    Private m_aryConnections As Generic.List(Of Connection)
    Private m_objTransactionScope As TransactionScope

    Private m_intIdentifier As Integer
    Private m_blnIsComplete As Boolean
    Private m_blnIsRootScope As Boolean
    Private m_blnIsDistributed As Boolean

    ''' <summary>
    ''' Lets a parent see whether its most recent child completed, both before creating another
    ''' child and when it is disposed.
    ''' </summary>
    Private m_blnHasChildScope As Boolean
    Private m_blnIsChildScopeComplete As Boolean
    Private m_enmScopeOption As TransactionScopeOption

    ''' <summary>
    ''' Order: nesting check, completion passed to the parent, commit vote. Then, in the Finally
    ''' blocks: distributed status, current scope restore, TransactionScope dispose, internal
    ''' connection scope dispose, connection unenlist, context release.
    ''' </summary>
    Private Sub Dispose(ByVal blnIsDisposing As Boolean)

        ' Later calls return here at once; the flag is set in the Finally below, even when this
        ' disposal throws.
        If m_blnIsDisposed Then Exit Sub

        Try

            Try
                If blnIsDisposing Then

                End If

                ''''' INTERRUPTED DISPOSAL UTILS
                '###########################################################################
                Dim strDisposeError As String = String.Empty

                ' In some cases, 'Disposing' is called on a TxScope which is higher
                ' in the hierarchy. We check to see if 'Me'<Current scope. 
                'If not this throws an exception.
                ' This completely backs out the current transaction.
                If Not Me.Equals(m_objContext.CurrentScope) Then

                    ' Set the error message. We will throw a new exception at the end, after
                    'cleaning up handle resources, etc. Do not throw the exception before cleanup,
                    ' leave it this way.
                    strDisposeError = "TxScope nested incorrectly."

                End If

                ' Detach from the parent first so the parent no longer points at a scope that is
                ' going away.
                If (m_objPreviousScope IsNot Nothing) Then m_objPreviousScope.m_objNextScope = Nothing

                If (m_objNextScope IsNot Nothing) Then

                    ' in some cases, TxScopes are Disposed in the in the wrong order,
                    ' its a sure sign that something has gone wrong and we have 
                    ' orphaned TxScopes on the stack, so we dispose those as well
                    m_objContext.CurrentScope = m_objNextScope
                    ' The orphaned child's own Finally sets the current scope back to this scope.
                    m_objNextScope.Dispose()

                End If

                If (strDisposeError <> String.Empty) Then

                    ' The Catch below passes false to the parent, so a nesting error keeps the
                    ' root from committing.
                    Throw New Exception(strDisposeError)

                End If
                '###########################################################################

                ' Propagate the value of m_blnIsComplete to your parent, if you have one
                If (Not m_blnIsRootScope) Then
                    ' Overwrites rather than combines, so the flag reflects only the most recently
                    ' disposed child.
                    m_objPreviousScope.m_blnIsChildScopeComplete = m_blnIsComplete
                End If

                ' A scope that completed while its child did not throws here; the Catch then
                ' passes false to its own parent, so the failure reaches the root and the
                ' transaction is not committed.
                If m_blnIsComplete AndAlso m_blnHasChildScope AndAlso _
                    Not m_blnIsChildScopeComplete Then
                    '###########################################################################
                    ' We will eventually throw an exception if this condition is met
                    '###########################################################################
                    Throw New Exception("The child transaction scope of the current transaction scope did not call Complete().")

                End If


                If m_blnIsRootScope AndAlso m_blnIsComplete Then
                    ' Only a root calls Complete on the TransactionScope. Disposing it without
                    ' that call rolls the transaction back.
                    m_objTransactionScope.Complete()
                End If

            Catch objException As Exception

                ' CLEANUP UNHANDLED EXCEPTIONS
                '###########################################################################
                m_blnIsComplete = False

                ' Propagate the value of m_blnIsComplete to your parent, if you have one
                If (Not m_blnIsRootScope) Then
                    ' Reached on any exception above, so the parent always sees this child as
                    ' incomplete.
                    m_objPreviousScope.m_blnIsChildScopeComplete = m_blnIsComplete
                End If

                ' Rethrow the exception
                Throw
                '###########################################################################

            End Try

        Finally
            ' Set the flag that this instance has been disposed.
            m_blnIsDisposed = True

            Try

                ' Update the distributed status of your parent transaction
                If (Not m_blnIsRootScope) AndAlso (m_objPreviousScope IsNot Nothing) Then

                    ' The setter only changes false to true, so a distributed child marks its
                    ' parent but never clears it.
                    m_objPreviousScope.IsDistributed = Me.IsDistributed

                End If

            Finally

                Try

                    ' Set the previous scope as the current scope
                    m_objContext.CurrentScope = m_objPreviousScope

                Finally

                    Try
                        ' Disposing the TransactionScope commits or rolls back before the
                        ' connections are unenlisted below.
                        If m_blnIsRootScope Then

                            ' If this scope is the top of the scope stack, tell the 
                            ' underlying scope instance to dispose itself.

                            m_objTransactionScope.Dispose()


                        End If

                    Finally

                        Try
                            ' Only scopes that created their own connection scope dispose one;
                            ' that disposal closes the connections bound to it.
                            If m_objInternalCnScope IsNot Nothing Then

                                ' Dispose the internal connection scope
                                m_objInternalCnScope.Dispose()

                            End If

                        Finally

                            Try

                                ' Suppress roots have no connection list, so they have nothing to
                                ' unenlist.
                                If m_blnIsRootScope AndAlso _
                                    m_enmScopeOption <> TransactionScopeOption.Suppress Then

                                    ' Each Unenlist removes the connection from this list, so
                                    ' index 0 moves to the next connection.
                                    While (m_aryConnections.Count > 0)

                                        ' Unenlist connections
                                        m_aryConnections(0).Unenlist()

                                    End While

                                    m_aryConnections.Clear()

                                End If

                            Finally

                                ' Bottom of the stack: clears the thread's context, so later
                                ' scopes start with a new context and identifiers from 1.
                                If (m_objPreviousScope Is Nothing) Then
                                    ' Release the last reference
                                    m_objContext.Dispose()

                                End If

                            End Try

                        End Try
                    End Try
                End Try
            End Try
        End Try

    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose

        ' Disposes this instance
        Me.Dispose(True)
        GC.SuppressFinalize(Me)

    End Sub

    Public Sub New()
        Me.New(TransactionScopeOption.Required)
    End Sub

    ''' <summary>
    ''' A timeout of -1 means the minutes are read from the TransactionScopeTimeout app setting.
    ''' </summary>
    Public Sub New(ByVal objScopeOption As TransactionScopeOption)

        ' Creates a new TxScope using the defaults
        Me.New(objScopeOption, -1, System.Transactions.IsolationLevel.ReadCommitted)

    End Sub

    Public Sub New(ByVal objScopeOption As TransactionScopeOption, _
            ByVal objIsolationLevel As System.Transactions.IsolationLevel)

        ' Creates a new TxScope specifying the isolation level
        Me.New(objScopeOption, -1, objIsolationLevel)

    End Sub

    Public Sub New(ByVal objScopeOption As TransactionScopeOption, ByVal intScopeTimeout As Integer)

        ' Creates a new TxScope using the defined timeout
        Me.New(objScopeOption, intScopeTimeout, System.Transactions.IsolationLevel.ReadCommitted)

    End Sub

    ''' <summary>
    ''' intScopeTimeout is in minutes, and a negative value reads the config. Only a root uses the
    ''' timeout and the isolation level; a child joins the existing transaction.
    ''' </summary>
    Public Sub New(ByVal objScopeOption As TransactionScopeOption, ByVal intScopeTimeout As Integer, _
            ByVal objIsolationLevel As System.Transactions.IsolationLevel)

        ' Creating a new TxScope in a certain context
        m_objContext = Context.Current

        ' Save the scope option for later use
        m_enmScopeOption = objScopeOption

        ' Acquire an Unique ID for your scope
        m_intIdentifier = m_objContext.NextAvailableIdentifier

        ' Check to see if the current scope is already defined
        Dim objCurrentScope As TxScope = m_objContext.CurrentScope

        ' Determine how you want to cope with an existing scope
        Select Case (m_enmScopeOption)

            Case TransactionScopeOption.Required ' Create/Use an outermost Tx scope

                ' Required inside an existing non-suppressing TxScope is a child and shares that
                ' scope's connection list; inside a Suppress scope it becomes a root.
                If (objCurrentScope Is Nothing OrElse _
                      objCurrentScope.ScopeOption = TransactionScopeOption.Suppress) Then m_blnIsRootScope = True

            Case TransactionScopeOption.RequiresNew ' Force create outermost Tx scope

                ' Create a brand new root scope irrespective of whether one already exists
                m_blnIsRootScope = True

            ' Suppress inside another Suppress scope becomes a child and shares its Nothing list.
            ' Otherwise it becomes a root with a suppressing TransactionScope.
            Case TransactionScopeOption.Suppress ' Suppress Tx scope if Txscope with same option
                ' already exists; and create/use an outermost  Tx scope (most dangerous)


                If (objCurrentScope Is Nothing OrElse _
                      objCurrentScope.ScopeOption <> TransactionScopeOption.Suppress) Then

                    ' This transactionscope child already has a suppress scp as parent, 
                    ' no new TxScope should be created, change this scope to a suppress scp option
                    m_blnIsRootScope = True

                End If

            Case Else

                Throw New ArgumentOutOfRangeException("TransactionScopeOption")

        End Select

        ' Set up list of connections & handle parent scope enrollment
        If (m_blnIsRootScope) Then

            ' If this is a root scope, create a fresh .NET TransactionScope
            Dim objTransactionOptions As TransactionOptions = New TransactionOptions()

            ' Set the IsolationLevel and ScopeTimeout settings

            objTransactionOptions.IsolationLevel = objIsolationLevel
            If (intScopeTimeout < 0) Then
                intScopeTimeout = TxScope.GetScopeTimeout()
            End If
            ' A timeout of 5 gives TimeSpan.FromMinutes(5), five minutes.
            objTransactionOptions.Timeout = TimeSpan.FromMinutes(intScopeTimeout)

            ' Create a TransactionScope
            m_objTransactionScope = New TransactionScope(objScopeOption, objTransactionOptions)

            ' Set up a list for push/pop connections; note that a suppressed TxScope does not
            ' have a list of its own.
            If (m_enmScopeOption <> TransactionScopeOption.Suppress) Then
                ' Initial capacity of 5; the list grows as needed.
                m_aryConnections = New Generic.List(Of Connection)(5)
            End If ' End if for suppress scope check

        Else

            ' Make sure that the parent scope completed before being able to create a new child
            If objCurrentScope.m_blnHasChildScope AndAlso _
                Not objCurrentScope.m_blnIsChildScopeComplete Then

                ' If the previous child scope of the current transaction is not complete, and the
                ' current transaction tries to create a new child, throw an exception
                Throw New Exception("The previous child transaction scope in the current transaction scope did not call Complete().")

            End If

            ' Set the HasChildScoprPrevious Brother Scope flag in the current parent scope
            objCurrentScope.m_blnHasChildScope = True

            ' If this is a child scope, enroll this<parent's connection collection.
            m_aryConnections = objCurrentScope.m_aryConnections

        End If ' End if for m_blnIsRootScope setting

        ' This is enough to handle child scopes. All created child scopes share the
        ' current root scope's collection.

        ' Set the current distributed status
        Me.IsDistributed = Me.CheckIfDistributed()


        ' Handle scenario wherein you do not have a TxScope running above you
        ' Create a defualt one to manage the connections better
        If CnScope.Current Is Nothing Then ' Create a connection scope by default

            ' Created before this scope becomes current. A root created this way closes its
            ' connections when this TxScope is disposed.
            m_objInternalCnScope = New CnScope(ConnectionScopeOption.Required)

        End If


        ' Set up the previous and next scopes
        m_objPreviousScope = objCurrentScope

        ' Set the current scope's next scope to this instance
        If (m_objPreviousScope IsNot Nothing) Then m_objPreviousScope.m_objNextScope = Me

        ' Set the current scope to 'Me'
        m_objContext.CurrentScope = Me


    End Sub


    ''' <summary>
    ''' Throws when the key is missing or empty. CInt throws on non-numeric text and rounds
    ''' fractions to even: "2.5" gives 2.
    ''' </summary>
    Private Shared Function GetScopeTimeout() As Integer


        ' Explicitly read from the timeout configuration file
        Dim strTimeout As String = ConfigurationManager.AppSettings("TransactionScopeTimeout")

        If (strTimeout = "") Then
            Throw New Exception("Make sure the TransactionScopeTimeout key exists in the <appSettings> section in the config file.")
        End If

        Return CInt(strTimeout)

    End Function

    Public ReadOnly Property Identifier() As Integer
        Get
            Return m_intIdentifier
        End Get
    End Property

    ''' <summary>
    ''' Moves only from false to true; once a scope is distributed it stays distributed.
    ''' </summary>
    Public Property IsDistributed() As Boolean

        Get
            Return m_blnIsDistributed
        End Get

        Private Set(ByVal value As Boolean)


            ' Once a component (connection, child scope) votes for the scope being distributed,
            ' we ignore all further votes since we will usually have only 2<3 components enlisted
            ' With this comp promotion by .NET, can we determine single phase condition
            ' vs comp promotion
            If False = m_blnIsDistributed Then

                m_blnIsDistributed = value

            End If

        End Set

    End Property

    ''' <summary>
    ''' Nothing when no TxScope is open on this thread. This context is thread-static even during an
    ''' HTTP request.
    ''' </summary>
    Public Shared ReadOnly Property Current() As TxScope

        Get

            Return Context.Current.CurrentScope

        End Get

    End Property

    Public ReadOnly Property ScopeOption() As TransactionScopeOption

        Get

            Return m_enmScopeOption

        End Get

    End Property

    ''' <summary>
    ''' Updates the distributed status before adding. A Suppress root has no list, so connections
    ''' opened under it are not tracked here.
    ''' </summary>
    Friend Sub EnlistConnection(ByVal objConnection As Connection)


        ' Add a connection handle to the TxScope stack.
        ' This enlists the conn to the topmost TxScope in the TxScopestack.
        Me.IsDistributed = Me.CheckIfDistributed()

        ' If your scope has connections enlisted
        If Not m_aryConnections Is Nothing Then

            ' Add the connection to the pool
            m_aryConnections.Add(objConnection)

        End If

    End Sub

    ''' <summary>
    ''' A non-empty DistributedIdentifier means the transaction has been promoted to a distributed
    ''' transaction.
    ''' </summary>
    Private Function CheckIfDistributed() As Boolean


        Dim blnInDistributedTx As Boolean

        ' If you are in the scope of a transaction
        If Transaction.Current IsNot Nothing Then

            ' Check if the Transaction ID is an empty guid
            blnInDistributedTx = Not Transaction.Current.TransactionInformation.DistributedIdentifier.Equals(Guid.Empty)

        Else

            ' If you are not in the scope of a transaction, the scope is not
            ' considered distributed

        End If

        ' Return the state
        Return blnInDistributedTx

    End Function

    Friend Sub UnenlistConnection(ByVal objConnection As Connection)


        If (Not m_aryConnections Is Nothing) Then

            ' If your scope has connections enlisted
            ' Remove the connection from the pool
            m_aryConnections.Remove(objConnection)

        End If

    End Sub

    ''' <summary>
    ''' Only records the vote; any commit happens when the root scope is disposed.
    ''' </summary>
    Public Sub Complete()

        ' Complete your scope
        m_blnIsComplete = True

    End Sub

    ''' <summary>
    ''' Thread-static only; unlike the connection scope context, it does not use HttpContext.
    ''' </summary>
    Private Class Context


        <ThreadStatic()> _
         Private Shared m_objContext As Context

        Private m_objCurrentScope As TxScope
        Private m_intLastIdentifier As Integer

        Public Shared ReadOnly Property Current() As Context

            Get
                If m_objContext Is Nothing Then
                    m_objContext = New Context
                End If

                Return m_objContext

            End Get

        End Property

        Public Property CurrentScope() As TxScope

            Get
                Return m_objCurrentScope
            End Get

            Set(ByVal Value As TxScope)
                m_objCurrentScope = Value
            End Set

        End Property


        ''' <summary>
        ''' Each read increments the counter, so identifiers start at 1 and are unique only within
        ''' one thread's context.
        ''' </summary>
        Public ReadOnly Property NextAvailableIdentifier() As Integer
            Get

                ' Increment last identifier
                m_intLastIdentifier += 1

                ' Return the current value
                Return m_intLastIdentifier

            End Get
        End Property


        Public Sub Dispose()

            ' This is important to enable the creation and destruction of TxScopes 
            ' again on demand within the same thread
            m_objContext = Nothing

        End Sub

    End Class

End Class
