Imports System.Data.SqlClient
Imports Melsabex.Data
Imports Melsabex.Transactions.DataAccess

''' <summary>
''' Users, logon sessions, privileges and menus of the security database (App "SecurityBase").
''' </summary>
Public Class User

    Private Const APP_NAME As String = "SecurityBase"

    ''' <summary>
    ''' Three tables: top menu items, their child items, and the user's bookmarks.
    ''' </summary>
    Public Shared Function GetUsersMenu(ByVal intUserID As Integer, ByVal intApplicationID As Integer) As DataSet
        Dim ht As New Hashtable
        ht.Add("@user_id", intUserID)
        ht.Add("@ApplicationID", intApplicationID)
        Return SqlData.GetDataSet(APP_NAME, "GetUsersMenu", ht, CommandType.StoredProcedure)
    End Function

    Public Shared Function GetPrivileges(ByVal intUserID As Integer) As DataTable
        Dim ht As New Hashtable
        ht.Add("@userid", intUserID)
        Return SqlData.GetDataSet(APP_NAME, "GetPrivileges", ht, CommandType.StoredProcedure).Tables(0)
    End Function

    Public Shared Function GetPrivileges(ByVal strUserID As String) As DataTable
        Return GetPrivileges(CInt(strUserID))
    End Function

    ''' <summary>
    ''' The user of a live session; the call also records the page and machine of the request.
    ''' </summary>
    Public Shared Function FromSession(ByVal guidSessionID As Guid, ByVal strRequestPage As String, ByVal strMachineName As String) As SqlDataReader
        Dim ht As New Hashtable
        ht.Add("@SessionID", guidSessionID)
        ht.Add("@LastPageAccessed", strRequestPage)
        ht.Add("@MachineName", strMachineName)
        Return SqlData.GetDataReader(APP_NAME, "GetUserFromSession", ht, CommandType.StoredProcedure)
    End Function

    Public Shared Sub LogOff(ByVal strSessionID As String)
        Dim ht As New Hashtable
        ht.Add("@SessionID", New Guid(strSessionID))
        SqlData.RunSql(APP_NAME, "SessionLogoff", ht, CommandType.StoredProcedure)
    End Sub

    Public Shared Function GetUserInfoForLogOn(ByVal strUsername As String, ByVal enmResultSetType As ResultSetType) As Object
        Dim ht As New Hashtable
        ht.Add("@Username", strUsername)
        Return SqlData.GetData(APP_NAME, "GetUserInfoForLogOn", ht, enmResultSetType, CommandType.StoredProcedure)
    End Function

    ''' <summary>
    ''' The logon row of the user (UserID, SecurityUserID, Username ...); the caller closes the reader.
    ''' </summary>
    Public Shared Function FetchUserByUserName(ByVal strUsername As String) As SqlDataReader
        Return CType(GetUserInfoForLogOn(strUsername, ResultSetType.DataReader), SqlDataReader)
    End Function

    ''' <summary>
    ''' A user still locked out keeps a lock-out date of this attempt; otherwise the lock-out is cleared.
    ''' </summary>
    Public Shared Sub RegisterLogonAttempt(ByVal intUserID As Integer, ByVal blnIsLockedOut As Boolean, ByVal dteLogonAttempt As Date)
        Dim ht As New Hashtable
        ht.Add("@UserID", intUserID)
        ht.Add("@UserLockedOut", IIf(blnIsLockedOut, dteLogonAttempt, DBNull.Value))
        ht.Add("@LastLogonAttempt", dteLogonAttempt)
        SqlData.RunSql(APP_NAME, "RegisterLogonAttempt", ht, CommandType.StoredProcedure)
    End Sub

    Public Shared Sub RegisterBadLogonAttempt(ByVal intUserID As Integer, ByVal dteLogonAttempt As Date, ByVal intBadLogonAttemptsAllowed As Integer, ByVal blnShouldResetCounter As Boolean)
        Dim ht As New Hashtable
        ht.Add("@UserID", intUserID)
        ht.Add("@LastLogonAttempt", dteLogonAttempt)
        ht.Add("@BadLogonAttemptsAllowed", intBadLogonAttemptsAllowed)
        ht.Add("@ShouldResetCounter", blnShouldResetCounter)
        SqlData.RunSql(APP_NAME, "RegisterBadLogonAttempt", ht, CommandType.StoredProcedure)
    End Sub

    ''' <summary>
    ''' Opens a logon session and returns its ID (the procedure's @SessionID output).
    ''' </summary>
    Public Shared Function CreateSession(ByVal intUserID As Integer, ByVal dteSessionStart As Date, ByVal intTimeOut As Integer, ByVal strBrowser As String, ByVal strIP As String, ByVal strScreenResolution As String, ByVal strMachineName As String) As Guid
        Dim ht As New Hashtable
        ht.Add("@UserID", intUserID)
        ht.Add("@SessionCreated", dteSessionStart)
        ht.Add("@SessionTimeout", intTimeOut)
        ht.Add("@Browser", strBrowser)
        ht.Add("@IPAddress", strIP)
        ht.Add("@ScreenResolution", strScreenResolution)
        ht.Add("@MachineName", strMachineName)
        Return CType(SqlData.RunSql(APP_NAME, "CreateSession", ht, CommandType.StoredProcedure)("@SessionID"), Guid)
    End Function

    ''' <summary>
    ''' One column of the user's row, e.g. FirstName; an empty string when there is no such user.
    ''' </summary>
    Public Shared Function GetFieldValue(ByVal intUserID As Integer, ByVal strFieldName As String) As Object
        Dim ht As New Hashtable
        ht.Add("@UserID", intUserID)
        Using dst As DataSet = SqlData.GetDataSet(APP_NAME, "spUserGetByID", ht, CommandType.StoredProcedure)
            If dst.Tables(0).Rows.Count = 0 Then Return String.Empty
            Return dst.Tables(0).Rows(0)(strFieldName)
        End Using
    End Function

End Class
