Imports System
Imports System.Text
Imports System.Security.Principal
Imports Melsabex.Security.DA

''' <summary>
''' Identity read from a stored session; only FromSession fills the fields, so an instance made any
''' other way leaves every property at its default, while IsAuthenticated still reports True.
''' </summary>
Public Class MelsabexIdentity
    Implements IIdentity

    Private muserId As Integer
    Private mparentId As Integer

    Private musername As String
    Private mpasswordExpires As Boolean
    Private mpasswordExpiresOn As DateTime
    Private mcourtesyTitle As String
    Private mfirstName As String
    Private mmiddleName As String
    Private mlastName As String
    Private m_SessionTimeOut As Integer
    Private museremail As String


    ''' <summary>
    ''' Reads only the first row returned by User.FromSession and returns Nothing when there is no
    ''' row; the reader is closed in the Finally block on every path.
    ''' </summary>
    Public Shared Function FromSession(ByVal sessionId As Guid, ByVal requestPage As String, ByVal MachineName As String) As MelsabexIdentity
        Dim udata As User


        Dim dr As SqlClient.SqlDataReader

        Try

            udata = New User
            dr = User.FromSession(sessionId, requestPage, MachineName)
            If dr.Read = True Then
                Dim ident As MelsabexIdentity
                ident = New MelsabexIdentity
                ident.muserId = dr("UserID")
                ' A null ParentID is kept as -1, which ManagerID then returns in place of a real
                ' manager id.
                If IsDBNull(dr("ParentID")) Then
                    ident.mparentId = -1
                Else
                    ident.mparentId = dr("ParentID")
                End If

                ident.musername = dr("Username")
                ' MaxValue stands for "never" and is replaced only when PasswordExpires holds a
                ' date, so PasswordExpiresOn always has a comparable value.
                ident.mpasswordExpiresOn = DateTime.MaxValue
                ident.mpasswordExpires = Not IsDBNull(dr("PasswordExpires"))
                ' CInt on a DBNull throws, so a session row must always carry a TimeOut.
                ident.m_SessionTimeOut = CInt(dr("TimeOut"))
                If ident.mpasswordExpires Then ident.mpasswordExpiresOn = dr("PasswordExpires")
                If IsDBNull(dr("CourtesyTitle")) Then
                    ident.mcourtesyTitle = String.Empty
                Else
                    ident.mcourtesyTitle = dr("CourtesyTitle")
                End If
                ' FirstName, LastName, Username and EMail are assigned without a null check, so a
                ' DBNull in any of them throws here.
                ident.mfirstName = dr("FirstName")
                If IsDBNull(dr("MiddleName")) Then
                    ident.mmiddleName = String.Empty
                Else
                    ident.mmiddleName = dr("MiddleName")
                End If
                ident.mlastName = dr("LastName")
                ident.museremail = dr("EMail")

                FromSession = ident
            Else
                FromSession = Nothing
            End If
        Finally
            ' The inner Try keeps a failure while closing from replacing the result or the
            ' exception already raised.
            Try
                If IsNothing(dr) = False Then dr.Close()
            Catch
            End Try
        End Try


    End Function

    ''' <summary>
    ''' Works only from the SessionId argument and leaves this object's fields as they are.
    ''' </summary>
    Public Sub LogOff(ByVal SessionId As String)

        Dim udata As New User
        'DataAccess and DataTransfer layers are encapsulated in this method
        User.LogOff(SessionId)
    End Sub

    Public ReadOnly Property IsAuthenticated() As Boolean Implements System.Security.Principal.IIdentity.IsAuthenticated
        Get
            Return True
        End Get
    End Property
    Public ReadOnly Property UserID() As Integer
        Get
            Return muserId
        End Get
    End Property
    Public ReadOnly Property ManagerID() As Integer
        Get
            Return mparentId
        End Get
    End Property
    Public ReadOnly Property PasswordExpiresOn() As DateTime
        Get
            Return mpasswordExpiresOn
        End Get
    End Property



    ''' <summary>
    ''' Name gives the composed full name, not the logon Username.
    ''' </summary>
    Public ReadOnly Property Name() As String Implements System.Security.Principal.IIdentity.Name
        Get
            Return FullName
        End Get
    End Property
    Public ReadOnly Property Username() As String
        Get
            Return musername
        End Get
    End Property
    Public ReadOnly Property FirstName() As String
        Get
            Return mfirstName
        End Get
    End Property
    Public ReadOnly Property LastName() As String
        Get
            Return mlastName
        End Get
    End Property
    ''' <summary>
    ''' Empty parts are skipped together with their space: title "Dr", first "Ann", no middle name
    ''' and last "Lee" give "Dr Ann Lee"; the result is interned so equal names share one string.
    ''' </summary>
    Public ReadOnly Property FullName() As String
        Get
            Dim sbFullName As StringBuilder
            sbFullName = New StringBuilder
            If Not mcourtesyTitle = String.Empty Then
                sbFullName.Append(mcourtesyTitle)
                sbFullName.Append(" "c)
            End If
            sbFullName.Append(FirstName)
            sbFullName.Append(" "c)
            If Not mmiddleName = String.Empty Then
                sbFullName.Append(mmiddleName)
                sbFullName.Append(" "c)
            End If
            sbFullName.Append(mlastName)
            Return String.Intern(sbFullName.ToString)
        End Get
    End Property
    Public ReadOnly Property AuthenticationType() As String Implements System.Security.Principal.IIdentity.AuthenticationType
        Get
            Return "Melsabex Security"
        End Get
    End Property


    ''' <summary>
    ''' The integer timeout is returned as text, so 20 minutes comes back as "20".
    ''' </summary>
    Public ReadOnly Property SessionTimeOut() As String
        Get
            Return m_SessionTimeOut
        End Get
    End Property

    Public ReadOnly Property Email() As String
        Get
            Return museremail
        End Get
    End Property


End Class
