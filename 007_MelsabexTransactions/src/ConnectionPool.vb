Imports System.Collections.Generic
Imports System.Web


''' <summary>
''' Dictionary of open connections by key, one per thread outside a request and one per HTTP request
''' inside one. A connection string can have one unenlisted entry plus one entry per transaction.
''' </summary>
Public NotInheritable Class ConnectionPool

    ' A 'ConnectionPool' object is held in a 'HttpContext' object when used in 
    ' an HTTP request;otherwise, it is held in thread-local storage.

    ' This key is used for the HttpContext approach
    Private Const CONTEXT_KEY As String = "~Melsabex.Transactions.ConnectionPool~"

    ' This static field is used for the thread-local storage approach
    <ThreadStatic()> _
    Private Shared m_objThreadSpecificPool As ConnectionPool


    Private m_dicConnections As Generic.Dictionary(Of String, Connection)

    ''' <summary>
    ''' Initial capacity of 5; the dictionary grows as needed.
    ''' </summary>
    Private Sub New()

        m_dicConnections = _
          New Generic.Dictionary(Of String, Connection)(5)
    End Sub

    ''' <summary>
    ''' A live view of the dictionary: it changes as connections are added or removed, so it cannot
    ''' be enumerated while connections are being closed.
    ''' </summary>
    Public ReadOnly Property Connections() As _
      Dictionary(Of String, Connection).ValueCollection


        Get
            Return m_dicConnections.Values
        End Get
    End Property

    Public Function TryGetConnection(ByVal strConnectionKey As String, _
                                     ByRef objConnection As Connection) As Boolean
        Return m_dicConnections.TryGetValue(strConnectionKey, objConnection)

    End Function

    Public Function Contains(ByVal strConnectionKey As String) As Boolean

        Return m_dicConnections.ContainsKey(strConnectionKey)

    End Function

    ''' <summary>
    ''' Dictionary.Add throws ArgumentException when a connection is already pooled under the same
    ''' key.
    ''' </summary>
    Friend Sub Add(ByVal objConnection As Connection)


        With objConnection

            ' This is THE MOST IMPORTANT step
            m_dicConnections.Add(.Key, objConnection)

            ' When the connection gets enlisted in the
            ' transaction, the state is changed from Open (undistributed
            ' transaction) to Enlisted (distributed transaction), and so
            ' the Key should change from '<connection string>' to
            ' '<transaction id>~<connection string>'.
            ' Here the old key still remains in the hashtable. It can be 
            ' safely removed if it is different from the new one. It is possible
            ' that a connection is unenlisted from the distributed transaction,
            ' in which case this code paths will also be taken and the connection
            ' with the '<transaction key>~<connection string>' is removed from the 
            ' pool, which is the desired behavior.
            ' Please note that the old key can also be "" (empty). 
            ' The equality operator works on nothing, "" and a string which is not
            ' empty
            If .OldKey <> "" AndAlso .OldKey <> .Key Then

                ' After a key change, the entry under the old key would still point at this
                ' connection; removing it keeps one entry per connection.
                m_dicConnections.Remove(.OldKey)

            End If


        End With

    End Sub

    ''' <summary>
    ''' Removes by the current key; a key that is not present is ignored.
    ''' </summary>
    Friend Sub Remove(ByVal objConnection As Connection)
        m_dicConnections.Remove(objConnection.Key)
    End Sub


    ''' <summary>
    ''' Closes every pooled connection of the current context, then drops the thread-local pool so
    ''' the next use creates a new one.
    ''' </summary>
    Friend Shared Sub Dispose()


        ' Closes all connections when a connectionscope is disposed and
        ' it is the last connectionscope in the stack

        With (ConnectionPool.Current.m_dicConnections)


            If (.Count > 0) Then
                ' Copy this to the array. This is because 'Connection.Dispose' gets fired
                ' and it removes itself from the pool, so if we loop thru the hashtable,
                ' we don't know when it will end.
                Dim arrConnections(.Count - 1) As Connection
                ' Close removes entries from the dictionary, so the loop runs over a copy.
                .Values.CopyTo(arrConnections, 0)

                ' Loop thru the array and close each connection. The method Connection.Close
                ' will remove the connection from the current connection pool.
                Dim intIndex As Int16
                For intIndex = 0 To arrConnections.Length - 1 Step 1

                    ' calls connectionPool.Remove
                    arrConnections(intIndex).Close()

                Next intIndex


                ' Clear the hashtable
                .Clear()

            End If

        End With

        ' Release this reference
        m_objThreadSpecificPool = Nothing


    End Sub


    ''' <summary>
    ''' Same lookup as the connection scope context: thread-static outside a request,
    ''' HttpContext.Items inside one.
    ''' </summary>
    Public Shared ReadOnly Property Current() As ConnectionPool

        Get

            ' Try to get a reference to the current HttpContext
            Dim objHttpContext As HttpContext = HttpContext.Current

            If (objHttpContext Is Nothing) Then

                ' We are _not_ in an HTTP request. Store the 
                ' ThreadSpecificPool in thread-local storage.
                If (m_objThreadSpecificPool Is Nothing) Then

                    m_objThreadSpecificPool = New ConnectionPool()

                End If

                ' Return the ThreadSpecificPool from thread-local storage
                Return m_objThreadSpecificPool

            Else

                ' We are in the context of an HTTP request; store
                ' the pool in the HttpContext object.

                ' Try to get the pool from the HttpContext
                Dim objCurrentPool As ConnectionPool = _
                        DirectCast(objHttpContext.Items(CONTEXT_KEY), ConnectionPool)

                If (objCurrentPool Is Nothing) Then

                    ' No pool currently exists in the HttpContext. 
                    ' Create a new one.
                    objCurrentPool = New ConnectionPool()

                End If

                ' The item is written back on every read, so the same pool stays in place for the
                ' rest of the request.
                If objHttpContext.Items.Contains(CONTEXT_KEY) Then

                    objHttpContext.Items(CONTEXT_KEY) = objCurrentPool

                Else

                    objHttpContext.Items.Add(CONTEXT_KEY, objCurrentPool)

                End If


                ' Return the pool from the HttpContext
                Return objCurrentPool

            End If


        End Get

    End Property

End Class
