' Groups three sets of operations: time-span definitions through TimeSpanDefinition, user
' subscriptions through TimeSpanSubscription, and aggregates through TimeSpanAggregate. Each call
' passes its arguments unchanged and returns the data layer's result. Definitions are keyed by
' intTimeSpanDefinitionID, and subscriptions and aggregates take that ID to refer back to them.
Imports Melsabex.RALDERIA.DA

''' <summary>
''' Inside Melsabex.RALDERIA.BO this name hides System.TimeSpan, so code in this namespace must use the
''' full name for the framework type. The class keeps no state, and every method forwards to the DA
''' layer.
''' </summary>
Public Class TimeSpan

    ''' <summary>
    ''' Event, location, owner type and manufacturer IDs are set only here. Update can change only
    ''' the description and the upper control limit, which is passed as a string.
    ''' </summary>
    Public Function Insert(ByVal intBeginEventID As Integer, ByVal intEndEventId As Integer, ByVal intTimeSpanOwnerTypeID As Integer, ByVal strDescription As String, ByVal intBeginLocationID As Integer, ByVal intEndLocationID As Integer, ByVal strUpperControlLimit As String, ByVal intManufacturerID As Integer) As Integer
        Return TimeSpanDefinition.Insert(intBeginEventID, intEndEventId, intTimeSpanOwnerTypeID, strDescription, intBeginLocationID, intEndLocationID, strUpperControlLimit, intManufacturerID)

    End Function

    Public Function Update(ByVal intTimeSpanDefinitionID As Integer, ByVal strDescription As String, ByVal strUpperControlLimit As String) As Integer

        Return TimeSpanDefinition.Update(intTimeSpanDefinitionID, strDescription, strUpperControlLimit)

    End Function

    ''' <summary>
    ''' Deactivation is the only removal offered for definitions; no delete method exists in this
    ''' class.
    ''' </summary>
    Public Function DeactivateTimeSpan(ByVal intTimeSpanDefinitionID As Integer) As Integer
        Return TimeSpanDefinition.DeactivateTimeSpan(intTimeSpanDefinitionID)

    End Function

    Public Function SubscriptionInsert(ByVal intUserID As Integer, ByVal intTimeSpanDefinitionID As Integer, ByVal intAggregationID As Integer) As Integer

        Return TimeSpanSubscription.Insert(intUserID, intTimeSpanDefinitionID, intAggregationID)

    End Function

    Public Function SubscriptionDelete(ByVal intUserID As Integer, ByVal intTimeSpanDefinitionID As Integer, ByVal intAggregationID As Integer) As Integer
        Return TimeSpanSubscription.Delete(intUserID, intTimeSpanDefinitionID, intAggregationID)

    End Function

    ''' <summary>
    ''' The three lists arrive as strings and reach the data layer unparsed. The result is a string,
    ''' not a count.
    ''' </summary>
    Public Function SubscriptionUpdateByBatch(ByVal intUserID As Integer, ByVal strTimeSpanDefinitionIDList As String, ByVal strAggregationList As String, ByVal strScopeList As String) As String

        Return TimeSpanSubscription.UpdateByBatch(intUserID, strTimeSpanDefinitionIDList, strAggregationList, strScopeList)

    End Function

    ''' <summary>
    ''' An aggregate is identified by its definition, aggregation and scope IDs together.
    ''' </summary>
    Public Function AggregatesDelete(ByVal intTimeSpanDefinitionID As Integer, ByVal intAggregationID As Integer, ByVal intScopeID As Integer) As Integer

        Return TimeSpanAggregate.Delete(intTimeSpanDefinitionID, intAggregationID, intScopeID)

    End Function

    Public Function AggregatesInsert(ByVal intTimeSpanDefinitionID As Integer, ByVal intAggregationID As Integer, ByVal strDescription As String, ByVal strFrequencyMinutes As String, ByVal intScopeID As Integer, ByVal strRollingDays As String) As Integer

        Return TimeSpanAggregate.Insert(intTimeSpanDefinitionID, intAggregationID, strDescription, strFrequencyMinutes, intScopeID, strRollingDays)

    End Function

    ''' <summary>
    ''' Unlike AggregatesInsert, this takes no rolling-days value, so an existing aggregate's
    ''' rolling days cannot be changed through this method.
    ''' </summary>
    Public Function AggregatesUpdate(ByVal intTimeSpanDefinitionID As Integer, ByVal intAggregationID As Integer, ByVal strDescription As String, ByVal strFrequencyMinutes As String, ByVal intScopeID As Integer) As Integer

        Return TimeSpanAggregate.Update(intTimeSpanDefinitionID, intAggregationID, strDescription, strFrequencyMinutes, intScopeID)

    End Function


End Class
