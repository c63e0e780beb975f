' Searches, reads, creates and updates events, and lists event types, through stored procedures.
' Reads take a ResultSetType that defaults to a SqlDataReader and return Object for the caller to
' cast, while writes pass back the procedure's return code. Insert and Update send the same five
' parameters, including the event ID, so whoever calls Insert supplies that ID.
Imports Melsabex.Data 

Public Class Events

    ''-- Normal variable declarations ----------------------------------------------

    Protected Const APP_RALDERIA As String = "RALDERIA"

    ''-- Search returns --------------------------------------------------------------

    Public Shared Function Search(ByVal strEventName As String, ByVal intBeginsWith As Integer, _
                                  Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim arParams As New Hashtable
        arParams.Add("@eventName", strEventName)
        ' The search text and the Integer flag go through unchanged, and how they are matched is
        ' decided by spEventSearch.
        arParams.Add("@beginsWith", intBeginsWith)
        Return SqlData.GetData(APP_RALDERIA, "spEventSearch", arParams, ResultSetType, CommandType.StoredProcedure, "")
    End Function

    ''-- Fetch returns ------------------------------------------------------------
    Public Shared Function Fetch(Optional ByVal EventID As Integer = 0 _
            , Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        'create argument hashtable for SqlData()
        Dim arParams As New Hashtable

        ' If EventID is 0 or less, @EventID is left out of the table entirely. For example,
        ' Fetch() with no arguments runs spEventSelectByEventID with no parameters at all, while
        ' Fetch(12) sends @EventID = 12.
        If EventID > 0 Then
            arParams.Add("@EventID", EventID)
        End If

        'get data into supplied structure
        Return SqlData.GetData(APP_RALDERIA, "spEventSelectByEventID", arParams, ResultSetType, CommandType.StoredProcedure, "")
    End Function
    Public Shared Function Update(ByVal EventID As Integer, ByVal strEventName As String, ByVal strDescription As String, _
                                  ByVal intEventTypeID As Integer, ByVal intActive As Integer) As Integer
        Dim arParams As New Hashtable
        With arParams
            .Add("@EventID", EventID)
            .Add("@EventName", strEventName)
            .Add("@Description", strDescription)
            .Add("@EventTypeID", intEventTypeID)
            ' @active is sent as an Integer, not a Boolean, so callers pass the number the
            ' procedure expects.
            .Add("@active", intActive)
        End With
        Return SqlData.RunSql(APP_RALDERIA, "spEventUpdate", arParams, CommandType.StoredProcedure)("@RETURN_VALUE")
    End Function
    ''' <summary>
    ''' Takes the same parameters as Update, so the caller also passes the EventID value for the new
    ''' row.
    ''' </summary>
    Public Shared Function Insert(ByVal EventID As Integer, ByVal strEventName As String, ByVal strDescription As String, _
                                  ByVal intEventTypeID As Integer, ByVal intActive As Integer) As Integer
        Dim arParams As New Hashtable
        With arParams
            .Add("@EventID", EventID)
            .Add("@EventName", strEventName)
            .Add("@Description", strDescription)
            .Add("@EventTypeID", intEventTypeID)
            .Add("@active", intActive)
        End With
        Return SqlData.RunSql(APP_RALDERIA, "spEventInsert", arParams, CommandType.StoredProcedure)("@RETURN_VALUE")
    End Function
    Public Shared Function FetchByGroupID(ByVal intEventGroupID As Integer _
            , Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        'create argument hashtable for SqlData()
        Dim arParams As New Hashtable
        'define variables
        arParams.Add("@EventGroupID", intEventGroupID)
        'get data into supplied structure
        Return SqlData.GetData(APP_RALDERIA, "spEventSelectByEventGroupID", arParams, ResultSetType, CommandType.StoredProcedure, "")
    End Function

    ''-- List the Event Types -----------------------------------------------------
    Public Shared Function FetchEventTypes(ByVal ResultSetType As ResultSetType) As Object
        ' use named variables
        Dim args As New Hashtable
        ' get data into supplied structure
        Return SqlData.GetData(APP_RALDERIA, "spEventTypeFetch", args, ResultSetType, CommandType.StoredProcedure, "")
    End Function

End Class
