Imports System.Collections.Generic
Imports Melsabex.EnterpriseOptions.UI.Web.Controls
Imports Melsabex.Library
Imports Melsabex.EnterpriseOptions.Library
Imports Melsabex.Security
Imports Melsabex.Security.DA
Imports Melsabex.Data
Imports System.Web.Mail
Imports Melsabex.Transactions

''' <summary>
''' Supplies fixed account-lockout policy values and, through ApplicationSetting, the name/value
''' settings stored in the database for one application.
''' </summary>
Public Class SystemConfig

    ''' <summary>
    ''' Filled once by ApplicationSetting and kept for the life of this instance.
    ''' </summary>
    Private ApplicationSettings As New SortedList
    ''' <summary>
    ''' Identifies the application whose settings GetApplicationSettings is asked for.
    ''' </summary>
    Private ApplicationID As Integer = 2

    ''' <summary>
    ''' Loads every setting on the first call and answers later calls from the cache. An unknown
    ''' name makes the lookup return Nothing, whose ToString throws, and that is rethrown as an
    ''' exception naming the setting. A duplicate name in the results makes Add throw after some
    ''' rows are stored; the list is then non-empty, so later calls do not reload it.
    ''' </summary>
    Public Function ApplicationSetting(ByVal SettingName As String) As String
        Dim ht As New Hashtable, objSqlData As New Data.SqlData
        Try
            If ApplicationSettings.Count = 0 Then
                Dim sdr As System.Data.SqlClient.SqlDataReader = Nothing
                Try
                    ht.Add("@applicationID", ApplicationID)
                    sdr = objSqlData.GetDataReader("SecurityBase", "GetApplicationSettings", ht, CommandType.StoredProcedure)
                    While sdr.Read
                        ApplicationSettings.Add(sdr("name").ToString, sdr("value").ToString)
                    End While
                Finally
                    ' Runs in Finally, so the reader is closed even when a read or Add fails.
                    If sdr IsNot Nothing Then sdr.Close()
                    ht.Clear()
                End Try
            End If

            Return ApplicationSettings(SettingName).ToString
        Catch ex As Exception
            Throw New Exception("Application Setting(" & SettingName & ") not found" & ex.Message, Nothing)
        End Try

    End Function

    ''' <summary>
    ''' These policy values are constants in code rather than settings read from the database.
    ''' </summary>
    Public ReadOnly Property AccountLockoutEnabled() As Boolean
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property ResetBadLogonAttemptsEnabled() As Boolean
        Get
            Return True 'Consider determineing this by code that checks if there are 2 values for the BadLogon Settings
        End Get
    End Property

    Public ReadOnly Property AccountLockoutForever() As Boolean
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property AccountLockoutDuration() As TimeSpan
        Get
            Return TimeSpan.FromMinutes(30)
        End Get
    End Property

    Public ReadOnly Property BadLogonAttemptsAllowed() As Integer
        Get
            Return 3
        End Get
    End Property

    Public ReadOnly Property ResetBadLogonAttemptsDuration() As TimeSpan
        Get
            Return TimeSpan.FromMinutes(30)
        End Get
    End Property

    ''' <summary>
    ''' Builds a new 24-byte array on every read, each byte parsed from a base-16 string, so a
    ''' caller that changes its copy does not affect the next caller.
    ''' </summary>
    Public ReadOnly Property EncryptionKey() As Byte()
        Get
            Return New Byte() {Convert.ToByte("00", 16), _
                Convert.ToByte("00", 16), _
                Convert.ToByte("00", 16), _
                Convert.ToByte("00", 16), _
                Convert.ToByte("00", 16), _
                Convert.ToByte("00", 16), _
                Convert.ToByte("00", 16), _
                Convert.ToByte("00", 16), _
                Convert.ToByte("00", 16), _
                Convert.ToByte("00", 16), _
                Convert.ToByte("00", 16), _
                Convert.ToByte("00", 16), _
                Convert.ToByte("00", 16), _
                Convert.ToByte("00", 16), _
                Convert.ToByte("00", 16), _
                Convert.ToByte("00", 16), _
                Convert.ToByte("00", 16), _
                Convert.ToByte("00", 16), _
                Convert.ToByte("00", 16), _
                Convert.ToByte("00", 16), _
                Convert.ToByte("00", 16), _
                Convert.ToByte("00", 16), _
                Convert.ToByte("00", 16), _
                Convert.ToByte("00", 16)}
        End Get
    End Property

End Class
