' Holds one bay within a park zone row: its vehicle, order, status and parent row. It is built
' either from a row of a "ParkZoneRowBay" table or from a few constructor arguments. Shared
' methods pass straight through to DA.ParkZoneRowBay. Each write runs inside a TxScope that is
' completed only after the data call returns. Delete first refetches the bay and throws unless it
' reads as empty, meaning vehicle 0 and status 1. AcceptVehicle writes status 3, which
' IsAbleToAcceptVehicle then rejects.
Imports System.Transactions
Imports Melsabex.RALDERIA.DA
Imports Melsabex.Library
Imports Melsabex.Transactions

Partial Public Class ParkZoneRowBay

#Region " Fields "
	Private m_intParkZoneRowBayID As Integer
	''' <summary>
	''' The constructor taking only an ID leaves this Nothing. The ParkZoneRow property creates one
	''' on first read, but members that use the field directly do not.
	''' </summary>
	Private m_objParkZoneRow As ParkZoneRow
	Private m_strBay As String
	Private m_intVehicleLocationID As Integer
	Private m_intPriority As Integer
	Private m_intOrder As Integer
	Private m_blnActive As Boolean
	Private m_blnBlocked As Boolean
	Private m_strLotGroupName As String
	Private m_dtmCreateDate As Date
	Private m_intParkZoneRowBayStatusID As Integer
	Private m_strParkZoneRowBayStatus As String
	''' <summary>
	''' An explicit location that takes precedence over the "row bay" text that BayLocation
	''' otherwise composes.
	''' </summary>
	Private m_strParkZoneBayLocation As String
#End Region

