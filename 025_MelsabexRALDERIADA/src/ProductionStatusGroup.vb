' Maintains production status groups for each manufacturer and their membership through stored
' procedures. InsertGroup creates a group under a manufacturer, UpdateGroup renames it and
' RemoveGroup deletes it. Membership is a pair of group ID and production status ID, added with
' AddGroupMember and removed with RemoveGroupMember. FetchGroupMembers and FetchNonGroupMembers
' take a group ID and call the members and non-members procedures. Every write returns the
' procedure's @RETURN_VALUE through CInt.
Imports Melsabex.Data
Imports Melsabex.Data.SqlData

Public Class ProductionStatusGroup
    Private Const APP_NAME As String = "RALDERIA"

    ''' <summary>
    ''' ResultSetType has no default anywhere in this class, so every caller must choose the result
    ''' form.
    ''' </summary>
    Public Shared Function FetchAll(ByVal intManufacturerID As Integer, ByVal ResultSetType As ResultSetType) As Object

        Dim htArguments As New Hashtable

        'set the arguments
        With htArguments
            .Add("@ManufacturerID", intManufacturerID)
        End With

        Return SqlData.GetData(APP_NAME, "spProductionStatusGroupFetchAll", htArguments, CInt(ResultSetType), CommandType.StoredProcedure)

    End Function

    Public Shared Function FetchGroupMembers(ByVal intGroupID As Integer, ByVal ResultSetType As ResultSetType) As Object

        Dim hstParams As New Hashtable

        'set the arguments
        With hstParams
            .Add("@ProductionStatusGroupID", intGroupID)
        End With

        Return SqlData.GetData(APP_NAME, "spProductionStatusGroupFetchMembers", hstParams, CInt(ResultSetType), CommandType.StoredProcedure)

    End Function

    Public Shared Function FetchNonGroupMembers(ByVal intGroupID As Integer, ByVal ResultSetType As ResultSetType) As Object

        Dim hstParams As New Hashtable

        'set the arguments
        With hstParams
            .Add("@ProductionStatusGroupID", intGroupID)
        End With

        Return SqlData.GetData(APP_NAME, "spProductionStatusGroupFetchNonMembers", hstParams, CInt(ResultSetType), CommandType.StoredProcedure)

    End Function

    ''' <summary>
    ''' Nothing here checks whether the pair already exists, so handling of duplicates is left to
    ''' spProductionStatusGroupAddMember.
    ''' </summary>
    Public Shared Function AddGroupMember(ByVal intGroupID As Integer, ByVal intProductionStatusID As Integer) As Integer

        Dim hstParams As New Hashtable
        Dim intReturnValue As Integer

        'set the arguments
        With hstParams
            .Add("@ProductionStatusGroupID", intGroupID)
            .Add("@ProductionStatusID", intProductionStatusID)
        End With

        'run the sql command
        intReturnValue = CInt(SqlData.RunSql(APP_NAME, "spProductionStatusGroupAddMember", hstParams, CommandType.StoredProcedure)("@RETURN_VALUE"))

        Return intReturnValue

    End Function

    ''' <summary>
    ''' Identifies the membership by the same two keys that AddGroupMember sends.
    ''' </summary>
    Public Shared Function RemoveGroupMember(ByVal intGroupID As Integer, ByVal intProductionStatusID As Integer) As Integer

        Dim htArguments As New Hashtable
        Dim intReturnValue As Integer

        'set the arguments
        With htArguments
            .Add("@ProductionStatusGroupID", intGroupID)
            .Add("@ProductionStatusID", intProductionStatusID)
        End With

        'run the sql command
        intReturnValue = CInt(SqlData.RunSql(APP_NAME, "spProductionStatusGroupRemoveMember", htArguments, CommandType.StoredProcedure)("@RETURN_VALUE"))

        Return intReturnValue

    End Function

    ''' <summary>
    ''' Sends no manufacturer ID, so a group's manufacturer, set by InsertGroup, cannot be changed
    ''' through this method.
    ''' </summary>
    Public Shared Function UpdateGroup(ByVal intGroupID As Integer, ByVal strGroupName As String, ByVal strGroupDescription As String) As Integer

        Dim hstParams As New Hashtable
        Dim intReturnValue As Integer

        'set the arguments
        With hstParams
            .Add("@ProductionStatusGroupID", intGroupID)
            .Add("@GroupName", strGroupName)
            .Add("@GroupDescription", strGroupDescription)
        End With

        'run the sql command
        intReturnValue = CInt(SqlData.RunSql(APP_NAME, "spProductionStatusGroupUpdate", hstParams, CommandType.StoredProcedure)("@RETURN_VALUE"))

        Return intReturnValue

    End Function

    Public Shared Function InsertGroup(ByVal strGroupName As String, ByVal strGroupDescription As String, ByVal intManufacturerID As Integer) As Integer

        Dim hstParams As New Hashtable
        Dim intReturnValue As Integer

        'set the arguments
        With hstParams
            .Add("@GroupName", strGroupName)
            .Add("@GroupDescription", strGroupDescription)
            .Add("@ManufacturerID", intManufacturerID)
        End With

        'run the sql command
        intReturnValue = CInt(SqlData.RunSql(APP_NAME, "spProductionStatusGroupInsert", hstParams, CommandType.StoredProcedure)("@RETURN_VALUE"))

        Return intReturnValue

    End Function

    ''' <summary>
    ''' Deletes by group ID alone and removes no members first, so anything done with existing
    ''' members is up to spProductionStatusGroupDelete.
    ''' </summary>
    Public Shared Function RemoveGroup(ByVal intGroupID As Integer) As Integer

        Dim hstParams As New Hashtable
        Dim intReturnValue As Integer

        'set the arguments
        With hstParams
            .Add("@ProductionStatusGroupID", intGroupID)
        End With

        'run the sql command
        intReturnValue = CInt(SqlData.RunSql(APP_NAME, "spProductionStatusGroupDelete", hstParams, CommandType.StoredProcedure)("@RETURN_VALUE"))

        Return intReturnValue

    End Function

End Class
