' A bay list whose Contains matches by bay ID rather than by reference, with a MaxPriority
' property for the highest priority.
Imports System.Collections.Generic
Imports System.Linq

Public Class ParkZoneRowBays
	Inherits System.Collections.Generic.List(Of ParkZoneRowBay)

	Public Function Contains(ByRef objParkZoneRowBay As ParkZoneRowBay) As Boolean
		For Each objBay As BO.ParkZoneRowBay In Me
			If objBay.ID.CompareTo(objParkZoneRowBay.ID) = 0 Then
				Return True
			End If
		Next
		Return False
	End Function

	Public ReadOnly Property MaxPriority() As Integer
		Get
			' Sorting descending and taking the first gives the maximum, and an empty list returns
			' 0 so First never runs on no items.
			If Not IsNothing(Me) AndAlso Me.Count <> 0 Then
				Return ((From Bay In Me Select Bay.Priority).OrderByDescending(Function(Priority) Priority)).First()
			Else
				Return 0
			End If
		End Get
	End Property
End Class
