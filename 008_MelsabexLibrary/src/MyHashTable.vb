Imports System.Collections

Public Class MyHashTable
    Inherits Hashtable

    ''' <summary>
    ''' Overwrites the value of an existing key instead of throwing, so adding a duplicate key keeps
    ''' only the latest value.
    ''' </summary>
    Public Overrides Sub Add(ByVal key As Object, ByVal value As Object)

        If MyBase.ContainsKey(key) Then
            MyBase.Item(key) = value
        Else
            MyBase.Add(key, value)
        End If

    End Sub


End Class
