' Manages each region's list of next destination locations through shared methods over the
' data-access layer. Insert calls Exists before the data-layer insert and rejects a region and
' location pair that is already present. The delete and fetch methods pass straight through.
Imports VS = Melsabex.Security.DA
Imports Melsabex.Transactions
Imports DA = Melsabex.RALDERIA.DA
Imports Melsabex.Library

Public Class NextDestinationLocation

#Region "Operations"

	Public Shared Function Insert(ByVal intRegionID As Integer, ByVal intDestinationLocationID As Integer) As Integer

		'A location can only be used once in the list
		If Exists(intRegionID, intDestinationLocationID) Then
			' A duplicate pair stops here, before the data layer is called, so nothing is written
			' for it.
			Throw New ValidationException("Destination location already exists for the selected Region.")
		End If

		Return DA.NextDestinationLocation.Insert(intRegionID, intDestinationLocationID)

	End Function
	Public Shared Function Delete(ByVal intRegionID As Integer, ByVal intDestinationLocationID As Integer) As Integer

		Return DA.NextDestinationLocation.Delete(intRegionID, intDestinationLocationID)

	End Function
	''' <summary>
	''' Fetch is keyed on the region and FetchByLocation on a location ID. Both return the data
	''' layer's DataSet as it comes.
	''' </summary>
	Public Shared Function Fetch(ByVal intRegionID As Integer) As DataSet

		Return DA.NextDestinationLocation.Fetch(intRegionID)

	End Function
	Public Shared Function FetchByLocation(ByVal intLocationID As Integer) As DataSet

		Return DA.NextDestinationLocation.FetchByLocation(intLocationID)

	End Function
	Public Shared Function Exists(ByVal intRegionID As Integer, ByVal intDestinationLocationID As Integer) As Boolean

		Return DA.NextDestinationLocation.Exists(intRegionID, intDestinationLocationID)

	End Function

#End Region

End Class
