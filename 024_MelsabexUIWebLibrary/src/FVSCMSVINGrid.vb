Imports System.Web.UI
Imports Melsabex.EnterpriseOptions.UI.Web.Controls

Public Class FVSCMSVINGrid
    Inherits RALDERIAGrid

    Public Sub New()
        MyBase.New()
        ' Turns paging on with the pager shown, so each page of this grid holds 20 rows.
        Me.PagerStyle.Visible = True
        Me.AllowPaging = True
        Me.PageSize = 20
    End Sub
End Class
