''' <summary>
''' User control base for POV pages: Page returns the host page cast to SecurePage, and BasePath
''' reads the POV_link setting on each access.
''' </summary>
Public Class POVUserControl
    Inherits System.Web.UI.UserControl

    Public Const APP_ID As Integer = 30

    Public Shadows ReadOnly Property Page() As SecurePage
        Get
            Return CType(MyBase.Page, SecurePage)
        End Get
    End Property

    Public ReadOnly Property BasePath() As String
        Get
            Return Melsabex.Library.Config.AppSettingsEx("POV_link", False)
        End Get
    End Property

End Class
