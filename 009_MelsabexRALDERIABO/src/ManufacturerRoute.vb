' Forwards manufacturer route saves and route-code diversion inserts to the data-access layer and
' returns its string result unchanged. No checks are made at this level.
Imports DA = Melsabex.RALDERIA.DA

Public Class ManufacturerRoute

#Region "Public Methods"

	''' <summary>
	''' Overridable, so a subclass can change how a route is saved. Both the new and the old
	''' yard-diverted and diverted-intermediate location IDs are passed, so the data layer gets both
	''' sets of values.
	''' </summary>
	Public Overridable Function Save(ByVal strRouteCode As String, ByVal intPlantID As Integer, _
	 ByVal intIntermediateLocationID As Integer, ByVal intFinalLocationID As Integer, ByVal intYardDivertedLocationID As Integer, ByVal intDivertedIntermediateLocationID As Integer, ByVal blnActive As Boolean, ByVal intManufacturerID As Integer, ByVal intManufacturerRouteID As Integer, ByVal intOldYardDivertedID As Integer, ByVal intOldDivertedIntermediateLocationID As Integer) As String

		Return DA.ManufacturerRoute.Save(strRouteCode, intPlantID, intIntermediateLocationID, intFinalLocationID, intYardDivertedLocationID, intDivertedIntermediateLocationID, blnActive, intManufacturerID, intManufacturerRouteID, intOldYardDivertedID, intOldDivertedIntermediateLocationID)

	End Function

	''' <summary>
	''' Location, manufacturer and plant IDs arrive as strings, and their format is left to the data
	''' layer.
	''' </summary>
	Public Function InsertRouteCodeDiversion(ByVal strLocationIDs As String, ByVal intDivertedIntermediateLocationID As Integer, ByVal strManufacturerIDs As String, ByVal strPlantIDs As String) As String

		Return DA.ManufacturerRoute.InsertRouteCodeDiversion(strLocationIDs, intDivertedIntermediateLocationID, strManufacturerIDs, strPlantIDs)

	End Function
#End Region

End Class