#Region " Properties "
	Public Property ID() As Integer
		Get
			Return m_intParkZoneRowBayID
		End Get
		Set(ByVal value As Integer)
			m_intParkZoneRowBayID = value
		End Set
	End Property
	Public Property ParkZoneRow() As ParkZoneRow
		Get
			' Reading the property never returns Nothing; it creates and stores an empty row
			' instead, so even a read changes state.
			If IsNothing(m_objParkZoneRow) Then
				m_objParkZoneRow = New ParkZoneRow()
			End If
			Return m_objParkZoneRow
		End Get
		Set(ByVal value As ParkZoneRow)
			m_objParkZoneRow = value
		End Set
	End Property
	Public Property Name() As String
		Get
			Return m_strBay
		End Get
		Set(ByVal value As String)
			m_strBay = value
		End Set
	End Property
	Public Property VehicleLocationID() As Integer
		Get
			Return m_intVehicleLocationID
		End Get
		Set(ByVal value As Integer)
			m_intVehicleLocationID = value
		End Set
	End Property
	Public Property Priority() As Integer
		Get
			Return m_intPriority
		End Get
		Set(ByVal value As Integer)
			m_intPriority = value
		End Set
	End Property
	Public Property [Order]() As Integer
		Get
			Return m_intOrder
		End Get
		Set(ByVal value As Integer)
			m_intOrder = value
		End Set
	End Property
	Public Property Active() As Boolean
		Get
			Return m_blnActive
		End Get
		Set(ByVal value As Boolean)
			m_blnActive = value
		End Set
	End Property
	Public Property Blocked() As Boolean
		Get
			Return m_blnBlocked
		End Get
		Set(ByVal value As Boolean)
			m_blnBlocked = value
		End Set
	End Property
	Public Property LotGroupName() As String
		Get
			Return m_strLotGroupName
		End Get
		Set(ByVal value As String)
			m_strLotGroupName = value
		End Set
	End Property
	Public Property CreateDate() As Date
		Get
			Return m_dtmCreateDate
		End Get
		Set(ByVal value As Date)
			m_dtmCreateDate = value
		End Set
	End Property
	Public Property StatusID() As Integer
		Get
			Return m_intParkZoneRowBayStatusID
		End Get
		Set(ByVal value As Integer)
			m_intParkZoneRowBayStatusID = value
		End Set
	End Property
	Public Property Status() As String
		Get
			Return m_strParkZoneRowBayStatus
		End Get
		Set(ByVal value As String)
			m_strParkZoneRowBayStatus = value
		End Set
	End Property
	''' <summary>
	''' Provides access for the Bay in relation to a Vehicle. m_strParkZoneBayLocation is used for retrieving the vehicle's bay. 
	''' </summary>
	Public Property BayLocation() As String
		Get
			Const strFormat As String = "{0} {1}"
			' Nothing and "" both fall through to composing the text from the row name and the bay
			' name.
			If IsNothing(m_strParkZoneBayLocation) OrElse m_strParkZoneBayLocation.Length() = 0 Then
				Dim strBayLocation As String = String.Format(strFormat, Me.ParkZoneRow().Name, Me.Name)
				' A format with two empty arguments yields " " (length 1), so a result of length 1
				' means both names were empty and String.Empty is returned. For example, row "A"
				' and bay "12" give "A 12" (length 4), which is returned. Row "" and bay "5" give
				' " 5" (length 2), which is returned with its leading space.
				Return If(strBayLocation.Length() > String.Format(strFormat, Nothing, Nothing).Length(), strBayLocation, String.Empty)
			Else
				Return m_strParkZoneBayLocation
			End If
		End Get
		Set(ByVal value As String)
			' Setting "" or Nothing switches the getter back to composing from the row and bay
			' names.
			m_strParkZoneBayLocation = value
		End Set
	End Property
#End Region

#Region " Constructors "
	''' <summary>
	''' Every other constructor except New(Integer) chains here, so m_objParkZoneRow is set before
	''' they touch it.
	''' </summary>
	Public Sub New()
		m_objParkZoneRow = New ParkZoneRow()
	End Sub
	''' <summary>
	''' Does not chain to New(), so m_objParkZoneRow stays Nothing here.
	''' </summary>
	Public Sub New(ByVal intParkZoneRowBayID As Integer)
		m_intParkZoneRowBayID = intParkZoneRowBayID
	End Sub
	Public Sub New(ByVal intParkZoneRowBayID As Integer, ByVal intPriority As Integer)
		Me.New()
		m_intParkZoneRowBayID = intParkZoneRowBayID
		m_intPriority = intPriority
	End Sub
	''' <summary>
	''' The String second parameter is what separates this overload from New(Integer, Integer). It
	''' fills exactly what IsValidMinimum checks: the zone ID and a bay location.
	''' </summary>
	Public Sub New(ByVal intParkZoneID As Integer, ByVal strBayLocation As String)
		Me.New
		m_objParkZoneRow.ParkZone.ID = intParkZoneID
		m_strParkZoneBayLocation = strBayLocation
	End Sub
	Public Sub New(ByRef dstSource As DataSet)
		' Passing Nothing for the row makes the main constructor build the parent row from the
		' same DataRow's columns. Row index 0 is read.
		Me.New(Nothing, dstSource, 0)
	End Sub
	Public Sub New(ByRef dstSource As DataSet, ByVal intRowIndex As Integer)
		Me.New(Nothing, dstSource, intRowIndex)
	End Sub
	Public Sub New(ByRef objParkZoneRow As ParkZoneRow, _
	  ByRef dstSource As DataSet, ByVal intRowIndex As Integer)
		Me.New()
		' The table name is required. The row index is not checked, so an out-of-range index or an
		' empty table throws from Rows().
		If dstSource.Tables.Contains("ParkZoneRowBay") = False Then Throw New InvalidOperationException("Incorrect Table configuration.")
		Dim drwRowBay As DataRow = dstSource.Tables("ParkZoneRowBay").Rows(intRowIndex)
		With drwRowBay
			m_intParkZoneRowBayID = If(.Item("fdParkZoneRowBayID"), Nothing)
			m_strBay = .Item("fdBay").ToString()
			' DBNull becomes Nothing, which is 0 for an Integer. IsEmpty and IsAbleToAcceptVehicle
			' read 0 as "no vehicle".
			m_intVehicleLocationID = If(IsDBNull(.Item("fdVehicleLocationID")), Nothing, .Item("fdVehicleLocationID"))
			' ToString turns DBNull into "" and Val("") gives 0, so a missing order reads as 0.
			m_intOrder = Val(.Item("fdOrder").ToString())
			' A null flag reads as False rather than throwing.
			m_blnActive = If(IsDBNull(.Item("fdActive")), False, .Item("fdActive"))
			m_blnBlocked = If(IsDBNull(.Item("fdBlocked")), False, .Item("fdBlocked"))
			m_strLotGroupName = .Item("fdLotGroupName").ToString()
			m_dtmCreateDate = .Item("fdCreateDate").ToString()
			m_intParkZoneRowBayStatusID = .Item("fdParkZoneRowBayStatusID")
			m_strParkZoneRowBayStatus = .Item("fdParkZoneRowBayStatusDescription").ToString()
			' Without a supplied row, the parent row and its zone come from joined columns of this
			' same record. With one, the caller's instance is shared, so every bay built with it
			' points at that one object.
			If IsNothing(objParkZoneRow) Then
				m_objParkZoneRow = New ParkZoneRow
				With m_objParkZoneRow
					.ID = drwRowBay.Item("fdParkZoneRowID")
					.Name = drwRowBay.Item("fdRow").ToString
					.ParkZone = New ParkZone
					.ParkZone.ID = drwRowBay.Item("fdParkZoneID")
					.TypeID = drwRowBay.Item("fdParkZoneRowTypeID")
					.Type = drwRowBay.Item("fdParkZoneRowTypeDescription")
					' Val tolerates a null LoadID and yields 0.
					.LoadID = Val(drwRowBay.Item("fdLoadID").ToString())
				End With
			Else
				m_objParkZoneRow = objParkZoneRow
			End If

			' The priority column is optional in the result set. When it is absent, Priority stays
			' 0.
			If .Table.Columns.Contains("fdPriority") Then
				m_intPriority = Val(.Item("fdPriority").ToString())
			End If
		End With
	End Sub

	Public Shared Function FetchNew(ByVal intParkZoneRowBayID As Integer) As ParkZoneRowBay
		' The constructor copies values out of the DataSet, so the returned bay is still usable
		' after the Using disposes it.
		Using dstCopy As DataSet = Fetch(intParkZoneRowBayID)
			If dstCopy.Tables.Contains("ParkZoneRowBay") = True Then
				Return New ParkZoneRowBay(dstCopy)
			Else
				' A missing table gives a blank bay: ID 0, vehicle 0, status 0.
				Return New ParkZoneRowBay
			End If
		End Using
	End Function

