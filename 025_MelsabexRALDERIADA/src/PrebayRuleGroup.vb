' Manages pre-bay rule groups through stored procedures. Insert, Update and Delete send a group's
' fields and return the procedure's @RETURN_VALUE, while the fetch methods return readers or
' DataSets. Fetch is the only method that reshapes its result: when a DataSet is requested, it
' names the first two tables and links them with a DataRelation. FetchAllByLocationID and
' FetchAllWithRowsByLocationID instead pass a list of table names to GetData and add no relation.
Imports Melsabex.Data
Imports Melsabex.Data.SqlData

Public Class PrebayRuleGroup
   ''' <summary>
   ''' Protected, so a derived class can reuse the same application name.
   ''' </summary>
   Protected Const APP_RALDERIA As String = "RALDERIA"

   ' ******************************************
   ' Module methods
   ' ******************************************
   Public Shared Function Insert( _
   ByVal strName As String, _
   ByVal strDescription As String, _
   ByVal intLocationID As Integer, _
   ByVal intCarrierID As Integer _
   ) As Integer

      Dim intReturnValue As Integer

      Dim htArguments As New Hashtable

      'set the arguments
      With htArguments
         ' Keys, not the order of the Add calls, bind values to parameters. Update sends these
         ' same four fields plus the group ID, so a field added here should be added there too.
         .Add("@LocationID", intLocationID)
         .Add("@Name", strName)
         .Add("@Description", strDescription)
         .Add("@CarrierID", intCarrierID)
      End With

      intReturnValue = CInt(SqlData.RunSql(APP_RALDERIA, "spPrebayRuleGroupInsert", htArguments, CommandType.StoredProcedure)("@RETURN_VALUE"))

      Return intReturnValue

   End Function

   Public Shared Function Update( _
   ByVal intPrebayRuleGroupID As Integer, _
   ByVal strName As String, _
   ByVal strDescription As String, _
   ByVal intLocationID As Integer, _
   ByVal intCarrierID As Integer _
   ) As Integer

      Dim intReturnValue As Integer

      Dim htArguments As New Hashtable

      'set the arguments
      With htArguments
         .Add("@PrebayRuleGroupID", intPrebayRuleGroupID)
         .Add("@LocationID", intLocationID)
         .Add("@Name", strName)
         .Add("@Description", strDescription)
         .Add("@CarrierID", intCarrierID)
      End With

      intReturnValue = CInt(SqlData.RunSql(APP_RALDERIA, "spPrebayRuleGroupUpdate", htArguments, CommandType.StoredProcedure)("@RETURN_VALUE"))

      Return intReturnValue

   End Function

   ''' <summary>
   ''' Sends only the group ID and touches nothing else, so any effect on the group's rules comes
   ''' from spPrebayRuleGroupDelete.
   ''' </summary>
   Public Shared Function Delete(ByVal intPrebayRuleGroupID As Integer) As Integer

      Dim intReturnValue As Integer

      Dim htArguments As New Hashtable

      'set the arguments
      With htArguments
         .Add("@PrebayRuleGroupID", intPrebayRuleGroupID)
      End With

      intReturnValue = CInt(SqlData.RunSql(APP_RALDERIA, "spPrebayRuleGroupDelete", htArguments, CommandType.StoredProcedure)("@RETURN_VALUE"))

      Return intReturnValue

   End Function

   Public Shared Function Fetch(ByVal intPrebayRuleGroupID As Integer, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

      ' The procedure name is held in a variable because both branches of the Select Case call it.
      Dim strProcedure As String = "spPrebayRuleGroupFetch"
      Dim htArguments As New Hashtable

      'set the arguments
      With htArguments
         .Add("@PrebayRuleGroupID", intPrebayRuleGroupID)
      End With

      ' Only a DataSet request is post-processed; any other result type is returned straight from
      ' GetData.
      Select Case ResultSetType
         Case ResultSetType.DataSet
            Using ds As DataSet = CType(SqlData.GetData(APP_RALDERIA, strProcedure, htArguments, ResultSetType, CommandType.StoredProcedure), DataSet)
               ' A result that is Nothing or has no tables skips the naming and the relation and
               ' is returned as it is.
               If Not IsNothing(ds) AndAlso ds.Tables.Count > 0 Then
                  With ds
                     ' The procedure's first result set becomes PrebayRuleGroup and its second
                     ' becomes PrebayRule, so the relation below can refer to them by name.
                     .Tables(0).TableName = "PrebayRuleGroup"
                     .Tables(1).TableName = "PrebayRule"
                     ' Links each group row to its rule rows through fdPrebayRuleGroupID. The True
                     ' argument also creates a unique constraint on the group column and a foreign
                     ' key on the rule column. Add therefore throws if the data break those
                     ' constraints, for example a rule whose group ID has no matching group row.
                     .Relations.Add(New DataRelation("PrebayRuleGroup_PrebayRule", _
                                                     .Tables("PrebayRuleGroup").Columns("fdPrebayRuleGroupID"), _
                                                     .Tables("PrebayRule").Columns("fdPrebayRuleGroupID"), True))
                  End With
               End If
               Return ds
            End Using
         Case Else
            ' Here ResultSetType is passed as an Integer through CInt, and the result gets no
            ' table names and no relation.
            Return SqlData.GetData(APP_RALDERIA, strProcedure, htArguments, CInt(ResultSetType), CommandType.StoredProcedure)
      End Select

   End Function

   Public Shared Function FetchAll(Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

      ' Passes Nothing for the arguments, so no parameters are sent.
      Return SqlData.GetData(APP_RALDERIA, "spPrebayRuleGroupFetchAll", Nothing, CInt(ResultSetType), CommandType.StoredProcedure)

   End Function

   ''' <summary>
   ''' Fetches the pre-bay rule group by location ID
   ''' </summary>
   ''' <param name="intLocationID">id of location</param>
   ''' <returns>datareader</returns>
   Public Shared Function FetchByLocationID(ByVal intLocationID As Integer, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

      Dim htArguments As New Hashtable

      'set the arguments
      With htArguments
         .Add("@LocationID", intLocationID)
      End With

      ' Unlike FetchAllByLocationID, this returns whatever form ResultSetType asks for and passes
      ' no table list.
      Return SqlData.GetData(APP_RALDERIA, "spPrebayRuleGroupFetchByLocationID", htArguments, ResultSetType, CommandType.StoredProcedure)

   End Function

   Public Shared Function FetchAllByLocationID(ByVal intLocationID As Integer) As DataSet

      Dim htArguments As New Hashtable

      'set the arguments
      With htArguments
         .Add("@LocationID", intLocationID)
      End With

      ' Passes the list PrebayRuleGroup,PrebayRule to GetData and casts the result to DataSet.
      ' Unlike Fetch, it adds no DataRelation, so callers must match groups to rules themselves.
      Return CType( _
      SqlData.GetData(APP_RALDERIA, "spPrebayRuleGroupFetchAllByLocationID", _
      htArguments, ResultSetType.DataSet, CommandType.StoredProcedure, "PrebayRuleGroup,PrebayRule"), DataSet)

   End Function

   ''' <summary>
   ''' Fetches the rule groups ANd their rows by location ID.
   ''' </summary>
   ''' <param name="intLocationID"></param>
   ''' <returns>dataset containing rule groups and rows</returns>
   Public Shared Function FetchAllWithRowsByLocationID(ByVal intLocationID As Integer) As DataSet

      Dim htArguments As New Hashtable

      'set the arguments
      With htArguments
         .Add("@LocationID", intLocationID)
      End With

      ' Same call shape as FetchAllByLocationID, but the list passed to GetData is
      ' PrebayRuleGroup,ParkZoneRow.
      Return CType( _
      SqlData.GetData(APP_RALDERIA, "spPrebayRuleGroupsAndRowsFetchByLocationID", _
      htArguments, ResultSetType.DataSet, CommandType.StoredProcedure, "PrebayRuleGroup,ParkZoneRow"), DataSet)

   End Function

   ''' <summary>
   ''' Fetches the rows that belong to the passed rule group ID
   ''' </summary>
   ''' <param name="intPrebayRuleGroupID"></param>
   ''' <returns></returns>
   Public Shared Function FetchRows(ByVal intPrebayRuleGroupID As Integer) As DataSet
      Dim ht As New Hashtable()

      ' The key here is @GroupID rather than @PrebayRuleGroupID; it must match the parameter name
      ' of spPrebayRuleGroupFetchRows.
      ht.Add("@GroupID", intPrebayRuleGroupID)

      ' Calls GetDataSet directly, so no ResultSetType is involved and the declared return is a
      ' DataSet.
      Return SqlData.GetDataSet(APP_RALDERIA, "spPrebayRuleGroupFetchRows", ht, CommandType.StoredProcedure)
   End Function
End Class
