Imports System.Runtime.CompilerServices
Imports System.Net
Imports System.IO
Imports System.Text
Imports System.Web
Imports System.Web.UI
Imports System.Web.Security
Imports Melsabex.Library
Imports System.Drawing.Font
Imports Melsabex.JScript
Imports System.Threading
Imports System.DirectoryServices.AccountManagement

''' <summary>
''' Base page for the application's web forms. OnInit opens a connection scope and rebuilds the user
''' principal from the MelsabexLogonSession cookie, caching it in Session. When no principal
''' results, VisitorRequiresAuthentication signs the visitor on from their Windows domain account
''' and issues session cookies. On postbacks, Page_Load restores the two string tables from
''' ViewState and re-emits the client strings as hidden fields; it also registers tracking script
''' chosen by host environment. The remaining helpers emit client script for alerts, focus and
''' message boxes that post answers back through two hidden fields, and they route exceptions to the
''' base handler while showing the message to the user.
''' </summary>
Public Class HRUIPage
    Inherits SecurePage
#Region "Declarations"
''' <summary>
''' Receives the return value of the alert, confirm or prompt that MsgBox emits. OnInit fixes its
''' name and ID so the generated script can find it by ID.
''' </summary>
Protected objHiddenResponse As New System.Web.UI.HtmlControls.HtmlInputHidden()
''' <summary>
''' Filled by MsgBox with the event name just before the form is submitted, so the server can tell
''' which action the answer belongs to.
''' </summary>
Protected objHiddenTarget As New System.Web.UI.HtmlControls.HtmlInputHidden()
Protected objForm As System.Web.UI.HtmlControls.HtmlForm
Protected objWaterMark As New System.Web.UI.WebControls.Image
Private m_strAppConfig As String = "MELSABEX/Melsabex.HumanResource"
''' <summary>
''' Look-up table for GetText; it lives only on the server and is restored from ViewState on
''' postback.
''' </summary>
Private m_htbServerSideStrings As New Hashtable
''' <summary>
''' Each key becomes a hidden field's ID and each value that field's value, which the browser reads
''' through the registered getText(key) function.
''' </summary>
Private m_htbClientSideStrings As New Hashtable
#End Region
Public Overloads Function GetSecurityUrl() As String
    Return MyBase.GetSecurityUrl()
End Function
#Region "Client and Server Side Strings"
Protected Property ClientSideStrings() As Hashtable
    Get
        Return m_htbClientSideStrings
    End Get
    Set(ByVal Value As Hashtable)
        ' Assigning also stores the table in ViewState so Page_Load can restore it on the next
        ' postback; PersistStrings does the same for tables changed without reassignment.
        m_htbClientSideStrings = Value
        ViewState.Add("m_htbClientSideStrings", m_htbClientSideStrings)
    End Set
End Property
Protected Property ServerSideStrings() As Hashtable
    Get
        Return m_htbServerSideStrings
    End Get
    Set(ByVal Value As Hashtable)
        m_htbServerSideStrings = Value
        ViewState.Add("m_htbServerSideStrings", m_htbServerSideStrings)
    End Set
End Property
''' <summary>
''' Call before ViewState is saved if entries were added to the existing tables, otherwise a
''' postback restores nothing new.
''' </summary>
Protected Sub PersistStrings()
    ViewState.Add("m_htbClientSideStrings", m_htbClientSideStrings)
    ViewState.Add("m_htbServerSideStrings", m_htbServerSideStrings)
End Sub
''' <summary>
''' A missing key makes the Hashtable indexer return Nothing, so ToString throws
''' NullReferenceException instead of returning an empty string.
''' </summary>
Public Function GetText(ByVal strKey As String) As String
    Return m_htbServerSideStrings(strKey).ToString
End Function

#End Region

#Region "Properties"
Protected Overrides ReadOnly Property ApplicationCode() As String
    Get
        Return Config.GetConfig(m_strAppConfig, "ApplicationCode", True)
    End Get
End Property
Protected Overrides ReadOnly Property LogPath() As String
    Get
        Return Config.GetConfig(m_strAppConfig, "ErrorLogPath", True)
    End Get
