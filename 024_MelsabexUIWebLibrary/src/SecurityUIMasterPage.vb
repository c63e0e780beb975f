' Gives master pages their content page typed as SecurityManagerUIPage, hiding the base Page
' property through Shadows.
Imports System.Web.UI

Public Class SecurityUIMasterPage
    Inherits System.Web.UI.MasterPage

    Public Shadows ReadOnly Property Page() As SecurityManagerUIPage
        Get
            Return CType(MyBase.Page, SecurityManagerUIPage)
        End Get
    End Property
End Class
