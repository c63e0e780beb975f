' Represents one park zone row: its load, type, order and bay counts, its parent zone and its
' child bays. It also wraps the data layer's row operations. Objects are built from the DataSet
' returned by Fetch, which needs a ParkZoneRow table and may add a ParkZoneRowBay table joined by
' the ParkZoneRow_ParkZoneRowBay relation. FetchNew ties the two together. Inserts, updates and
' deletes run inside TxScope blocks, and the row-with-bays insert wraps the simpler insert in its
' own scope. Delete reloads the row first and refuses one that holds a load or has full bays.
Imports Melsabex.Library
Imports Melsabex.Transactions

Partial Public Class ParkZoneRow

#Region "Members"
	Private m_intParkZoneRowID As Integer
	Private m_strRow As String
	Private m_objParkZone As ParkZone
	Private m_blnActive As Boolean
	''' <summary>
	''' 0 stands for no load, because the DataSet constructor stores 0 for a null fdLoadID and
	''' Delete tests against 0.
	''' </summary>
	Private m_intLoadID As Integer
	Private m_intParkZoneRowTypeID As Integer
	Private m_strParkZoneRowTypeDescription As String
	Private m_intOrder As Integer
	Private m_dtmCreateDate As Date
	Private m_dtmModifyDate As Date
	''' <summary>
	''' Capacity and full count are read from the DataSet columns, not counted from Bays.
	''' </summary>
	Private m_intRowBaysCapacity As Integer
	Private m_intRowBaysFull As Integer
	Private m_objParkZoneRowBays As ParkZoneRowBays
#End Region


#Region "Properties"
	Public Property ID() As Integer
		Get
			Return m_intParkZoneRowID
		End Get
		Set(ByVal Value As Integer)
			m_intParkZoneRowID = Value
		End Set
	End Property
	Public Property Name() As String
		Get
			Return m_strRow
		End Get
		Set(ByVal Value As String)
			m_strRow = Value
		End Set
	End Property
	Public Property ParkZone() As BO.ParkZone
		Get
			' Lazily recreates the parent, so the getter never returns Nothing even after the
			' setter was given Nothing.
			If IsNothing(m_objParkZone) Then
				m_objParkZone = New ParkZone
			End If
			Return m_objParkZone
		End Get
		Set(ByVal Value As BO.ParkZone)
			m_objParkZone = Value
		End Set
	End Property
	Public Property Active() As Boolean
		Get
			Return m_blnActive
		End Get
		Set(ByVal Value As Boolean)
			m_blnActive = Value
		End Set
	End Property
	Public Property LoadID() As Integer
		Get
			Return m_intLoadID
		End Get
		Set(ByVal Value As Integer)
			m_intLoadID = Value
		End Set
	End Property
	Public Property TypeID() As Integer
		Get
			Return m_intParkZoneRowTypeID
		End Get
		Set(ByVal Value As Integer)
			m_intParkZoneRowTypeID = Value
		End Set
	End Property
	Public Property Type() As String
		Get
			Return m_strParkZoneRowTypeDescription
		End Get
		Set(ByVal Value As String)
			m_strParkZoneRowTypeDescription = Value
		End Set
	End Property
	Public Property Order() As Integer
		Get
			Return m_intOrder
		End Get
		Set(ByVal Value As Integer)
			m_intOrder = Value
		End Set
	End Property
	Public Property CreateDate() As DateTime
		Get
			Return m_dtmCreateDate
		End Get
		Set(ByVal Value As DateTime)
			m_dtmCreateDate = Value
		End Set
	End Property
	Public Property ModifyDate() As DateTime
		Get
			Return m_dtmModifyDate
		End Get
		Set(ByVal Value As DateTime)
			m_dtmModifyDate = Value
		End Set
	End Property
	Public Property BaysCapacity() As Integer
		Get
			Return m_intRowBaysCapacity
		End Get
		Set(ByVal Value As Integer)
			m_intRowBaysCapacity = Value
		End Set
	End Property
	Public Property BaysFull() As Integer
		Get
			Return m_intRowBaysFull
		End Get
		Set(ByVal Value As Integer)
			m_intRowBaysFull = Value
		End Set
	End Property
	Public Property Bays() As ParkZoneRowBays
		Get
			Return m_objParkZoneRowBays
		End Get
		Set(ByVal value As ParkZoneRowBays)
			m_objParkZoneRowBays = value
		End Set
	End Property
#End Region

#Region "Constructors"
	Public Sub New()

		m_objParkZone = New BO.ParkZone
		m_objParkZoneRowBays = New BO.ParkZoneRowBays

	End Sub
	''' <summary>
	''' Reads row 0 with no parent object, so the ParkZone is rebuilt from the row's own zone
	''' columns.
	''' </summary>
	Public Sub New(ByRef dstSource As DataSet)
		Me.New(Nothing, dstSource, 0)
	End Sub
	'this is a child object - should only be instantiated by calling object
	Public Sub New(ByRef objParkZone As BO.ParkZone, ByRef dstSource As DataSet, ByVal intRowIndex As Integer)
		Me.New() 'must include constructor of default lightweight object if a param constructor is implemented

		' Only the ParkZoneRow table is required, and a missing one throws before any field is
		' read.
		If Not dstSource.Tables.Contains("ParkZoneRow") Then
			Throw New InvalidOperationException("Incorrect Table configuration.")
		End If

		' intRowIndex must be a valid index into that table, or Rows throws.
		Dim drwBase As DataRow = dstSource.Tables("ParkZoneRow").Rows(intRowIndex)

		With drwBase
			' fdParkZoneRowID must be non-null. Val turns a null or blank order, type ID, capacity
			' or full count into 0 instead of failing, while fdCreateDate must parse as a date.
			m_intParkZoneRowID = CType(.Item("fdParkZoneRowID"), Integer)
			m_strRow = .Item("fdRow").ToString
			m_intOrder = Val(.Item("fdOrder").ToString)
			' A null fdLoadID becomes Nothing, which stores 0 in the Integer field.
			m_intLoadID = IIf(IsDBNull(.Item("fdLoadID")), Nothing, .Item("fdLoadID"))
			' A null fdActive reads as inactive.
			m_blnActive = CType(IIf(IsDBNull(.Item("fdActive")), False, .Item("fdActive")), Boolean)
			m_dtmCreateDate = CType(.Item("fdCreateDate").ToString, Date)
			' A null modify date leaves Date's default value in the field.
			m_dtmModifyDate = IIf(IsDBNull(.Item("fdModifyDate")), Nothing, .Item("fdModifyDate"))
			m_intParkZoneRowTypeID = Val(.Item("fdParkZoneRowTypeID").ToString)
			m_strParkZoneRowTypeDescription = .Item("fdParkZoneRowTypeDescription").ToString
			m_intRowBaysCapacity = Val(.Item("fdParkZoneRowBayCapacity").ToString)
			m_intRowBaysFull = Val(.Item("fdParkZoneRowBayFullCount").ToString)

			' With no parent passed, a lightweight ParkZone is built from the row's fdParkZoneID,
			' fdParkZone and fdDescription columns. Otherwise the caller's parent object is
			' shared.
			If IsNothing(objParkZone) Then
				m_objParkZone = New BO.ParkZone With {.ID = drwBase.Item("fdParkZoneID"), _
																			.Name = drwBase.Item("fdParkZone").ToString, _
																			.Description = drwBase.Item("fdDescription").ToString}
			Else
				m_objParkZone = objParkZone
			End If

			If Not IsNothing(dstSource) Then
				' Bays replace the empty list from the default constructor only when the
				' ParkZoneRowBay table exists. GetChildRows needs the ParkZoneRow_ParkZoneRowBay
				' relation in the DataSet. Each bay gets this row as its parent and its own index
				' within the bay table.
				If dstSource.Tables.Contains("ParkZoneRowBay") Then
					m_objParkZoneRowBays = New ParkZoneRowBays()
					For Each drwChild As DataRow In .GetChildRows("ParkZoneRow_ParkZoneRowBay")
						m_objParkZoneRowBays.Add(New ParkZoneRowBay(Me, dstSource, drwChild.Table.Rows.IndexOf(drwChild)))
					Next
				End If
			End If
		End With

	End Sub
#End Region

#Region "Public Methods"

#Region "Fetching"

	''' <summary>
	''' Returns a blank default row when the fetched DataSet has no ParkZoneRow table. If the table
	''' exists but is empty, the constructor's Rows(0) throws. The DataSet is disposed once its
	''' values have been copied into fields.
	''' </summary>
	Public Shared Function FetchNew(ByVal intParkZoneRowID As Integer) As ParkZoneRow

		Dim objBase As ParkZoneRow

		Using dstSource As DataSet = Fetch(intParkZoneRowID)
			If dstSource.Tables.Contains("ParkZoneRow") Then
				objBase = New ParkZoneRow(dstSource)
			Else
				objBase = New ParkZoneRow()
			End If
		End Using

		Return objBase

	End Function

	''' <summary>
	''' Each pair of overloads works the same way. The version taking a ResultSetType returns
	''' whatever the data layer yields as Object, and the shorter one asks for a DataSet and casts
	''' the result.
	''' </summary>
	Public Shared Function FetchByParkZoneID(ByVal intParkZoneID As Integer, _
	 ByVal rstResultSetType As DA.ResultSetType) As Object
		Return DA.ParkZoneRow.FetchByParkZoneID(intParkZoneID, rstResultSetType)
	End Function
	Public Shared Function FetchByParkZoneID(ByVal intParkZoneID As Integer) As DataSet
		Return CType(FetchByParkZoneID(intParkZoneID, DA.ResultSetType.DataSet), DataSet)
	End Function
	Public Shared Function FetchByParkZoneRowIDsParkZone(ByVal intParkZoneRowID As Integer) As DataSet
		Return CType( _
		  DA.ParkZoneRow.FetchByParkZoneRowIDsParkZone(intParkZoneRowID, RALDERIA.DA.ResultSetType.DataSet), _
		  DataSet)
	End Function
	Public Shared Function FetchByParkZoneRow(ByVal intLocationID As Integer, _
	 ByVal strRowName As String, ByVal rstResultSetType As DA.ResultSetType) As Object
		Return DA.ParkZoneRow.FetchByLocationIDAndRow(intLocationID, strRowName, rstResultSetType)
	End Function
	Public Shared Function FetchByParkZoneRow(ByVal intLocationID As Integer, ByVal strRowName As String) As DataSet
		Return CType(FetchByParkZoneRow(intLocationID, strRowName, DA.ResultSetType.DataSet), DataSet)
	End Function
	Public Shared Function FetchByPrebayRuleID(ByVal intPrebayRuleID As Integer, _
	 ByVal rstResultSetType As DA.ResultSetType) As Object
		Return DA.ParkZoneRow.FetchByPrebayRuleID(intPrebayRuleID, rstResultSetType)
	End Function
	Public Shared Function FetchByPrebayRuleID(ByVal intPrebayRuleID As Integer) As DataSet
		Return CType(FetchByPrebayRuleID(intPrebayRuleID, DA.ResultSetType.DataSet), DataSet)
	End Function
	Public Shared Function FetchByPrebayRuleGroupID(ByVal intPrebayRuleGroupID As Integer, _
	 ByVal rstResultSetType As DA.ResultSetType) As Object
		Return DA.ParkZoneRow.FetchByPrebayRuleGroupID(intPrebayRuleGroupID, rstResultSetType)
	End Function
	Public Shared Function FetchByPrebayRuleGroupID(ByVal intPrebayRuleGroupID As Integer) As DataSet
		Return CType(FetchByPrebayRuleGroupID(intPrebayRuleGroupID, DA.ResultSetType.DataSet), DataSet)
	End Function
	Public Shared Function FetchAllParkZoneRowTypes() As DataSet
		Return CType( _
		  DA.ParkZoneRow.FetchAllParkZoneRowTypes(RALDERIA.DA.ResultSetType.DataSet), _
		  DataSet)
	End Function

#End Region

#Region "Save"

	''' <summary>
	''' Creates the row through the six-argument Insert, then adds bays numbered from 1 to
	''' intNumberOfBays. Each index is passed as both the second and fourth argument, with 0, the
	''' row's active flag, False and Nothing for the rest. For example, 3 bays gives inserts with
	''' 1,1 then 2,2 then 3,3, and a count of 0 or less adds no bays.
	''' </summary>
	Public Shared Function Insert(ByVal intParkZoneID As Integer, ByVal intParkZoneRowTypeID As Integer, _
	 ByVal intLoadID As Integer, ByVal strRow As String, ByVal intOrder As Integer, _
	 ByVal blnActive As Boolean, ByVal intNumberOfBays As Integer) As Integer

		Dim intNewID As Integer

		Using objTx As New TxScope()

			' The inner Insert opens its own TxScope inside this one. An ID of 0 or less is taken
			' as failure and throws before any bay is written.
			intNewID = Insert(intParkZoneID, intParkZoneRowTypeID, intLoadID, strRow, intOrder, blnActive)
			If intNewID <= 0 Then
				Throw New Exception("An unknown error occurred while attempting to create the requested Row and Bays.")
			End If

			For intIndex As Integer = 1 To intNumberOfBays
				ParkZoneRowBay.Insert(intNewID, intIndex, 0, intIndex, blnActive, False, Nothing)
			Next

			' Reached only when the row and every bay insert have returned without throwing.
			objTx.Complete()
		End Using

		Return intNewID

	End Function
	''' <summary>
	''' Returns the new ID from the data layer. intLoadID is passed through, and the ODS wrappers
	''' always give 0.
	''' </summary>
	Public Shared Function Insert(ByVal intParkZoneID As Integer, ByVal intParkZoneRowTypeID As Integer, _
	 ByVal intLoadID As Integer, ByVal strRow As String, ByVal intOrder As Integer, ByVal blnActive As Boolean) As Integer

		Dim intNewID As Integer

		Using objTx As New TxScope()

			intNewID = DA.ParkZoneRow.Insert(intParkZoneID, intParkZoneRowTypeID, intLoadID, strRow, intOrder, blnActive)

			objTx.Complete()

		End Using

		Return intNewID

	End Function
	''' <summary>
	''' Returns the data layer's rows-affected count. Here strRow comes before intLoadID, the
	''' reverse of Insert's order.
	''' </summary>
	Public Shared Function Update(ByVal intParkZoneRowID As Integer, ByVal intParkZoneID As Integer, _
	 ByVal intParkZoneRowTypeID As Integer, _
	 ByVal strRow As String, ByVal intLoadID As Integer, ByVal intOrder As Integer, _
	 ByVal blnActive As Boolean) As Integer

		Dim intRowsAffected As Integer

		Using objTx As New TxScope()

			intRowsAffected = DA.ParkZoneRow.Update(intParkZoneRowID, intParkZoneID, intParkZoneRowTypeID, strRow, intLoadID, intOrder, blnActive)

			objTx.Complete()

		End Using

		Return intRowsAffected

	End Function
	''' <summary>
	''' Reloads the row through FetchNew, so the checks use the stored LoadID and BaysFull rather
	''' than values from the caller. An ID with no ParkZoneRow table yields a blank object whose
	''' LoadID and BaysFull are 0, so both checks pass and the delete is still attempted.
	''' </summary>
	Public Shared Function Delete(ByVal intParkZoneRowID As Integer) As Integer

		Dim intRowsAffected As Integer
		Dim objRow As BO.ParkZoneRow = FetchNew(intParkZoneRowID)

		' A row with a load throws before any transaction scope is opened.
		If objRow.LoadID <> 0 Then
			Throw New ValidationException(String.Format("Row ID {0} currently has a load ({1}) and can not be deleted.", intParkZoneRowID, objRow.LoadID))
		End If

		Using objTx As New TxScope()

			' The data-layer delete runs only when no bays are full. A -1 result is then treated
			' the same as full bays, so the method throws and Complete is skipped.
			If objRow.BaysFull = 0 Then
				intRowsAffected = DA.ParkZoneRow.Delete(intParkZoneRowID)
			End If

			If intRowsAffected = -1 OrElse objRow.BaysFull > 0 Then
				Throw New ValidationException(String.Format("Row {0} (ID {1}) contains a bay that is not empty or reserved and can not be deleted.", objRow.Name, objRow.ID))
			End If

			objTx.Complete()

		End Using

		Return intRowsAffected

	End Function