End Property
''' <summary>
''' Shared so it can be read without a page instance; it names the config section literally rather
''' than through m_strAppConfig.
''' </summary>
Public Shared ReadOnly Property APP_ID() As Integer
    Get
        Return Config.GetConfig("MELSABEX/Melsabex.HumanResource", "ApplicationID", True)
    End Get
End Property
Protected Overrides ReadOnly Property ErrorNotificationList() As String
    Get
        Return Config.GetConfigEx(m_strAppConfig, "ErrorNotificationList", False)
    End Get
End Property
Public Property m_domainUserName() As String
Public Overrides Sub HandleException(ByRef ex As System.Exception, ByVal SendMail As Boolean, ByVal strErrorNotificationList As String)
    ' Response.Redirect and Response.End raise ThreadAbortException, so it only goes to debug
    ' output with no alert or notification.
    If TypeOf ex Is ThreadAbortException Then
        Debug.WriteLine(ex.Message & ex.StackTrace)
    Else
        Alert(ex.Message)
        MyBase.HandleException(ex, SendMail, strErrorNotificationList)
    End If
End Sub
Public Overrides Sub HandleException(ByVal ex As System.Exception, ByVal SendMail As Boolean)
    If TypeOf ex Is ThreadAbortException Then
        Debug.WriteLine(ex.Message & ex.StackTrace)
    Else
        ' Messages are joined without a separator, e.g. "Save failed" and "Timeout" give "Save
        ' failedTimeout"; the inner trace travels in Data because the new exception has none of
        ' its own.
        If Not ex.InnerException Is Nothing Then
            ' The inner stack trace goes to the log in Data; the message is shown to the user.
            Dim exNew As New Exception(ex.Message & ex.InnerException.Message)
            exNew.Data("StackTrace") = ex.InnerException.StackTrace
            MyBase.HandleException(exNew, SendMail)
        Else
            MyBase.HandleException(ex, SendMail)
        End If
        Alert(ex.Message)
    End If
End Sub
#End Region
'the base for all web pages for the application
Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Init
    ' Only the first request changes the title; the Contains check stops a repeat suffix, so a
    ' title "Leave" on a BETA host becomes "Leave - BETA".
    If Not Page.IsPostBack Then
        'This is the top level web page.  Therefore, we want to set it's title to indicate what environment this is.
        If HostEnvironment.ToUpper() <> "PRODUCTION" Then
            If Not Page.Title.Contains(HostEnvironment) Then
                Page.Title = Page.Title & " - " & HostEnvironment
            End If
        End If
    End If
End Sub

#Region "Page_Load"

Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
Handles MyBase.Load

    ' Prevent page from being cached
    Response.Expires = -1576800
    Response.CacheControl = "private"


    ' getText returns undefined when no element has the given ID; the fixed key registers the
    ' function once per page.
    RegisterStartupScript("getText", "<script type=""text/javascript"">function getText(key) {objText = document.getElementById(key);if (objText != null) return objText.value;}</script>")

    ' The first request has no stored tables, so restoration happens only on postback.
    If IsPostBack Then

        If Not Me.ViewState("m_htbClientSideStrings") Is Nothing Then
            m_htbClientSideStrings = CType(Me.ViewState("m_htbClientSideStrings"), Hashtable)
            Dim entry As DictionaryEntry
            If Not m_htbClientSideStrings Is Nothing Then
                For Each entry In m_htbClientSideStrings
                    ' Re-registers every client string as a hidden field on each postback, because
                    ' hidden fields are not kept between requests.
                    RegisterHiddenField(entry.Key, entry.Value)
                Next
            End If
        End If
        If Not Me.ViewState("m_htbServerSideStrings") Is Nothing Then
            m_htbServerSideStrings = CType(Me.ViewState("m_htbServerSideStrings"), Hashtable)
        End If
    End If
    ' Only BETA and PRODUCTION (after trimming and upper-casing) get tracking code; other
    ' environments get none. The IsStartupScriptRegistered check keeps it to one copy per page.
    If Not String.IsNullOrEmpty(HostEnvironment) Then
        Select Case HostEnvironment.Trim().ToUpper()
            Case "BETA"
                If Not ClientScript.IsStartupScriptRegistered("GATrackingCode") Then
                    RegisterStartupScript("GATrackingCode", BuildGAScript("UA-XXXXXXXX-1"), True)
                End If

            Case "PRODUCTION"
                If Not ClientScript.IsStartupScriptRegistered("GATrackingCode") Then
                    RegisterStartupScript("GATrackingCode", BuildGAScript("UA-XXXXXXXX-2"), True)
                End If

        End Select

    End If


