Imports System.Collections

Public Class ListComparer
    Implements IComparer

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare

        ' ignores nothing case
        Dim left As IList = Nothing
        If (TypeOf x Is IList) Then _
            left = CType(x, IList)
        Dim right As IList = Nothing
        If (TypeOf y Is IList) Then _
            right = CType(y, IList)

        If left Is Nothing Or right Is Nothing Then
            Throw New Exception("This comparer only compares objects " & _
                                "that implement " & GetType(IList).FullName())
        End If

        If left.Count < right.Count Then
            Return -1
        End If
        If left.Count > right.Count Then
            Return 1
        End If

        ' if we get to here, then counts are same

        ' first pass, find if left has something different in right
        For i As Integer = 0 To left.Count - 1
            Dim inLeft As Integer = CountOf(left, left(i))
            Dim inRight As Integer = CountOf(right, left(i))
            If inRight < inLeft Then
                Return -1
            End If
            If inRight > inLeft Then
                Return 1
            End If
        Next

        ' second pass, find if right has something different in left
        For i As Integer = 0 To right.Count - 1
            If Not left.Contains(right(i)) Then
                Return 1
            End If
        Next

        ' if got to here, lists are same
        Return 0
    End Function

    Private Shared Function CountOf(ByVal list As IList, ByVal item As Object) As Integer
        Dim n As Integer = 0
        For Each o As Object In list
            If Object.Equals(o, item) Then n += 1
        Next
        Return n
    End Function

End Class