#End Region

	''' <summary>
	''' ODS overloads take parameters named after the database fields and always pass 0 as the load
	''' ID. The bay-count overload uses the row-with-bays insert only for a positive count, and 0 or
	''' less inserts the bare row.
	''' </summary>
	Public Shared Function InsertODS(ByVal fdParkZoneID As Integer, ByVal fdParkZoneRowTypeID As Integer, ByVal fdRow As String, _
	 ByVal fdOrder As Integer, ByVal fdActive As Boolean) As Integer

		Return Insert(fdParkZoneID, fdParkZoneRowTypeID, 0, fdRow, fdOrder, fdActive)

	End Function
	Public Shared Function InsertODS(ByVal fdParkZoneID As Integer, ByVal fdParkZoneRowTypeID As Integer, ByVal fdRow As String, _
	 ByVal fdOrder As Integer, ByVal fdActive As Boolean, ByVal fdNumberOfBays As Integer) As Integer

		If fdNumberOfBays > 0 Then
			Return Insert(fdParkZoneID, fdParkZoneRowTypeID, 0, fdRow, fdOrder, fdActive, fdNumberOfBays)
		Else
			Return Insert(fdParkZoneID, fdParkZoneRowTypeID, 0, fdRow, fdOrder, fdActive)
		End If


	End Function

	Public Shared Function UpdateODS(ByVal fdParkZoneRowID As Integer, ByVal fdParkZoneID As Integer, ByVal fdParkZoneRowTypeID As Integer, _
	 ByVal fdRow As String, ByVal fdLoadID As Integer, ByVal fdOrder As Integer, _
	 ByVal fdActive As Boolean) As Integer

		Return Update(fdParkZoneRowID, fdParkZoneID, fdParkZoneRowTypeID, fdRow, fdLoadID, fdOrder, fdActive)

	End Function

	Public Shared Function DeleteODS(ByVal fdParkZoneRowID As Integer) As Integer

		Return Delete(fdParkZoneRowID)

	End Function

	''' <summary>
	''' Asks for a DataSet result, whose ParkZoneRow and ParkZoneRowBay table names FetchNew and the
	''' constructor depend on.
	''' </summary>
	Public Shared Function Fetch(ByVal intParkZoneRowID As Integer) As DataSet

		Return CType(DA.ParkZoneRow.Fetch(intParkZoneRowID, DA.ResultSetType.DataSet), DataSet)

	End Function

	''' <summary>
	''' Hands the load ID to the data layer's EmptyLoad without opening a TxScope of its own.
	''' </summary>
	Public Shared Sub EmptyByLoad(ByVal intLoadID As Integer)

		DA.ParkZoneRow.EmptyLoad(intLoadID)

	End Sub

#End Region

End Class
