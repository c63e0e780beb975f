Imports System.Security.Principal

Public Class MelsabexPrincipal
    Implements IPrincipal

    Private midentity As MelsabexIdentity

    ''' <summary>
    ''' Keeps the identity it is given; Identity returns that same object.
    ''' </summary>
    Public Sub New(ByVal identity As MelsabexIdentity)
        midentity = identity
    End Sub

    ''' <summary>
    ''' Returns False for every role; being Overridable, a subclass can supply real role checks.
    ''' </summary>
    Public Overridable Function IsInRole(ByVal role As String) As Boolean Implements System.Security.Principal.IPrincipal.IsInRole
        Return False
    End Function

    Public ReadOnly Property Identity() As System.Security.Principal.IIdentity Implements System.Security.Principal.IPrincipal.Identity
        Get
            Return midentity
        End Get
    End Property
End Class
