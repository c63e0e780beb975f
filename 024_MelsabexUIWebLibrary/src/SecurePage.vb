Imports System.Web
Imports System.Web.UI

Imports Melsabex.EnterpriseOptions.UI.Web.Controls
Imports Melsabex.Library
Imports Melsabex.EnterpriseOptions.Library
Imports Melsabex.Security
Imports Melsabex.Security.DA
Imports System.Text
Imports Melsabex.Data
Imports System.Web.Mail
Imports Melsabex.Transactions

Public Class SecurePage : Inherits ViewStatePage
    'Inherits System.Web.UI.Page

    Private mprivileges As DataTable
    Private mstrBasePath As String
    ''' <summary>
    ''' Set only when OnInit or CreateUserAccount finds a MelsabexPrincipal; it stays Nothing for
    ''' anonymous visitors, which UserHasPrivilege, HandleException, GetSecurityErrorUrl and
    ''' BuildTree all test for.
    ''' </summary>
    Protected muserAccount As MelsabexIdentity

    Const ViewStatePrefix As String = "Melsabex.EnterpriseOptions.UI.Web.SecurePage."
    ''' <summary>
    ''' Created in OnInit, or by the PageCode setter if that runs first, and disposed in
    ''' Page_Unload, so data calls made during the page's life share one scope.
    ''' </summary>
    Private objConnectionScope As CnScope
    ''' <summary>
    ''' Configuration section read by HostEnvironment, made from the fixed prefix plus the section
    ''' name held in the app settings.
    ''' </summary>
    Private m_strAppConfig As String = "MELSABEX/" & Config.AppSettings("Machine.Config.SectionName", True)
    Private m_PageCode As String = ""
    Private m_PageID As Integer = 0

    ''' <summary>
    ''' Picks one of two fixed host suffixes by substring match on HTTP_HOST; when neither occurs,
    ''' the getter ends without a Return and the result is Nothing.
    ''' </summary>
    Public ReadOnly Property DomainName() As String
        Get
            If InStr(Request.ServerVariables("HTTP_HOST"), "company.example") Then
                Return "company.example"
            ElseIf InStr(Request.ServerVariables("HTTP_HOST"), "partner.example") Then
                Return "partner.example"
            End If
        End Get
    End Property
    ''' <summary>
    ''' Turns a menu URL into a link that carries its menu node, so BuildTree can reselect it from
    ''' the "node" query value on the next request. With BasePath "/base" and Node "5",
    ''' "/App/Page.aspx" gives "/base/App/Page.aspx?node=a5", and "/App/Page.aspx?x=1" gives
    ''' "/base/App/Page.aspx?x=1&amp;node=a5": the separator is chosen from the query mark, but URL,
    ''' not the trimmed strURL, is what gets appended. URLs starting with "http" and empty strings
    ''' come back unchanged, with no node added.
    ''' </summary>
    Private Function URLBuilder(ByVal URL As String, ByVal Node As String) As String
        Dim strURL As String = URL
        ' The "a" prefix matches the node IDs BuildTree gives menu items, which are "a" plus
        ' MenuID.
        Node = "node=a" + Node
        Dim strSep As String = ""

        Dim i As Integer = strURL.LastIndexOf("?")
        If i >= 0 Then
            strURL = strURL.Substring(0, i)
            strSep = "&"
        Else
            strSep = "?"
        End If

        If strURL.StartsWith("/") Then
            strURL = BasePath + URL + strSep + Node
        ElseIf strURL <> "" Then
            If Not strURL.StartsWith("http") Then
                strURL = BasePath + URL + strSep + Node
            Else
                strURL = URL
            End If
        Else
            strURL = URL
        End If
        Return strURL
    End Function
    ''' <summary>
    ''' Builds the navigation tree's HTML from the user's menu data set. Table 0 holds top-level
    ''' items hung from "root", table 1 holds child items hung from "a" plus their ParentID, and
    ''' table 2 holds bookmarks grouped under a single "bmroot" node. With no signed-in user the
    ''' tree's HTML is returned with no nodes added.
    ''' </summary>
    Public Function BuildTree(ByVal ApplicationID As Integer) As String
        Dim strTarget As String
        Dim tvwNavBar As New TreeView
        tvwNavBar.SelectedNodeBackColor = "palegoldenrod"
        tvwNavBar.ImagesPath = "/treeview/tree"
        tvwNavBar.StyleSheetPath = "/treeview/tree/treeStyle_Explorer/"
        tvwNavBar.StyleSheetName = "sstreeview.css"

        If Not UserAccount Is Nothing Then
            Dim uUser As New Melsabex.Security.DA.User
            Dim dsMenu As DataSet
            dsMenu = Melsabex.Security.DA.User.GetUsersMenu(UserAccount.UserID, ApplicationID)
            Dim dsRow As DataRow
            Dim onclick As String = ""
            Dim i As Integer
            ' Only for applications 3 and 30 do menu links also call the client-side MenuItemClick
            ' function.
            If ApplicationID = 3 Or ApplicationID = 30 Then onclick = " onclick=""javascript:MenuItemClick();"" "
            For i = 0 To dsMenu.Tables(0).Rows.Count - 1
                dsRow = dsMenu.Tables(0).Rows(i)
                If dsRow("target").ToString <> "" Then
                    strTarget = "target=""" & dsRow("target").ToString & """"
                Else
                    strTarget = ""
                End If
                ' Rows with no URL become plain-text nodes instead of links.
                If dsRow("URL").ToString = "" Then
                    tvwNavBar.AddNode("a" & dsRow("MenuID").ToString, "root", False, dsRow("Icon").ToString, "&nbsp;" & dsRow("DisplayedText").ToString, i, "", "", "")
                ElseIf strTarget <> "target='_blank'" Then
                    tvwNavBar.AddNode("a" & dsRow("MenuID").ToString, "root", False, dsRow("Icon").ToString, "<a  Name=""" & dsRow("DisplayedText").ToString & """ class=""ob_a"" " & onclick & " Title=""" & dsRow("Tooltip").ToString & """ " & strTarget & " href=""" & URLBuilder(dsRow("URL").ToString, dsRow("MenuID").ToString) & """>&nbsp;" & dsRow("DisplayedText").ToString & "</a>", i, "", "", "")
                Else
                    tvwNavBar.AddNode("a" & dsRow("MenuID").ToString, "root", False, dsRow("Icon").ToString, "<a Name=""" & dsRow("DisplayedText").ToString & """ class=""ob_a"" " & onclick & " Title=""" & dsRow("Tooltip").ToString & """ href=""" & URLBuilder(dsRow("URL").ToString, dsRow("MenuID").ToString) & """>&nbsp;" & dsRow("DisplayedText").ToString & "</a>", i, "", "", "")
                End If
            Next

            For i = 0 To dsMenu.Tables(1).Rows.Count - 1
                dsRow = dsMenu.Tables(1).Rows(i)
                If dsRow("target").ToString <> "" Then
                    strTarget = "target=""" & dsRow("target").ToString & """"
                Else
                    strTarget = ""
                End If
                ' A NullReferenceException while adding one child row is logged and shown as an
                ' alert, and the loop goes on with the next row instead of failing the whole menu.
                Try
                    If dsRow("URL").ToString = "" Then
                        tvwNavBar.AddNode("a" & dsRow("MenuID").ToString, "a" & dsRow("ParentID").ToString, False, dsRow("Icon").ToString, "&nbsp;" & dsRow("DisplayedText").ToString, i, "", "", "")
                    ElseIf strTarget = "target='_blank'" Then
                        tvwNavBar.AddNode("a" & dsRow("MenuID").ToString, "a" & dsRow("ParentID").ToString, False, dsRow("Icon").ToString, "<a  Name=""" & dsRow("DisplayedText").ToString & """ class=""ob_a"" " & onclick & " Title=""" & dsRow("Tooltip").ToString & """ href=""" & URLBuilder(dsRow("URL").ToString, dsRow("MenuID").ToString) & "'>&nbsp;" & dsRow("DisplayedText").ToString & "</a>", i, "", "", "")
                    Else
                        tvwNavBar.AddNode("a" & dsRow("MenuID").ToString, "a" & dsRow("ParentID").ToString, False, dsRow("Icon").ToString, "<a  Name=""" & dsRow("DisplayedText").ToString & """ class=""ob_a"" " & onclick & " Title=""" & dsRow("Tooltip").ToString & """ " & strTarget & " href=""" & URLBuilder(dsRow("URL").ToString, dsRow("MenuID").ToString) & """>&nbsp;" & dsRow("DisplayedText").ToString & "</a>", i, "", "", "")
                    End If
                Catch nrex As NullReferenceException
                    HandleException(nrex, True)
                End Try
            Next

            ' The bookmarks group node is added only when there is at least one bookmark row.
            If dsMenu.Tables(2).Rows.Count > 0 Then
                tvwNavBar.AddNode("bmroot", "root", False, "bookmark.gif", "Bookmarks", 300, "", "", "")
                For i = 0 To dsMenu.Tables(2).Rows.Count - 1
                    dsRow = dsMenu.Tables(2).Rows(i)
                    ' Bookmark descriptions and URLs are HTML-encoded before going into the
                    ' markup, and each bookmark link opens in the ContentArea frame.
                    tvwNavBar.AddNode("bm" & dsRow("bookmarkid").ToString, "bmroot", False, "bookmark.gif", "<a  Name=""" & Server.HtmlEncode(dsRow("Description").ToString) & """ class=""ob_a"" " & onclick & " href=""" & Server.HtmlEncode(dsRow("URL").ToString) & """ target=""ContentArea"">&nbsp;" & Server.HtmlEncode(dsRow("Description").ToString) & "</a>", i, "", "", "")
                Next
            End If

            ' Reselects the node named in the "node" query value, which URLBuilder put there as
            ' "a" plus MenuID.
            If Not Request.QueryString("node") Is Nothing Then
                tvwNavBar.SelectedNode = Request.QueryString("node")
            End If
        End If

        Return tvwNavBar.InnerHTML
    End Function

    ''' <summary>
    ''' Order matters: the base OnInit runs first, then the request's start time is recorded, the
    ''' connection scope is opened, and only then is the logon session cookie checked.
    ''' </summary>
    Protected Overrides Sub OnInit(ByVal e As EventArgs)
        Try
            MyBase.OnInit(e)
            ' The Contains test keeps a start time already recorded for this request instead of
            ' overwriting it.
            If Not Context.Items.Contains("BeginTime") Then Context.Items.Add("BeginTime", DateTime.Now)

            objConnectionScope = New CnScope

            Dim coll As HttpCookieCollection = Request.Cookies
            If coll.Item("MelsabexLogonSession") Is Nothing Then
                ' No logon cookie means no session to validate, so the visitor goes to log on
                ' without the timeout flag. The redirect ends with Response.End, which raises
                ' ThreadAbortException; the dedicated catch below swallows it so it is not logged
                ' as an error.
                VisitorRequiresAuthentication()
                Return
            End If
            Dim strSessionID As String = coll.Item("MelsabexLogonSession").Value
            ' A cookie value that is not a GUID throws FormatException here, which the handler
            ' below turns into a plain logon redirect.
            Dim userSessionId As New Guid(strSessionID)
            Context.User = ValidateSession(userSessionId)
            ' A cookie whose session no longer resolves to an identity is treated as a timeout, so
            ' the logon URL gets SessionTimeout=1.
            If Context.User Is Nothing Then
                VisitorRequiresAuthentication(True)
            End If


            ' Still reached when the redirect was skipped for a public URL; Context.User is then
            ' Nothing and muserAccount stays unset.
            If Not IsNothing(Context.User) And TypeOf Context.User Is MelsabexPrincipal Then
                muserAccount = CType(CType(Context.User, MelsabexPrincipal).Identity, MelsabexIdentity)
            End If
        Catch fex As FormatException
            ' The user has session info from a previous version, so
            ' make them authenticate.
            VisitorRequiresAuthentication()
        Catch thread As Threading.ThreadAbortException
            ' Do nothing.
        Catch ex As Exception
            ' Any other failure is logged and alerted, then the visitor is sent to log on without
            ' the timeout flag.
            HandleException(ex, True)
            VisitorRequiresAuthentication()

        End Try
    End Sub
    ''' <summary>
    ''' Looks the session up by ID together with the requesting script name and this server's name;
    ''' when no identity comes back the result is Nothing, which OnInit treats as a timed-out
    ''' session.
    ''' </summary>
    Private Function ValidateSession(ByVal sessionId As Guid) As MelsabexPrincipal
        Dim identity As MelsabexIdentity = _
            MelsabexIdentity.FromSession(sessionId, Request.ServerVariables("SCRIPT_NAME"), Server.MachineName)
        If identity Is Nothing Then
            Return Nothing
        End If
        Return New MelsabexPrincipal(identity)
    End Function
    ''' <summary>
    ''' Used for missing or unreadable cookies: redirect without the timeout flag.
    ''' </summary>
    Private Sub VisitorRequiresAuthentication()
        VisitorRequiresAuthentication(False)
    End Sub
    ''' <summary>
    ''' Overridable so a page can change what happens to visitors without a valid session. It clears
    ''' the user, then rebuilds the current address from the scheme, SERVER_NAME and SCRIPT_NAME,
    ''' leaving the query string out because the redirect form carries it separately. Any address
    ''' containing "/PUBLIC" in any letter case is not redirected, so public pages keep rendering
    ''' for anonymous visitors.
    ''' </summary>
    Protected Overridable Sub VisitorRequiresAuthentication(ByVal sessionTimedOut As Boolean)
        ' Clear the user so that the downstream code 
        ' won't see them through either the cookie or 
        ' HttpUser objects.
        Context.User = Nothing

        Dim currentUrl As String
        If Request.IsSecureConnection Then
            currentUrl = "https://"
        Else
            currentUrl = "http://"
        End If
        currentUrl &= Request.ServerVariables("SERVER_NAME") & Request.ServerVariables("SCRIPT_NAME")
        Dim sb As New StringBuilder
        sb.Append(GetSecurityUrl())
        ' The flag is appended with "?", so the security URL must not already carry a query string
        ' of its own.
        If sessionTimedOut Then sb.Append("?SessionTimeout=1")
        If InStr(currentUrl.ToUpper, "/PUBLIC") = 0 Then
            RedirectWithReturnInformation(sb.ToString, currentUrl)
        End If
    End Sub
    ''' <summary>
    ''' Instead of a plain redirect, writes a page whose form posts itself to the logon URL on load,
    ''' carrying the original form body (POST only), query string, return path and method as hidden
    ''' fields. Every value is HTML-encoded so quotes and angle brackets stay inside their value
    ''' attribute.
    ''' </summary>
    Protected Overridable Sub RedirectWithReturnInformation(ByVal redirectUrl As String, ByVal returnUrl As String)
        Dim method As String = Request.ServerVariables("REQUEST_METHOD")
        If method = "POST" Then
            Dim returnForm As String = Request.Form.ToString
            Dim returnQueryString As String = Request.QueryString.ToString
            Response.Clear()
            Response.ContentType = "text/html"
            Response.Write( _
                String.Format( _
                    "<html><head>" & _
                    "<title></title><body onload=""window.document.forms[0].submit();"">" & _
                    "<form name=""RedirectForm"" action=""{0}"" method=""POST"">" & _
                    "<input type=""hidden"" name=""ReturnForm"" value=""{1}"">" & _
                    "<input type=""hidden"" name=""ReturnQueryString"" value=""{2}"">" & _
                    "<input type=""hidden"" name=""ReturnPath"" value=""{3}"">" & _
                    "<input type=""hidden"" name=""ReturnMethod"" value=""{4}"">" & _
                    "</form></body>", _
                    redirectUrl, _
                    Server.HtmlEncode(returnForm), _
                    Server.HtmlEncode(returnQueryString), _
                    Server.HtmlEncode(returnUrl), _
                    Server.HtmlEncode(method)))
            ' Response.End stops the page here by raising ThreadAbortException, so nothing renders
            ' after the form.
            Response.End()
        Else
            ' A GET has no form body, so only the query string, return path and method are
            ' forwarded.
            Dim returnQueryString As String = Request.QueryString.ToString
            Response.Clear()
            Response.ContentType = "text/html"
            Response.Write( _
                String.Format( _
                    "<html><head>" & _
                    "<title></title><body onload=""window.document.forms[0].submit();"">" & _
                    "<form name=""RedirectForm"" action=""{0}"" method=""POST"">" & _
                    "<input type=""hidden"" name=""ReturnQueryString"" value=""{1}"">" & _
                    "<input type=""hidden"" name=""ReturnPath"" value=""{2}"">" & _
                    "<input type=""hidden"" name=""ReturnMethod"" value=""{3}"">" & _
                    "</form></body>", _
                    redirectUrl, _
                    Server.HtmlEncode(returnQueryString), _
                    Server.HtmlEncode(returnUrl), _
                    Server.HtmlEncode(method)))
            Response.End()
        End If
    End Sub
    ''' <summary>
    ''' Same session lookup as OnInit but with "Login" in place of the script name. It returns False
    ''' on a missing cookie, a non-GUID value, an unknown session or any other exception, and True
    ''' only once muserAccount has been set.
    ''' </summary>
    Function CreateUserAccount() As Boolean
        Try
            Dim strSessionID As String = Request.Cookies("MelsabexLogonSession").Value
            Dim userSessionId As New Guid(strSessionID)
            Dim identity As MelsabexIdentity = MelsabexIdentity.FromSession(userSessionId, "Login", Me.Server.MachineName)
            If identity Is Nothing Then Return (False)
            Context.User = New MelsabexPrincipal(identity)
            If Not IsNothing(Context.User) And TypeOf Context.User Is MelsabexPrincipal Then
                muserAccount = CType(CType(Context.User, MelsabexPrincipal).Identity, MelsabexIdentity)
                Return (True)
            Else
                Return (False)
            End If
        Catch ex As Exception
            'Not our cookie, or not a decryptable cookie.
            Return (False)
        End Try
    End Function
    ''' <summary>
    ''' Nothing until OnInit or CreateUserAccount has resolved a signed-in user.
    ''' </summary>
    Public ReadOnly Property UserAccount() As MelsabexIdentity
        Get
            Return (muserAccount)
        End Get
    End Property

    ''' <summary>
    ''' Reads HostEnvironment from this application's configuration section; any failure gives an
    ''' empty string.
    ''' </summary>
    Public Overridable ReadOnly Property HostEnvironment() As String
        Get
            Try
                Return (Config.GetConfigEx(m_strAppConfig, "HostEnvironment", False))
            Catch ex As Exception
                Return ("")
            End Try
        End Get
    End Property
    ''' <summary>
    ''' Loads the user's privileges once per page instance and caches them in mprivileges. It needs
    ''' muserAccount to be set, since its UserID is read on the first access.
    ''' </summary>
    Public ReadOnly Property Privileges() As DataTable
        Get
            Dim uUser As New Melsabex.Security.DA.User
            If mprivileges Is Nothing Then
                mprivileges = Melsabex.Security.DA.User.GetPrivileges(muserAccount.UserID)
                Return mprivileges
            Else
                Return mprivileges
            End If
        End Get
    End Property

    ''' <summary>
    ''' Anonymous visitors always get False. Otherwise a DataTable.Select filter on fdName looks for
    ''' the name; single quotes are doubled, so "Can't Edit" becomes the filter fdName = 'Can''t
    ''' Edit' and still parses. One or more matching rows gives True.
    ''' </summary>
    Public Function UserHasPrivilege(ByVal privilegeName As String) As Boolean
        If Not IsNothing(UserAccount) Then 'only bypass if a non logged in visitor is on our application
            Dim selectedPrivileges() As DataRow = Privileges.Select(("fdName = '" & Replace(privilegeName, "'", "''") & "'"))
            If selectedPrivileges.Length = 0 Then
                Return False
            Else
                Return True
            End If
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Gatekeeper for a page: when the privilege is missing, it e-mails a high-priority notice
    ''' naming the user, server, referer and requested URL to the RestrictedAccessNotificationList
    ''' setting, then redirects to the security error page. If no user is signed in, Privileges
    ''' throws, and the general handler logs that and redirects to the logon page instead.
    ''' </summary>
    Protected Sub IsPrivilegeGranted(ByVal privilegeName As String)
        Try
            Dim selectedPrivileges() As DataRow = Privileges.Select(("fdName = '" & Replace(privilegeName, "'", "''") & "'"))
            If selectedPrivileges.Length = 0 Then
                Dim e As New Email
                e.Send(Config.GetConfig("MELSABEX/Melsabex.Security", "RestrictedAccessNotificationList", False), "sentinel@company.example", "Unauthorized Access Attempt Notification", UserAccount.FullName & " has tried to access " & privilegeName & " from " & Request.ServerVariables("SERVER_NAME") & vbCrLf & vbCrLf & _
            "Referer: " & Request.ServerVariables("HTTP_REFERER") & vbCrLf & vbCrLf & "Posted to: " & Request.ServerVariables("URL") & IIf(Request.ServerVariables("QUERY_STRING") = "", "", "?" & Request.ServerVariables("QUERY_STRING")) & " to which they do not have permission.  They have been redirected to the error page.", "", MailFormat.Text, "", "", MailPriority.High)
                ' Redirect with endResponse True raises ThreadAbortException, which the first
                ' catch swallows so it is not logged as an error.
                Response.Redirect(GetSecurityErrorUrl, True)

            End If
        Catch thread As Threading.ThreadAbortException
            ' Do nothing.
        Catch ex As Exception
            HandleException(ex, True)
            Response.Redirect(GetSecurityUrl, True)
        End Try
    End Sub

    ''' <summary>
    ''' Cached after the first read. The &amp; "" turns a missing setting into an empty string, but
    ''' an empty string also compares equal to Nothing in VB, so an empty setting is read again on
    ''' each access.
    ''' </summary>
    Public ReadOnly Property BasePath() As String
        Get
            If mstrBasePath = Nothing Then
                mstrBasePath = Config.AppSettingsEx("BasePath", True) & ""
            End If
            Return mstrBasePath
        End Get
    End Property

    Public ReadOnly Property SecurityPath() As String
        Get
            Return (Config.GetConfig("MELSABEX/Melsabex.Security", "SecurityPath", False))
        End Get
    End Property
    ''' <summary>
    ''' The setter writes both the response cookie and the request cookie, so a read later in the
    ''' same request already sees the new value.
    ''' </summary>
    Protected Property ScreenResolution() As String
        Get
            Return Request.Cookies("MelsabexScreenResolution").Value
        End Get
        Set(ByVal Value As String)
            Response.Cookies("MelsabexScreenResolution").Value = Value
            Request.Cookies("MelsabexScreenResolution").Value = Value
        End Set
    End Property

    ''' <summary>
    ''' Overridden by each application's page; PageCode uses it for the page lookup, and
    ''' HandleException uses it as the log code and alert title.
    ''' </summary>
    Protected Overridable ReadOnly Property ApplicationCode() As String
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Read only by HandleException when logging; the base returns Nothing.
    ''' </summary>
    Protected Overridable ReadOnly Property LogPath() As String
        Get
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' Used by HandleException whenever the caller passes no notification list of its own.
    ''' </summary>
    Protected Overridable ReadOnly Property ErrorNotificationList() As String
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Setting the code also resolves PageID for this application. The connection scope is created
    ''' here too, because the setter can run before OnInit has opened it.
    ''' </summary>
    Public WriteOnly Property PageCode() As String
        Set(ByVal Value As String)
            m_PageCode = Value
            If objConnectionScope Is Nothing Then objConnectionScope = New CnScope
            m_PageID = Melsabex.Security.DA.Page.GetPageID(Value, ApplicationCode)
        End Set
    End Property
    Public ReadOnly Property PageID() As Integer
        Get
            Return m_PageID
        End Get
    End Property

    ''' <summary>
    ''' Gets the Report Server URL for reporting.
    ''' </summary>
    Public ReadOnly Property ReportServerUrl() As Uri
        Get
            Dim uriResult As Uri = Nothing
            Dim strUrl As String = Config.AppSettingsEx("ReportServerUrl", False)

            ' An empty or missing setting throws before any parsing; relative values are accepted
            ' because of UriKind.RelativeOrAbsolute.
            If String.IsNullOrEmpty(strUrl) Then
                Throw New NullReferenceException(String.Format("The ReportServerUrl value was empty. Please" & _
                    " check the key in the application configuration files.", strUrl))
            End If

            If Uri.TryCreate(strUrl, UriKind.RelativeOrAbsolute, uriResult) = False Then
                Throw New FormatException(String.Format("The ReportServerUrl ""{0}"" could not be converted" & _
                    " to a URI.", strUrl))
            End If
            Return uriResult
        End Get
    End Property

    ''' <summary>
    ''' Logs the exception with the user name, the page, the logon session cookie and a notification
    ''' list. A non-empty list from the caller wins; otherwise the page's ErrorNotificationList is
    ''' used. It then shows the message as a browser alert and recurses into InnerException, so each
    ''' exception in the chain is logged in turn, outermost first.
    ''' </summary>
    Public Overridable Overloads Sub HandleException(ByRef ex As Exception, ByVal SendMail As Boolean, ByVal strErrorNotificationList As String)
        'Objects
        Dim objSysError As New Melsabex.EnterpriseOptions.Library.SysError(ex)
        Dim strEmployeeName As String

        'First, get the login information such as the username.
        If IsNothing(muserAccount) Then
            ' "No Login" marks errors raised before any user was resolved.
            strEmployeeName = "No Login"
        Else
            ' Combines the application user name with the name of the account the worker process
            ' runs under.
            strEmployeeName = muserAccount.Username & " " & System.Environment.UserName
        End If

        Dim strLogonSession As String = ""
        If Not IsNothing(muserAccount) Then
            'Retrieve the logon session of the user
            Dim coll As HttpCookieCollection = Request.Cookies
            ' The session cookie is read only when a user is signed in, because OnInit and
            ' CreateUserAccount set a user only when that cookie exists.
            If Not IsNothing(coll.Item("MelsabexLogonSession").Value) Then strLogonSession = coll.Item("MelsabexLogonSession").Value
        End If

        'Log the error.
        objSysError.Log(ApplicationCode, strEmployeeName, Me, LogPath, IIf(String.IsNullOrEmpty(strErrorNotificationList), ErrorNotificationList, strErrorNotificationList), SendMail, strLogonSession)
        ' MsgBox turns the literal text "vbCrLf" in this message into line breaks. Every level of
        ' the chain uses the same script key, "alertErr", so without a ScriptManager only the
        ' first alert is registered.
        MsgBox(ex.Message() & "vbCrLf vbCrLf vbCrLfIf you need help, please contact our Help Desk at 555-555-0100 ext. 100", vbCritical, ApplicationCode)
        If Not IsNothing(ex.InnerException) Then HandleException(ex.InnerException, SendMail, strErrorNotificationList)
    End Sub

    ''' <summary>
    ''' Convenience overload that passes no notification-list override.
    ''' </summary>
    Public Overridable Overloads Sub HandleException(ByVal ex As Exception, ByVal SendMail As Boolean)
        HandleException(ex, SendMail, "")
    End Sub

    Protected Overridable Overloads Sub MsgBox(ByVal Prompt As String, ByVal Style As MsgBoxStyle, ByVal Title As String)
        MsgBox(Prompt, Style, Title, False)
    End Sub

    ''' <summary>
    ''' Shows Prompt in a browser alert by escaping it for a single-quoted JavaScript string and
    ''' registering it under the key "alertErr". Backslashes are doubled before any other escape, so
    ''' the backslashes added by the later escapes are not doubled again.
    ''' </summary>
    Protected Overridable Overloads Sub MsgBox(ByVal Prompt As String, ByVal Style As MsgBoxStyle, ByVal Title As String, ByVal DoPostBack As Boolean)
        Dim strFormID As String = Me.Form.ClientID

        'Modify the prompt so that it shows up correctly in javascript
        Prompt = Prompt.Replace("\", "\\")
        Prompt = Prompt.Replace("'", "\'")
        Prompt = Prompt.Replace("""", "\""")
        ' The spelled-out word "vbCrLf", as used in HandleException's message, also becomes a line
        ' break.
        Prompt = Prompt.Replace("vbCrLf", "\n")
        ' CR-LF pairs are handled before a lone CR or LF, so a pair becomes a single \n rather
        ' than \r\n.
        Prompt = Prompt.Replace(vbCrLf, "\n")
        Prompt = Prompt.Replace(vbCr, "\r")
        Prompt = Prompt.Replace(vbLf, "\n")
        ' Angle brackets are hex-escaped so text such as a closing script tag inside the message
        ' cannot end the enclosing script block.
        Prompt = Prompt.Replace("<", "\x3c")
        Prompt = Prompt.Replace(">", "\x3e")
        ' U+2028 and U+2029 end lines inside JavaScript string literals, so they are escaped as
        ' well.
        Prompt = Prompt.Replace(ChrW(&H2028), "\u2028")
        Prompt = Prompt.Replace(ChrW(&H2029), "\u2029")
        ' With DoPostBack set, a submit of the page's form is appended after the alert.
        Dim strScript As String = "alert('" & Prompt & "');"

        'If we need to post back, then execute the following code
        If DoPostBack Then strScript &= vbCrLf & "Button1_Click""" & vbCrLf & "document.getElementById('" & strFormID & "').submit()"

        RunJavaScript(strScript, "alertErr")
    End Sub

    ''' <summary>
    ''' Adds its own script tags, so the script is registered with automatic tag adding turned off.
    ''' </summary>
    Protected Sub RunJavaScript(ByVal Script As String, ByVal Key As String)
        Dim strScript As String = "<script language=""javascript"" type=""text/javascript"">" & Script & "</script>"
        RegisterStartupScript(Key, strScript)
    End Sub

    ''' <summary>
    ''' Same as RunJavaScript, but for VBScript.
    ''' </summary>
    Protected Sub RunVBScript(ByVal Script As String, ByVal Key As String)
        Dim strScript As String = "<script language=""vbscript"" type=""text/vbscript"">" & Script & "</script>"
        RegisterStartupScript(Key, strScript)
    End Sub

    ''' <summary>
    ''' Saves the data set as XML with its schema, so FetchPersistedDataSet can restore column
    ''' types. The file goes into the DataSetFilePath folder under the key with slashes and spaces
    ''' removed; the key is appended directly, so the path setting must end with a separator. Each
    ''' save also clears out old files in that folder. It returns True whenever it returns, because
    ''' a failed write throws.
    ''' </summary>
    Public Function PersistDataSet(ByVal dstData As DataSet, ByVal strKey As String) As Boolean
        strKey = strKey.Replace("/", "").Replace(" ", "")

        Dim strFilePath As String

        strFilePath = Config.GetConfig("MELSABEX/Melsabex.Enterprise", "DataSetFilePath", False)

        If (Not (System.IO.Directory.Exists(strFilePath))) Then
            System.IO.Directory.CreateDirectory(strFilePath)
        End If

        dstData.WriteXml(strFilePath & strKey, XmlWriteMode.WriteSchema)    'Save the DataSet.

        Try
            Dim file As System.IO.FileInfo, dir As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(strFilePath)
            For Each file In dir.GetFiles
                Try
                    ' A file created 15 days ago is deleted on the next save, and one created 13
                    ' days ago stays; an IOException such as a locked file skips only that file.
                    If file.CreationTime < Date.Now.AddDays(-14) Then file.Delete() 'delete files older than 14 days
                Catch exFile As System.IO.IOException 'a locked file must not stop the others
                End Try
            Next
        Catch ex As System.IO.IOException 'shouldnt be a problem, but just in case
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Applies the same key cleanup as PersistDataSet, so both map a key to the same file name;
    ''' returns Nothing when there is no file, for instance after the 14-day cleanup removed it.
    ''' </summary>
    Public Function FetchPersistedDataSet(ByVal strKey As String) As DataSet
        Dim dstData As New DataSet
        Dim filepath As String
        filepath = Config.GetConfig("MELSABEX/Melsabex.Enterprise", "DataSetFilePath", False)
        strKey = strKey.Replace("/", "").Replace(" ", "")

        If System.IO.File.Exists(filepath & strKey) Then
            dstData.ReadXml(filepath & strKey)
            Return dstData
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Adds the values and keeps u1's unit type, so 10px plus 5px gives 15px; empty or mismatched
    ''' units are rejected first.
    ''' </summary>
    Public Shared Function UnitAdd(ByVal u1 As System.Web.UI.WebControls.Unit, ByVal u2 As System.Web.UI.WebControls.Unit) As System.Web.UI.WebControls.Unit
        ValidateUnitOperation(u1, u2)
        Return (New System.Web.UI.WebControls.Unit(u1.Value + u2.Value, u1.Type))
    End Function

    ''' <summary>
    ''' Subtracts under the same rules, so 50% minus 20% gives 30%.
    ''' </summary>
    Public Shared Function UnitSubtract(ByVal u1 As System.Web.UI.WebControls.Unit, ByVal u2 As System.Web.UI.WebControls.Unit) As System.Web.UI.WebControls.Unit
        ValidateUnitOperation(u1, u2)
        Return (New System.Web.UI.WebControls.Unit(u1.Value - u2.Value, u1.Type))
    End Function

    ''' <summary>
    ''' Shared by add and subtract, so the "Cannot add" message also appears when a subtraction
    ''' fails.
    ''' </summary>
    Private Shared Sub ValidateUnitOperation(ByVal u1 As System.Web.UI.WebControls.Unit, ByVal u2 As System.Web.UI.WebControls.Unit)
        If (u1.IsEmpty Or u2.IsEmpty) Then
            Throw New Exception("Cannot add empty units")
        End If
        If (u1.Type <> u2.Type) Then
            Throw New Exception(("Units of different types: " & (u1.Type.ToString & (" and " & u2.Type.ToString))))
        End If
    End Sub

    ''' <summary>
    ''' Outside production, appends the environment name to the title, so "Orders" with environment
    ''' TEST becomes "Orders - TEST"; the Contains test stops it from being appended twice. An empty
    ''' HostEnvironment leaves the title unchanged, since every string contains the empty string.
    ''' </summary>
    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        If Me.HostEnvironment.ToUpper <> "PRODUCTION" Then
            If Not Page.Title.Contains(Me.HostEnvironment) Then
                Page.Title = Page.Title & " - " & Me.HostEnvironment
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ends the connection scope opened in OnInit or by the PageCode setter.
    ''' </summary>
    Private Sub Page_Unload(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Unload
        If Not (objConnectionScope Is Nothing) Then objConnectionScope.Dispose()
    End Sub

    Protected Sub RegisterStartupScript(ByVal strKey As String, ByVal strScript As String)
        RegisterStartupScript(strKey, strScript, False)
    End Sub

    ''' <summary>
    ''' Uses the ScriptManager when the page has one, so the script also runs after partial-page
    ''' updates. Otherwise ClientScript is used, and a key that is already registered keeps its
    ''' first script.
    ''' </summary>
    Protected Sub RegisterStartupScript(ByVal strKey As String, ByVal strScript As String, ByVal blnAddScriptTags As Boolean)
        If IsNothing(ScriptManager.GetCurrent(Me)) Then
            'Render not using the Ajax framework.  
            If Not (ClientScript.IsStartupScriptRegistered(strKey)) Then ClientScript.RegisterStartupScript(Me.GetType, strKey, strScript, blnAddScriptTags)
        Else
            'Render using the Ajax framework.  
            ScriptManager.RegisterStartupScript(Me, Me.GetType, strKey, strScript, blnAddScriptTags)
        End If
    End Sub

    ''' <summary>
    ''' Builds the logon URL from SecurityPath. A value containing "PUBLIC" in any case is taken as
    ''' the complete logon address; any other value, including an empty one, gets
    ''' "/SECURITY/PUBLIC/Logon.aspx" appended.
    ''' </summary>
    Public Function GetSecurityUrl() As String
        Dim out As String = "/SECURITY/PUBLIC/Logon.aspx"
        Dim path As String = IIf(String.IsNullOrEmpty(SecurityPath), "", SecurityPath.Trim)

        If path.ToUpper.Contains("PUBLIC") Then
            out = ""
        End If

        Return path & out
    End Function
    ''' <summary>
    ''' Builds the error page URL, passing the URL-encoded user name (empty when anonymous) and the
    ''' current request URL. If SecurityPath names the logon page, the whole path is lowercased and
    ''' its "logon.aspx" is replaced by the error page and query. Otherwise "/SECURITY/PUBLIC/" plus
    ''' the error page and query is appended to the path.
    ''' </summary>
    Public Function GetSecurityErrorUrl() As String
        Dim error_user As String = ""
        If Not IsNothing(UserAccount) AndAlso Not IsNothing(UserAccount.Username) Then error_user = UserAccount.Username
        Dim out As String = "/SECURITY/PUBLIC/"
        Dim error_url As String = "ErrorPage.aspx?UserAccount=" & Server.UrlEncode(error_user) & "&URL=" & Server.UrlEncode(Request.Url.ToString)
        Dim path As String = IIf(String.IsNullOrEmpty(SecurityPath), "", SecurityPath.Trim)

        If path.ToUpper.Contains("LOGON") Then
            out = ""
            path = path.ToLower.Replace("logon.aspx", error_url)
            error_url = ""
        End If

        Return path & out & error_url
    End Function
End Class

''' <summary>
''' Adds the same non-production title suffix to pages built on PublicBasePage, but during Load
''' rather than Init.
''' </summary>
Public Class SecurityUIPage
    Inherits PublicBasePage

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.HostEnvironment.ToUpper <> "PRODUCTION" Then
            If Not Page.Title.Contains(Me.HostEnvironment) Then
                Page.Title = Page.Title & " - " & Me.HostEnvironment
            End If
        End If
    End Sub

End Class