#End Region

#Region " Methods "
	Public Function Delete() As Integer
		' Routes through the shared Delete, so the same emptiness check and exception apply.
		Return Delete(Me.ID)
	End Function
	Public Function IsValidMinimum() As Boolean
		' The second alternative already covers the first, so the result ignores ID. It is True
		' whenever BayLocation is non-blank and the zone ID is positive; for example, ID 0,
		' location "A 12" and zone 5 give True.
		Return (Me.ID > 0 AndAlso BayLocation.Trim().Length() > 0 AndAlso m_objParkZoneRow.ParkZone.ID > 0) OrElse (BayLocation.Trim().Length() > 0 AndAlso m_objParkZoneRow.ParkZone.ID > 0)
	End Function
	Public Function IsEmpty() As Boolean
		' Status 1 is the value Insert assigns by default. A bay with no vehicle but any other
		' status is not empty; for example, vehicle 0 with status 2 gives False.
		Return m_intVehicleLocationID = 0 AndAlso m_intParkZoneRowBayStatusID = 1
	End Function
	Public Function IsAbleToAcceptVehicle() As Boolean
		' Looser than IsEmpty: vehicle 0 with status 2 can accept (True) even though IsEmpty is
		' False. Status 3, which AcceptVehicle writes, always gives False.
		Return (m_intVehicleLocationID = 0 AndAlso Not m_intParkZoneRowBayStatusID = 3)
	End Function
	Public Function Empty() As Integer
		Using tx As New TxScope(TransactionScopeOption.Required)
			' Keyed by this bay's ID, unlike the shared EmptyBay, which is keyed by vehicle
			' location.
			Empty = DA.ParkZoneRowBay.Empty(m_intParkZoneRowBayID)
			' Reached only if the data call returns normally, so an exception skips Complete.
			tx.Complete()
		End Using
	End Function
#End Region

