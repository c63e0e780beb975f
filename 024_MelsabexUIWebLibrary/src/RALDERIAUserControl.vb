' Gives user controls their hosting page typed as SecurePage, and the RALDERIA_link setting as a
' base path.
Imports System.Web.UI.WebControls
Imports Melsabex.Library

Public Class RALDERIAUserControl
    Inherits System.Web.UI.UserControl

    ''' <summary>
    ''' Throws InvalidCastException when the control sits on a page that is not a SecurePage.
    ''' </summary>
    Public Shadows ReadOnly Property Page() As SecurePage
        Get
            Return CType(MyBase.Page, SecurePage)
        End Get
    End Property

    Public ReadOnly Property BasePath() As String
        Get
            Return Config.AppSettingsEx("RALDERIA_link", False)
        End Get
    End Property
End Class
