' Base user control that exposes its page typed as SecurePage, a BasePath read from the SCA_link
' setting, and a ContextPage.
Imports Melsabex.Library.Config

Public Class SCAUserControl
    Inherits System.Web.UI.UserControl

#Region "Properties"
    Public Overloads ReadOnly Property Page() As SecurePage
        Get
            Return DirectCast(MyBase.Page, SecurePage)
        End Get
    End Property

    Public ReadOnly Property BasePath() As String
        Get
            Return AppSettingsEx("SCA_link", False)
        End Get
    End Property

    Private _contextPage As SCAUIPage
    Public Property ContextPage() As SCAUIPage
        Get
            ' During a request, ContextPage is the current handler cast to SCAUIPage. A value set
            ' earlier is returned only when there is no HttpContext.
            If System.Web.HttpContext.Current IsNot Nothing Then
                Return DirectCast(System.Web.HttpContext.Current.Handler, SCAUIPage)
            Else
                Return _contextPage
            End If
        End Get
        Set(ByVal Value As SCAUIPage)
            _contextPage = Value
        End Set
    End Property
#End Region

End Class
