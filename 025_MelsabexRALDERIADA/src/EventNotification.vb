' Stores and reads notification lists attached to an event at a location. Insert, Update and
' Delete pass the procedure's return code back, and Fetch reads one row by its notification ID.
' SelectNotificationByEventIDLocationID gets the list for an event and location pair from an
' output value after RunSql, not from a result set. In both directions the list moves as one
' string, and this class neither splits it nor checks it.
Imports Melsabex.Data

Public Class EventNotification
    Private Const App_RALDERIA As String = "RALDERIA"

    ''-------------------------------------------------------------------------
    Public Shared Function Insert(ByVal intEventID As Integer, ByVal intLocationID As Integer, ByVal strNotificationList As String) As Integer
        'Insert Notification Event
        Dim intReturn As Integer
        Dim arParams As New Hashtable
        With arParams
            .Add("@EventID", intEventID)
            .Add("@LocationID", intLocationID)
            ' The whole list is sent as one string value, unchanged.
            .Add("@NotificationList", strNotificationList)
        End With
        intReturn = SqlData.RunSql(App_RALDERIA, "spEventNotificationInsert", arParams, CommandType.StoredProcedure)("@RETURN_VALUE")
        Return intReturn
    End Function
    ''-------------------------------------------------------------------------
    Public Shared Function Update(ByVal intEventNotificationID As Integer, ByVal intEventID As Integer, ByVal intLocationID As Integer, ByVal strNotificationList As String) As Integer
        'Update Notification Event
        Dim intReturn As Integer
        Dim arParams As New Hashtable
        With arParams
            ' The row ID is sent together with the event, the location and the list, so a caller
            ' has to supply every field, not just the one that changed.
            .Add("@EventNotificationID", intEventNotificationID)
            .Add("@EventID", intEventID)
            .Add("@LocationID", intLocationID)
            .Add("@NotificationList", strNotificationList)
        End With
        intReturn = SqlData.RunSql(App_RALDERIA, "spEventNotificationUpdate", arParams, CommandType.StoredProcedure)("@RETURN_VALUE")
        Return intReturn
    End Function
    ''-------------------------------------------------------------------------
    Public Shared Function Fetch(ByVal intEventNotificationID As Integer, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim arParams As New Hashtable
        With arParams
            .Add("@EventNotificationID", intEventNotificationID)
        End With
        ' If ResultSetType is left out, a SqlDataReader comes back.
        Return SqlData.GetData(App_RALDERIA, "spEventNotificationFetch", arParams, ResultSetType, CommandType.StoredProcedure, "")
    End Function
    ''-------------------------------------------------------------------------
    Public Shared Function Delete(ByVal intEventNotificationID As Integer) As Integer
        'Delete Notification Event
        Dim intReturn As Integer
        Dim arParams As New Hashtable
        With arParams
            .Add("@EventNotificationID", intEventNotificationID)
        End With
        intReturn = SqlData.RunSql(App_RALDERIA, "spEventNotificationDelete", arParams, CommandType.StoredProcedure)("@RETURN_VALUE")
        Return intReturn
    End Function
    ''-------------------------------------------------------------------------
    Public Shared Function SelectNotificationByEventIDLocationID(ByVal intEventID As Integer, ByVal intLocationID As Integer) As String
        'Select first notification list by EventID
        Dim arParams As New Hashtable
        ' Holds what RunSql returns, so the @NotificationList value can be read by name after the
        ' call.
        Dim arOutput As Hashtable
        With arParams
            .Add("@EventID", intEventID)
            .Add("@LocationID", intLocationID)
        End With
        ' @NotificationList is never added to arParams, so reading it back depends on RunSql
        ' putting the procedure's output value into the returned table.
        arOutput = SqlData.RunSql(App_RALDERIA, "spEventNotificationSelectByEventID", arParams, CommandType.StoredProcedure)
        ' A database null arrives as DBNull.Value and is turned into Nothing, so callers check the
        ' String for Nothing rather than DBNull. A key that is missing from the Hashtable reads as
        ' Nothing, takes the Else branch and still returns Nothing.
        If arOutput("@NotificationList") Is System.DBNull.Value Then
            Return Nothing
        Else
            ' The Object is converted to String implicitly when it is returned.
            Return arOutput("@NotificationList")
        End If
    End Function
End Class
