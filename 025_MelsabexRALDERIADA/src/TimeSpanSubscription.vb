' Wraps stored procedures on the "RALDERIAReports" connection that manage a user's subscriptions
' to pairs of time span definition and aggregation IDs. Insert, Delete and UpdateByBatch each pack
' their arguments into a Hashtable of named parameters, run the procedure through SqlData.RunSql
' and convert the "@RETURN_VALUE" entry of its result to an Integer. FetchAggregateUsers reads
' through SqlData.GetData instead and returns whatever result set type the caller asks for. The
' methods share no state beyond the connection name.
Imports Melsabex.Data
Public Class TimeSpanSubscription
    ''' <summary>
    ''' Public, so every SqlData call in this class, and code outside it, uses the same connection
    ''' name.
    ''' </summary>
    Public Const APP_RALDERIAReports As String = "RALDERIAReports"

    Public Shared Function Insert(ByVal intUserID As Integer, ByVal intTimeSpanDefinitionID As Integer, ByVal intAggregationID As Integer) As Integer

        Dim ht As New Hashtable()
        ht.Add("@UserID", intUserID)
        ht.Add("@TimeSpanDefinitionID", intTimeSpanDefinitionID)
        ht.Add("@AggregationID", intAggregationID)

        Return CType(SqlData.RunSql(APP_RALDERIAReports, "spTimeSpanSubscriptionInsert", ht, CommandType.StoredProcedure)("@RETURN_VALUE"), Integer)

    End Function

    Public Shared Function Delete(ByVal intUserID As Integer, ByVal intTimeSpanDefinitionID As Integer, ByVal intAggregationID As Integer) As Integer
        Dim ht As New Hashtable()
        ht.Add("@UserID", intUserID)
        ht.Add("@TimeSpanDefinitionID", intTimeSpanDefinitionID)
        ht.Add("@AggregationID", intAggregationID)

        Return CType(SqlData.RunSql(APP_RALDERIAReports, "spTimeSpanSubscriptionDelete", ht, CommandType.StoredProcedure)("@RETURN_VALUE"), Integer)
    End Function

    ''' <summary>
    ''' The three ID lists are passed through as single strings, with no splitting or checking here,
    ''' so their format is whatever spTimeSpanSubscriptionUpdateByBatch expects.
    ''' </summary>
    Public Shared Function UpdateByBatch(ByVal intUserID As Integer, ByVal strTimeSpanDefinitionIDList As String, ByVal strAggregationIDList As String, ByVal strScopeIDList As String) As Integer
        Dim ht As New Hashtable()
        ht.Add("@UserID", intUserID)
        ht.Add("@TimeSpanDefinitionIDList", strTimeSpanDefinitionIDList)
        ht.Add("@AggregationIDList", strAggregationIDList)
        ht.Add("@ScopeIDList", strScopeIDList)

        Return CType(SqlData.RunSql(APP_RALDERIAReports, "spTimeSpanSubscriptionUpdateByBatch", ht, CommandType.StoredProcedure)("@RETURN_VALUE"), Integer)
    End Function

    ''' <summary>
    ''' Returns Object because the result type follows ResultSetType, so callers must cast it to the
    ''' type they asked for.
    ''' </summary>
    Public Shared Function FetchAggregateUsers(ByVal intTimeSpanDefinitionID As Integer, ByVal intAggregationID As Integer, ByVal intScopeID As Integer, Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader) As Object
        Dim ht As New Hashtable()
        ht.Add("@TimeSpanDefinitionID", intTimeSpanDefinitionID)
        ht.Add("@AggregationID", intAggregationID)
        ht.Add("@ScopeID", intScopeID)

        Return SqlData.GetData(APP_RALDERIAReports, "spTimeSpanSubscriptionAggregateUsers", ht, ResultSetType, CommandType.StoredProcedure, "")
    End Function
End Class
