' Manages event groups and their membership through stored procedures. Creating, updating and
' deleting groups and adding or removing members all pass back the procedure's return code, while
' the fetch methods return Object in the shape the caller picks. DeleteGroup depends on
' FetchGroupMembers: it reads the members as a DataSet first and refuses to delete a group that
' still has any. Because of this, every event has to be taken out with RemoveGroupMember before
' its group can be deleted.
Imports Melsabex.Data

Public Class EventGroup
    ''' <summary>
    ''' Protected, so any class that derives from EventGroup can use the same connection name.
    ''' </summary>
    Protected Const APP_RALDERIA As String = "RALDERIA"

    ''-- Fetch returns all -----------------------------------------------------------

    Public Shared Function FetchAll(ByVal ResultSetType As ResultSetType) As Object

        ' use named variables
        Dim args As New Hashtable

        ' get data into supplied structure
        Return SqlData.GetData(APP_RALDERIA, "spEventGroupFetchAll", args, ResultSetType, CommandType.StoredProcedure, "")
    End Function
    ''' <summary>
    ''' The procedure's return code is passed back unchanged, and what it stands for is decided by
    ''' spEventGroupInsert.
    ''' </summary>
    Public Shared Function InsertGroup(ByVal strGroupName As String, ByVal strGroupDescription As String) As Integer
        ' use named variables
        Dim args As New Hashtable

        ' define variables
        ' insert the new row
        With args
            .Add("@GroupName", strGroupName)
            .Add("@Description", strGroupDescription)
        End With
        Return SqlData.RunSql(APP_RALDERIA, "spEventGroupInsert", args, CommandType.StoredProcedure)("@RETURN_VALUE")
    End Function
    Public Shared Function UpdateGroup(ByVal intGroupID As Integer, ByVal strGroupName As String, ByVal strGroupDescription As String) As Integer
        ' use named variables
        Dim args As New Hashtable

        ' define variables
        With args
            .Add("@GroupID", intGroupID)
            .Add("@GroupName", strGroupName)
            .Add("@Description", strGroupDescription)
        End With
        Return SqlData.RunSql(APP_RALDERIA, "spEventGroupUpdate", args, CommandType.StoredProcedure)("@RETURN_VALUE")
    End Function
    Public Shared Function DeleteGroup(ByVal intGroupID As Integer) As Integer
        ' DataSet is requested here because the result is converted implicitly to DataSet and its
        ' first table is read, so a reader shape would fail that conversion. Only table 0 is
        ' counted, so the check depends on the members procedure putting the members in its first
        ' result set.
        Dim dsMembers As DataSet = FetchGroupMembers(intGroupID, ResultSetType.DataSet)
        ' if there are members of the group, then we cannot delete it!
        If dsMembers.Tables(0).Rows.Count > 0 Then
            ' Thrown before spEventGroupDelete runs, so a group with even one member (Rows.Count =
            ' 1) is left unchanged and this message goes to the caller.
            Throw New Exception("Cannot remove a group that contains events. Please remove all events from group and try again.")
        End If

        ' use named variables
        Dim args As New Hashtable

        ' define variables
        With args
            .Add("@GroupID", intGroupID)
        End With
        Return SqlData.RunSql(APP_RALDERIA, "spEventGroupDelete", args, CommandType.StoredProcedure)("@RETURN_VALUE")
    End Function
    Public Shared Function AddGroupMember(ByVal intGroupID As Integer, ByVal intEventID As Integer) As Integer
        ' use named variables
        Dim args As New Hashtable

        ' define variables
        With args
            .Add("@GroupID", intGroupID)
            .Add("@EventID", intEventID)
        End With
        Return SqlData.RunSql(APP_RALDERIA, "spEventGroupAddMember", args, CommandType.StoredProcedure)("@RETURN_VALUE")
    End Function
    Public Shared Function RemoveGroupMember(ByVal intGroupID As Integer, ByVal intEventID As Integer) As Integer
        ' use named variables
        Dim args As New Hashtable

        ' define variables
        With args
            .Add("@GroupID", intGroupID)
            .Add("@EventID", intEventID)
        End With
        Return SqlData.RunSql(APP_RALDERIA, "spEventGroupRemoveMember", args, CommandType.StoredProcedure)("@RETURN_VALUE")
    End Function
    Public Shared Function FetchNonGroupMembers(ByVal intGroupID As Integer, ByVal ResultSetType As ResultSetType) As Object

        ' use named variables
        Dim args As New Hashtable

        ' define variables
        With args
            .Add("@GroupID", intGroupID)
        End With

        ' get data into supplied structure
        Return SqlData.GetData(APP_RALDERIA, "spEventGroupFetchNonMembers", args, ResultSetType, CommandType.StoredProcedure, "")
    End Function
    ''' <summary>
    ''' DeleteGroup calls this with ResultSetType.DataSet, so changing the first result set of this
    ''' procedure changes what DeleteGroup counts.
    ''' </summary>
    Public Shared Function FetchGroupMembers(ByVal intGroupID As Integer, ByVal ResultSetType As ResultSetType) As Object

        ' use named variables
        Dim args As New Hashtable

        ' define variables
        With args
            .Add("@GroupID", intGroupID)
        End With

        ' get data into supplied structure
        Return SqlData.GetData(APP_RALDERIA, "spEventGroupFetchMembers", args, ResultSetType, CommandType.StoredProcedure, "")
    End Function

End Class
