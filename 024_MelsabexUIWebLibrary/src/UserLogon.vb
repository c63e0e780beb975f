Imports System
Imports System.Text
Imports System.Security
Imports System.Security.Principal
Imports System.Web
Imports System.Web.Security
Imports System.Security.Cryptography
Imports System.Security.Cryptography.SymmetricAlgorithm
Imports System.Security.Cryptography.TripleDES
Imports System.IO
Imports Melsabex.Security.DA
Imports Melsabex.Library
Imports Melsabex.Data
Imports Melsabex.Transactions.DataAccess

''' <summary>
''' Logon record for one username, loaded once in the constructor; IsLockedOut, IsAccountActive and
''' IsAccountEnabled throw unless IsValidUser is True, and RegisterLogonAttempt goes through
''' IsLockedOut, so it throws for an invalid user too.
''' </summary>
Public Class UserLogon
    'Attributes
    Private musername As String
    Private misValidUser As Boolean

    'User related
    Private muserId As Integer
    Private muserCreatedOn As DateTime
    Private muserStartsOn As DateTime
    Private muserExpiresOn As DateTime
    Private muserExpires As Boolean
    Private muserEnabled As Boolean
    Private mpasswordExpiresOn As DateTime
    Private mpasswordExpires As Boolean
    ''' <summary>
    ''' Worked out once in the constructor against Date.Today and not recomputed later.
    ''' </summary>
    Private mpasswordExpired As Boolean = False
    'Session related
    Private mlastLogonAttempt As DateTime
    Private mfirstTimeLogon As Boolean
    Private mpasswordHash As Byte()
    Private mbadLogonAttempts As Integer
    Private muserIsLockedOut As Boolean
    Private muserLockedOut As Date
    Private mtimeout As TimeSpan
    Private moldUserID As Integer

    ''' <summary>
    ''' When the reader has no row, only the username is kept and IsValidUser is False, with every
    ''' other field left at its default.
    ''' </summary>
    Public Sub New(ByVal username As String)
        Dim udata As User
        Dim dr As SqlClient.SqlDataReader
        udata = New User
        dr = CType(User.GetUserInfoForLogOn(username, ResultSetType.DataReader), SqlClient.SqlDataReader)
        If dr.Read = True Then
            Dim lvar_userId As Integer
            Dim lvar_userCreatedOn As DateTime
            ' MaxValue and MinValue defaults stand for "never" and are kept whenever the matching
            ' column is null.
            Dim lvar_userExpiresOn As DateTime = DateTime.MaxValue
            Dim lvar_userExpires As Boolean
            Dim lvar_userEnabled As Boolean
            Dim lvar_passwordExpiresOn As DateTime = DateTime.MaxValue
            Dim lvar_passwordExpires As Boolean
            Dim lvar_lastLogonAttempt As DateTime = DateTime.MaxValue
            Dim lvar_firstTimeLogon As Boolean
            Dim lvar_passwordHash As Byte()
            Dim lvar_badLogonAttempts As Integer
            Dim lvar_userIsLockedOut As Boolean
            Dim lvar_userLockedOut As Date = DateTime.MinValue
            Dim lvar_Timeout As TimeSpan
            Dim lvar_oldUserID As Integer

            'Load from DataReader
            lvar_userId = dr("UserID")
            lvar_userCreatedOn = dr("UserCreated")
            ' Stored straight into the field, unlike the other values, which go through locals
            ' first.
            muserStartsOn = dr("UserStarts")
            lvar_passwordHash = dr("PasswordHash")
            If IsDBNull(dr("UserExpires")) Then
                lvar_userExpires = False
            Else
                lvar_userExpires = True
                lvar_userExpiresOn = dr("UserExpires")
            End If
            ' The column holds a disabled flag, so it is inverted: UserDisabled = True gives
            ' muserEnabled = False.
            lvar_userEnabled = Not CBool(dr("UserDisabled"))
            If IsDBNull(dr("PasswordExpires")) Then
                lvar_passwordExpires = False
            Else
                lvar_passwordExpires = True
                lvar_passwordExpiresOn = dr("PasswordExpires")
            End If
            ' A null PasswordExpires leaves MaxValue and never counts as expired; a date of
            ' yesterday does, but a date of today does not, since the test is a strict less-than
            ' against midnight today.
            If lvar_passwordExpiresOn < Date.Today Then mpasswordExpired = True
            ' A null LastLogonAttempt marks a first-time logon and leaves mlastLogonAttempt at
            ' MaxValue.
            If IsDBNull(dr("LastLogonAttempt")) = True Then
                lvar_firstTimeLogon = True
            Else
                lvar_firstTimeLogon = False
                lvar_lastLogonAttempt = dr("LastLogonAttempt")
            End If
            lvar_badLogonAttempts = dr("BadLogonAttempts")
            If IsDBNull(dr("UserLockedOut")) Then
                lvar_userIsLockedOut = False
            Else
                lvar_userIsLockedOut = True
                lvar_userLockedOut = dr("UserLockedOut")
            End If
            'set the time out
            lvar_Timeout = TimeSpan.FromMinutes(Double.Parse(dr("TimeOut").ToString))
            'old user id
            lvar_oldUserID = dr("SecurityUserID")

            'Set properties

            musername = username
            muserId = lvar_userId
            muserCreatedOn = lvar_userCreatedOn
            muserExpires = lvar_userExpires
            muserExpiresOn = lvar_userExpiresOn
            mpasswordHash = lvar_passwordHash
            muserEnabled = lvar_userEnabled
            mpasswordExpires = lvar_passwordExpires
            mpasswordExpiresOn = lvar_passwordExpiresOn
            mfirstTimeLogon = lvar_firstTimeLogon
            mlastLogonAttempt = lvar_lastLogonAttempt
            mbadLogonAttempts = lvar_badLogonAttempts
            muserIsLockedOut = lvar_userIsLockedOut
            muserLockedOut = lvar_userLockedOut
            ' Set only after every column has been read, so IsValidUser is True only for a fully
            ' loaded row.
            misValidUser = True
            mtimeout = lvar_Timeout
            moldUserID = lvar_oldUserID
        Else
            misValidUser = False
            musername = username
        End If
        dr.Close()
    End Sub


    Public ReadOnly Property IsValidUser() As Boolean
        Get
            Return misValidUser
        End Get
    End Property

    Public ReadOnly Property TimeOut() As TimeSpan
        Get
            Return mtimeout
        End Get
    End Property

    Public ReadOnly Property IsPasswordExpired() As Boolean
        Get
            Return mpasswordExpired
        End Get
    End Property

    Public ReadOnly Property Username() As String
        Get
            Return musername
        End Get
    End Property

    Public ReadOnly Property UserID() As Integer
        Get
            Return muserId
        End Get
    End Property

    Public ReadOnly Property OldUserID() As Integer
        Get
            Return moldUserID
        End Get
    End Property


    ''' <summary>
    ''' Sends the lockout state as IsLockedOut works it out now, which throws for an invalid user.
    ''' </summary>
    Public Sub RegisterLogonAttempt(ByVal currentTime As DateTime)

        Dim udata As New User
        'DataAccess and DataTransfer layers are encapsulated in this method
        User.RegisterLogonAttempt(UserID, IsLockedOut(), currentTime)

    End Sub

    ''' <summary>
    ''' Decides here whether the stored bad-attempt counter should be reset and leaves the counting
    ''' to User.RegisterBadLogonAttempt, together with the configured number of attempts allowed.
    ''' </summary>
    Public Sub RegisterBadLogonAttempt(ByVal currentTime As DateTime)
        Dim lconfig As New SystemConfig
        Dim resetBadLogon As Boolean

        'To avoid this check when the user has never logged-on before.
        If Not mfirstTimeLogon Then
            'Check if the badLogonAttempts counter should be reset
            If lconfig.ResetBadLogonAttemptsEnabled = True Then
                'This is a special case when the account is locked-out permanently.
                If mlastLogonAttempt = DateTime.MaxValue Then
                    ' Checking MaxValue first also keeps the Add below from running past the
                    ' largest date, which would throw.
                    resetBadLogon = True
                Else
                    'This is the case when the account was locked-out for a n-hours period or
                    'when it was never locked-out.
                    If (mlastLogonAttempt.Add(lconfig.ResetBadLogonAttemptsDuration) < currentTime) Then
                        ' With a one-hour reset duration and a last attempt at 10:00, an attempt
                        ' at 11:30 resets the counter, while one at 10:30 does not.
                        resetBadLogon = True
                    End If
                End If
            End If
        End If
        Dim udata As New User
        'DataAccess and DataTransfer layers are encapsulated in this method
        User.RegisterBadLogonAttempt(UserID, currentTime, lconfig.BadLogonAttemptsAllowed, resetBadLogon)
    End Sub

    ''' <summary>
    ''' Turns the timeout into whole minutes from its Hours and Minutes parts, so seconds are
    ''' dropped: 90 minutes gives 1*60+30 = 90, and 1.5 minutes gives 1.
    ''' </summary>
    Public Function CreateSession(ByVal sessionStart As DateTime, ByVal Browser As String, ByVal IP As String, ByVal ScreenResolution As String, ByVal MachineName As String) As Guid

        Dim udata As User
        udata = New User


        Dim vTimeOut As Integer
        If mtimeout.Hours > 0 Then
            vTimeOut = (mtimeout.Hours * 60) + mtimeout.Minutes
        Else
            vTimeOut = mtimeout.Minutes
        End If


        'DataAccess and DataTransfer layers are encapsulated in this method
        Return User.CreateSession(UserID, sessionStart, vTimeOut, Browser, IP, ScreenResolution, MachineName)
    End Function

    ''' <summary>
    ''' Passes an empty machine name to the full overload.
    ''' </summary>
    Public Function CreateSession(ByVal sessionStart As DateTime, ByVal Browser As String, ByVal IP As String, ByVal ScreenResolution As String) As Guid
        Return CreateSession(sessionStart, Browser, IP, ScreenResolution, "")
    End Function


    ''' <summary>
    ''' A lockout flag counts only while lockout is enabled in config; with a timed lockout starting
    ''' at 10:00 and lasting 30 minutes, a check at 10:45 returns False. The check uses the clock at
    ''' the time of the call, not a time passed in by the caller.
    ''' </summary>
    Public Function IsLockedOut() As Boolean
        If IsValidUser = False Then _
                    Throw New System.InvalidOperationException("The IsLockedOut operation cannot be called for an invalid user.")

        Dim lconfig As New SystemConfig

        If muserIsLockedOut = True Then
            If lconfig.AccountLockoutEnabled = False Then
                Return False
            Else
                If lconfig.AccountLockoutForever = True Then
                    Return True
                Else
                    If (muserLockedOut.Add(lconfig.AccountLockoutDuration) < DateTime.Now()) Then
                        Return False
                    Else
                        Return True
                    End If
                End If
            End If
        Else    'Not muserIsLockedOut
            Return False
        End If

    End Function

    'UserCannotLogOnUntilDate sign:
    'Negative value --> Procedure fail                      [-1]
    'Zero           --> Success Procedure and valid date   [0]

    Public Function IsAccountActive() As Integer
        ' Returns 0 when the account is active and -1 when it is not; no other value is produced.
        Dim DateResult As Integer = 0

        If IsValidUser = False Then _
            Throw New System.InvalidOperationException("The IsAccountActive operation cannot be called for an invalid user.")

        ' Inactive when the creation or start date is still in the future, or when an expiry date
        ' is set and has passed; a null UserExpires never expires the account.
        If muserCreatedOn > DateTime.Now _
            Or muserStartsOn > DateTime.Now _
            Or (muserExpires And muserExpiresOn < DateTime.Now) Then
            DateResult = -1
        End If

        Return DateResult

    End Function

    Public Function IsAccountEnabled() As Boolean
        If IsValidUser = False Then _
                    Throw New System.InvalidOperationException("The IsAccountActive operation cannot be called for an invalid user.")
        ' Gives the inverse of the UserDisabled column read at load.
        Return muserEnabled
    End Function

    'Password Stuffs
    Public Function MatchPassword(ByVal password As String) As Boolean
        Dim i As Integer
        Dim lvar_passwordHash As Byte()
        ' The password is hashed as UTF-8 bytes with MD5 and compared byte by byte with the stored
        ' hash; the lengths are checked first so the loop never reads past either array.
        lvar_passwordHash = MD5Hash(password, System.Text.Encoding.UTF8)

        ' Only a valid user has a stored hash; for an invalid one mpasswordHash is Nothing, and
        ' reading its Length throws.
        If lvar_passwordHash.Length <> mpasswordHash.Length Then
            Return False
        End If
        For i = 0 To lvar_passwordHash.Length - 1 Step 1
            If lvar_passwordHash(i) <> mpasswordHash(i) Then
                Return False
            End If
        Next

        Return True
    End Function
    ''' <summary>
    ''' Returns the 16-byte MD5 digest of the string's bytes in the given encoding.
    ''' </summary>
    Private Function MD5Hash(ByVal valueToHash As String, ByVal encoding As System.Text.Encoding) As Byte()
        Dim hasher As MD5

        hasher = MD5.Create

        Return hasher.ComputeHash(encoding.GetBytes(valueToHash))

    End Function
    ''' <summary>
    ''' Encrypts in ECB mode with the key from SystemConfig; with TripleDES's default padding the
    ''' output is rounded up to whole 8-byte blocks, so 5 input bytes give 8 and 8 give 16.
    ''' </summary>
    Private Function TripleDESEncrypt(ByVal valueToEncrypt As String, ByVal encoding As System.Text.Encoding) As Byte()
        Dim encrypter As TripleDES

        encrypter = TripleDES.Create

        encrypter.Mode = CipherMode.ECB
        encrypter.Key = New SystemConfig().EncryptionKey
        ' Eight zero bytes match the 8-byte block size; ECB mode does not use the IV.
        encrypter.IV = New Byte(7) {}

        Dim encryptor As ICryptoTransform = encrypter.CreateEncryptor()

        Dim ms As MemoryStream = New MemoryStream(64)
        Dim cs As CryptoStream = New CryptoStream(ms, encryptor, CryptoStreamMode.Write)

        Dim valueToBeEncrypted As Byte() = encoding.GetBytes(valueToEncrypt)
        cs.Write(valueToBeEncrypted, 0, valueToBeEncrypted.Length)
        ' Without FlushFinalBlock the padded last block is never written and the output comes out
        ' short.
        cs.FlushFinalBlock()
        Return ms.ToArray
    End Function
    ''' <summary>
    ''' Reverses TripleDESEncrypt and needs the same key, mode and encoding; input that is not a
    ''' whole number of 8-byte blocks throws at FlushFinalBlock.
    ''' </summary>
    Private Function TripleDESDecrypt(ByVal valueToDecrypt As Byte(), ByVal encoding As System.Text.Encoding) As String
        Dim decrypter As TripleDES

        decrypter = TripleDES.Create

        decrypter.Mode = CipherMode.ECB
        decrypter.Key = New SystemConfig().EncryptionKey
        decrypter.IV = New Byte(7) {}

        Dim decryptor As ICryptoTransform = decrypter.CreateDecryptor()

        Dim ms As MemoryStream = New MemoryStream(64)
        Dim cs As CryptoStream = New CryptoStream(ms, decryptor, CryptoStreamMode.Write)

        cs.Write(valueToDecrypt, 0, valueToDecrypt.Length)
        cs.FlushFinalBlock()

        Return encoding.GetString(ms.ToArray())
    End Function

End Class