#Region "  Shared Methods   "
	Public Shared Function Insert(ByVal intParkZoneRowID As Integer, ByVal strBay As String, ByVal intVehicleLocationID As Integer, ByVal intOrder As Integer, ByVal blnActive As Boolean, ByVal blnBlocked As Boolean, ByVal strLotGroupName As String) As Integer
		' Defaults the status to 1, the status IsEmpty requires, so a new bay with vehicle 0
		' counts as empty and can be deleted.
		Return Insert(intParkZoneRowID, strBay, intVehicleLocationID, intOrder, blnActive, blnBlocked, strLotGroupName, 1)
	End Function
	Public Shared Function Insert(ByVal intParkZoneRowID As Integer, ByVal strBay As String, ByVal intVehicleLocationID As Integer, ByVal intOrder As Integer, ByVal blnActive As Boolean, ByVal blnBlocked As Boolean, ByVal strLotGroupName As String, ByVal intParkZoneRowBayStatusID As Integer) As Integer
		Using tx As New TxScope(TransactionScopeOption.Required)
			Insert = DA.ParkZoneRowBay.Insert(intParkZoneRowID, strBay, intVehicleLocationID, intOrder, blnActive, blnBlocked, strLotGroupName, intParkZoneRowBayStatusID)
			tx.Complete()
		End Using
	End Function

	Public Shared Function Update(ByVal intParkZoneRowBayID As Integer, ByVal intParkZoneRowID As Integer, ByVal strBay As String, ByVal intVehicleLocationID As Integer, ByVal intOrder As Integer, ByVal blnActive As Boolean, ByVal blnBlocked As Boolean, ByVal strLotGroupName As String) As Integer
		' Unlike Insert's default of 1, this overload passes status 0 to the data layer.
		Return Update(intParkZoneRowBayID, intParkZoneRowID, strBay, intVehicleLocationID, intOrder, blnActive, blnBlocked, strLotGroupName, 0)
	End Function
	Public Shared Function Update(ByVal intParkZoneRowBayID As Integer, ByVal intParkZoneRowID As Integer, ByVal strBay As String, ByVal intVehicleLocationID As Integer, ByVal intOrder As Integer, ByVal blnActive As Boolean, ByVal blnBlocked As Boolean, ByVal strLotGroupName As String, ByVal intParkZoneRowBayStatusID As Integer) As Integer
		' IsValidForUpdate returns True for every ID, so this always reaches the data call. Were
		' it False, the function would return the Integer default 0.
		If IsValidForUpdate(intParkZoneRowBayID) = True Then
			Using tx As New TxScope(TransactionScopeOption.Required)
				Update = DA.ParkZoneRowBay.Update(intParkZoneRowBayID, intParkZoneRowID, strBay, intVehicleLocationID, intOrder, blnActive, blnBlocked, strLotGroupName, intParkZoneRowBayStatusID)
				tx.Complete()
			End Using
		End If
	End Function

	Public Shared Function Delete(ByVal intParkZoneRowBayID As Integer) As Integer
		' IsValidForDelete either returns True or throws, so no path skips the delete silently.
		' The check runs before the transaction scope opens.
		If IsValidForDelete(intParkZoneRowBayID) = True Then
			Using tx As New TxScope(TransactionScopeOption.Required)
				Delete = DA.ParkZoneRowBay.Delete(intParkZoneRowBayID)
				tx.Complete()
			End Using
		End If
	End Function

	Public Shared Function IsValidForUpdate(ByVal intParkZoneRowBayID As Integer) As Boolean
		Return True
	End Function
	Public Shared Function IsValidForDelete(ByVal intParkZoneRowBayID As Integer) As Boolean
		' Refetches from the store rather than trusting a caller's copy. An unknown ID yields the
		' blank bay (status 0), which fails IsEmpty and throws with ID 0.
		Dim objRowBay As ParkZoneRowBay = FetchNew(intParkZoneRowBayID)
		If objRowBay.IsEmpty Then
			IsValidForDelete = True
		Else
			' For example, bay "12" with ID 7 gives "Delete failed. Park Zone Row Bay 12 (ID 7) is
			' not empty or is currently reserved and cannot be deleted."
			Throw New ValidationException( _
				String.Format("{0} failed. Park Zone Row Bay {1} (ID {2}) is not empty " & _
				  "or is currently reserved and cannot be deleted.", "Delete", objRowBay.Name, objRowBay.ID))
		End If
	End Function

	''' <summary>
	''' Inserts a new bay for the given row.
	''' </summary>
	Public Shared Function InsertODS(ByVal fdParkZoneRowID As Integer, ByVal fdBay As String, ByVal fdVehicleLocationID As Integer, ByVal fdOrder As Integer, ByVal fdActive As Boolean, ByVal fdBlocked As Boolean, ByVal fdLotGroupName As String) As Integer
		' Goes through the seven-argument Insert, so the new bay gets status 1.
		Return Insert(fdParkZoneRowID, fdBay, fdVehicleLocationID, fdOrder, fdActive, fdBlocked, fdLotGroupName)
	End Function

	Public Shared Function UpdateODS(ByVal fdParkZoneRowBayID As Integer, ByVal fdParkZoneRowID As Integer, ByVal fdBay As String, ByVal fdVehicleLocationID As Integer, ByVal fdOrder As Integer, ByVal fdActive As Boolean, ByVal fdBlocked As Boolean, ByVal fdLotGroupName As String) As Integer
		' Goes through the eight-argument Update, so the data layer receives status 0.
		Return Update(fdParkZoneRowBayID, fdParkZoneRowID, fdBay, fdVehicleLocationID, fdOrder, fdActive, fdBlocked, fdLotGroupName)
	End Function

	Public Shared Function DeleteODS(ByVal fdParkZoneRowBayID As Integer) As Integer
		' The same emptiness check applies; a bay that is not empty raises ValidationException.
		Return Delete(fdParkZoneRowBayID)
	End Function

	Public Shared Function Fetch(ByVal intParkZoneRowBayID As Integer) As DataSet
		' FetchNew depends on this overload returning a DataSet it can dispose.
		Return DA.ParkZoneRowBay.Fetch(intParkZoneRowBayID, ResultSetType.DataSet)
	End Function
	Public Shared Function Fetch(ByVal intParkZoneRowBayID As Integer, ByVal rstResultSetType As ResultSetType) As Object
		' The result's shape depends on rstResultSetType, so callers must cast the Object
		' themselves.
		Return DA.ParkZoneRowBay.Fetch(intParkZoneRowBayID, rstResultSetType)
	End Function

	Public Shared Function FetchByParkZoneRowID(ByVal intParkZoneRowID As Integer, ByVal rstResultSetType As ResultSetType) As Object
		Return DA.ParkZoneRowBay.FetchByParkZoneRowID(intParkZoneRowID, rstResultSetType)
	End Function
	Public Shared Function FetchByParkZoneRowID(ByVal intParkZoneRowID As Integer) As DataSet
		Return DA.ParkZoneRowBay.FetchByParkZoneRowID(intParkZoneRowID, ResultSetType.DataSet)
	End Function
	Public Shared Function FetchByParkZoneID(ByVal intParkZoneID As Integer) As DataSet
		Return DA.ParkZoneRowBay.FetchByParkZoneID(intParkZoneID, ResultSetType.DataSet)
	End Function
	Public Shared Function FetchByParkZoneIDAndParkZoneRowID(ByVal intParkZoneID As Integer, ByVal intRowID As Integer) As DataSet
		Return DA.ParkZoneRowBay.FetchByParkZoneIDAndRowID(intParkZoneID, intRowID, ResultSetType.DataSet)
	End Function
	Public Shared Function FetchByPrebayRuleID(ByVal intPrebayRuleID As Integer) As DataSet
		Return DA.ParkZoneRowBay.FetchByPrebayRuleID(intPrebayRuleID, ResultSetType.DataSet)
	End Function
	Public Shared Function FetchByPrebayRuleIDAndParkZoneRowID(ByVal intPrebayRuleID As Integer, ByVal intRowID As Integer) As DataSet
		Return DA.ParkZoneRowBay.FetchByPrebayRuleIDAndRowID(intPrebayRuleID, intRowID, ResultSetType.DataSet)
	End Function
	Public Shared Function FetchByPrebayRuleIDAndParkZoneID(ByVal intPrebayRuleID As Integer, ByVal intParkZoneID As Integer) As DataSet
		Return DA.ParkZoneRowBay.FetchByPrebayRuleIDAndParkZoneID(intPrebayRuleID, intParkZoneID, ResultSetType.DataSet)
	End Function
	Public Shared Function FetchBayCountsByLocationID(ByVal intLocationID As Integer) As DataSet
		Return DA.ParkZoneRowBay.FetchBayCountsByLocationID(intLocationID, ResultSetType.DataSet)
	End Function
	Public Shared Function AcceptVehicle(ByVal intParkZoneRowBayID As Integer, ByVal intVehicleLocationID As Integer) As Integer
		Using tx As New TxScope(TransactionScopeOption.Required)
			' Uses a three-argument data call that sets the vehicle and status 3 together. It does
			' not call IsAbleToAcceptVehicle, so callers must check it first.
			AcceptVehicle = DA.ParkZoneRowBay.Update(intParkZoneRowBayID, intVehicleLocationID, 3)
			tx.Complete()
		End Using
	End Function
	Public Shared Function EmptyBay(ByVal intVehicleLocationID As Integer) As Integer
		Using tx As New TxScope(TransactionScopeOption.Required)
			' Clears by vehicle location rather than by bay ID, so the caller does not need the
			' bay.
			EmptyBay = DA.ParkZoneRowBay.EmptyByVehicleLocationID(intVehicleLocationID)
			tx.Complete()
		End Using
	End Function
#End Region

End Class
