' Replaces the inspection-item links for one location stage and manufacturer inside one TxScope
' block. The stage's existing links for that manufacturer are deleted, then one link is inserted
' for each selected item.
Imports System.Transactions
Imports Melsabex.Transactions
Imports DA = Melsabex.RALDERIA.DA
Imports VRL = Melsabex.Library

Public Class LocationStagePortDeliveryInspectionItemXref

#Region " Private Constants "
	Private Const APP_RALDERIA As String = "RALDERIA"
#End Region

#Region "Public Methods"

	Public Function Update(ByVal intLocationStageID As Integer, ByVal intManufacturerID As Integer, ByVal colSelectedItems As Collection) As Integer

		Using objTx As New TxScope()
			' Deleting first means an item left out of colSelectedItems loses its link, and an
			' empty collection clears them all.
			DA.LocationStagePortDeliveryInspectionItemXref.DeleteByLocationStageManufacturerID(intLocationStageID, intManufacturerID)
			For Each NewPortDeliveryInspectionItemID In colSelectedItems
				DA.LocationStagePortDeliveryInspectionItemXref.Insert(intLocationStageID, NewPortDeliveryInspectionItemID)
			Next
			' Complete is reached only after the delete and every insert have returned without
			' throwing.
			objTx.Complete()
		End Using

		' The result is always 0 and carries no count.
		Return 0

	End Function


#End Region


End Class
