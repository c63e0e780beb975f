''' <summary>
''' A list of PrebayRule objects that adds nothing beyond the list itself.
''' </summary>
Public Class PrebayRules
	Inherits List(Of PrebayRule)

	Public Sub New()

	End Sub

End Class
