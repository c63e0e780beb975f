Imports Melsabex.Data
Imports Melsabex.Data.SqlData
Imports Melsabex.Library

''' <summary>
''' Wraps the park zone row procedures. A load ID of 0 means "no load", and most methods here
''' turn it into NULL before the call.
''' </summary>
Public Class ParkZoneRow

#Region " Declarations "

    ''' <summary>
    ''' The application key passed first to every RunSQL, GetData and GetDataSet call in this class,
    ''' so changing it redirects every procedure call here at once.
    ''' </summary>
    Private Const App_RALDERIA As String = "RALDERIA"

#End Region

#Region " Methods "

    ''' <summary>
    ''' Builds a table of named procedure parameters, runs spParkZoneRowInsert through RunSQL and
    ''' returns the new ID from the table that comes back. Both float flags are optional and default
    ''' to False, so a caller that leaves them out stores False explicitly. Hashtable.Add throws
    ''' ArgumentException on a duplicate key, so each parameter name may be added only once.
    ''' </summary>
    Public Shared Function Insert(ByVal intParkZoneID As Integer, _
                                  ByVal intParkZoneRowTypeID As Integer, ByVal intLoadID As Integer, _
                                  ByVal strRow As String, ByVal intOrder As Integer, ByVal blnActive As Boolean,
                                    Optional ByVal fdAllowRuleFloat As Boolean = False, Optional ByVal fdAllowMixedRuleFloat As Boolean = False) As Integer
        Dim ht As New Hashtable
        Dim intParkZoneRowID As Integer

        With ht
            .Add("@ParkZoneID", intParkZoneID)
            .Add("@ParkZoneRowTypeID", intParkZoneRowTypeID)
            ' 0 becomes NULL, so a row can be inserted without a load.
            .Add("@LoadID", IIf(intLoadID = 0, DBNull.Value, intLoadID))
            .Add("@Row", strRow)
            .Add("@Order", intOrder)
            .Add("@AllowRuleFloat", fdAllowRuleFloat)
            .Add("@AllowMixedRuleFloat", fdAllowMixedRuleFloat)
            .Add("@Active", blnActive)
        End With

        ' RunSQL's result replaces ht, and only that returned table is read afterwards. It must
        ' therefore contain "@RETURN_VALUE". If the key were absent, Item would give Nothing,
        ' which converts to 0 when assigned to the Integer.
        ht = RunSQL(App_RALDERIA, "spParkZoneRowInsert", ht, CommandType.StoredProcedure)

        ' The procedure's return value is taken as the new row ID.
        intParkZoneRowID = ht.Item("@RETURN_VALUE")

        Return intParkZoneRowID
    End Function

    Public Shared Function Update(ByVal intParkZoneRowID As Integer, _
                                  ByVal intParkZoneID As Integer, _
                                  ByVal intParkZoneRowTypeID As Integer, ByVal strRow As String, ByVal intOrder As Integer, _
                                  ByVal blnActive As Boolean, _
                                  ByVal fdAllowRuleFloat As Boolean, ByVal fdAllowMixedRuleFloat As Boolean) As Integer

        Dim ht As New Hashtable
        Dim intAffectedRows As Integer

        With ht
            .Add("@ParkZoneRowID", intParkZoneRowID)
            .Add("@ParkZoneID", intParkZoneID)
            .Add("@ParkZoneRowTypeID", intParkZoneRowTypeID)
            .Add("@Row", strRow)
            .Add("@Order", intOrder)
            .Add("@Active", blnActive)
            .Add("@AllowRuleFloat", fdAllowRuleFloat)
            .Add("@AllowMixedRuleFloat", fdAllowMixedRuleFloat)
        End With

        ht = RunSQL(App_RALDERIA, "spParkZoneRowUpdate", ht, CommandType.StoredProcedure)

        ' Whatever spParkZoneRowUpdate returns is passed straight back unchecked. A caller that
        ' gets 0 must decide for itself what that means.
        intAffectedRows = ht.Item("@RETURN_VALUE")

        Return intAffectedRows
    End Function


    Public Shared Function Update(ByVal intParkZoneRowID As Integer, _
                                  ByVal intParkZoneID As Integer, _
                                  ByVal intParkZoneRowTypeID As Integer, ByVal strRow As String, _
                                  ByVal intLoadID As Integer, _
                                  ByVal intOrder As Integer, ByVal blnActive As Boolean, _
                                  Optional ByVal fdAllowRuleFloat As Boolean = False, Optional ByVal fdAllowMixedRuleFloat As Boolean = False) As Integer

        Dim ht As New Hashtable
        Dim intAffectedRows As Integer

        With ht
            .Add("@ParkZoneRowID", intParkZoneRowID)
            .Add("@ParkZoneID", intParkZoneID)
            .Add("@ParkZoneRowTypeID", intParkZoneRowTypeID)
            .Add("@Row", strRow)
            .Add("@Order", intOrder)
            .Add("@Active", blnActive)
            ' Conversion here is left to ToDBNull from Melsabex.Library instead of the explicit
            ' 0 check used by the other methods. Keep the two in step if either changes.
            .Add("@LoadID", intLoadID.ToDBNull)
            .Add("@AllowRuleFloat", fdAllowRuleFloat)
            .Add("@AllowMixedRuleFloat", fdAllowMixedRuleFloat)
        End With

        ht = RunSQL(App_RALDERIA, "spParkZoneRowUpdate", ht, CommandType.StoredProcedure)

        ' The return value is read and handed back exactly as in the other Update overloads.
        intAffectedRows = ht.Item("@RETURN_VALUE")

        Return intAffectedRows
    End Function

    ''' <summary>
    ''' Changes only the load on a row. Passing 0 sends NULL.
    ''' </summary>
    Public Shared Function Update(ByVal intParkZoneRowID As Integer, ByVal intLoadID As Integer) As Integer
        ' The two-argument Update runs its own procedure, so only the row ID and load ID are sent
        ' and the other columns are not passed. For example, Update(5, 0) sends @ParkZoneRowID = 5
        ' and @LoadID = DBNull.Value, while Update(5, 42) sends 42. IIf evaluates both branches
        ' and returns Object, and the Hashtable stores that boxed value as-is.
        Dim ht As New Hashtable
        Dim intAffectedRows As Integer

        With ht
            .Add("@ParkZoneRowID", intParkZoneRowID)
            .Add("@LoadID", IIf(intLoadID = 0, DBNull.Value, intLoadID))
        End With

        ht = RunSQL(App_RALDERIA, "spParkZoneRowUpdateLoadID", ht, CommandType.StoredProcedure)

        intAffectedRows = ht.Item("@RETURN_VALUE")

        Return intAffectedRows
    End Function

    ''' <summary>
    ''' Sends only the row ID to spParkZoneRowDelete and returns the procedure's return value
    ''' unchecked.
    ''' </summary>
    Public Shared Function Delete(ByVal intParkZoneRowID As Integer) As Integer
        Dim ht As New Hashtable
        Dim intAffectedRows As Integer

        With ht
            .Add("@ParkZoneRowID", intParkZoneRowID)
        End With

        ht = RunSQL(App_RALDERIA, "spParkZoneRowDelete", ht, CommandType.StoredProcedure)

        intAffectedRows = ht.Item("@RETURN_VALUE")

        Return intAffectedRows
    End Function

    ''' <summary>
    ''' Addresses rows by load ID, not by row ID. There is no zero-to-NULL mapping here: 0 is
    ''' sent as 0.
    ''' </summary>
    Public Shared Function EmptyLoad(ByVal intLoadID As Integer) As Integer
        ' Only @LoadID is sent. Which rows change, and to what, is decided entirely by
        ' spParkZoneRowUpdateLoadToEmptyByLoadID. EmptyLoad(12), for example, sends just @LoadID =
        ' 12.
        Dim ht As New Hashtable
        Dim intAffectedRows As Integer

        With ht
            .Add("@LoadID", intLoadID)
        End With

        ht = RunSQL(App_RALDERIA, "spParkZoneRowUpdateLoadToEmptyByLoadID", ht, CommandType.StoredProcedure)

        intAffectedRows = ht.Item("@RETURN_VALUE")

        Return intAffectedRows
    End Function

    ''' <summary>
    ''' The return type is Object, so callers must cast it to match the ResultSetType they asked
    ''' for. With the default SqlDataReader, they get GetData's result with no reshaping, and the
    ''' named tables and relation below exist only when DataSet is requested.
    ''' </summary>
    Public Shared Function Fetch(ByVal intParkZoneRowID As Integer, _
                                Optional ByVal ResultSetType As ResultSetType = _
                                        Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader) As Object
        Dim strSQL_Statement As String
        Dim ht As Hashtable


        strSQL_Statement = "spParkZoneRowFetch"

        ' ht is declared without New above, so it is created here before the single parameter is
        ' added.
        ht = New Hashtable
        ht.Add("@ParkZoneRowID", intParkZoneRowID)

        ' Only the DataSet path is reshaped. Every other result type is returned exactly as
        ' GetData produced it.
        Select Case ResultSetType
            Case DA.ResultSetType.DataSet
                ' In this branch ResultSetType is DataSet, and the Using declaration takes
                ' GetData's result as a DataSet. If GetData returns Nothing, the naming and
                ' relation steps are skipped and Nothing is returned.
                Using ds As DataSet = GetData(App_RALDERIA, strSQL_Statement, ht, ResultSetType, CommandType.StoredProcedure)
                    If Not IsNothing(ds) Then
                        ' Index 1 is used as soon as any table exists. The procedure must
                        ' therefore return the row table first and the bay table second.
                        If ds.Tables.Count > 0 Then
                            With ds
                                ' Naming the tables lets callers use ds.Tables("ParkZoneRow")
                                ' and ds.Tables("ParkZoneRowBay") instead of positions.
                                .Tables.Item(0).TableName = "ParkZoneRow"
                                .Tables.Item(1).TableName = "ParkZoneRowBay"

                                ' The final True creates constraints. fdParkZoneRowID must be
                                ' unique in ParkZoneRow, and every bay row must point to an
                                ' existing row, or Add throws. Once the relation exists, a
                                ' row's bays come from
                                ' GetChildRows("ParkZoneRow_ParkZoneRowBay").
                                .Relations.Add("ParkZoneRow_ParkZoneRowBay", _
                                    .Tables.Item("ParkZoneRow").Columns("fdParkZoneRowID"), _
                                    .Tables.Item("ParkZoneRowBay").Columns("fdParkZoneRowID"), True)
                            End With
                        End If
                    End If

                    ' This returns the DataSet with named tables and the relation when at least
                    ' one table came back, or the untouched (possibly empty) DataSet when none
                    ' did.
                    Return ds
                End Using
            Case Else
                ' Every other ResultSetType, including the default SqlDataReader, bypasses the
                ' table naming and relation. Such callers must reach the row and bay results by
                ' position.
                Return GetData(App_RALDERIA, strSQL_Statement, ht, ResultSetType, CommandType.StoredProcedure)
        End Select
    End Function

    ''' <summary>
    ''' A plain pass-through with one parameter. The result is returned in whatever form GetData
    ''' produces for ResultSetType.
    ''' </summary>
    Public Shared Function FetchByParkZoneID(ByVal intParkZoneID As Integer, _
                                Optional ByVal ResultSetType As ResultSetType = _
                                         Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader) As Object
        Dim ht As New Hashtable

        With ht
            .Add("@ParkZoneID", intParkZoneID)
        End With

        Return GetData(App_RALDERIA, "spParkZoneRowFetchByParkZoneID", ht, ResultSetType, CommandType.StoredProcedure)
    End Function

    Public Shared Function FetchByLocationID(ByVal intLocationID As Integer, _
                                Optional ByVal ResultSetType As ResultSetType = _
                                    Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader) As Object
        Dim ht As New Hashtable

        With ht
            .Add("@LocationID", intLocationID)
        End With

        Return GetData(App_RALDERIA, "spParkZoneRowFetchByLocationID", ht, ResultSetType, CommandType.StoredProcedure)
    End Function


    Public Shared Function FetchByPrebayRuleID(ByVal intPrebayRuleID As Integer, _
                                Optional ByVal ResultSetType As ResultSetType = _
                                    Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader) As Object
        Dim ht As New Hashtable
        With ht
            .Add("@PrebayRuleID", intPrebayRuleID)
        End With

        Return GetData(App_RALDERIA, "spParkZoneRowFetchByPrebayRuleID", ht, ResultSetType, CommandType.StoredProcedure)
    End Function

    ''' <summary>
    ''' Both IDs are sent together. The procedure name drops the "And" that appears in this method's
    ''' name, so search for the string as written when tracing it.
    ''' </summary>
    Public Shared Function FetchByPrebayRuleIDAndParkZoneID(ByVal intPrebayRuleID As Integer, ByVal intParkZoneID As Integer, _
                                Optional ByVal ResultSetType As ResultSetType = _
                                    Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader) As Object
        Dim ht As New Hashtable
        With ht
            .Add("@PrebayRuleID", intPrebayRuleID)
            .Add("@ParkZoneID", intParkZoneID)
        End With

        Return GetData(App_RALDERIA, "spParkZoneRowFetchByPrebayRuleIDParkZoneID", ht, ResultSetType, CommandType.StoredProcedure)
    End Function

    ''' <summary>
    ''' Same shape as FetchByPrebayRuleID, keyed on a rule group ID instead of a single rule.
    ''' </summary>
    Public Shared Function FetchByPrebayRuleGroupID(ByVal intPrebayRuleGroupID As Integer, _
                                Optional ByVal ResultSetType As ResultSetType = _
                                    Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader) As Object
        Dim ht As New Hashtable
        With ht
            .Add("@PrebayRuleGroupID", intPrebayRuleGroupID)
        End With

        Return GetData(App_RALDERIA, "spParkZoneRowFetchByPrebayRuleGroupID", ht, ResultSetType, CommandType.StoredProcedure)
    End Function

    ''' <summary>
    ''' strRow goes into the table unchanged, so any trimming or case matching of the row label is
    ''' left to spParkZoneRowFetchByLocationIDRow.
    ''' </summary>
    Public Shared Function FetchByLocationIDAndRow(ByVal intLocationID As Integer, ByVal strRow As String, _
                                Optional ByVal ResultSetType As ResultSetType = _
                                    Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader) As Object
        Dim ht As New Hashtable

        With ht
            .Add("@LocationID", intLocationID)
            .Add("@Row", strRow)
        End With

        Return GetData(App_RALDERIA, "spParkZoneRowFetchByLocationIDRow", ht, ResultSetType, CommandType.StoredProcedure)
    End Function

    ''' <summary>
    ''' Takes a row ID like Fetch but runs a different procedure. Unlike Fetch, it never names
    ''' tables or adds a relation, even when a DataSet is requested.
    ''' </summary>
    Public Shared Function FetchByParkZoneRowIDsParkZone(ByVal intParkZoneRowID As Integer, _
                                Optional ByVal ResultSetType As ResultSetType = _
                                         Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader) As Object
        Dim ht As New Hashtable

        With ht
            .Add("@ParkZoneRowID", intParkZoneRowID)
        End With

        Return GetData(App_RALDERIA, "spParkZoneRowFetchByParkZoneRowIDsParkZone", ht, ResultSetType, CommandType.StoredProcedure)
    End Function

    ''' <summary>
    ''' Keyed by location like FetchByLocationID but runs a counts procedure, so the result's
    ''' columns differ from the row fetches.
    ''' </summary>
    Public Shared Function FetchRowCountsByLocationID(ByVal intLocationID As Integer, _
                                Optional ByVal ResultSetType As ResultSetType = _
                                         Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader) As Object
        Dim ht As New Hashtable

        With ht
            .Add("@LocationID", intLocationID)
        End With

        Return GetData(App_RALDERIA, "spParkZoneRowFetchRowCountsByLocationID", ht, ResultSetType, CommandType.StoredProcedure)
    End Function

    Public Shared Function FetchAllParkZoneRowTypes(Optional ByVal ResultSetType As ResultSetType = _
                                            Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader) As Object
        ' An empty table, not Nothing, stands for "no parameters" here, whereas
        ' Market.FetchAll passes Nothing.
        Dim ht As New Hashtable
        ' The only fetch here with no filter argument. GetData's result is returned untouched, in
        ' the form ResultSetType selects.
        Return GetData(App_RALDERIA, "spParkZoneRowTypeFetchAll", ht, ResultSetType, CommandType.StoredProcedure)
    End Function

    ''' <summary>
    ''' This is the only fetch that calls GetDataSet and declares DataSet as its return type, so
    ''' callers can use the result without a cast.
    ''' </summary>
    Public Shared Function FetchAvailableByPrebayRuleID(ByVal intPrebayRuleID As Integer, ByVal ResultSetType As ResultSetType) As DataSet
        Dim ht As New Hashtable
        With ht
            .Add("@PrebayRuleID", intPrebayRuleID)
        End With

        Return GetDataSet(App_RALDERIA, "spParkZoneRowFetchAvailableToAssignByRuleID", ht, CommandType.StoredProcedure)
    End Function

#End Region

End Class
