' Models a prebay rule group (its location, carrier and child rules) built from a DataSet, with
' shared data-access wrappers and instance methods that pass changes on to the group's rules. The
' shared Fetch methods pull data through DA.PrebayRuleGroup, and FetchNew hands the DataSet to the
' constructor, which builds the group and one PrebayRule per child row. Insert, Update and Delete
' each run inside a TxScope; Delete removes the group's rules before the group itself. The row and
' row-bay methods apply the same change to every active rule, reloading each rule first, all under
' one scope.
Imports System.Transactions
Imports Melsabex.Transactions
Imports Melsabex.RALDERIA.DA.PrebayRuleGroup
Imports Melsabex.RALDERIA.DA

Public Class PrebayRuleGroup

	Private m_intPrebayRuleGroupID As Integer
	Public Property ID As Integer
		Get
			Return m_intPrebayRuleGroupID
		End Get
		Set(value As Integer)
			m_intPrebayRuleGroupID = value
		End Set
	End Property

	Private m_objLocation As Location
	Public Property Location As Location
		Get
			Return m_objLocation
		End Get
		Set(value As Location)
			m_objLocation = value
		End Set
	End Property

	Private m_strName As String
	Public Property Name As String
		Get
			Return m_strName
		End Get
		Set(value As String)
			m_strName = value
		End Set
	End Property

	Private m_strDescription As String
	Public Property Description As String
		Get
			Return m_strDescription
		End Get
		Set(value As String)
			m_strDescription = value
		End Set
	End Property

	Private m_objCarrier As Carrier
	Public Property Carrier As Carrier
		Get
			Return m_objCarrier
		End Get
		Set(value As Carrier)
			m_objCarrier = value
		End Set
	End Property

	''' <summary>
	''' Stays Nothing when the source DataSet has no "PrebayRule" table; the business methods below
	''' throw if it is Nothing or empty.
	''' </summary>
	Private m_objPrebayRules As PrebayRules
	Public Property Rules As PrebayRules
		Get
			Return m_objPrebayRules
		End Get
		Set(value As PrebayRules)
			m_objPrebayRules = value
		End Set
	End Property

	Private m_dtmCreateDate As Date
	Public Property CreateDate As Date
		Get
			Return m_dtmCreateDate
		End Get
		Set(value As Date)
			m_dtmCreateDate = value
		End Set
	End Property

	Public Sub New()
	End Sub

	''' <summary>
	''' Needs a table named "PrebayRuleGroup" and reads only its first row, so an empty table fails
	''' at the Rows.Item(0) lookup.
	''' </summary>
	Public Sub New(ByRef dstSource As DataSet)
		Me.New()
		If Not dstSource.Tables.Contains("PrebayRuleGroup") Then
			Throw New InvalidOperationException("Incorrect Table configuration.")
		End If
		Dim drwGroup As DataRow = dstSource.Tables("PrebayRuleGroup").Rows.Item(0)
		With drwGroup

			'Initialize Properties
			m_intPrebayRuleGroupID = CType(.Item("fdPrebayRuleGroupID"), Integer)
			m_strName = .Item("fdName").ToString
			m_strDescription = .Item("fdDescription").ToString.Trim
			' Location and Carrier are filled only from the joined columns of the same group row;
			' no separate fetch is made for them.
			m_objLocation = New Location() With {.ID = CType(drwGroup.Item("fdLocationID"), Integer), .Name = drwGroup.Item("fdLocationName").ToString.Trim}
			m_objCarrier = New Carrier() With {.ID = CType(drwGroup.Item("fdCarrierID"), Integer), .Name = drwGroup.Item("fdCarrierName").ToString.Trim, .SCAC = drwGroup.Item("fdSCAC").ToString.Trim}

			'Initialize Collection Objects
			If Not IsNothing(dstSource) AndAlso dstSource.Tables.Contains("PrebayRule") Then
				m_objPrebayRules = New PrebayRules
				' Children are found through the relation "PrebayRuleGroup_PrebayRule", so the
				' DataSet must define it; each rule gets this group, the whole DataSet and its
				' row's index within its own table.
				Dim aryPrebayRule() = .GetChildRows("PrebayRuleGroup_PrebayRule")
				For Each drwPrebayRule In aryPrebayRule
					m_objPrebayRules.Add(New PrebayRule(Me, dstSource, drwPrebayRule.Table.Rows.IndexOf(drwPrebayRule)))
				Next
			End If

		End With
	End Sub

	''' <summary>
	''' Returns a blank group (ID 0, properties Nothing) when the fetched DataSet has no
	''' "PrebayRuleGroup" table, so callers must check ID rather than expect Nothing.
	''' </summary>
	Public Shared Function FetchNew(ByVal intPrebayRuleGroupID As Integer) As PrebayRuleGroup
		Using dstTemp = Fetch(intPrebayRuleGroupID)
			If dstTemp.Tables.Contains("PrebayRuleGroup") Then
				Return New PrebayRuleGroup(dstTemp)
			End If
		End Using
		Return New PrebayRuleGroup
	End Function

	Public Shared Function Insert( _
	 ByVal strName As String, _
	 ByVal strDescription As String, _
	 ByVal intLocationID As Integer, _
	 ByVal intCarrierID As Integer) As Integer
		' The data-access call runs inside a TxScope opened as Required, and Complete is reached
		' only if that call returns without throwing.
		Using objScope As New TxScope(TransactionScopeOption.Required)
			Insert = DA.PrebayRuleGroup.Insert(strName, strDescription, intLocationID, intCarrierID)
			objScope.Complete()
		End Using
	End Function

	Public Shared Function Update( _
	 ByVal intPrebayRuleGroupID As Integer, _
	 ByVal strName As String, _
	 ByVal strDescription As String, _
	 ByVal intLocationID As Integer, _
	 ByVal intCarrierID As Integer) As Integer
		Using objScope As New TxScope(TransactionScopeOption.Required)
			Update = DA.PrebayRuleGroup.Update(intPrebayRuleGroupID, strName, strDescription, intLocationID, intCarrierID)
			objScope.Complete()
		End Using
	End Function

	Public Shared Function Delete(ByVal intPrebayRuleGroupID As Integer) As Integer
		Using objScope As New TxScope(TransactionScopeOption.Required)
			' The rules are deleted one by one before the group row, all under the same scope, so
			' the group is never removed while its rule rows remain.
			Dim objPrebayRuleGroup = FetchNew(intPrebayRuleGroupID)
			If objPrebayRuleGroup.Rules.Count > 0 Then
				For Each objPrebayRule In objPrebayRuleGroup.Rules
					PrebayRule.Delete(objPrebayRule.ID)
				Next
			End If
			Delete = DA.PrebayRuleGroup.Delete(intPrebayRuleGroupID)
			objScope.Complete()
		End Using
	End Function

	''' <summary>
	''' Casts the DataSet result; the overload below returns whatever shape the given ResultSetType
	''' asks for.
	''' </summary>
	Public Shared Function Fetch(ByVal intPrebayRuleGroupID As Integer) As DataSet
		Return CType(DA.PrebayRuleGroup.Fetch(intPrebayRuleGroupID, ResultSetType.DataSet), DataSet)
	End Function

	Public Shared Function Fetch(ByVal intPrebayRuleGroupID As Integer, ByVal ResultSetType As ResultSetType) As Object
		Return DA.PrebayRuleGroup.Fetch(intPrebayRuleGroupID, ResultSetType)
	End Function

	Public Shared Function FetchAll() As DataTable
		' Asks the data layer for a SqlDataReader and copies its rows into a DataTable, closing
		' the reader when done.
		Using drdTemp As SqlClient.SqlDataReader = CType(DA.PrebayRuleGroup.FetchAll(ResultSetType.SqlDataReader), SqlClient.SqlDataReader)
			Using dtbTemp As New DataTable
				dtbTemp.Load(drdTemp)
				Return dtbTemp
			End Using
		End Using
	End Function

	Public Shared Function FetchByLocationID(ByVal intLocationID As Integer, ByVal ResultSetType As ResultSetType) As Object
		Return DA.PrebayRuleGroup.FetchByLocationID(intLocationID, ResultSetType)
	End Function

	Public Shared Function FetchByLocationID(ByVal intLocationID As Integer) As DataSet
		Using dstTemp = DA.PrebayRuleGroup.FetchAllByLocationID(intLocationID)
			With dstTemp
				' Renames the tables only when exactly two come back: the first becomes
				' "PrebayRuleGroup" and the second "PrebayRule", the names the constructor looks
				' for.
				If dstTemp.Tables.Count = 2 Then
					.Tables(0).TableName = "PrebayRuleGroup"
					.Tables(1).TableName = "PrebayRule"
				End If
			End With
			Return dstTemp
		End Using
	End Function

	Public Shared Function FetchAllForControl(Optional ByVal intLocationID As Integer = 0, Optional ByVal strFirstItemText As String = "", Optional ByVal intPositionIndex As Integer = 0, Optional ByVal intValue As Integer = 0) As DataTable
		' A location of 0 means every group; any other value takes the first table of that
		' location's DataSet.
		Using dtbPrebayRuleGroups = If(intLocationID = 0, FetchAll(), CType(FetchByLocationID(intLocationID, ResultSetType.DataSet), DataSet).Tables(0))
			Dim drwNewFirstItem As DataRow = dtbPrebayRuleGroups.NewRow
			' The placeholder row's key is intValue; with the defaults it is an ID of 0 with empty
			' name and description.
			drwNewFirstItem.Item("fdPreBayRuleGroupID") = IIf(IsNothing(intValue), DBNull.Value, intValue)
			drwNewFirstItem.Item("fdName") = strFirstItemText
			drwNewFirstItem.Item("fdDescription") = ""
			drwNewFirstItem.Item("fdLocationID") = 0
			drwNewFirstItem.Item("fdLocationName") = ""
			drwNewFirstItem.Item("fdCarrierID") = 0
			' The placeholder goes in at intPositionIndex, so with the default 0 it becomes the
			' first row the control shows.
			dtbPrebayRuleGroups.Rows.InsertAt(drwNewFirstItem, intPositionIndex)
			Return dtbPrebayRuleGroups
		End Using
	End Function

