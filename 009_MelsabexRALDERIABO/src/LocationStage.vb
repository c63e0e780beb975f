' Passes location stage updates and inserts straight to the data-access layer and returns its
' integer result unchanged. Nothing is validated and no transaction scope is opened here.
Imports DA = Melsabex.RALDERIA.DA

Public Class LocationStage

#Region " Public Methods "

	Public Function Update(ByVal intLocationStageID As Integer, ByVal intLocationID As Integer, _
	  ByVal strDescription As String, ByVal strStageNumber As String, ByVal intTaktTime As Integer) As Integer

		Return DA.LocationStage.Update(intLocationStageID, intLocationID, strDescription, strStageNumber, intTaktTime)

	End Function
	Public Function Insert(ByVal intLocationID As Integer, ByVal strDescription As String, _
	  ByVal strStageNumber As String, ByVal intTaktTime As Integer) As Integer

		Return DA.LocationStage.Insert(intLocationID, strDescription, strStageNumber, intTaktTime)

	End Function

#End Region

End Class