End Sub


''' <summary>
''' Builds the asynchronous Google Analytics loader with the given property ID inserted as is. It
''' picks the ssl host when the page is served over https.
''' </summary>
Private Function BuildGAScript(ByVal WebPropertyID As String) As String
    Dim sb As New StringBuilder()
    With sb
        .AppendLine("var _gaq = _gaq || [];")
        .AppendLine()
        .AppendFormat("_gaq.push(['_setAccount', '{0}']);", WebPropertyID)
        .AppendLine()
        .AppendLine("_gaq.push(['_trackPageview']);")
        .AppendLine("(function() {")
        .AppendLine("var ga = document.createElement('script'); ga.type = 'text/javascript'; ga.async = true;")
        .AppendLine("ga.src = ('https:' == document.location.protocol ? 'https://ssl' : 'http://www') + '.google-analytics.com/ga.js';")
        .AppendLine("var s = document.getElementsByTagName('script')[0]; s.parentNode.insertBefore(ga, s);")
        .AppendLine("})();")
    End With
    Return sb.ToString()
End Function
#End Region

Private m_strSessionID As String

''' <summary>
''' Returns False when the cookie is missing or ValidateSession gives Nothing. The cookie value is
''' cached in m_strSessionID, so later calls reuse the first value read, and a malformed value makes
''' the Guid constructor throw FormatException.
''' </summary>
Private Function UserIsAuthenticated() As Boolean

    Dim colCookies As HttpCookieCollection = Request.Cookies

    ' if there is no sessionCookie then the user must log on
    If colCookies("MelsabexLogonSession") Is Nothing Then
        Return False
    End If

    If String.IsNullOrEmpty(Me.m_strSessionID) Then
        m_strSessionID = colCookies("MelsabexLogonSession").Value

    End If

    Dim sessionID As New Guid(m_strSessionID)

    Context.User = ValidateSession(sessionID)

    If Context.User Is Nothing Then
        Return False
    End If

    If Not IsNothing(Context.User) And TypeOf Context.User Is MelsabexPrincipal Then
        muserAccount = CType(CType(Context.User, MelsabexPrincipal).Identity, MelsabexIdentity)
        Return True
    End If

End Function

''' <summary>
''' Builds a logon session from the Windows identity instead of showing a logon screen; any failure
''' is reported and handed to the base behaviour.
''' </summary>
Protected Overrides Sub VisitorRequiresAuthentication(ByVal sessionTimedOut As Boolean)

    Try
        'bypass the logon screen and just create a session from
        'the Windows user Security principle.
        Dim timeLogon As Date = Date.Now
        Dim domainName As String = "vascorltd"
        Dim domainConnection As New PrincipalContext(ContextType.Domain, domainName)
        ' Looks up the current Windows user name in the domain; a missing user throws, and the
        ' Catch below handles it.
        Dim domainUser As UserPrincipal = UserPrincipal.FindByIdentity(domainConnection, HttpContext.Current.User.Identity.Name)
        If IsNothing(domainUser) Then
            Throw New Exception($"Unable to find the user context in the domain: {domainName}")
        End If

        Dim securityContext As New UserLogon(domainUser.UserPrincipalName)

        ' Unknown or invalid users fall back to the base handling, with sessionTimedOut set to
        ' True.
        If (Not securityContext.IsValidUser) Then
            MyBase.VisitorRequiresAuthentication(True)
            Exit Sub
        End If

        securityContext.RegisterLogonAttempt(timeLogon)

        ' create a new Logon Session for this user
        ' use the browser type and the IP address to identify the session

        Dim hostDomainArray() As String = Request.Url.Host.Split(".")
        Dim hostDomain As String = Nothing

        'Calculation of Web Host Domain to issue the cookie from:
        'Differs between Production and Beta
        'We drop the sub-domain from the Web Host Dommain if it exists
        'We only need the last 2 parts of the domain for production and beta
        If hostDomainArray.Length >= 2 Then
            Array.Reverse(hostDomainArray)
            hostDomain = String.Format("{0}.{1}", hostDomainArray(1).Trim(), hostDomainArray(0).Trim())
        End If

        ' The session is described by browser type and version joined with "|" and the server's
        ' own address.
        Dim sessionId As Guid = securityContext.CreateSession(timeLogon, Request.Browser.Type & "|" & Request.Browser.Version, GetIP4Address, "15|45", Server.MachineName)

        ' create a cookie based on the session
        ' set the cookie domain to the host
        Response.Cookies("MelsabexLogonSession").Value = sessionId.ToString("B").ToUpper
        Response.Cookies("MelsabexLogonSession").Domain = hostDomain

        ' A second cookie shared across the same domain; LoginName and UserName both hold
        ' Username.
        Dim melsabexCookie As New HttpCookie("Melsabex")

        With melsabexCookie
            .Domain = hostDomain
            .Path = "/"

            .Item("UserID") = securityContext.UserID
            .Item("LoginName") = securityContext.Username
            .Item("UserName") = securityContext.Username
        End With

        ' add the cookie to the response collection
        Response.Cookies.Add(melsabexCookie)

        ' Sets Context.User and muserAccount through ValidateSession for the rest of this request;
        ' the returned flag is ignored.
        UserIsAuthenticated()

        ' Non-persistent forms cookie, so it lasts only for the browser session.
        FormsAuthentication.SetAuthCookie(securityContext.Username, False)
    Catch ex As Exception
        Me.HandleException(ex, True, "hr-errors@company.example")
        MyBase.VisitorRequiresAuthentication(True)
    End Try

End Sub

''' <summary>
''' Resolves the web server's own host name, not the client's, and takes the first address DNS
''' returns.
''' </summary>
Private Function GetIP4Address() As String
    Dim strIPHost As String = Net.Dns.GetHostName
    Return Net.Dns.GetHostByName(strIPHost).AddressList(0).ToString
End Function

''' <summary>
''' Resolves the identity from the session ID, the requested script path and the server name;
''' Nothing means no valid session, which callers treat as not logged on.
''' </summary>
Private Function ValidateSession(ByVal sessionId As Guid) As MelsabexPrincipal

    Dim melsabexIdent As MelsabexIdentity = MelsabexIdentity.FromSession(sessionId, Request.ServerVariables("SCRIPT_NAME"), Server.MachineName)

    If melsabexIdent Is Nothing Then
        Return Nothing
    End If

    ' add the principal to the Page context
    Return New MelsabexPrincipal(melsabexIdent)

End Function

Private objConnectionScope As Melsabex.Transactions.CnScope
Private m_CurrentUser As MelsabexIdentity
''' <summary>
''' Records BeginTime only if it is absent from Context.Items, and opens the connection scope before
''' authentication so it exists even when logon is triggered.
''' </summary>
Protected Overrides Sub OnInit(ByVal e As System.EventArgs)
    Try
        MyBase.OnInit(e)
        If Not Context.Items.Contains("BeginTime") Then
            Context.Items.Add("BeginTime", DateTime.Now)
        End If

        objConnectionScope = New Melsabex.Transactions.CnScope()
        Dim colCookies As HttpCookieCollection = Request.Cookies
        ' if there is no sessionCookie then the user must log on
        If colCookies("MelsabexLogonSession") Is Nothing Then
            VisitorRequiresAuthentication(True)
            Exit Sub
        End If

        Dim strSessionID As String = colCookies("MelsabexLogonSession").Value

        Dim sessionID As New Guid(strSessionID)

        ' The principal is cached in Session, so ValidateSession runs once per ASP.NET session; a
        ' Nothing result is not cached and is retried on the next request.
        If Session("SessionUser") Is Nothing Then
            Session("SessionUser") = ValidateSession(sessionID)
        End If

        Context.User = Session("SessionUser")
        If Context.User Is Nothing Then
            ' Execution continues after this call, so the hidden fields below are still added.
            VisitorRequiresAuthentication(True)
        End If

        If Not IsNothing(Context.User) And TypeOf Context.User Is MelsabexPrincipal Then
            muserAccount = CType(CType(Context.User, MelsabexPrincipal).Identity, MelsabexIdentity)
        End If

        ' Fixed names and IDs so the rendered elements match the IDs hard-coded in MsgBox's
        ' script.
        objHiddenResponse.Name = "objHiddenResponse"
        objHiddenResponse.ID = "objHiddenResponse"
        objHiddenTarget.Name = "objHiddenTarget"
        objHiddenTarget.ID = "objHiddenTarget"
        Dim objForm As Control
        objForm = Page.Form
        If Not IsNothing(objForm) Then
            objForm.Controls.Add(objHiddenResponse)
            objForm.Controls.Add(objHiddenTarget)

        End If
    Catch ex As ThreadAbortException
        ' Ignore, these occur when a response.redirect is issued.
    Catch ex As Exception
        ' Wraps the error with the user name (or "No Login"), the client address and the request,
        ' session and application collections; Throw then rethrows the original exception with its
        ' stack trace intact.
        Dim objException As New Melsabex.Library.ExceptionInfo(ex)
        objException.MachineName = "User: " & If(muserAccount Is Nothing, "No Login", muserAccount.Username) & ", IP address: " & Request.UserHostAddress
        objException.AddInfo("ServerVariables", Request.ServerVariables)
        objException.AddInfo("QueryString", Request.QueryString)
        objException.AddInfo("Form", Request.Form)
        objException.AddInfo("Cookies", Request.Cookies)
        objException.AddInfo("Session", Session)
        objException.AddInfo("Application", Application)
        Throw

    End Try
End Sub
Protected Sub SetFocus(ByVal strElement As String)
    SetFocus(strElement, False)
End Sub

''' <summary>
''' Focuses the element and, where createTextRange exists, moves the caret to the end. Selected
''' appends select(). The script text itself is the key, so identical calls register only once.
''' </summary>
Protected Sub SetFocus(ByVal strElement As String, ByVal Selected As Boolean, Optional ByVal SetCursorToEnd As Boolean = False)
    Dim strScript As String
    strScript = "if(document.getElementById('" & strElement & "').focus)" & _
    "document.getElementById('" & strElement & "').focus();" & _
    "el = document.getElementById('" & strElement & "');" & _
    "if (el.createTextRange) {" & _
    "var v = el.value;" & _
    "var r = el.createTextRange();" & _
    vbTab & "r.moveStart('character', v.length);" & _
    vbTab & "r.select();" & _
    vbTab & "}"

    If (Selected) Then
        strScript = strScript & _
        "document.getElementById('" & strElement & "').select();"
    End If

    If (SetCursorToEnd) Then
        strScript = strScript & _
        "el= document.getElementById('" & strElement & "');" & _
        "if (el.createTextRange) {" & _
        "var v = el.value;" & _
        "var r = el.createTextRange();" & _
        vbTab & "r.moveStart('character', v.length);" & _
        vbTab & "r.select();" & _
        vbTab & "}"
    End If

    RunJavaScriptOnLoad(strScript, strScript)
End Sub
Protected Sub Alert(ByVal strText As String)
    Dim script As String
    ' JScript.Escape on the server and unescape in the browser keep quotes and line breaks in the
    ' message from breaking the string literal.
    script = "alert(unescape('" & (JScript.Escape(strText) & "'));")
    RunJavaScript(script, script)


End Sub
Protected Sub RunJavaScript(ByVal Script As String)
    Me.RunJavaScript(Script, Script)
End Sub
''' <summary>
''' RegisterStartupScript ignores a key that is already registered, so only the first script with a
''' given key is emitted.
''' </summary>
Protected Sub RunJavaScript(ByVal Script As String, ByVal Key As String)
    Script = "<script language=""javascript"" type=""text/javascript"">" & Script & "</script>"
    RegisterStartupScript(Key, Script)
End Sub
''' <summary>
''' The FOR and EVENT attributes bind the script to the window's onload event instead of running it
''' where it is placed.
''' </summary>
Protected Sub RunJavaScriptOnLoad(ByVal Script As String, ByVal Key As String)
    Script = "<script FOR=window EVENT=onload language=""javascript"" type=""text/javascript"">" & Script & "</script>"
    Me.RegisterStartupScript(Key, Script)
End Sub
Protected Sub MsgBox(ByVal Prompt As String, ByVal Style As MsgBoxStyle, ByVal Title As String)
    MsgBox(Prompt, Style, Title, False)
End Sub
Protected Sub MsgBox(ByVal Prompt As String, ByVal Style As MsgBoxStyle, ByVal Title As String, ByVal DoPostBack As Boolean)
    ' Without an event name, the posted-back target defaults to "Button1_Click".
    MsgBox(Prompt, Style, Title, DoPostBack, "Button1_Click")
End Sub
''' <summary>
''' Exact styles are checked first, then the low four bits (the button group), so combined styles
''' still map. Example: YesNo (4) Or Critical (16) is 20, and 20 And 15 is 4, giving "confirm".
''' Question combined with OkOnly masks to 0 and gives "alert".
''' </summary>
Protected Function ConvertVBStyleToJS(ByVal Style As MsgBoxStyle) As String
    Select Case Style
        Case MsgBoxStyle.Question : Return "prompt"
        Case MsgBoxStyle.OkCancel : Return "confirm"
        Case MsgBoxStyle.YesNoCancel : Return "confirm"
        Case MsgBoxStyle.YesNo : Return "confirm"
    End Select
    Select Case Style And CType(&HF, MsgBoxStyle)
        Case MsgBoxStyle.OkCancel, MsgBoxStyle.YesNoCancel, MsgBoxStyle.YesNo : Return "confirm"
    End Select
    Return "alert"
