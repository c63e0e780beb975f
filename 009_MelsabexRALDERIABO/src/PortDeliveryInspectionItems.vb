' Passes inspection item inserts and updates to the data-access layer and returns its integer
' result. Begin and end dates travel as strings, so their parsing and format are left to that
' layer.
Imports DA = Melsabex.RALDERIA.DA

Public Class PortDeliveryInspectionItems

#Region "Methods"
	Public Function Update(ByVal intPortDeliveryInspectionItemID As Integer, _
	  ByVal strDescription As String, ByVal intManufacturerID As Integer, ByVal strBeginDate As String, _
	  ByVal strEndDate As String) As Integer

		Return DA.PortDeliveryInspectionItems.Update(intPortDeliveryInspectionItemID, strDescription, intManufacturerID, strBeginDate, strEndDate)

	End Function
	Public Function Insert(ByVal strDescription As String, ByVal intManufacturerID As Integer, ByVal strBeginDate As String, _
	  ByVal strEndDate As String) As Integer

		Return DA.PortDeliveryInspectionItems.Insert(strDescription, intManufacturerID, strBeginDate, strEndDate)

	End Function

#End Region

End Class
