Imports System.Runtime.CompilerServices
Imports System.Web.UI.Page
Imports Melsabex.EnterpriseOptions.UI.Web.Controls
Imports Melsabex.Library
Imports Melsabex.Transactions
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

''' <summary>
''' Base page for the site's web forms, carrying setup that every derived page shares. On each load
''' it reads the user's ID and login name from the "Melsabex" cookie, and the browser name and
''' version from the "Browser" cookie; when that cookie is absent, it injects client script that
''' creates it. It also adds two hidden inputs to the form, which carry the results of client-side
''' VBScript message boxes back to the server. Startup scripts go to the ScriptManager when the page
''' has one and to ClientScript otherwise. A connection scope is opened in OnInit and disposed in
''' Page_Unload, so it covers the whole page lifecycle. Most configuration lookups use
''' m_strAppConfig, which is only complete after Page_Load runs.
''' </summary>
Public Class PublicBasePage
    Inherits ViewStatePage

    Private m_lngUserID As Long
    Private m_strLoginName As String
    Private m_strBrowserName As String
    Private m_dblBrowserVersion As Double
    ''' <summary>
    ''' Prefix of the configuration section path. Page_Load appends the section name from app
    ''' settings, so any lookup made before Page_Load uses only the bare prefix.
    ''' </summary>
    Private m_strAppConfig As String = "MELSABEX/"
    ''' <summary>
    ''' MsgBox's client script writes the dialog result into this field and, on postback, writes a
    ''' target name into objHiddenTarget. Page_Load gives both fields their IDs and adds them to the
    ''' form.
    ''' </summary>
    Protected objHiddenResponse As HtmlControls.HtmlInputHidden = New HtmlControls.HtmlInputHidden()
    Protected objHiddenTarget As HtmlControls.HtmlInputHidden = New HtmlControls.HtmlInputHidden()
    ''' <summary>
    ''' Created in OnInit and disposed in Page_Unload, so database work in every page event runs
    ''' inside the same scope.
    ''' </summary>
    Private objConnectionScope As CnScope

#Region " Properties "

    ' Added the Protected modifier to each of these properties
    Protected ReadOnly Property UserID() As Long
        Get
            Return m_lngUserID
        End Get
    End Property

    Protected ReadOnly Property LoginName() As String
        Get
            Return m_strLoginName
        End Get
    End Property

    Protected ReadOnly Property BrowserName() As String
        Get
            Return m_strBrowserName
        End Get
    End Property

    Protected ReadOnly Property BrowserVersion() As Double
        Get
            Return m_dblBrowserVersion
        End Get
    End Property

    ''' <summary>
    ''' The overridable configuration properties below read from the section named by
    ''' m_strAppConfig, so their values depend on Page_Load having already run.
    ''' </summary>
    Protected Overridable ReadOnly Property ApplicationCode() As String
        Get
            Return Config.GetConfig(m_strAppConfig, "ApplicationCode", True)
        End Get
    End Property

    Protected Overridable ReadOnly Property LoginPage() As String
        Get
            Return Config.GetConfigEx(m_strAppConfig, "LoginPage", False)
        End Get
    End Property

    Public Overridable ReadOnly Property HostEnvironment() As String
        Get
            ' Any failure in the lookup is swallowed, and the property returns an empty string.
            Try
                Return Config.GetConfigEx(m_strAppConfig, "HostEnvironment", True)
            Catch ex As System.Exception
                Return ""
            End Try
        End Get
    End Property

    Protected Overridable ReadOnly Property ErrorLogPath() As String
        Get
            Return Config.GetConfigEx(m_strAppConfig, "ErrorLogPath", False)
        End Get
    End Property

    Protected Overridable ReadOnly Property ErrorNotificationList() As String
        Get
            Return Config.GetConfigEx(m_strAppConfig, "ErrorNotificationList", False)
        End Get
    End Property

    Public ReadOnly Property ReportServerUrl() As Uri
        Get
            Dim objUri As Uri = Nothing
            Const _
                strKey As String = "ReportServerUrl"
            ' This key is read from app settings rather than from the section. Because of
            ' RelativeOrAbsolute, a relative path passes as well as an absolute URL.
            Dim strReportServerUrl As String = Config.AppSettingsEx(strKey, False)
            If String.IsNullOrEmpty(strReportServerUrl) Then
                Throw New NullReferenceException(String.Format("The " & strKey & " value was empty. Please check the key in the application configuration files.", strReportServerUrl))
            Else
                If Not Uri.TryCreate(strReportServerUrl, UriKind.RelativeOrAbsolute, objUri) Then
                    Throw New FormatException(String.Format("The " & strKey & " ""{0}"" could not be converted to a URI.", strReportServerUrl))
                End If
            End If
            Return objUri
        End Get
    End Property

#End Region

    Protected Overrides Sub OnInit(ByVal e As EventArgs)
        ' Base initialization runs before the scope is created.
        MyBase.OnInit(e)
        'if initial application connection scope, initialize it now
        objConnectionScope = New CnScope(ConnectionScopeOption.Required)
    End Sub

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Name and ID are set so client script can reach these fields as
            ' form.objHiddenResponse and form.objHiddenTarget.
            objHiddenResponse.Name = "objHiddenResponse"
            objHiddenResponse.ID = "objHiddenResponse"
            objHiddenTarget.Name = "objHiddenTarget"
            objHiddenTarget.ID = "objHiddenTarget"
            ' Get application configuration section key from machine.config
            m_strAppConfig = "MELSABEX/" & Config.AppSettings("Machine.Config.SectionName", False)
            ' The error page is set before anything else can throw, so the catch block can
            ' redirect to it.
            ErrorPage = Config.GetConfigEx(m_strAppConfig, "ErrorPage", False)

            ' Client Caching
            Response.Expires = -1576800
            Response.CacheControl = "private"

            Dim objCookie As HttpCookie = Request.Cookies("Melsabex")
            If Not objCookie Is Nothing Then
                ' A non-numeric UserID value makes CLng throw, which sends the request to the
                ' error page.
                m_lngUserID = CLng(objCookie.Item("UserID"))
                m_strLoginName = objCookie.Item("LoginName")
            End If

            objCookie = Request.Cookies("Browser")
            If Not objCookie Is Nothing Then
                m_strBrowserName = objCookie.Item("Name")
                ' Val takes the leading number and returns 0 when there is none; for example
                ' "8.0b" gives 8.
                m_dblBrowserVersion = Val(objCookie.Item("Version"))
            Else
                ' With no cookie, the name and version stay empty and 0 for this request. The
                ' injected script writes the cookie so that later requests can read it.
                DetectBrowser()
            End If

            ' Add Html Controls
            If Me.Page.Controls.Count > 0 Then
                Dim objParent As Control = Me.Page.Form
                If Not IsNothing(objParent) Then
                    objParent.Controls.Add(objHiddenResponse)
                    objParent.Controls.Add(objHiddenTarget)
                End If
            End If
        Catch ex As System.Exception
            ' Fallback used when the failure happened before the configured error page was read.
            If ErrorPage = String.Empty Then
                ErrorPage = "http://www.errorhost.example/enterprise/errorpage.aspx"
            End If
            HandleException(ex, True, "")
            ' Passing True ends the response, so nothing after this line runs for the request.
            Response.Redirect(ErrorPage & "?ErrMsg=" & Server.UrlEncode(ex.Message), True)
        End Try
    End Sub

    Private Sub DetectBrowser()
        ' The two script files are registered as client script blocks before the startup calls
        ' that use AddCookieItem and Browser. Startup scripts render after those blocks, so the
        ' functions exist when the calls run.
        InjectJavaScriptSrc(Config.GetConfigEx(m_strAppConfig, "CookieManager", False), "CookieManager")
        InjectJavaScriptSrc(Config.GetConfigEx(m_strAppConfig, "BrowserSniffer", False), "BrowserSniffer")
        RunJavaScript("AddCookieItem('Browser', 'Name', Browser.Name);", "BrowserName")
        RunJavaScript("AddCookieItem('Browser', 'Version', Browser.Version);", "BrowserVersion")
    End Sub

    Protected Overridable Sub InjectJavaScriptSrc(ByVal strScriptSrcUrl As String, Optional ByVal strKey As String = "")
        ' RegisterClientScriptBlock registers a given key only once per page.
        RegisterClientScriptBlock(strKey, "<script type=""text/JavaScript"" src=""" & strScriptSrcUrl & """></script>")
    End Sub

    Protected Overridable Sub InjectVbScriptSrc(ByVal strScriptSrcUrl As String, Optional ByVal strKey As String = "")
        RegisterClientScriptBlock(strKey, "<script type=""text/VBScript"" src=""" & strScriptSrcUrl & """></script>")
    End Sub

    Protected Sub SetFocus(ByVal strElement As String)
        ' The script text is its own key, so repeated calls for the same element register once.
        Dim strFunction As String = "document.getElementById('" & strElement & "').focus();"
        RunJavaScript(strFunction, strFunction)
    End Sub

    Protected Sub Alert(ByVal strText As String)
        ' The text is escaped on the server and unescaped in the browser, so quotes and line
        ' breaks cannot end the string literal early.
        Dim strFunction As String = "alert(unescape('" & JScript.Escape(strText) & "'));"
        RunJavaScript(strFunction, strFunction)
    End Sub

    Protected Sub RunJavaScript(ByVal Script As String, ByVal Key As String)
        Dim strTagged As String = "<script type=""text/javascript"">" & Script & "</script>"
        RegisterStartupScript(Key, strTagged)
    End Sub

    Protected Sub MsgBox(ByVal Prompt As String, ByVal Style As MsgBoxStyle, ByVal Title As String)
        MsgBox(Prompt, Style, Title, False)
    End Sub

    Protected Sub MsgBox(ByVal Prompt As String, ByVal Style As MsgBoxStyle, ByVal Title As String, ByVal DoPostBack As Boolean)
        Dim strForm As String = Form.ClientID
        ' For example, Prompt `Say "hi"` becomes `Say ""hi""` and Style is written as its integer
        ' value. The dialog's return value lands in objHiddenResponse.
        Dim Script As String = String.Format("{0}.objHiddenResponse.value = msgbox (""{1}"", {2},""{3}"")", strForm, VbsLiteral(Prompt), CInt(Style), VbsLiteral(Title))
        If DoPostBack = True Then
            ' Sets the target field to "Button1_Click" and submits the form, so server code can
            ' read which action and which response were chosen.
            Script = Script & vbCrLf & strForm & ".objHiddenTarget.value=""Button1_Click""" & vbCrLf & strForm & ".submit()"
        End If
        ' The prompt serves as the key, so an identical prompt shown twice in one request
        ' registers only once.
        RunVBScript(Script, Prompt)
    End Sub

    Private Shared Function VbsLiteral(ByVal Value As String) As String
        If Value Is Nothing Then Return ""
        ' CRLF and lone CR are first collapsed to LF, so each break becomes exactly one vbCrLf
        ' concatenation. For example, "a\r\nb" becomes a" & vbCrLf & "b.
        Return Value.Replace("""", """""").Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Replace(vbLf, """ & vbCrLf & """)
    End Function

    Protected Sub RunVBScript(ByVal Script As String, ByVal Key As String)
        Dim strTagged As String = "<script type=""text/VBscript"">" & Script & "</script>"
        RegisterStartupScript(Key, strTagged)
    End Sub

    Public Sub HandleException(ByRef ex As System.Exception, ByVal SendMail As Boolean, Optional ByVal ErrorNotificationList As String = "")
        Dim objException As New SysError(ex)
        ' The dialog appears only for IE postbacks, because it relies on client-side VBScript.
        ' Logging happens in every case, using the ERROR_LOG_PATH app setting rather than the
        ' ErrorLogPath property.
        If BrowserName = "IE" And Me.Page.IsPostBack Then
            MsgBox(ex.Message & vbCrLf & vbCrLf & " If you need help, please contact our Help Desk at 555-0100 ext. 100", MsgBoxStyle.Critical, ApplicationCode)
        End If
        objException.Log("Security", Request, Config.AppSettings("ERROR_LOG_PATH", False), SendMail, ErrorNotificationList)
    End Sub

    Protected Sub HideButton(ByRef objButton As Button)
        With objButton
            ' The button is shrunk to zero size and moved far down the page, so it stays rendered
            ' and scriptable but out of view.
            .Width = Unit.Pixel(0)
            .Height = Unit.Pixel(0)
            .Style.Add("TOP", "3000px")
        End With
    End Sub

    Private Sub Page_Unload(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Unload
        ' if newing the cnScope object in the page init event, dispose of it here
        If objConnectionScope IsNot Nothing Then
            ' Disposing here closes the scope opened in OnInit. Null is checked in case OnInit
            ' failed before assigning it.
            objConnectionScope.Dispose()
        End If
    End Sub


    ''' <summary>
    ''' Add a start-up script to the page. 
    ''' </summary>
    ''' <param name="strKey">The key that represents the startup script.</param>
    ''' <param name="strScript">The script to register as the start-up script.</param>
    ''' <remarks>
    ''' We use this method as a wrapper for the point at which ASP.NET 2.0 introduced the ScriptManager control.
    '''  - Register the startup script with the ScriptManager if it is present on the page.
    '''  - Register the startup script with the page as before if the ScriptManager is absent.
    ''' </remarks>
    Protected Overloads Sub RegisterStartupScript(ByVal strKey As String, ByVal strScript As String)
        RegisterStartupScript(strKey, strScript, False)
    End Sub

    ''' <summary>
    ''' Add a start-up script to the page. 
    ''' </summary>
    ''' <param name="strKey">The key that represents the startup script.</param>
    ''' <param name="strScript">The script to register as the start-up script.</param>
    ''' <param name="blnAddScriptTags">Indicates whether script tags should be added automatically.</param>
    ''' <remarks>
    ''' We use this method as a wrapper for the point at which ASP.NET 2.0 introduced the ScriptManager control.
    '''  - Register the startup script with the ScriptManager if it is present on the page.
    '''  - Register the startup script with the page as before if the ScriptManager is absent.
    ''' </remarks>
    Protected Overloads Sub RegisterStartupScript(ByVal strKey As String, ByVal strScript As String, ByVal blnAddScriptTags As Boolean)

        ' Without a ScriptManager the key is checked first, so a duplicate key keeps the first
        ' script. With a ScriptManager, registration goes through it, so the script is also
        ' emitted during partial-page updates.
        If (IsNothing(ScriptManager.GetCurrent(Me))) Then
            If (Not ClientScript.IsStartupScriptRegistered(strKey)) Then
                ClientScript.RegisterStartupScript(Me.GetType, strKey, strScript, blnAddScriptTags)
            End If
        Else
            ScriptManager.RegisterStartupScript(Me, Me.GetType, strKey, strScript, blnAddScriptTags)
        End If

    End Sub
End Class
