' Serializable structure pairing a Range with any value; ToString joins the range text and the
' value's converted text with an equals sign.
#Region " Imports "


#End Region

''' <summary>
''' Represents an item in a collection 
''' </summary>
<Serializable()> _
Public Structure RangeDictionaryItem

#Region " Data Members "

    Public Range As Range
    Public Value As [Object]

#End Region

#Region " New() "

    Public Sub New(ByVal objRange As Range, ByVal objValue As [Object])
        Range = objRange
        Value = objValue
    End Sub

#End Region

#Region " Methods "

    Public Overrides Function ToString() As String
        Return Range.ToString & "=" & System.Convert.ToString(Value)
    End Function

#End Region

End Structure
