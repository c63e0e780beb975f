' Models a prebay rule: its matching criteria (VIN mask, production status, route, dealer,
' wildcard and date range), a priority, its owning group and the park-zone bays it targets, each
' with its own priority. A rule is built either in full from a DataSet row with child bay rows, or
' in lighter form from a data reader. Shared methods insert, update, delete and fetch rules
' through the data layer inside transaction scopes. Instance methods attach, reprioritise and
' detach single bays or whole rows. Each change is written through the data layer, and the
' in-memory Bays collection changes only when the data layer returns 0.
Imports System.Math
Imports System.Transactions
Imports Melsabex.Common
Imports Melsabex.Transactions
Imports Melsabex.Data
Imports Melsabex.RALDERIA.DA
Imports System.Web
Imports System.Linq
Imports Melsabex.RALDERIA.DA.SQL
Imports System.Data.SqlClient

Partial Public Class PrebayRule
    '* Properties
    Public Property ID() As Integer
        Get
            Return m_intPrebayRuleID
        End Get
        Set(ByVal intRHS As Integer)
            m_intPrebayRuleID = intRHS
        End Set
    End Property
    Private m_intPrebayRuleID As Integer

    Public Property Group As PrebayRuleGroup
        Get
            Return m_objPrebayRuleGroup
        End Get
        Set(value As PrebayRuleGroup)
            m_objPrebayRuleGroup = value
        End Set
    End Property
    Private m_objPrebayRuleGroup As PrebayRuleGroup

    Public Property Active() As Boolean
        Get
            Return m_blnActive
        End Get
        Set(ByVal blnRHS As Boolean)
            m_blnActive = blnRHS
        End Set
    End Property
    Private m_blnActive As Boolean

    Public Property Priority() As Integer
        Get
            Return m_intPriority
        End Get
        Set(ByVal intRHS As Integer)
            m_intPriority = intRHS
        End Set
    End Property
    Private m_intPriority As Integer

    Public Property VINMask() As String
        Get
            Return m_strVINMask
        End Get
        Set(ByVal strRHS As String)
            m_strVINMask = strRHS
        End Set
    End Property
    Private m_strVINMask As String

    Public Property ProductionStatus() As String
        Get
            Return m_strProductionStatus
        End Get
        Set(ByVal strRHS As String)
            m_strProductionStatus = strRHS
        End Set
    End Property
    Private m_strProductionStatus As String

    Public Property BeginDate() As Date
        Get
            Return m_dtmBeginDate
        End Get
        Set(ByVal dtmRHS As Date)
            m_dtmBeginDate = dtmRHS
        End Set
    End Property
    Private m_dtmBeginDate As Date

    Public Property EndDate() As Date
        Get
            Return m_dtmEndDate
        End Get
        Set(ByVal dtmRHS As Date)
            m_dtmEndDate = dtmRHS
        End Set
    End Property
    Private m_dtmEndDate As Date

    Public Property RouteCode() As String
        Get
            Return m_strRouteCode
        End Get
        Set(ByVal strRHS As String)
            m_strRouteCode = strRHS
        End Set
    End Property
    Private m_strRouteCode As String

    Public Property DealerCode() As String
        Get
            Return m_strDealerCode
        End Get
        Set(ByVal strRHS As String)
            m_strDealerCode = strRHS
        End Set
    End Property
    Private m_strDealerCode As String


    Public Property Wildcard() As String
        Get
            Return m_strWildcard
        End Get
        Set(value As String)
            m_strWildcard = value
        End Set
    End Property
    Private m_strWildcard As String


    Public Property CreateDate() As Date
        Get
            Return m_dtmCreateDate
        End Get
        Set(ByVal dtmRHS As Date)
            m_dtmCreateDate = dtmRHS
        End Set
    End Property
    Private m_dtmCreateDate As Date

    Public Property Bays() As ParkZoneRowBays
        Get
            Return m_objRuleRowBays
        End Get
        Set(ByVal objRHS As ParkZoneRowBays)
            m_objRuleRowBays = objRHS
        End Set
    End Property
    ''' <summary>
    ''' Stays Nothing until a constructor finds the ParkZoneRowBay table or a row-bay method creates
    ''' it on first use.
    ''' </summary>
    Private m_objRuleRowBays As ParkZoneRowBays

    '* Constructors
    Public Sub New()
        '* Empty constructor
    End Sub


    ''' <summary>
    ''' Sets only the ID; nothing is loaded, and Group and Bays stay Nothing.
    ''' </summary>
    Public Sub New(ByVal intPrebayRuleID As Integer)
        Me.New()

        m_intPrebayRuleID = intPrebayRuleID
    End Sub


    Public Sub New(ByRef dstSource As DataSet)
        ' Passing Nothing as the group makes the row-based constructor build the group from the
        ' row's own joined columns.
        Me.New(Nothing, dstSource, 0)
    End Sub

    Public Sub New(ByRef objPrebayRuleGroup As PrebayRuleGroup, ByRef dstSource As DataSet)
        Me.New(objPrebayRuleGroup, dstSource, 0)
    End Sub

    Public Sub New(ByRef objPrebayRuleGroup As PrebayRuleGroup, ByRef dstSource As DataSet, ByVal intRowIndex As Integer)
        Me.New()

        ' The row index must exist in the PrebayRule table or Rows throws. fdPrebayRuleID,
        ' fdActive, fdPriority and fdCreateDate are assigned directly and must not be DBNull.
        If Not dstSource.Tables.Contains("PrebayRule") Then
            Throw New InvalidOperationException("Incorrect Table configuration.")
        End If

        Dim dtrMain As DataRow = dstSource.Tables("PrebayRule").Rows(intRowIndex)

        With dtrMain
            m_intPrebayRuleID = .Item("fdPrebayRuleID")
            m_blnActive = .Item("fdActive")
            m_intPriority = .Item("fdPriority")

            ' Nullable text columns are trimmed, and DBNull becomes Nothing rather than an empty
            ' string. DBNull dates become Date.MinValue, the same value FetchRulesByLocationID
            ' ends up with.
            m_strDealerCode = If(Not IsDBNull(.Item("fdDealerCode")), .Item("fdDealerCode").ToString().Trim(), Nothing)
            m_strProductionStatus = If(Not IsDBNull(.Item("fdProductionStatus")), .Item("fdProductionStatus").ToString.Trim, Nothing)
            m_strRouteCode = If(Not IsDBNull(.Item("fdRouteCode")), .Item("fdRouteCode").ToString.Trim, Nothing)
            m_strWildcard = If(Not IsDBNull(.Item("fdWildcard")), .Item("fdWildcard").ToString.Trim, Nothing)
            m_strVINMask = If(Not IsDBNull(.Item("fdVINMask")), .Item("fdVINMask").ToString.Trim, Nothing)
            m_dtmBeginDate = If(Not IsDBNull(.Item("fdBeginDate")), CDate(.Item("fdBeginDate")), Date.MinValue)
            m_dtmEndDate = If(Not IsDBNull(.Item("fdEndDate")), CDate(.Item("fdEndDate")), Date.MinValue)
            m_dtmCreateDate = .Item("fdCreateDate")

            ' Without a supplied group, the group, its location and its carrier are rebuilt from
            ' joined columns of this row. The fetch behind the DataSet must then return fdName,
            ' fdDescription, fdLocationName, fdCarrierName, fdSCAC and the related IDs. A supplied
            ' group is shared by reference.
            If IsNothing(objPrebayRuleGroup) Then
                m_objPrebayRuleGroup = New PrebayRuleGroup With {.ID = dtrMain("fdPrebayRuleGroupID"),
                                                                 .Name = dtrMain("fdName").ToString.Trim,
                                                                 .Description = dtrMain("fdDescription").ToString.Trim,
                                                                 .Location = New Location With {.ID = dtrMain("fdLocationID"), .Name = dtrMain("fdLocationName").ToString.Trim},
                                                                 .Carrier = New Carrier With {.ID = dtrMain("fdCarrierID"), .Name = dtrMain("fdCarrierName").ToString.Trim, .SCAC = dtrMain("fdSCAC").ToString.Trim}}
            Else
                m_objPrebayRuleGroup = objPrebayRuleGroup
            End If

            '* Row Bays
            If Not IsNothing(dstSource) AndAlso dstSource.Tables.Contains("ParkZoneRowBay") Then
                m_objRuleRowBays = New ParkZoneRowBays
                For Each dtrRowBay As DataRow In dtrMain.GetChildRows("PrebayRule_ParkZoneRowBay")
                    m_objRuleRowBays.Add(New Melsabex.RALDERIA.BO.ParkZoneRowBay(dstSource, dtrRowBay.Table.Rows.IndexOf(dtrRowBay)))
                Next
            End If
        End With
    End Sub


    ''' <summary>
    ''' Returns a loaded rule built from row 0 with no group supplied. If the fetch returns Nothing
    ''' or lacks the PrebayRule table, it returns an empty rule whose ID is 0 and whose Bays is
    ''' Nothing.
    ''' </summary>
    Public Shared Function FetchNew(ByVal intPrebayRuleID As Integer) As PrebayRule
        Using dstPrebayRule As DataSet = PrebayRule.Fetch(intPrebayRuleID)
            If Not IsNothing(dstPrebayRule) AndAlso dstPrebayRule.Tables.Contains("PrebayRule") Then
                Return New PrebayRule(dstPrebayRule)
            End If
        End Using
        Return New PrebayRule
    End Function


    '*
    '* Business Methods
    '*
    Public Overloads Shared Function Insert(
                                ByVal intPrebayRuleGroupID As Integer,
                                ByVal blnActive As Boolean,
                                ByVal intPriority As Integer,
                                ByVal strVINMask As String,
                                ByVal strProductionStatus As String,
                                ByVal strRouteCode As String,
                                ByVal strDealerCode As String,
                                ByVal strWildcard As String
                            ) As Integer
        ' The data-layer result is returned unchanged, and Complete is reached only when the call
        ' returns without throwing.
        Using scpTransaction As New TxScope(TransactionScopeOption.Required)
            Insert = DA.PrebayRule.Insert(intPrebayRuleGroupID, blnActive, intPriority, strVINMask, strProductionStatus, strRouteCode, strDealerCode, strWildcard)
            scpTransaction.Complete()
        End Using
    End Function


    Public Overloads Shared Function Update(
                                ByVal intPrebayRuleID As Integer,
                                ByVal intPrebayRuleGroupID As Integer,
                                ByVal blnActive As Boolean,
                                ByVal intPriority As Integer,
                                ByVal strVINMask As String,
                                ByVal strProductionStatus As String,
                                ByVal strRouteCode As String,
                                ByVal strDealerCode As String,
                                ByVal strWildcard As String
                            ) As Integer
        ' Same pattern as Insert: the data-layer result is passed back and the scope completes
        ' only after a normal return.
        Using scpTransaction As New TxScope(TransactionScopeOption.Required)
            Update = DA.PrebayRule.Update(intPrebayRuleID, intPrebayRuleGroupID, blnActive, intPriority, strVINMask, strProductionStatus, strRouteCode, strDealerCode, strWildcard)
            scpTransaction.Complete()
        End Using
    End Function


    ''' <summary>
    ''' Detaches the rule's bays and then deletes the rule, all in one scope. FetchNew reloads the
    ''' rule so that Bays reflects the stored links rather than any copy the caller holds.
    ''' </summary>
    Public Shared Function Delete(ByVal intPrebayRuleID As Integer) As Integer
        Using scpTransaction As New TxScope(TransactionScopeOption.Required)
            With FetchNew(intPrebayRuleID)
                '* Delete the rule's row bays first
                If .Bays.Count > 0 Then
                    ' ToArray walks a snapshot, because a successful RemoveRowBay also removes the
                    ' bay from Bays. A bay whose removal returns non-zero stays in Bays, and the
                    ' rule delete still runs.
                    For Each objRuleRowBay As ParkZoneRowBay In .Bays.ToArray()
                        .RemoveRowBay(objRuleRowBay)
                    Next
                End If
            End With
            Delete = DA.PrebayRule.Delete(intPrebayRuleID)
            scpTransaction.Complete()
        End Using
    End Function


    '*
    '* Rule RowBay Methods
    '*
    Public Function AddRowBay(ByRef objParkZoneRowBay As ParkZoneRowBay) As Integer
        If IsNothing(objParkZoneRowBay) Then Throw New NullReferenceException("A Bay object must be provided to continue.")

        ' Bays is created on first use, so a rule loaded without bay data can still take bays. A
        ' bay already found by Contains returns 2 with no database call.
        If IsNothing(m_objRuleRowBays) Then
            m_objRuleRowBays = New ParkZoneRowBays
        ElseIf m_objRuleRowBays.Contains(objParkZoneRowBay) Then
            Return 2
        End If
        ' A priority of 0 means append after the current highest: with bays at 1 through 4, the
        ' new bay gets 5. The value is written back to the caller's object even if the insert then
        ' fails.
        objParkZoneRowBay.Priority = If(objParkZoneRowBay.Priority = 0, m_objRuleRowBays.MaxPriority + 1, objParkZoneRowBay.Priority)
        Dim intResult As Integer = AddRowBay(objParkZoneRowBay.ID, m_intPrebayRuleID, objParkZoneRowBay.Priority)
        ' Only a data-layer result of 0 adds the bay to Bays, so any other result leaves the
        ' collection unchanged.
        If intResult = 0 Then
            m_objRuleRowBays.Add(objParkZoneRowBay)
        End If
        Return intResult
    End Function


    Public Function UpdateRowBay(ByRef objParkZoneRowBay As ParkZoneRowBay) As Integer
        If IsNothing(objParkZoneRowBay) Then Throw New NullReferenceException("A Bay object must be provided to continue.")

        ' Only a bay already in Bays is written. Otherwise no call is made and the function falls
        ' through to the Integer default of 0. Priority 0 is again replaced by MaxPriority + 1
        ' before the update.
        If Not IsNothing(m_objRuleRowBays) AndAlso m_objRuleRowBays.Contains(objParkZoneRowBay) Then
            objParkZoneRowBay.Priority = If(objParkZoneRowBay.Priority = 0, m_objRuleRowBays.MaxPriority + 1, objParkZoneRowBay.Priority)
            Return UpdateRowBay(objParkZoneRowBay.ID, m_intPrebayRuleID, objParkZoneRowBay.Priority)
        End If
    End Function


    Public Function RemoveRowBay(ByRef objParkZoneRowBay As ParkZoneRowBay) As Integer
        If IsNothing(objParkZoneRowBay) Then Throw New NullReferenceException("A Bay object must be provided to continue.")

        ' A bay not in Bays is skipped, and the function then returns the default 0. The bay
        ' leaves Bays only when the delete returns 0.
        If Not IsNothing(m_objRuleRowBays) AndAlso m_objRuleRowBays.Contains(objParkZoneRowBay) Then
            Dim intResult As Integer = RemoveRowBay(objParkZoneRowBay.ID, m_intPrebayRuleID)
            If intResult = 0 Then
                m_objRuleRowBays.Remove(objParkZoneRowBay)
            End If
            Return intResult
        End If
    End Function


    '*
    '* Rule Row Methods
    '*
    Public Function AddRow(ByRef objParkZoneRow As ParkZoneRow) As Integer
        ' Adds a whole row in ascending order, starting after the current highest priority.
        Return AddRow(objParkZoneRow, 0, False)
    End Function

    Public Function AddRow(ByRef objParkZoneRow As ParkZoneRow, ByVal intPriority As Integer, ByVal blnBayOrderIsDescending As Boolean) As Integer
        ' The offset grows only when a bay is added with result 0, so a bay that is skipped
        ' (result 2) or fails hands its priority to the next bay. Only the last bay's result is
        ' returned.
        Dim intNext As Integer = 0

        ' ValidateAndPrepRuleRowForAdd returns True or throws, so the start is always computed. It
        ' must run first because it creates Bays, which GetRowStartingPriority reads through
        ' MaxPriority.
        If ValidateAndPrepRuleRowForAdd(objParkZoneRow) Then
            intPriority = GetRowStartingPriority(intPriority, objParkZoneRow.Bays.Count, blnBayOrderIsDescending)
        End If

        Using scpTransaction As New TxScope(TransactionScopeOption.Required)
            For Each objParkZoneRowBay As ParkZoneRowBay In objParkZoneRow.Bays
                ' Descending example with MaxPriority 4 and three bays: the start is -(5 + 2) =
                ' -7. The bays get Abs(-7) = 7, then 6, then 5, so the row fills 5 through 7 in
                ' reverse. Ascending, they would get 5, 6, 7.
                objParkZoneRowBay.Priority = Abs(intPriority + intNext)
                AddRow = AddRowBay(objParkZoneRowBay)
                If AddRow = 0 Then
                    intNext += 1
                End If
            Next
            scpTransaction.Complete()
        End Using
    End Function


    Public Function UpdateRow(ByRef objParkZoneRow As ParkZoneRow, ByVal intPriority As Integer) As Integer
        ' Reprioritises a row in ascending order from intPriority, where 0 means after the current
        ' highest, which counts this row's own bays. Unlike AddRow, the offset advances for every
        ' bay, so a bay not linked to this rule still uses up a slot. Only the last bay's result
        ' is returned.
        Dim intNext As Integer = 0

        If ValidateAndPrepRuleRowForAdd(objParkZoneRow) Then
            intPriority = GetRowStartingPriority(intPriority, objParkZoneRow.Bays.Count, False)
        End If

        Using scpTransaction As New TxScope(TransactionScopeOption.Required)
            For Each objParkZoneRowBay As ParkZoneRowBay In objParkZoneRow.Bays
                objParkZoneRowBay.Priority = Abs(intPriority + intNext)
                UpdateRow = UpdateRowBay(objParkZoneRowBay)
                intNext += 1
            Next
            scpTransaction.Complete()
        End Using
    End Function

    Private Function ValidateAndPrepRuleRowForAdd(ByRef objParkZoneRow As ParkZoneRow) As Boolean
        ' Creates Bays if needed and requires at least one bay in the row; it never returns False.
        ' A missing or empty bay list throws NullReferenceException naming the row and its ID.
        If IsNothing(m_objRuleRowBays) Then
            m_objRuleRowBays = New ParkZoneRowBays
        End If

        If IsNothing(objParkZoneRow) Then Throw New NullReferenceException("Row must be provided in order to continue.")
        If IsNothing(objParkZoneRow.Bays) OrElse objParkZoneRow.Bays.Count = 0 Then Throw New NullReferenceException(String.Format("Row {0} (ID {1}) must have a RowBays object provided in order to continue.", objParkZoneRow.Name, objParkZoneRow.ID))

        Return True
    End Function

    Private Function GetRowStartingPriority(ByVal intGivenPriority As Integer, ByVal intRowBayCount As Integer, ByVal blnBayOrderIsDescending As Boolean) As Integer
        ' For a descending row the start becomes the negated top of the range, -(start + count -
        ' 1). Callers add 0, 1, 2… and take Abs, which then counts down from the top to the
        ' original start.
        Dim intStartingPriority As Integer = If(intGivenPriority = 0, m_objRuleRowBays.MaxPriority + 1, intGivenPriority)

        If blnBayOrderIsDescending Then
            intStartingPriority = 0 - (intStartingPriority + (intRowBayCount - 1))
        End If

        Return intStartingPriority
    End Function

    Public Function RemoveRow(ByRef objParkZoneRow As ParkZoneRow) As Integer
        ' A row with no bays returns 0 without a database call. Otherwise each bay goes through
        ' RemoveRowBay, which skips bays not linked to this rule, and only the last bay's result
        ' is returned.
        If IsNothing(m_objRuleRowBays) Then
            m_objRuleRowBays = New ParkZoneRowBays
        End If

        If IsNothing(objParkZoneRow) Then Throw New NullReferenceException("Row must be provided in order to continue.")
        If IsNothing(objParkZoneRow.Bays) OrElse objParkZoneRow.Bays.Count = 0 Then Return 0

        Using scpTransaction As New TxScope(TransactionScopeOption.Required)
            For Each objParkZoneRowBay As ParkZoneRowBay In objParkZoneRow.Bays
                RemoveRow = RemoveRowBay(objParkZoneRowBay)
            Next
            scpTransaction.Complete()
        End Using
    End Function


    '*
    '* Rule RowBay DA Level Methods
    '*
    Protected Function AddRowBay(ByVal intParkZoneRowBayID As Integer,
                                 ByVal intPrebayRuleID As Integer,
                                 ByVal intPriority As Integer) As Integer
        ' Each data-level call has its own scope completed after a normal return, so it can be
        ' used on its own or from the row methods and Delete. The data layer takes the rule ID
        ' before the bay ID, the reverse of these parameters.
        Using scpTransaction As New TxScope(TransactionScopeOption.Required)
            AddRowBay = DA.PrebayRule.InsertRowBay(intPrebayRuleID, intParkZoneRowBayID, intPriority)
            scpTransaction.Complete()
        End Using
    End Function

    Protected Function UpdateRowBay(ByVal intParkZoneRowBayID As Integer,
                                    ByVal intPrebayRuleID As Integer,
                                    ByVal intPriority As Integer) As Integer
        Using scpTransaction As New TxScope(TransactionScopeOption.Required)
            UpdateRowBay = DA.PrebayRule.UpdateRowBay(intPrebayRuleID, intParkZoneRowBayID, intPriority)
            scpTransaction.Complete()
        End Using
    End Function

    ''' <summary>
    ''' Deletes only the link between rule and bay. Bays is updated by the public overload, not
    ''' here.
    ''' </summary>
    Protected Function RemoveRowBay(ByVal intParkZoneRowBayID As Integer,
                                    ByVal intPrebayRuleID As Integer) As Integer
        Using scpTransaction As New TxScope(TransactionScopeOption.Required)
            RemoveRowBay = DA.PrebayRule.DeleteRowBay(intPrebayRuleID, intParkZoneRowBayID)
            scpTransaction.Complete()
        End Using
    End Function


    '*
    '* Fetch Functions
    '*
    Public Overloads Shared Function Fetch(ByVal intPrebayRuleID As Integer, ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType) As Object
        ' Overloads taking a ResultSetType return whatever the data layer produces, typed as
        ' Object; the ones without it ask for a DataSet.
        Return Melsabex.RALDERIA.DA.PrebayRule.Fetch(intPrebayRuleID, ResultSetType)
    End Function

    Public Overloads Shared Function Fetch(ByVal intPrebayRuleID As Integer) As DataSet
        Return DA.PrebayRule.Fetch(intPrebayRuleID, Melsabex.RALDERIA.DA.ResultSetType.DataSet)
    End Function

    Public Overloads Shared Function FetchByPrebayRuleGroupID(ByVal intPrebayRuleGroupID As Integer, ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType) As Object
        Return Melsabex.RALDERIA.DA.PrebayRule.FetchByPrebayRuleGroupID(intPrebayRuleGroupID, ResultSetType)
    End Function

    Public Overloads Shared Function FetchByPrebayRuleGroupID(ByVal intPrebayRuleGroupID As Integer) As DataSet
        ' DirectCast throws InvalidCastException if the data layer returns anything other than a
        ' DataSet.
        Return DirectCast(FetchByPrebayRuleGroupID(intPrebayRuleGroupID, Melsabex.RALDERIA.DA.ResultSetType.DataSet), DataSet)
    End Function


    Public Overloads Shared Function FetchByLocationID(ByVal intLocationID As Integer, ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType) As Object
        Return DA.PrebayRule.FetchByLocationID(intLocationID, ResultSetType)
    End Function

    Public Overloads Shared Function FetchByLocationID(ByVal intLocationID As Integer) As DataSet
        Return DA.PrebayRule.FetchByLocationID(intLocationID, Melsabex.RALDERIA.DA.ResultSetType.DataSet)
    End Function

    Public Shared Function FetchRulesByLocationID(ByVal intLocationID As Integer) As PrebayRules
        ' Builds a lighter list straight from a data reader. Active, VINMask, Wildcard, Bays and
        ' the group's name and carrier are not set, and only the location name is trimmed. DBNull
        ' dealer, route and status become Nothing. DBNull dates convert from Nothing to
        ' Date.MinValue, matching the DataSet constructor.
        Dim objPrebayRules As New PrebayRules
        Using drReader As SqlDataReader = DA.PrebayRule.FetchByLocationID(intLocationID, Melsabex.RALDERIA.DA.ResultSetType.DataReader)
            While drReader.Read()
                objPrebayRules.Add(New PrebayRule With {.ID = drReader("fdPrebayRuleID"),
                                                        .Group = New PrebayRuleGroup With {.ID = drReader("fdPrebayRuleGroupID"),
                                                                                           .Description = drReader("fdDescription"),
                                                                                           .Location = New Location With {.ID = drReader("fdLocationID"), .Name = drReader("fdLocationName").ToString.Trim}},
                                                        .DealerCode = If(drReader("fdDealerCode") Is DBNull.Value, Nothing, drReader("fdDealerCode")),
                                                        .RouteCode = If(drReader("fdRouteCode") Is DBNull.Value, Nothing, drReader("fdRouteCode")),
                                                        .ProductionStatus = If(drReader("fdProductionStatus") Is DBNull.Value, Nothing, drReader("fdProductionStatus")),
                                                        .BeginDate = If(drReader("fdBeginDate") Is DBNull.Value, Nothing, drReader("fdBeginDate")),
                                                        .EndDate = If(drReader("fdEndDate") Is DBNull.Value, Nothing, drReader("fdEndDate")),
                                                        .Priority = drReader("fdPriority"),
                                                        .CreateDate = drReader("fdCreateDate")})
            End While
        End Using
        Return objPrebayRules
    End Function

    '*
    '* Utility Methods
    '*
    Public Shared Function InsertODS(ByVal fdPrebayRuleGroupID As Integer, ByVal fdActive As Boolean, ByVal fdPriority As Integer, ByVal fdVINMask As String, ByVal fdProductionStatus As String, ByVal fdRouteCode As String, ByVal fdDealerCode As String, ByVal fdWildcard As String) As Integer
        ' These pass-throughs use parameter names that match the fd column names and forward to
        ' Insert, Update or Delete with the same transaction handling.
        Return Insert(fdPrebayRuleGroupID, fdActive, fdPriority, fdVINMask, fdProductionStatus, fdRouteCode, fdDealerCode, fdWildcard)
    End Function

    Public Shared Function UpdateODS(ByVal fdPrebayRuleID As Integer, ByVal fdPrebayRuleGroupID As Integer, ByVal fdActive As Boolean, ByVal fdPriority As Integer, ByVal fdVINMask As String, ByVal fdProductionStatus As String, ByVal fdRouteCode As String, ByVal fdDealerCode As String, ByVal fdWildcard As String) As Integer
        Return Update(fdPrebayRuleID, fdPrebayRuleGroupID, fdActive, fdPriority, fdVINMask, fdProductionStatus, fdRouteCode, fdDealerCode, fdWildcard)
    End Function

    Public Shared Function DeleteODS(ByVal fdPrebayRuleID As Integer) As Integer
        Return Delete(fdPrebayRuleID)
    End Function
End Class
