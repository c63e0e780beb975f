' Size-bounded read-through cache: the indexer returns a stored value, or loads a missing key from
' the backing-store delegate and stores it. The DictionaryBase hooks report each insert,
' overwrite, read, removal and clear to abstract hooks, and a subclass uses these to keep its own
' eviction order. Each new key first causes the keys the subclass names to be removed while the
' count exceeds the size.
Namespace Cache

Public MustInherit Class CacheBase
    Inherits System.Collections.DictionaryBase

#Region " Declarations "

    Protected m_intCacheSize As Integer
    Protected m_dgtBackingStoreRead As CacheBackingStoreRead

#End Region

#Region " Constructor "

    Protected Sub New(ByVal intCacheSize As Integer, ByVal dgtBackingStoreRead As CacheBackingStoreRead)

        If intCacheSize <= 0 Then
            Throw New ArgumentException("Value of [intCacheSize] must be greater than 0")
        End If

        If dgtBackingStoreRead Is Nothing Then
            Throw New ArgumentException("Value of [dgtBackingStoreRead] cannot be null")
        End If

        m_dgtBackingStoreRead = dgtBackingStoreRead
        m_intCacheSize = intCacheSize

    End Sub

#End Region

#Region " Properties "

    Default Public Overloads ReadOnly Property Item(ByVal objKey As Object) As Object
        Get
            If Dictionary.Contains(objKey) Then
                Return Dictionary(objKey)
            Else
                Dim objValue As Object = m_dgtBackingStoreRead(objKey)
                ' Storing through Dictionary rather than InnerHashtable raises OnSetComplete with
                ' a Nothing old value, and that routes the new key to OnNewKey.
                Dictionary(objKey) = objValue
                Return objValue
            End If
        End Get
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Runs before the entries are cleared, so every key can still be enumerated and the subclass
    ''' can forget all of them.
    ''' </summary>
    Protected Overrides Sub OnClear()
        For Each objKey As Object In Dictionary.Keys
            OnRemoveKey(objKey)
        Next
    End Sub

    Protected Overrides Sub OnInsertComplete(ByVal objKey As Object, ByVal objValue As Object)
        OnNewKey(objKey)
    End Sub

    Protected Overrides Sub OnRemoveComplete(ByVal objKey As Object, ByVal objValue As Object)
        OnRemoveKey(objKey)
    End Sub

    Protected Overrides Sub OnSetComplete(ByVal objKey As Object, ByVal objOldValue As Object, ByVal objNewValue As Object)
        If objOldValue Is Nothing Then
            OnNewKey(objKey)
        Else
            OnAccessKey(objKey)
        End If
    End Sub

    Protected Overrides Function OnGet(ByVal objKey As Object, ByVal objCurrentValue As Object) As Object
        'Object retrieved from cache
        If Dictionary.Contains(objKey) Then
            OnAccessKey(objKey)
        End If
        Return MyBase.OnGet(objKey, objCurrentValue)
    End Function

    Private Sub OnNewKey(ByVal objKey As Object)
        ' The count already includes the new entry, so with a size of 3 a fourth key evicts one.
        ' OnAddKey runs only after eviction, so the new key is never chosen for removal.
        While Dictionary.Count > m_intCacheSize
            Dictionary.Remove(FirstRemovableKey)
        End While
        OnAddKey(objKey)
    End Sub

    Protected MustOverride Function FirstRemovableKey() As Object
    Protected MustOverride Sub OnAddKey(ByVal objKey As Object)
    Protected MustOverride Sub OnRemoveKey(ByVal objKey As Object)
    Protected MustOverride Sub OnAccessKey(ByVal objKey As Object)

#End Region

End Class

End Namespace
