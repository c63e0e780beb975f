Imports System.Security.Principal

''' <summary>
''' Keeps the impersonation context and identity between ImpersonateValidUser and UndoImpersonation,
''' so the same instance must be used to start and to undo an impersonation.
''' </summary>
Public Class Impersonate

    'This dll has a function to logon a user with credentials
    Public Declare Ansi Function LogonUserA Lib "advapi32.dll" ( _
        ByVal lpszUsername As String, _
        ByVal lpszDomain As String, _
        ByVal lpszPassword As String, _
        ByVal dwLogonType As Integer, _
        ByVal dwLogonProvider As Integer, _
        ByRef phToken As IntPtr) As Integer

    'This Dll has a function to duplicate an existing logged-on user's token
    Public Declare Auto Function DuplicateToken Lib "advapi32.dll" ( _
     ByVal ExistingTokenHandle As IntPtr, _
     ByVal ImpersonationLevel As Integer, _
     ByRef DuplicateTokenHandle As IntPtr) As Integer

    'This DLL has a function that allows us to drop the impersonation and revert to ourselves
    Public Declare Auto Function RevertToSelf Lib "advapi32.dll" () As Long

    ''' <summary>
    ''' Passed to LogonUserA as the logon type and logon provider.
    ''' </summary>
    Private LOGON32_LOGON_INTERACTIVE As Integer = 2
    Private LOGON32_PROVIDER_DEFAULT As Integer = 0

    ''' <summary>
    ''' Set by ImpersonateValidUser and read by UndoImpersonation; the identity is held so it can be
    ''' disposed once impersonation ends.
    ''' </summary>
    Private ImpersonationContext As WindowsImpersonationContext
    Private ImpersonationIdentity As WindowsIdentity

    'Call this function to close a token handle
    Public Declare Auto Function CloseHandle Lib "kernel32.dll" (ByVal handle As IntPtr) As Long


    Public Function ImpersonateValidUser(ByVal userName As String, _
                                         ByVal domain As String, _
                                         ByVal password As String) As Boolean
        Dim tempWindowsIdentity As WindowsIdentity
        Dim token As IntPtr = IntPtr.Zero
        Dim tokenDuplicate As IntPtr = IntPtr.Zero

        ' Stays False unless every step succeeds in turn: reverting to self, logging on,
        ' duplicating the token and starting impersonation.
        ImpersonateValidUser = False

        ' RevertToSelf is declared as returning Long, so the mask keeps only its low 32 bits
        ' before the nonzero-means-success test.
        If (RevertToSelf() And &HFFFFFFFFL) <> 0 Then
            If LogonUserA(userName, domain, password, LOGON32_LOGON_INTERACTIVE, LOGON32_PROVIDER_DEFAULT, token) <> 0 Then
                If DuplicateToken(token, 2, tokenDuplicate) <> 0 Then
                    ' The duplicated token, not the logon token, backs the identity used to
                    ' impersonate.
                    tempWindowsIdentity = New WindowsIdentity(tokenDuplicate)
                    ImpersonationContext = tempWindowsIdentity.Impersonate()
                    ' An identity left from an earlier call is disposed before being replaced, so
                    ' repeated calls don't pile up identities.
                    If Not ImpersonationIdentity Is Nothing Then ImpersonationIdentity.Dispose()
                    ImpersonationIdentity = tempWindowsIdentity
                    If Not ImpersonationContext Is Nothing Then
                        ImpersonateValidUser = True
                    End If
                End If
            End If
        End If
        ' Both handles are closed whether or not the steps above succeeded, so this call leaves no
        ' token handle open.
        If Not tokenDuplicate.Equals(IntPtr.Zero) Then
            CloseHandle(tokenDuplicate)
        End If
        If Not token.Equals(IntPtr.Zero) Then
            CloseHandle(token)
        End If
    End Function

    ''' <summary>
    ''' Undoes the stored impersonation and disposes the stored identity; with neither set, such as
    ''' before any successful call, it does nothing.
    ''' </summary>
    Public Sub UndoImpersonation()
        If Not ImpersonationContext Is Nothing Then
            ImpersonationContext.Undo()
        End If
        If Not ImpersonationIdentity Is Nothing Then
            ImpersonationIdentity.Dispose()
            ImpersonationIdentity = Nothing
        End If
    End Sub

End Class
