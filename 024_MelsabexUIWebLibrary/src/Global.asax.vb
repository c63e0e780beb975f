Imports System.Web
Imports System.Web.SessionState
Imports Melsabex.Library.Utility
Imports Melsabex.Library

Public Class [Global]
    Inherits System.Web.HttpApplication

#Region " Component Designer Generated Code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

#End Region

    Sub Application_Start(ByVal sender As Object, ByVal e As EventArgs)
        ' Fires when the application is started
    End Sub

    Sub Session_Start(ByVal sender As Object, ByVal e As EventArgs)
        ' Fires when the session is started
    End Sub

    Sub Application_BeginRequest(ByVal sender As Object, ByVal e As EventArgs)
        ' Fires at the beginning of each request
    End Sub

    Sub Application_EndRequest(ByVal source As Object, ByVal e As EventArgs)
        ' Fires at the end of each request
    End Sub

    Sub Application_AuthenticateRequest(ByVal sender As Object, ByVal e As EventArgs)
        ' Fires upon attempting to authenticate the use
    End Sub

    Sub Application_Error(ByVal sender As Object, ByVal e As EventArgs)
        ' Fires when an error occurs
        'NOTE: Do not use the Global.asax to catch and log errors.  The current
        'SessionID is never available and the logging cannot impersonate or use 
        'the ASP user account.  This Sub is good for resetting the error log everytime a
        'new error occurs but it is flawed for any other use.  
    End Sub

    Sub Session_End(ByVal sender As Object, ByVal e As EventArgs)
        ' Fires when the session ends
        'Remove viewstate files
        Try
            ViewStatePage.DeleteViewStateFilesBySession(Session)
        Catch ex As Exception
            HandleException(ex, True)
        End Try
    End Sub

    Sub Application_End(ByVal sender As Object, ByVal e As EventArgs)
        ' Fires when the application ends
    End Sub

    Sub HandleException(ByRef ex As System.Exception, ByVal SendMail As Boolean, Optional ByVal strErrorNotificationList As String = "")
        Dim er As New Melsabex.EnterpriseOptions.Library.SysError(ex)
        Dim strSessionID As String = ""

        er.Log("Global.asax", "System", Nothing, "", "", SendMail, strSessionID)
    End Sub

End Class
