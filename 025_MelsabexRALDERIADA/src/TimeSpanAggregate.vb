Imports Melsabex.Data
Imports Melsabex.Data.SqlData
Imports System.Collections

Public Class TimeSpanAggregate
    ''' <summary>
    ''' This constant is Public, unlike the other classes' connection-key constants.
    ''' </summary>
    Public Const APP_RALDERIAReports As String = "RALDERIAReports"

    ''' <summary>
    ''' Both IDs are sent to the procedure, so the rows returned depend on the manufacturer and on
    ''' the calling user together.
    ''' </summary>
    Public Shared Function FetchAggregatesByManufacturerSubscription(ByVal ManufacturerID As Integer, _
                                                                     ByVal UserID As Integer) As DataSet
        ' A Hashtable keeps no insertion order, so parameters are told apart only by their "@"
        ' names, which must match the procedure's own parameter names. Adding the same name twice
        ' throws an ArgumentException.
        Dim ht As New Hashtable
        ht.Add("@ManufacturerID", ManufacturerID)
        ht.Add("@UserID", UserID)
        Return SqlData.GetDataSet(APP_RALDERIAReports, "spTimeSpanAggregatesFetchByManufacturer", ht, _
                                  CommandType.StoredProcedure)
    End Function

    ''' <summary>
    ''' Unlike the manufacturer fetch, this sends only the user ID, to a separate procedure.
    ''' </summary>
    Public Shared Function FetchAggregatesSubscriptionsByUserID(ByVal intUserID As Integer) As DataSet
        Dim ht As New Hashtable
        ht.Add("@UserID", intUserID)
        Return SqlData.GetDataSet(APP_RALDERIAReports, "spTimeSpanAggregatesSubscriptionFetchAvailableByUserID", ht, _
                                   CommandType.StoredProcedure)
    End Function

    ''' <summary>
    ''' An aggregate is identified by three keys together: definition, aggregation and scope.
    ''' Delete and FetchByID take the same three.
    ''' </summary>
    Public Shared Function FetchByID(ByVal intTimeSpanDefinitionID As Integer, _
                                     ByVal intAggregationID As Integer, _
                                     ByVal intScopeID As Integer) As DataSet

        Dim ht As New Hashtable
        ht.Add("@TimeSpanDefinitionID", intTimeSpanDefinitionID)
        ht.Add("@AggregationID", intAggregationID)
        ht.Add("@ScopeID", intScopeID)
        Return SqlData.GetDataSet(APP_RALDERIAReports, "spTimeSpanAggregatesFetchByID", ht, _
                                   CommandType.StoredProcedure)
    End Function

    ''' <summary>
    ''' Frequency and rolling days are sent as strings. The return value is converted to Integer
    ''' on return, so a DBNull return value fails that conversion.
    ''' </summary>
    Public Shared Function Insert(ByVal intTimeSpanDefinitionID As Integer, _
                                  ByVal intAggregationID As Integer, _
                                  ByVal strDescription As String, _
                                  ByVal strFrequencyMinutes As String, _
                                  ByVal intScopeID As Integer, _
                                  ByVal strRollingDays As String) As Integer
        Dim ht As New Hashtable
        ht.Add("@TimeSpanDefinitionID", intTimeSpanDefinitionID)
        ht.Add("@AggregationID", intAggregationID)
        ht.Add("@Description", strDescription)
        ' Both strings are passed as given, with no check that they hold numbers, so the procedure
        ' receives whatever the caller supplied.
        ht.Add("@FrequencyMinutes", strFrequencyMinutes)
        ht.Add("@ScopeID", intScopeID)
        ht.Add("@RollingDays", strRollingDays)
        ' The result is the procedure's return value, not a row count. Its meaning is set by the
        ' procedure.
        Return SqlData.RunSql(APP_RALDERIAReports, "spTimeSpanAggregatesInsert", ht, _
                                                CommandType.StoredProcedure).Item("@RETURN_VALUE")
    End Function

    Public Shared Function Delete(ByVal intTimeSpanDefinitionID As Integer, _
                                  ByVal intAggregationID As Integer, _
                                  ByVal intScopeID As Integer) As Integer
        Dim ht As New Hashtable
        ht.Add("@TimeSpanDefinitionID", intTimeSpanDefinitionID)
        ht.Add("@AggregationID", intAggregationID)
        ht.Add("@ScopeID", intScopeID)
        ' This is called with the same three keys as FetchByID, so a row read there can be removed
        ' by passing back the same three values.
        Return SqlData.RunSql(APP_RALDERIAReports, "spTimeSpanAggregatesDelete", ht, _
                                                CommandType.StoredProcedure).Item("@RETURN_VALUE")
    End Function

    ''' <summary>
    ''' There is no rolling-days parameter here, so an update cannot change the value set by
    ''' Insert.
    ''' </summary>
    Public Shared Function Update(ByVal intTimeSpanDefinitionID As Integer, _
                                  ByVal intAggregationID As Integer, _
                                  ByVal strDescription As String, _
                                  ByVal strFrequencyMinutes As String, _
                                  ByVal intScopeID As Integer) As Integer
        ' The three key parameters select the row to change. Description and frequency are the
        ' only values sent for the update.
        Dim ht As New Hashtable
        ht.Add("@TimeSpanDefinitionID", intTimeSpanDefinitionID)
        ht.Add("@AggregationID", intAggregationID)
        ht.Add("@Description", strDescription)
        ht.Add("@FrequencyMinutes", strFrequencyMinutes)
        ht.Add("@ScopeID", intScopeID)
        Return SqlData.RunSql(APP_RALDERIAReports, "spTimeSpanAggregatesUpdate", ht, _
                                                CommandType.StoredProcedure).Item("@RETURN_VALUE")
    End Function

    Public Shared Function FetchAggregationSample(ByVal intTimeSpanDefinitionID As Integer, _
                                                  ByVal intAggregationID As Integer, _
                                                  ByVal TimeSpanScopeID As Integer) As DataSet
        Dim ht As New Hashtable
        ht.Add("@TimeSpanDefinitionID", intTimeSpanDefinitionID)
        ht.Add("@AggregationID", intAggregationID)
        ' This key is named "@TimeSpanScopeID", not "@ScopeID" as in the other methods. A matching
        ' rename must use this name for this procedure.
        ht.Add("@TimeSpanScopeID", TimeSpanScopeID)
        ' This returns a DataSet from the aggregation control-chart procedure for one definition,
        ' aggregation and scope combination.
        Return SqlData.GetDataSet(APP_RALDERIAReports, "spRptAggregationControlChart", ht, _
                                    CommandType.StoredProcedure)

    End Function
End Class
