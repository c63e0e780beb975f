Imports System.Web.UI

Public Class FVSCMSUIMasterPage
    Inherits MasterPage

    ''' <summary>
    ''' Casts the base Page, so a host page not derived from FVSCMSUIPage throws
    ''' InvalidCastException.
    ''' </summary>
    Public Shadows ReadOnly Property Page() As FVSCMSUIPage
        Get
            Return CType(MyBase.Page, FVSCMSUIPage)
        End Get
    End Property

End Class