End Function
Protected Sub MsgBox(ByVal Prompt As String, ByVal Style As MsgBoxStyle, ByVal Title As String, ByVal DoPostBack As Boolean, ByVal EventName As String)
    Dim strFormId As String
    strFormId = Me.Form.ClientID
    Dim strScript As String
    ' Backslashes are doubled before quotes are escaped, so the backslashes added for quotes are
    ' not doubled again. The literal text "vbCrLf" and real line breaks both become \n.
    Prompt = Prompt.Replace("&", "")
    Prompt = Prompt.Replace("\", "\\")
    Prompt = Prompt.Replace("'", "\'")
    Prompt = Prompt.Replace("vbCrLf", "\n")
    Prompt = Prompt.Replace(vbCrLf, "\n").Replace(vbCr, "\n").Replace(vbLf, "\n")
    Dim strCommand As String = ConvertVBStyleToJS(Style)
    ' Example: Style YesNo and Prompt "Delete?" give objHiddenResponse.value = confirm('Delete?'),
    ' which stores the user's true or false answer in the field.
    strScript = String.Format("document.getElementById('objHiddenResponse').value = " & strCommand & "('{0}');", Prompt)
    ' Stores the event name and submits the form, so the server receives both hidden fields in one
    ' postback.
    If DoPostBack Then
        strScript = strScript & _
        vbCrLf & _
        "document.getElementById('objHiddenTarget').value=""" & EventName & """" & _
        vbCrLf & _
        "document.getElementById('" & strFormId & "').submit();"
    End If
    ' Keyed by the escaped prompt, so showing the same prompt twice in one request registers it
    ' once.
    RunJavaScript(strScript, Prompt)
End Sub
''' <summary>
''' Reports the last server error with mail enabled, then clears it so ASP.NET does not go on to its
''' own error handling.
''' </summary>
Protected Overrides Sub OnError(ByVal e As System.EventArgs)
    Dim ex As Exception
    ex = Server.GetLastError()
    HandleException(ex, True, "")
    Server.ClearError()
End Sub
Public Function AppSettings(ByVal strKey As String) As String
    Return Config.GetConfigEx(m_strAppConfig, strKey, False)
End Function
''' <summary>
''' RenderControl is late bound on objGrid. Clear discards earlier output, ViewState is switched off
''' for the export, and End stops the page once the grid HTML is written as an Excel attachment.
''' </summary>
Protected Sub ExportToExcel(ByVal objGrid As Object, ByVal strFileName As String)
    Dim sw As StringWriter = New StringWriter()
    Dim htw As HtmlTextWriter = New HtmlTextWriter(sw)

    Dim htrResponse As HttpResponse = Response

    htrResponse.Clear()
    htrResponse.Buffer = True

    htrResponse.ContentType = "application/vnd.ms-excel"
    EnableViewState = False
    ' The file name goes into the header unchanged.
    htrResponse.AppendHeader("Content-Disposition", "attachment;filename=" & strFileName)
    htrResponse.Charset = ""

    objGrid.RenderControl(htw)
    htrResponse.Write(sw.ToString)

    htrResponse.End()
End Sub

<Obsolete("Deprecated: Use Public Sub ExportToExcel without the HttpResponse parameter or Melsabex.Library.Utility.ExportToExcel instead.")>
Public Shared Sub ExportToExcel(ByVal dstDataset As DataSet, ByVal response As HttpResponse, ByVal strFileName As String)
    Melsabex.Library.Utility.ExportToExcel(dstDataset, response, strFileName)
End Sub

''' <summary>
''' Exports a control to Excel
''' </summary>
''' <param name="objData"></param>
''' <param name="response"></param>
''' <param name="strFileName"> </param>
''' <remarks>Deprecated: Use Melsabex.Library.Utility.ExportToExcel instead.</remarks>
<Obsolete("Deprecated: Use Public Sub ExportToExcel without the HttpResponse parameter or Melsabex.Library.Utility.ExportToExcel instead.")>
Public Shared Sub ExportToExcel(ByVal objData As Object, ByVal response As HttpResponse, ByVal strFileName As String)
    Melsabex.Library.Utility.ExportToExcel(objData, response, strFileName)
End Sub

''' <summary>
''' Exports a control to Excel
''' </summary>
''' <param name="ctrl"></param>
''' <param name="htrResponse"></param>
''' <param name="strFileName"> </param>
''' <remarks>Deprecated: Use Melsabex.Library.Utility.ExportToExcel instead.</remarks>
Public Shared Sub ExportToExcel(ByVal ctrl As Control, ByVal htrResponse As HttpResponse, _
ByVal strFileName As String)
    Utility.ExportToExcel(ctrl, htrResponse, strFileName)

End Sub

''' <summary>
''' Exports a control to Excel
''' </summary>
''' <param name="ctrl"></param>
''' <param name="strFileName"></param>
''' <remarks>Deprecated: Use Melsabex.Library.Utility.ExportToExcel instead.</remarks>
Public Sub ExportToExcel(ByVal ctrl As Control, ByVal strFileName As String)
    Utility.ExportToExcel(ctrl, Response, strFileName)
End Sub

''' <summary>
''' Opens the resolved URL in the named window through startup script; the fixed key "Redirect"
''' means only the first call in a request takes effect. ResolveClientUrl turns "~/..." paths into
''' client-relative ones.
''' </summary>
Public Sub Redirect(ByVal strTargetURL As String, ByVal strTarget As String)
    strTargetURL = Me.ResolveClientUrl(strTargetURL)
    RegisterStartupScript("Redirect", String.Format("window.open(""{0}"", ""{1}"");", strTargetURL, strTarget), True)
End Sub

End Class

Public Class HRUIMasterPage
Inherits System.Web.UI.MasterPage

''' <summary>
''' DirectCast throws InvalidCastException if this master page is used by a page that does not
''' derive from HRUIPage.
''' </summary>
Public Shadows ReadOnly Property Page() As HRUIPage
    Get
        Return DirectCast(MyBase.Page, HRUIPage)
    End Get
End Property

End Class
