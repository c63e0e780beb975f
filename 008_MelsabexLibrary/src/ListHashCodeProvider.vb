Imports System.Collections

Public Class ListHashCodeProvider
    Implements IHashCodeProvider

    ''' <summary>
    ''' Sums the items' hash codes in a Long, skipping Nothing items, so lists holding equal items
    ''' in any order hash alike; an argument that isn't an IList throws.
    ''' </summary>
    Public Function GetHashCode(ByVal obj As Object) As Integer Implements System.Collections.IHashCodeProvider.GetHashCode

        Dim list As IList = Nothing
        If (TypeOf obj Is IList) Then
            list = CType(obj, IList)
        Else
            Throw New Exception("This class only provides hash codes " & _
                                "for objects that implement IList")
        End If


        Dim hash As Long = 0
        For i As Integer = 0 To list.Count - 1
            If list(i) IsNot Nothing Then hash += list(i).GetHashCode()
        Next

        ' convert to valid Integer32
        If (hash > Integer.MaxValue) Then
            Return CInt(hash Mod Integer.MaxValue)
        ElseIf (hash < Integer.MinValue) Then
            Return CInt(hash Mod Integer.MinValue)
        Else
            Return CInt(hash)
        End If

    End Function

End Class
