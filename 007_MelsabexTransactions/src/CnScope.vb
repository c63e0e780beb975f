Imports System.Transactions


''' <summary>
''' Required joins the current connection scope when one exists; RequiresNew always starts a root
''' scope with its own connection list.
''' </summary>
Public Enum ConnectionScopeOption
    [Required]
    RequiresNew
End Enum

''' <summary>
''' A connection scope. Scopes in one context form a stack linked through the previous and next
''' fields. A root scope owns a connection list that its child scopes share, and only a root closes
''' those connections when it is disposed.
''' </summary>
Public NotInheritable Class CnScope
    Implements IDisposable

    Private m_blnIsDisposed As Boolean
    Private m_objContext As Context
    Private m_objNextScope As CnScope
    Private m_objPreviousScope As CnScope
    ''' <summary>
    ''' Shared by reference with every child scope, so connections bound through a child land in the
    ''' root's list.
    ''' </summary>
    Private m_aryConnections As Generic.List(Of Connection)
    Private m_intIdentifier As Integer
    Private m_blnIsRootScope As Boolean

    Private Sub Dispose(ByVal blnIsDisposing As Boolean)


        ' Later calls return here at once; the flag is set in the Finally below, even when this
        ' disposal throws.
        If m_blnIsDisposed Then Exit Sub

        Try
            If blnIsDisposing Then

            End If

            ''''' INTERRUPTED DISPOSAL UTILS
            '###########################################################################
            Dim strDisposeError As String = String.Empty

            ' In some cases, 'Disposing' is called on a connection scope which is higher
            ' in the hierarchy. We check to see if 'Me'<Current scope. 
            'If not this throws an exception.
            ' This completely backs out the current transaction.
            If Not Me.Equals(m_objContext.CurrentScope) Then

                ' Set the error message. We will throw a new exception at the end, after
                'cleaning up handle resources, etc. Do not throw the exception before cleanup,
                ' leave it this way.
                strDisposeError = "TxScope nested incorrectly."

            End If

            ' Detach from the parent first so the parent no longer points at a scope that is going
            ' away.
            If (m_objPreviousScope IsNot Nothing) Then m_objPreviousScope.m_objNextScope = Nothing

            ' Scopes above this one are disposed first, each made current so its own nesting check
            ' passes. When a child's Finally runs, it sets the current scope back to this scope.
            If (m_objNextScope IsNot Nothing) Then

                ' in some cases, TxScopes are Disposed in the in the wrong order,
                ' its a sure sign that something has gone wrong and we have 
                ' orphaned TxScopes on the stack, so we dispose those as well
                m_objContext.CurrentScope = m_objNextScope
                m_objNextScope.Dispose()

            End If

            ' The nesting error is thrown only after orphaned child scopes were disposed; the
            ' Finally below still restores the current scope and closes connections.
            If (strDisposeError <> String.Empty) Then

                Throw New Exception(strDisposeError)
                '###########################################################################


            End If

        Finally
            ' Set the flag that this instance has been disposed.
            m_blnIsDisposed = True

            ' Each cleanup step sits in its own Try/Finally, so one failing step cannot skip the
            ' steps after it.
            Try
                ' Set the previous scope as the current scope
                m_objContext.CurrentScope = m_objPreviousScope

            Finally

                Try
                    If m_blnIsRootScope Then


                        ' Close unbinds each connection from this shared list, so index 0 moves to
                        ' the next connection until none is left.
                        While (m_aryConnections.Count > 0)

                            ' Close the open connections
                            m_aryConnections(0).Close()

                        End While

                        m_aryConnections.Clear()


                    End If

                Finally

                    ' Only the scope with no previous scope tears down the pool of the current
                    ' context and releases the context.
                    If (m_objPreviousScope Is Nothing) Then

                        Try
                            ' If this if the first scope in the stack, close all connections
                            ConnectionPool.Dispose() ' All connections are closed at this point

                        Finally
                            m_objContext.Dispose() ' Release this reference

                        End Try

                    End If

                End Try
            End Try
        End Try

    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    Public Sub New()
        Me.New(ConnectionScopeOption.Required)
    End Sub

    ''' <summary>
    ''' Makes the new scope current in the thread's or request's context. Scopes must be disposed in
    ''' reverse order of creation; otherwise disposal throws after cleanup.
    ''' </summary>
    Public Sub New(ByVal objScopeOption As ConnectionScopeOption)

        ' Creating a new connection scope in a certain context
        m_objContext = Context.Current

        ' Acquire an Unique ID for your scope
        m_intIdentifier = m_objContext.NextAvailableIdentifier

        ' Determine how you want to cope with an existing scope
        Select Case (objScopeOption)

            ' A Required scope created inside an existing one is a child and shares that scope's
            ' connections.
            Case ConnectionScopeOption.Required ' Create/Use an outermost connection scope

                ' If there is no current scope in the context, create one. 
                ' Else reuse the current scope
                If (m_objContext.CurrentScope Is Nothing) Then

                    ' Create a root connection scope if there is no current scope
                    m_blnIsRootScope = True

                End If

            Case ConnectionScopeOption.RequiresNew ' Force create outermost connection scope


                ' Create a brand new root connection scope for the current context
                m_blnIsRootScope = True


            ' Reached only for a value converted from an integer outside the enum.
            Case Else

                Throw New ArgumentOutOfRangeException("ConnectionScopeOption")

        End Select

        ' Set up list of connections & handle parent scope enrollment
        If (m_blnIsRootScope) Then

            ' Initial capacity of 5; the list grows past it as needed.
            m_aryConnections = New Generic.List(Of Connection)(5)

        Else

            ' If this is a child scope, make it a part of the current scope
            m_aryConnections = m_objContext.CurrentScope.m_aryConnections

        End If ' End if for m_blnIsRootScope setting

        ' This is enough to handle child scopes. All created child scopes share the
        ' current root scope's collection.

        ' Set up the previous and next scope
        m_objPreviousScope = m_objContext.CurrentScope

        ' Set the current scope's next scope to this instance
        If (m_objPreviousScope IsNot Nothing) Then m_objPreviousScope.m_objNextScope = Me

        ' Set the current scope to 'Me'
        m_objContext.CurrentScope = Me

    End Sub

    Public ReadOnly Property Identifier() As Integer
        Get
            Return m_intIdentifier
        End Get
    End Property


    Public ReadOnly Property Connections() As Generic.List(Of Connection)
        Get
            Return m_aryConnections
        End Get
    End Property


    ''' <summary>
    ''' Nothing when no connection scope is open in this thread or request.
    ''' </summary>
    Public Shared ReadOnly Property Current() As CnScope

        Get
            Return Context.Current.CurrentScope
        End Get

    End Property

    Friend Sub BindConnection(ByVal objConnection As Connection)

        ' Add the connection to the pool
        m_aryConnections.Add(objConnection)

    End Sub

    ''' <summary>
    ''' List.Remove drops the first match and does nothing when the connection is not in the list.
    ''' </summary>
    Friend Sub UnbindConnection(ByVal objConnection As Connection)

        ' Remove the connection from the pool
        m_aryConnections.Remove(objConnection)

    End Sub


    ''' <summary>
    ''' Holds the current scope and the identifier counter, one per thread outside a request and one
    ''' per HTTP request inside one.
    ''' </summary>
    Private Class Context

        ' A 'Context' object is held in a 'HttpContext' object when used in 
        ' an HTTP request;otherwise, it is held in thread-local storage.

        ' This key is used for the HttpContext approach
        Private Const CONTEXT_KEY As String = "~Melsabex.Transactions.CnScope.Context~"

        ' This static field is used for the thread-local storage approach
        <ThreadStatic()> _
        Private Shared m_objThreadSpecificContext As Context


        Private m_objCurrentScope As CnScope
        Private m_intLastIdentifier As Integer

        ''' <summary>
        ''' Outside a request, each thread gets its own Context on first use.
        ''' </summary>
        Public Shared ReadOnly Property Current() As Context

            Get

                ' Try to get a reference to the current HttpContext
                Dim objHttpContext As System.Web.HttpContext = _
                  System.Web.HttpContext.Current

                If (objHttpContext Is Nothing) Then

                    ' We are _not_ in an HTTP request. Store the 
                    ' Context in thread-local storage.
                    If (m_objThreadSpecificContext Is Nothing) Then _
                      m_objThreadSpecificContext = New Context()

                    ' Return the Context from thread-local storage
                    Return m_objThreadSpecificContext
                Else

                    ' We are in the context of an HTTP request; store
                    ' the Context in the HttpContext object.

                    ' Try to get the Context from the HttpContext
                    Dim objCurrentContext As Context = _
                      DirectCast(objHttpContext.Items(CONTEXT_KEY), Context)

                    If (objCurrentContext Is Nothing) Then

                        ' No Context currently exists in the HttpContext. 
                        ' Create a new one.
                        objCurrentContext = New Context()
                    End If

                    ' The item is written back on every read, so the same Context stays under the
                    ' key for the rest of the request.
                    If objHttpContext.Items.Contains(CONTEXT_KEY) Then

                        objHttpContext.Items(CONTEXT_KEY) = objCurrentContext

                    Else

                        objHttpContext.Items.Add(CONTEXT_KEY, objCurrentContext)

                    End If

                    ' Return the Context from the HttpContext
                    Return objCurrentContext

                End If


            End Get

        End Property

        Public Property CurrentScope() As CnScope

            Get
                Return m_objCurrentScope
            End Get

            Set(ByVal Value As CnScope)
                m_objCurrentScope = Value
            End Set

        End Property

        ''' <summary>
        ''' Each read increments the counter, so identifiers start at 1 and are unique only within
        ''' one context; reading the property twice uses up two values.
        ''' </summary>
        Public ReadOnly Property NextAvailableIdentifier() As Integer
            Get

                ' Increment last identifier
                m_intLastIdentifier += 1

                ' Return the current value
                Return m_intLastIdentifier

            End Get
        End Property

        ''' <summary>
        ''' Clears only the thread-static field; a Context stored in HttpContext.Items stays in
        ''' place.
        ''' </summary>
        Public Sub Dispose()

            m_objThreadSpecificContext = Nothing

        End Sub

    End Class

End Class
