' Gives master pages their content page typed as SCAUIPage; any other page type makes the cast
' fail.
Imports System.Web.UI

Public Class SCAUIMasterPage

    Inherits System.Web.UI.MasterPage

    Public Overloads ReadOnly Property Page() As SCAUIPage
        Get
            Return CType(MyBase.Page, SCAUIPage)
        End Get
    End Property
End Class
