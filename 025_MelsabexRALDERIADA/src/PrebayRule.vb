' Wraps the stored procedures that store prebay rules, link them to park-zone rows and bays, log
' rule changes, and match a vehicle against the rules. Each method builds a Hashtable of named
' parameters and passes it to SqlData, together with a procedure name and the shared application
' key. Write calls go through RunSql, and the method indexes its result to pull out a single
' value. Read calls go through GetData, which returns whatever form the ResultSetType argument
' asks for, with a data reader as the default. The class holds no state beyond one constant, and
' of all the reads, only Fetch reshapes its result, by naming two tables and relating them when a
' DataSet is requested.
Imports System.Data.SqlClient
Imports Melsabex.Data
Imports System.Transactions
Imports Melsabex.Library
Imports Melsabex.Library.Extensions

''' <summary>
''' Shared data-access calls for prebay rules and their links to rows and bays. Every method
''' runs a stored procedure through SqlData under the RALDERIA application key.
''' </summary>
Public Class PrebayRule

#Region " Declarations "
    ''' <summary>
    ''' This is the one application key that every SqlData call in the class passes first, so
    ''' changing it redirects all of them at once.
    ''' </summary>
    Protected Const APP_RALDERIA = "RALDERIA"
#End Region

#Region " CRUD "

    Public Shared Function Insert(ByVal intPrebayRuleGroupID As Integer, ByVal blnActive As Boolean, ByVal intPriority As Integer, ByVal strVINMask As String, ByVal strProductionStatus As String, ByVal strRouteCode As String, ByVal strDealerCode As String, ByVal strWildcard As String) As Integer

        Dim Params As New Hashtable

        With Params
            ' A group ID of 0 means no group. For example, Insert(0, True, 5, ...) sends DBNull
            ' for @PrebayRuleGroupID, while a call with group 7 sends 7.
            .Add("@PrebayRuleGroupID", IIf(intPrebayRuleGroupID = 0, DBNull.Value, intPrebayRuleGroupID))
            .Add("@Active", blnActive)
            .Add("@Priority", intPriority)
            .Add("@VINMask", strVINMask)
            .Add("@ProductionStatus", strProductionStatus)
            .Add("@RouteCode", strRouteCode)
            .Add("@DealerCode", strDealerCode)
            .Add("@Wildcard", strWildcard)
        End With

        Return SqlData.RunSql(APP_RALDERIA, _
                              "spPrebayRuleInsert", _
                              Params, _
                              CommandType.StoredProcedure).Item("@RETURN_VALUE")

    End Function
    ''' <summary>
    ''' Takes the same values as Insert plus the rule's key, and again maps a group ID of 0 to
    ''' DBNull.
    ''' </summary>
    Public Shared Function Update(ByVal intPrebayRuleID As Integer, ByVal intPrebayRuleGroupID As Integer, ByVal blnActive As Boolean, ByVal intPriority As Integer, ByVal strVINMask As String, ByVal strProductionStatus As String, ByVal strRouteCode As String, ByVal strDealerCode As String, ByVal strWildcard As String) As Integer

        Dim Params As New Hashtable

        With Params
            .Add("@PrebayRuleID", intPrebayRuleID)
            .Add("@PrebayRuleGroupID", IIf(intPrebayRuleGroupID = 0, DBNull.Value, intPrebayRuleGroupID))
            .Add("@Active", blnActive)
            .Add("@Priority", intPriority)
            .Add("@VINMask", strVINMask)
            .Add("@ProductionStatus", strProductionStatus)
            .Add("@RouteCode", strRouteCode)
            .Add("@DealerCode", strDealerCode)
            .Add("@Wildcard", strWildcard)
        End With

        ' The result is read from the RunSql return by an empty-string key, not by @RETURN_VALUE
        ' as in Insert and Delete, so whatever RunSql stores under that key becomes the Integer
        ' returned.
        Return SqlData.RunSql(APP_RALDERIA, _
                              "spPrebayRuleUpdate", _
                              Params, _
                              CommandType.StoredProcedure)(String.Empty)

    End Function
    Public Shared Function Delete(ByVal intPrebayRuleID As Integer) As Integer

        Dim Params As New Hashtable

        With Params
            .Add("@PrebayRuleID", intPrebayRuleID)
        End With

        Return SqlData.RunSql(APP_RALDERIA, _
                              "spPrebayRuleDelete", _
                              Params, _
                              CommandType.StoredProcedure).Item("@RETURN_VALUE")

    End Function
    ''' <summary>
    ''' Reads one rule in the requested shape. A DataSet request comes back as named, related
    ''' tables, and every other shape is passed through unchanged.
    ''' </summary>
    Public Shared Function Fetch(ByVal intPrebayRuleID As Integer, _
                                 Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim strProc As String = "spPrebayRuleFetch"
        Dim Params As New Hashtable

        With Params
            .Add("@PrebayRuleID", intPrebayRuleID)
        End With

        ' Only a DataSet request is post-processed. Every other ResultSetType, including the
        ' default reader, is returned straight from GetData.
        Select Case ResultSetType

            Case DA.ResultSetType.DataSet
                Using Results As DataSet = SqlData.GetData(APP_RALDERIA, _
                                                           strProc, _
                                                           Params, _
                                                           ResultSetType, _
                                                           CommandType.StoredProcedure, _
                                                           "")

                    If Not IsNothing(Results) Then

                        'Name the tables
                        If Results.Tables.Count > 0 Then

                            With Results

                                ' The steps must run in this order, because the relation below
                                ' looks up both tables by these new names rather than by index.
                                .Tables(0).TableName = "PrebayRule"
                                ' The relation that follows joins the two tables on fdPrebayRuleID
                                ' with constraints switched on. That makes the column unique in
                                ' PrebayRule and requires each ParkZoneRowBay row's fdPrebayRuleID
                                ' to match a rule row. Callers can then reach a rule's bays
                                ' through GetChildRows.
                                .Tables(1).TableName = "ParkZoneRowBay"

                                'Setup relationships
                                .Relations.Add(New DataRelation("PrebayRule_ParkZoneRowBay", _
                                                                .Tables("PrebayRule").Columns("fdPrebayRuleID"), _
                                                                .Tables("ParkZoneRowBay").Columns("fdPrebayRuleID"), _
                                                                True))


                            End With

                        End If

                    End If

                    ' Assigning to the function name sets the return value while the code is still
                    ' inside the Using block.
                    Fetch = Results

                End Using

            ' Readers and any other shape skip the naming step, so their tables keep whatever
            ' names GetData gives them.
            Case Else
                Fetch = SqlData.GetData(APP_RALDERIA, _
                                        strProc, _
                                        Params, _
                                        ResultSetType, _
                                        CommandType.StoredProcedure, _
                                        "")

        End Select

    End Function
    ''' <summary>
    ''' Returns the rules of one group. Unlike Insert and Update, a group ID of 0 is sent as 0 here,
    ''' not as DBNull.
    ''' </summary>
    Public Shared Function FetchByPrebayRuleGroupID(ByVal intPrebayRuleGroupID As Integer, _
                                                    Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim Params As New Hashtable

        With Params
            .Add("@PrebayRuleGroupID", intPrebayRuleGroupID)
        End With

        Return SqlData.GetData(APP_RALDERIA, _
                               "spPrebayRuleFetchByPrebayRuleGroupID", _
                               Params, _
                               ResultSetType, _
                                CommandType.StoredProcedure, _
                               "")

    End Function
    ''' <summary>
    ''' Reads the rules for a location. The location key is sent as given, with no mapping from 0 to
    ''' DBNull.
    ''' </summary>
    Public Shared Function FetchByLocationID(ByVal intLocationID As Integer, _
                                             Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim Params As New Hashtable

        With Params
            .Add("@LocationID", intLocationID)
        End With

        Return SqlData.GetData(APP_RALDERIA, _
                               "spPrebayRuleFetchByLocationID", _
                               Params, _
                               ResultSetType, _
                               CommandType.StoredProcedure, _
                               "")

    End Function
    ''' <summary>
    ''' Asks spPrebay to match a vehicle against a location's rules, without sending any wildcard.
    ''' Each optional text argument follows one pattern: Nothing leaves its key out of the
    ''' hashtable, an empty string sends DBNull, and any other value is sent trimmed.
    ''' </summary>
    Public Shared Function Prebay(ByVal intLocationID As Integer, _
                                  ByVal strVIN As String, _
                                  ByVal strProductionStatus As String, _
                                  ByVal strDealerCode As String, _
                                  ByVal strRouteCode As String, _
                                  ByVal dtmProductionDate As Date, _
                                  Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim Params As New Hashtable

        With Params

            .Add("@LocationID", intLocationID)
            ' The VIN is always added, and it is neither trimmed nor turned into DBNull, unlike in
            ' PrebayDryRun.
            .Add("@VIN", strVIN)

            If Not IsNothing(strProductionStatus) Then
                ' The emptiness check looks at the untrimmed length. So "  " has length 2 and is
                ' sent as an empty string after Trim, not as DBNull.
                .Add("@ProdStatus", IIf(strProductionStatus.Length = 0, DBNull.Value, strProductionStatus.Trim))
            End If

            If Not IsNothing(strDealerCode) Then
                .Add("@DealerCode", IIf(strDealerCode.Length = 0, DBNull.Value, strDealerCode.Trim))
            End If

            If Not IsNothing(strRouteCode) Then
                ' Route code is the one optional text value sent untrimmed, so " R1 " reaches the
                ' procedure with its spaces.
                .Add("@RouteCode", IIf(strRouteCode.Length = 0, DBNull.Value, strRouteCode))
            End If

            ' A Date can never be Nothing, so this comparison tests for the default Date value. An
            ' unset production date is therefore left out of the parameters rather than sent.
            If dtmProductionDate <> Nothing Then
                .Add("@ProdDate", dtmProductionDate)
            End If

        End With

        Return SqlData.GetData(APP_RALDERIA, _
                               "spPrebay", _
                               Params, _
                               ResultSetType, _
                               CommandType.StoredProcedure, _
                               "")

    End Function
    Public Shared Function Prebay(ByVal intLocationID As Integer, _
                                  ByVal strVIN As String, _
                                  ByVal strProductionStatus As String, _
                                  ByVal strDealerCode As String, _
                                  ByVal strRouteCode As String, _
                                  ByVal dtmProductionDate As Date, _
                                  ByVal strWildcard As String, _
                                  Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim Params As New Hashtable

        With Params

            .Add("@LocationID", intLocationID)
            .Add("@VIN", strVIN)

            If Not IsNothing(strProductionStatus) Then
                .Add("@ProdStatus", IIf(strProductionStatus.Length = 0, DBNull.Value, strProductionStatus.Trim))
            End If

            If Not IsNothing(strDealerCode) Then
                .Add("@DealerCode", IIf(strDealerCode.Length = 0, DBNull.Value, strDealerCode.Trim))
            End If

            If Not IsNothing(strRouteCode) Then
                .Add("@RouteCode", IIf(strRouteCode.Length = 0, DBNull.Value, strRouteCode))
            End If

            ' Unlike the optional values, @Wildcard is always present in the hashtable, and its
            ' value comes from the ToDBNull extension on the string.
            .Add("@Wildcard", strWildcard.ToDBNull)

            If dtmProductionDate <> Nothing Then
                .Add("@ProdDate", dtmProductionDate)
            End If

        End With

        Return SqlData.GetData(APP_RALDERIA, _
                               "spPrebay", _
                               Params, _
                               ResultSetType, _
                               CommandType.StoredProcedure, _
                               "")

    End Function
    ''' <summary>
    ''' Calls spPrebayDryRun with the same parameter set as the wildcard overload of Prebay. The one
    ''' mapping difference is the VIN, which here follows the optional pattern: it is left out when
    ''' Nothing, sent as DBNull when empty, and trimmed otherwise.
    ''' </summary>
    Public Shared Function PrebayDryRun(ByVal intLocationID As Integer, _
                                        ByVal strVIN As String, _
                                        ByVal strProductionStatus As String, _
                                        ByVal strDealerCode As String, _
                                        ByVal strRouteCode As String, _
                                        ByVal dtmProductionDate As Date, _
                                        ByVal strWildcard As String, _
                                        Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim Params As New Hashtable

        With Params

            .Add("@LocationID", intLocationID)

            If Not IsNothing(strVIN) Then
                .Add("@VIN", IIf(strVIN.Length = 0, DBNull.Value, strVIN.Trim))
            End If

            If Not IsNothing(strProductionStatus) Then
                .Add("@ProdStatus", IIf(strProductionStatus.Length = 0, DBNull.Value, strProductionStatus.Trim))
            End If

            If Not IsNothing(strDealerCode) Then
                .Add("@DealerCode", IIf(strDealerCode.Length = 0, DBNull.Value, strDealerCode.Trim))
            End If

            If Not IsNothing(strRouteCode) Then
                .Add("@RouteCode", IIf(strRouteCode.Length = 0, DBNull.Value, strRouteCode))
            End If

            ' As in Prebay, the wildcard key is added every time, whatever the other arguments
            ' hold.
            .Add("@Wildcard", strWildcard.ToDBNull)

            If dtmProductionDate <> Nothing Then
                .Add("@ProdDate", dtmProductionDate)
            End If

        End With

        Return SqlData.GetData(APP_RALDERIA, _
                               "spPrebayDryRun", _
                               Params, _
                               ResultSetType, _
                               CommandType.StoredProcedure, _
                               "")

    End Function

#End Region

#Region " xRef "

    Public Shared Function InsertRowBay(ByVal intPrebayRuleID As Integer, ByVal intParkZoneRowBayID As Integer, ByVal intPriority As Integer) As Integer

        Dim Params As New Hashtable

        With Params
            .Add("@PrebayRuleID", intPrebayRuleID)
            .Add("@ParkZoneRowBayID", intParkZoneRowBayID)
            .Add("@Priority", intPriority)
        End With

        Return SqlData.RunSql(APP_RALDERIA, _
                              "spParkZoneRowBayPreBayRuleXRefInsert", _
                              Params, _
                              CommandType.StoredProcedure).Item("@RETURN_VALUE")

    End Function
    ''' <summary>
    ''' Sends the same three values as InsertRowBay to the update procedure. Like Update, it returns
    ''' the RunSql entry stored under the empty-string key.
    ''' </summary>
    Public Shared Function UpdateRowBay(ByVal intPrebayRuleID As Integer, ByVal intParkZoneRowBayID As Integer, ByVal intPriority As Integer) As Integer

        Dim Params As New Hashtable

        With Params
            .Add("@PrebayRuleID", intPrebayRuleID)
            .Add("@ParkZoneRowBayID", intParkZoneRowBayID)
            .Add("@Priority", intPriority)
        End With

        Return SqlData.RunSql(APP_RALDERIA, _
                              "spParkZoneRowBayPreBayRuleXRefUpdate", _
                              Params, _
                              CommandType.StoredProcedure)(String.Empty)

    End Function
    Public Shared Function DeleteRowBay(ByVal intPrebayRuleID As Integer, ByVal intParkZoneRowBayID As Integer) As Integer

        Dim Params As New Hashtable

        With Params
            .Add("@PrebayRuleID", intPrebayRuleID)
            .Add("@ParkZoneRowBayID", intParkZoneRowBayID)
        End With

        Return SqlData.RunSql(APP_RALDERIA, _
                              "spParkZoneRowBayPreBayRuleXRefDelete", _
                              Params, _
                              CommandType.StoredProcedure).Item("@RETURN_VALUE")

    End Function
    ''' <summary>
    ''' Writes one entry to the rule change log, recording the action text and the user along with
    ''' the bay, row, rule and group keys.
    ''' </summary>
    Public Shared Function LogRowBayRuleChange(ByVal intParkZoneRowBayID As Integer, ByVal intParkZoneRowID As Integer, _
                                               ByVal strActionDescription As String, ByVal intUserID As Integer, _
                                               ByVal intPrebayRuleID As Integer, ByVal intPrebayRuleGroupID As Integer) As Integer

        Dim Params As New Hashtable

        With Params
            .Add("@ParkZoneRowBayID", IIf(IsNothing(intParkZoneRowBayID), DBNull.Value, intParkZoneRowBayID))
            .Add("@ParkZoneRowID", IIf(IsNothing(intParkZoneRowID), DBNull.Value, intParkZoneRowID))
            .Add("@ActionDescription", strActionDescription)
            .Add("@UserID", intUserID)
            .Add("@PrebayRuleID", IIf(IsNothing(intPrebayRuleID), DBNull.Value, intPrebayRuleID))
            .Add("@PrebayRuleGroupID", IIf(IsNothing(intPrebayRuleGroupID), DBNull.Value, intPrebayRuleGroupID))
        End With

        Return SqlData.RunSql(APP_RALDERIA, _
                              "spParkZoneRowBayRuleChangeLogInsert", _
                              Params, _
                              CommandType.StoredProcedure).Item("@RETURN_VALUE")

    End Function

    Public Shared Function FetchByLocationIDAndRowOrBay(ByVal intLocationID As Integer, _
                                                        ByVal strRow As String, _
                                                        ByVal strBay As String, _
                                                        Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim Params As New Hashtable

        With Params
            .Add("@LocationID", intLocationID)
            ' As elsewhere, the length is checked before Trim, so a row made only of spaces is
            ' sent as an empty string rather than DBNull.
            If Not IsNothing(strRow) Then
                .Add("@Row", IIf(strRow.Length = 0, DBNull.Value, strRow.Trim))
            End If
            If Not IsNothing(strBay) Then
                .Add("@Bay", IIf(strBay.Length = 0, DBNull.Value, strBay.Trim))
            End If
        End With

        Return SqlData.GetData(APP_RALDERIA, _
                               "spPreBayRuleFetchByLocationIDRowOrBay", _
                               Params, _
                               ResultSetType, _
                               CommandType.StoredProcedure, _
                               "")

    End Function
    Public Shared Function DeleteRow(ByVal intPrebayRuleID As Integer, ByVal intParkZoneRowID As Integer) As Integer
        Dim Params As New Hashtable

        With Params
            .Add("@PrebayRuleID", intPrebayRuleID)
            .Add("@ParkZoneRowID", intParkZoneRowID)
        End With

        Return SqlData.RunSql(APP_RALDERIA, _
                              "spParkZoneRowPreBayRuleXRefDelete", _
                              Params, _
                              CommandType.StoredProcedure).Item("@RETURN_VALUE")
    End Function

#End Region


End Class
