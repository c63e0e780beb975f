Imports Melsabex.EnterpriseOptions.Library
Imports Melsabex.Library
Imports System.Web
Imports System.Threading

Partial Public Class OMSUIPage
    Inherits SecurePage

    ''' <summary>
    ''' Configuration section for this page's settings; LogOut repeats the same section name as a
    ''' literal.
    ''' </summary>
    Private m_strAppConfig As String = "MELSABEX/Melsabex.OMS"

    Protected Overrides ReadOnly Property ApplicationCode() As String
        Get
            Return Config.GetConfig(m_strAppConfig, "ApplicationCode", True)
        End Get
    End Property

    ''' <summary>
    ''' CInt throws when the ApplicationID setting is not numeric.
    ''' </summary>
    Protected ReadOnly Property ApplicationID() As Integer
        Get
            Return CInt(Config.GetConfig(m_strAppConfig, "ApplicationID", True))
        End Get
    End Property

    Protected Overrides ReadOnly Property LogPath() As String
        Get
            Return Config.GetConfigEx(m_strAppConfig, "ErrorLogPath", False)
        End Get
    End Property

    Protected Overrides ReadOnly Property ErrorNotificationList() As String
        Get
            Return Config.GetConfigEx(m_strAppConfig, "ErrorNotificationList", False)
        End Get
    End Property

    ''' <summary>
    ''' ThreadAbortException is raised when ASP.NET ends a request early, for example through
    ''' Response.End or Response.Redirect. Both overloads therefore skip it, so it is neither logged
    ''' nor mailed.
    ''' </summary>
    Public Overrides Sub HandleException(ByRef ex As System.Exception, ByVal SendMail As Boolean, ByVal strErrorNotificationList As String)
        If Not TypeOf ex Is ThreadAbortException Then

            MyBase.HandleException(ex, SendMail, strErrorNotificationList)

        End If
    End Sub

    Public Overrides Sub HandleException(ByVal ex As System.Exception, ByVal SendMail As Boolean)
        If Not TypeOf ex Is ThreadAbortException Then

            MyBase.HandleException(ex, SendMail)

        End If
    End Sub

    ''' <summary>
    ''' Clears and abandons the session and expires the MelsabexLogonSession cookie by dating it ten
    ''' days back. It also replaces the Melsabex cookie for DomainName with an empty one.
    ''' </summary>
    Public Sub LogOut()
        Try
            Session.Clear()
            Session.Abandon()

            'clear cookies
            Dim objFormsAuthCookie As New HttpCookie("MelsabexLogonSession")
            objFormsAuthCookie.Expires = Date.Now.AddDays(-10)
            Response.Cookies.Set(objFormsAuthCookie)

            Dim objDomainCookie As New HttpCookie("Melsabex")
            objDomainCookie.Domain = DomainName
            Response.Cookies.Set(objDomainCookie)

            'redirect to logon page
            Dim LoginPage = Config.GetConfig("MELSABEX/Melsabex.OMS", "LoginPage", False)
            Dim RedirectTo = String.Format("{0}{1}{2}:{3}/{4}", _
                  Request.Url.Scheme, _
                  System.Uri.SchemeDelimiter, _
                  Request.Url.Host, _
                  Request.Url.Port, _
                  "OMS2/default.aspx")

            If LoginPage.Length > 0 Then
                ' Trim removes slashes at both ends, so "/Login/Logon.aspx/" becomes
                ' "Login/Logon.aspx" before it is joined to the host.
                If LoginPage(0) = "/" Then
                    LoginPage = LoginPage.Trim("/")
                End If

                ' A setting that contains "http" is used unchanged as the complete URL.
                If LoginPage.Contains("http") Then
                    RedirectTo = LoginPage
                Else
                    RedirectTo = String.Format("{0}{1}{2}:{3}/{4}", _
                      Request.Url.Scheme, _
                      System.Uri.SchemeDelimiter, _
                      Request.Url.Host, _
                      Request.Url.Port, _
                      LoginPage)
                End If

            End If

            ' Navigation is done by a script that opens the URL in the parent frame, so a page
            ' shown inside a frame replaces its container.
            Me.Response.Write(String.Format(" <script>window.open('{0}','_parent');</script>", RedirectTo))

        Catch ex As Exception
            ' Errors are reported with mail instead of being thrown to the caller.
            Me.HandleException(ex, True)
        End Try
    End Sub

End Class
