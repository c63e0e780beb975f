''' <summary>
''' Name and value pair; SetXmlChildElements treats Name as an element path.
''' </summary>
Public Structure PairSO
   Public Name As String
   Public Value As Object
   Public Sub New(ByVal strName As String, ByVal objVal As Object)
      Name = strName
      Value = objVal
   End Sub
End Structure