#Region "ODS Methods"

	''' <summary>
	''' These wrappers only pass their arguments on to the matching shared methods, adding no logic
	''' of their own.
	''' </summary>
	Public Shared Function InsertODS(ByVal fdName As String, ByVal fdDescription As String, ByVal fdLocationID As Integer, ByVal fdCarrierID As Integer) As Integer
		Return Insert(fdName, fdDescription, fdLocationID, fdCarrierID)
	End Function

	Public Shared Function UpdateODS(ByVal fdPrebayRuleGroupID As Integer, ByVal fdName As String, ByVal fdDescription As String, ByVal fdLocationID As Integer, ByVal fdCarrierID As Integer) As Integer
		Return Update(fdPrebayRuleGroupID, fdName, fdDescription, fdLocationID, fdCarrierID)
	End Function

	Public Shared Function DeleteODS(ByVal fdPrebayRuleGroupID As Integer) As Integer
		Return Delete(fdPrebayRuleGroupID)
	End Function

	Public Shared Function FetchAllForControlODS(ByVal intLocationID As Integer) As DataTable
		Return FetchAllForControl(intLocationID, "", 0, 0)
	End Function

	''' <summary>
	''' Makes exactly the same call as FetchAllForControlODS: no first-item text, index 0, value 0.
	''' </summary>
	Public Shared Function FetchAllForControlODSFilter(ByVal intLocationID As Integer) As DataTable
		Return FetchAllForControl(intLocationID, "", 0, 0)
	End Function

#End Region

#Region "Business Methods"

	''' <summary>
	''' Loads the row bay by ID and stamps the requested priority on it before the object overload
	''' applies it to each rule.
	''' </summary>
	Public Function AddRowBay(ByRef intParkZoneRowBayID As Integer, ByVal intPriority As Integer) As Integer
		Dim objParkZoneRowBay = ParkZoneRowBay.FetchNew(intParkZoneRowBayID)
		objParkZoneRowBay.Priority = intPriority
		Return AddRowBay(objParkZoneRowBay)
	End Function

	Public Function RemoveRowBay(ByRef intParkZoneRowBayID As Integer) As Integer
		Dim objParkZoneRowBay = ParkZoneRowBay.FetchNew(intParkZoneRowBayID)
		Return RemoveRowBay(objParkZoneRowBay)
	End Function

	Public Function AddRowBay( _
	 ByRef objParkZoneRowBay As ParkZoneRowBay) As Integer
		' Both preconditions are reported as a NullReferenceException, including the case of a
		' non-empty check failing on Rules.Count = 0.
		If IsNothing(Rules) OrElse Rules.Count = 0 OrElse IsNothing(objParkZoneRowBay) Then
			Throw New NullReferenceException(String.Format("Group {0} (ID {1}) must have PrebayRules and a target ParkZoneRowBay object provided in order to continue.", m_strName, m_intPrebayRuleGroupID))
		End If
		Using objScope As New TxScope(TransactionScopeOption.Required)
			For Each objRule In Rules
				If objRule.Active Then
					' Each active rule is reloaded by ID so the change works on the rule's current
					' stored state rather than the copy held in Rules.
					objRule = PrebayRule.FetchNew(objRule.ID)
					' The result is overwritten on each pass, so the method returns the value from
					' the last active rule, or 0 when no rule is active.
					AddRowBay = objRule.AddRowBay(objParkZoneRowBay)
				End If
			Next
			objScope.Complete()
		End Using
	End Function

	Public Function RemoveRowBay( _
	 ByRef objParkZoneRowBay As ParkZoneRowBay) As Integer
		If IsNothing(Rules) OrElse Rules.Count = 0 OrElse IsNothing(objParkZoneRowBay) Then
			Throw New NullReferenceException(String.Format("Group ID {0} must have PrebayRules and a target ParkZoneRowBay object provided in order to continue.", m_intPrebayRuleGroupID))
		End If
		Using objScope As New TxScope(TransactionScopeOption.Required)
			For Each objRule In Rules
				If objRule.Active Then
					objRule = PrebayRule.FetchNew(objRule.ID)
					RemoveRowBay = objRule.RemoveRowBay(objParkZoneRowBay)
				End If
			Next
			objScope.Complete()
		End Using
	End Function

	''' <summary>
	''' Same fan-out as AddRowBay: every active rule receives the row, the priority and the
	''' bay-order flag, inside one scope completed after the loop.
	''' </summary>
	Public Function AddRow( _
	 ByRef objParkZoneRow As ParkZoneRow, _
	 ByVal intPriority As Integer, _
	 ByVal blnBayOrderIsDescending As Boolean) As Integer
		If IsNothing(Rules) OrElse Rules.Count = 0 OrElse IsNothing(objParkZoneRow) Then
			Throw New NullReferenceException(String.Format("Group {0} (ID {1}) must have PrebayRules and a target ParkZoneRow object provided in order to continue.", m_strName, m_intPrebayRuleGroupID))
		End If
		Using objScope As New TxScope(TransactionScopeOption.Required)
			For Each objRule In Rules
				If objRule.Active Then
					objRule = PrebayRule.FetchNew(objRule.ID)
					AddRow = objRule.AddRow(objParkZoneRow, intPriority, blnBayOrderIsDescending)
				End If
			Next
			objScope.Complete()
		End Using
	End Function

	Public Function RemoveRow( _
	 ByRef objParkZoneRow As ParkZoneRow) As Integer
		If IsNothing(Rules) OrElse Rules.Count = 0 OrElse IsNothing(objParkZoneRow) Then
			Throw New NullReferenceException(String.Format("Group {0} (ID {1}) must have PrebayRules and a target ParkZoneRow object provided in order to continue.", m_strName, m_intPrebayRuleGroupID))
		End If
		Using objScope As New TxScope(TransactionScopeOption.Required)
			For Each objRule In Rules
				If objRule.Active Then
					objRule = PrebayRule.FetchNew(objRule.ID)
					RemoveRow = objRule.RemoveRow(objParkZoneRow)
				End If
			Next
			objScope.Complete()
		End Using
	End Function

	''' <summary>
	''' Changes the row's priority on every active rule; as with the other methods here, only the
	''' last active rule's result is returned.
	''' </summary>
	Public Function UpdateRow( _
	 ByRef objParkZoneRow As ParkZoneRow, _
	 ByVal intPriority As Integer) As Integer
		If IsNothing(Rules) OrElse Rules.Count = 0 OrElse IsNothing(objParkZoneRow) Then
			Throw New NullReferenceException(String.Format("Group {0} (ID {1}) must have PrebayRules and a target ParkZoneRow object provided in order to continue.", m_strName, m_intPrebayRuleGroupID))
		End If
		Using objScope As New TxScope(TransactionScopeOption.Required)
			For Each objRule In Rules
				If objRule.Active Then
					objRule = PrebayRule.FetchNew(objRule.ID)
					UpdateRow = objRule.UpdateRow(objParkZoneRow, intPriority)
				End If
			Next
			objScope.Complete()
		End Using
	End Function

#End Region

End Class
