' Least-recently-used order for CacheBase, kept in a fixed array with the oldest key at index 0
' and the newest at index m_intKeyCount - 1. An access moves a key to the end, a removal shifts
' later keys left, and eviction takes index 0.
Namespace Cache

Public Class LRUCache
    Inherits CacheBase

#Region " Declarations "

    Private m_aryKeys As Object()
    Private m_intKeyCount As Integer

#End Region

#Region " Constructors "

    Public Sub New(ByVal intCacheSize As Integer, ByVal dgtBackingStoreRead As CacheBackingStoreRead)
        MyBase.New(intCacheSize, dgtBackingStoreRead)
        ' Exactly intCacheSize slots are enough because CacheBase evicts before it calls OnAddKey.
        ReDim m_aryKeys(intCacheSize - 1)
        m_intKeyCount = 0
    End Sub

#End Region

#Region " Methods "

    Protected Overrides Function FirstRemovableKey() As Object
        Return m_aryKeys(0)
    End Function

    Protected Overrides Sub OnAddKey(ByVal objKey As Object)
        m_aryKeys(m_intKeyCount) = objKey
        m_intKeyCount += 1
    End Sub

    Protected Overrides Sub OnRemoveKey(ByVal objkey As Object)
        Dim intKeyIndex As Integer
        intKeyIndex = GetKeyIndex(objkey)
        If intKeyIndex >= 0 Then
            'Found the key in the queue, remove it
            For i As Integer = intKeyIndex + 1 To m_intKeyCount - 1
                m_aryKeys(i - 1) = m_aryKeys(i)
            Next
            m_intKeyCount -= 1
        End If
    End Sub

    ''' <summary>
    ''' Example with size 2 holding A, B: reading A gives B, A; loading C then evicts B and leaves
    ''' A, C.
    ''' </summary>
    Protected Overrides Sub OnAccessKey(ByVal objKey As Object)
        OnRemoveKey(objKey)
        OnAddKey(objKey)
    End Sub

    Private Function GetKeyIndex(ByVal objKey As Object) As Integer
        For intKeyIndex As Integer = 0 To m_intKeyCount - 1
            ' Keys are matched by equality, and the first match in order wins.
            If Object.Equals(m_aryKeys(intKeyIndex), objKey) Then
                Return intKeyIndex
            End If
        Next
        Return -1
    End Function

#End Region

End Class

End Namespace
