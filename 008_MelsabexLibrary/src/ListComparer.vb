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
            If Not right.Contains(left(i)) Then
                Return -1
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

End Class
