' Base page for the security manager screens that layers configuration lookups, postback-surviving
' string tables, browser script helpers, Excel export and error reporting over SecurePage. Every
' configuration read goes to the section in m_strAppConfig. Page_Load brings both string tables
' back from ViewState on postback and renders each client-side entry as a hidden field, which the
' registered getText function reads by key. OnInit places two hidden inputs in the form: MsgBox's
' script stores the dialog answer in one and, when posting back, the event name in the other.
' ThreadAbortException, as raised by Response.End in ExportToExcel, is kept from the base
' exception handler by both HandleException overrides.
Imports System.Threading
Imports System.IO
Imports Melsabex.Library.Utility
Imports System.Web
Imports System.Web.UI
Imports Melsabex.JScript
Imports Melsabex.Library
Imports Melsabex.Security.DA
Imports System.Data.Common

Public Class SecurityManagerUIPage

    Inherits SecurePage
    Protected objHiddenResponse As New System.Web.UI.HtmlControls.HtmlInputHidden
    Protected objHiddenTarget As New System.Web.UI.HtmlControls.HtmlInputHidden
    Protected objForm As System.Web.UI.HtmlControls.HtmlForm

    Protected objWaterMark As New System.Web.UI.WebControls.Image
    ''' <summary>
    ''' Section path used by ApplicationCode, LogPath, ErrorNotificationList and AppSettings alike.
    ''' </summary>
    Private m_strAppConfig As String = "MELSABEX/Melsabex.SecurityManager"

    Public Const APP_ID As Integer = 2

    ''' <summary>
    ''' Server-side strings for GetText. They are brought back from ViewState on postback, so an
    ''' assigned table outlives the request.
    ''' </summary>
    Private m_htbServerSideStrings As New Hashtable
    ''' <summary>
    ''' Browser strings. On postback each entry becomes a hidden field named by its key, and
    ''' everything in the table must be serializable to travel in ViewState.
    ''' </summary>
    Private m_htbClientSideStrings As New Hashtable
    ''' <summary>
    ''' Public wrapper over the base class's GetSecurityUrl.
    ''' </summary>
    Public Function GetSecurityUrl() As String
        Return MyBase.GetSecurityUrl()
    End Function
    Protected Property ClientSideStrings() As Hashtable
        Get
            Return m_htbClientSideStrings
        End Get
        Set(ByVal htbClientSideStrings As Hashtable)
            m_htbClientSideStrings = htbClientSideStrings
            ' This ViewState key is the one Page_Load reads back after a postback, so the two must
            ' match.
            Me.ViewState.Add("m_htbClientSideStrings", m_htbClientSideStrings)
        End Set
    End Property
    Protected Property ServerSideStrings() As Hashtable
        Get
            Return m_htbServerSideStrings
        End Get
        Set(ByVal htbServerSideStrings As Hashtable)
            m_htbServerSideStrings = htbServerSideStrings
            Me.ViewState.Add("m_htbServerSideStrings", m_htbServerSideStrings)
        End Set
    End Property
    ''' <summary>
    ''' Saves both tables under the keys Page_Load reads. Use it after editing the tables through
    ''' the getters, since only the setters persist on their own.
    ''' </summary>
    Protected Sub PersistStrings()
        Me.ViewState.Add("m_htbClientSideStrings", m_htbClientSideStrings)
        Me.ViewState.Add("m_htbServerSideStrings", m_htbServerSideStrings)
    End Sub

    Protected Overrides ReadOnly Property ApplicationCode() As String
        Get
            Return Melsabex.Library.Config.GetConfig(m_strAppConfig, "ApplicationCode", True)
        End Get
    End Property
    Public Function GetText(ByVal strKey As String) As String
        ' An absent key yields Nothing from Item, and ToString then throws NullReferenceException.
        Return m_htbServerSideStrings.Item(strKey).ToString
    End Function
    Protected Overrides ReadOnly Property LogPath() As String
        Get
            Return Melsabex.Library.Config.GetConfig(m_strAppConfig, "ErrorLogPath", True)
        End Get
    End Property

    Protected Overrides ReadOnly Property ErrorNotificationList() As String
        Get
            Return Melsabex.Library.Config.GetConfigEx(m_strAppConfig, "ErrorNotificationList", False)
        End Get
    End Property
    Public Overrides Sub HandleException(ByRef ex As Exception, ByVal SendMail As Boolean, ByVal strErrorNotificationList As String)
        ' Response.End and Response.Redirect end a request by raising ThreadAbortException, so it
        ' is not reported. All other exceptions reach the base handler.
        If Not TypeOf ex Is Threading.ThreadAbortException Then
            MyBase.HandleException(ex, SendMail, strErrorNotificationList)
        End If
    End Sub

    Public Overrides Sub HandleException(ByVal ex As System.Exception, ByVal SendMail As Boolean)
        ' Same filter for the two-argument overload.
        If Not TypeOf ex Is Threading.ThreadAbortException Then
            MyBase.HandleException(ex, SendMail)
        End If
    End Sub
    Private Sub Page_Init(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Init
        If Not Page.IsPostBack Then
            ' Contains prevents a repeated suffix. Example: "Users" under "Test" becomes "Users -
            ' Test". Contains is case-sensitive, while the PRODUCTION comparison is not.
            If Me.HostEnvironment.ToUpper <> "PRODUCTION" AndAlso Not Page.Title.Contains(Me.HostEnvironment) Then
                'This is done only the first time the page is created
                Page.Title = Page.Title & " - " & Me.HostEnvironment
            End If
        End If
    End Sub

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Expires counts minutes: -1576800 is 1095 days back, so the page is always stale to the
        ' browser. Private caching keeps proxies from storing it.
        Response.Expires = -1576800
        Response.CacheControl = "private"

        ' Registers getText(key), which returns the value of the element with that id, or
        ' undefined when none exists. It is meant for the hidden fields created from
        ' ClientSideStrings.
        RegisterStartupScript("getText", "<script type=""text/javascript"">function getText(key) {objText = document.getElementById(key);if (objText != null) return objText.value;}</script>")


        ' ViewState exists only on postback. On a first request the tables hold only what this
        ' request puts in them.
        If IsPostBack Then
            If ViewState("m_htbClientSideStrings") IsNot Nothing Then
                m_htbClientSideStrings = DirectCast(ViewState("m_htbClientSideStrings"), Hashtable)
                If m_htbClientSideStrings IsNot Nothing Then
                    For Each objItem As DictionaryEntry In m_htbClientSideStrings
                        ' Every client-side entry becomes a hidden input keyed by its name,
                        ' readable in the browser through getText.
                        RegisterHiddenField(objItem.Key, objItem.Value)
                    Next
                End If
            End If

            If ViewState("m_htbServerSideStrings") IsNot Nothing Then
                m_htbServerSideStrings = DirectCast(ViewState("m_htbServerSideStrings"), Hashtable)
            End If
        End If

        ' Only BETA and PRODUCTION, compared after trimming and upper-casing, get tracking, each
        ' with its own property ID. Any other value adds nothing.
        If Not String.IsNullOrEmpty(HostEnvironment) Then
            Select Case HostEnvironment.Trim.ToUpper
                Case "BETA"

                    ' Registering under GATrackingCode only when it is absent keeps one copy on
                    ' the page.
                    If Not ClientScript.IsStartupScriptRegistered("GATrackingCode") Then
                        RegisterStartupScript("GATrackingCode", Me.BuildGAScript("UA-XXXXXXXX-1"), True)
                    End If
                Case "PRODUCTION"
                    If Not ClientScript.IsStartupScriptRegistered("GATrackingCode") Then
                        RegisterStartupScript("GATrackingCode", Me.BuildGAScript("UA-XXXXXXXX-2"), True)
                    End If
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Returns the async ga.js loader script. The _gaq queue holds commands until the library
    ''' loads, and the script source follows the page's http or https protocol.
    ''' </summary>
    Private Function BuildGAScript(ByVal WebPropertyID As String) As String
        'add google analytics code here
        Dim sb As New System.Text.StringBuilder()
        sb.AppendLine("var _gaq = _gaq || [];")
        sb.AppendLine()
        ' AppendFormat ends no line, so an empty AppendLine follows.
        sb.AppendFormat("_gaq.push(['_setAccount', '{0}']);", WebPropertyID)
        sb.AppendLine()
        sb.AppendLine("_gaq.push(['_trackPageview']);")
        sb.AppendLine("(function() {")
        sb.AppendLine("var ga = document.createElement('script'); ga.type = 'text/javascript'; ga.async = true;")
        sb.AppendLine("ga.src = ('https:' == document.location.protocol ? 'https://ssl' : 'http://www') + '.google-analytics.com/ga.js';")
        sb.AppendLine("var s = document.getElementsByTagName('script')[0]; s.parentNode.insertBefore(ga, s);")
        sb.AppendLine("})();")
        Return sb.ToString
    End Function

    ''' <summary>
    ''' MyBase.OnInit raises Init, so Page_Init runs before the hidden fields are added. Any
    ''' exception here, including one from the base call, is passed to HandleException and
    ''' never reaches OnError.
    ''' </summary>
    Protected Overrides Sub OnInit(ByVal e As System.EventArgs)
        ' Catching ThreadAbortException separately keeps it away from HandleException. The runtime
        ' still re-raises it when the catch block ends.
        Try
            MyBase.OnInit(e)

            ' MsgBox's script finds these inputs by exactly these ids.
            objHiddenResponse.Name = "objHiddenResponse"
            objHiddenResponse.ID = "objHiddenResponse"
            objHiddenTarget.Name = "objHiddenTarget"
            objHiddenTarget.ID = "objHiddenTarget"

            Dim ctlForm As Control = Me.Page.Form

            ' No server form means no hidden fields are added.
            If Not IsNothing(ctlForm) Then
                ctlForm.Controls.Add(objHiddenResponse)
                ctlForm.Controls.Add(objHiddenTarget)
            End If
        Catch ex As ThreadAbortException

        Catch ex As Exception
            HandleException(ex, True, "")
        End Try
    End Sub


    ''' <summary>
    ''' Focuses the element by id, with no selection and no caret move.
    ''' </summary>
    Protected Sub SetFocus(ByVal strElement As String)
        SetFocus(strElement, False, False)
    End Sub

    ''' <summary>
    ''' Focuses the element and, where createTextRange exists, places the caret after its last
    ''' character. Selected appends select(), and SetCursorToEnd moves the caret to the end again
    ''' after that, collapsing the selection. strElement lands in single-quoted script unchanged, so
    ''' it must not contain quotes.
    ''' </summary>
    Protected Sub SetFocus(ByVal strElement As String, ByVal Selected As Boolean, Optional ByVal SetCursorToEnd As Boolean = False)
        Dim strJS As String
        strJS = "if(document.getElementById('" & strElement & "').focus)document.getElementById('" & strElement & "').focus();" _
        & "el = document.getElementById('" & strElement & "');" _
        & "if (el.createTextRange) {" _
        & "var v = el.value;" _
        & "var r = el.createTextRange();" _
        & "	r.moveStart('character', v.length);" _
        & "	r.select();" _
        & "	}"

        If Selected Then
            strJS &= "document.getElementById('" & strElement & "').select();"
        End If

        If SetCursorToEnd = True Then
            strJS &= "el= document.getElementById('" & strElement & "');" _
                & "if (el.createTextRange) {" _
                & "var v = el.value;" _
                & "var r = el.createTextRange();" _
                & "	r.moveStart('character', v.length);" _
                & "	r.select();" _
                & "	}"
        End If

        ' Keying by the script itself means repeated identical calls register it once.
        RunJavaScriptOnLoad(strJS, strJS)
    End Sub

    Protected Sub Alert(ByVal strText As String)
        ' Escape on the server is paired with unescape in the browser. The script is its own key,
        ' so a repeated message shows once per response.
        Dim strJS As String = "alert(unescape('" & Escape(strText) & "'));"

        RunJavaScript(strJS, strJS)
    End Sub

    Protected Sub RunJavaScript(ByVal Script As String)
        ' Identical scripts share a key and are emitted once per response.
        RunJavaScript(Script, Script)
    End Sub

    Protected Sub RunJavaScript(ByVal Script As String, ByVal Key As String)
        ' Adds the script element around the code and registers it to render at the end of the
        ' form.
        Dim strScriptBlock As String = "<script language=""javascript"" type=""text/javascript"">" & Script & "</script>"

        RegisterStartupScript(Key, strScriptBlock)
    End Sub

    Protected Sub RunJavaScriptOnLoad(ByVal Script As String, ByVal Key As String)
        ' FOR=window EVENT=onload attaches the code to the window load event in browsers
        ' supporting those attributes, so the element it touches has been rendered.
        Dim strScriptBlock As String = "<script FOR=window EVENT=onload language=""javascript"" type=""text/javascript"">" & Script & "</script>"

        RegisterStartupScript(Key, strScriptBlock)
    End Sub

    Protected Sub MsgBox(ByVal Prompt As String, ByVal Style As MsgBoxStyle, ByVal Title As String)
        ' No postback by default.
        MsgBox(Prompt, Style, Title, False)
    End Sub

    Protected Sub MsgBox(ByVal Prompt As String, ByVal Style As MsgBoxStyle, ByVal Title As String, ByVal DoPostBack As Boolean)
        ' Default postback event name is "Button1_Click".
        MsgBox(Prompt, Style, Title, DoPostBack, "Button1_Click")
    End Sub
    ''' <summary>
    ''' MsgBoxStyle is a flag set, and icon flags are ignored for the button choice. Example:
    ''' YesNo Or Critical is 4 + 16 = 20, which still maps to "confirm".
    ''' </summary>
    Protected Function ConvertVBStyleToJS(ByVal Style As MsgBoxStyle) As String
        ' Exact matches come first: OkCancel, YesNo or YesNoCancel alone give confirm,
        ' AbortRetryIgnore has only alert available, and Question alone gives prompt.
        Select Case Style
            Case MsgBoxStyle.OkCancel, MsgBoxStyle.YesNo, MsgBoxStyle.YesNoCancel
                Return "confirm"
                'Not supported by javascript
            Case MsgBoxStyle.AbortRetryIgnore
                Return "alert"
            Case MsgBoxStyle.Question
                Return "prompt"
        End Select
        ' Combined flags are judged by their low four bits. Example: Question Or OkCancel is 32 +
        ' 1 = 33, which masks to 1 and gives confirm. OkOnly Or Information is 64, which masks to
        ' 0 and gives alert.
        Select Case Style And CType(&HF, MsgBoxStyle)
            Case MsgBoxStyle.OkCancel, MsgBoxStyle.YesNo, MsgBoxStyle.YesNoCancel
                Return "confirm"
        End Select
        Return "alert"
    End Function

    Protected Sub MsgBox(ByVal Prompt As String, ByVal Style As MsgBoxStyle, ByVal Title As String, ByVal DoPostBack As Boolean, ByVal EventName As String)

        ' The form's client id is needed for the submit call, which assumes a server form exists.
        Dim strFormName As String = Me.Form.ClientID

        ' Backslashes are doubled before quotes get a backslash, or the added backslashes would be
        ' doubled as well. Example: a\b's becomes a\\b\'s. Ampersands are removed, and the literal
        ' word "vbCrLf" and real line breaks turn into \n.
        Prompt = Prompt.Replace("&", "")
        Prompt = Prompt.Replace("\", "\\")
        Prompt = Prompt.Replace("'", "\'")
        Prompt = Prompt.Replace("vbCrLf", "\n")
        Prompt = Prompt.Replace(vbCrLf, "\n").Replace(vbCr, "\n").Replace(vbLf, "\n")


        Dim strFunc As String = ConvertVBStyleToJS(Style)

        ' The answer from the chosen dialog is put into objHiddenResponse, where server code reads
        ' it after the post.
        Dim strScript As String = String.Format("document.getElementById('objHiddenResponse').value = " & strFunc & "('{0}');", Prompt)

        If DoPostBack Then
            ' Stores which event the server should handle, then submits the form from script.
            strScript &= vbCrLf & "document.getElementById('objHiddenTarget').value=""" & EventName & """" & vbCrLf
            strScript &= "document.getElementById('" & strFormName & "').submit();"
        End If

        ' The cleaned prompt serves as the key, so equal prompts in one response show a single
        ' dialog.
        RunJavaScript(strScript, Prompt)
    End Sub

    Protected Overrides Sub OnError(ByVal e As System.EventArgs)
        Dim ex As Exception

        ' Reports the last server error with mail, then clears it so the default error page is not
        ' shown. The base OnError is not called, so Error event handlers do not fire.
        ex = Server.GetLastError

        HandleException(ex, True, "")

        Server.ClearError()
    End Sub
    Public Function AppSettings(ByVal strKey As String) As String

        ' Looks up any key in this page's configuration section.
        Return Melsabex.Library.Config.GetConfigEx(m_strAppConfig, strKey, False)
    End Function

    ''' <summary>
    ''' objGrid is called late-bound, so any object with RenderControl works. Passing a Control
    ''' selects the public overload that uses Utility.ExportToExcel.
    ''' </summary>
    Protected Sub ExportToExcel(ByVal objGrid As Object, ByVal strFileName As String)
        Dim tw As New StringWriter()
        Dim hw As New System.Web.UI.HtmlTextWriter(tw)
        Dim response As System.Web.HttpResponse = Me.Response

        ' Clearing the response first leaves only the grid's HTML in the download, sent as an
        ' Excel attachment named strFileName.
        response.Clear()
        response.Buffer = True
        response.ContentType = "application/vnd.ms-excel"
        Me.EnableViewState = False
        response.AppendHeader("Content-Disposition", "attachment;filename=" & strFileName)
        response.Charset = ""
        ' Renders the grid into the string writer, writes it out, and ends the request.
        ' Response.End raises the ThreadAbortException that HandleException skips.
        objGrid.RenderControl(hw)
        response.Write(tw.ToString())
        response.End()
        response = Nothing
    End Sub

    'If DataGrid is a Child of a UserControl, pass the UserControl's Page object
    <Obsolete("Deprecated: Use Public Sub ExportToExcel without the HttpResponse parameter or Melsabex.Library.Utility.ExportToExcel instead.")> _
    Public Shared Sub ExportToExcel(ByVal dstDataset As DataSet, ByVal response As HttpResponse, ByVal strFileName As String)
        ' The shared overloads accept the response as an argument, so a user control can pass its
        ' page's response. All of them hand off to Utility.ExportToExcel.
        Utility.ExportToExcel(dstDataset, response, strFileName)
    End Sub
    <Obsolete("Deprecated: Use Public Sub ExportToExcel without the HttpResponse parameter or Melsabex.Library.Utility.ExportToExcel instead.")> _
    Public Shared Sub ExportToExcel(ByVal objData As Object, ByVal response As HttpResponse, ByVal strFileName As String)
        Utility.ExportToExcel(objData, response, strFileName)
    End Sub

    Public Shared Sub ExportToExcel(ByVal ctrl As Control, ByVal htrResponse As HttpResponse, ByVal strFileName As String)
        Utility.ExportToExcel(ctrl, htrResponse, strFileName)
    End Sub
    Public Sub ExportToExcel(ByVal ctrl As Control, ByVal strFileName As String)
        ' Uses this page's Response.
        Utility.ExportToExcel(ctrl, Response, strFileName)
    End Sub

    Public Sub Redirect(ByVal strTargetURL As String, ByVal strTarget As String)
        ' ResolveClientUrl converts a path such as ~/a.aspx for the browser, and window.open shows
        ' it in the window named by strTarget, for example _blank. The redirect is done in the
        ' browser under the fixed key "Redirect", not on the server.
        strTargetURL = ResolveClientUrl(strTargetURL)
        RegisterStartupScript("Redirect", String.Format("window.open(""{0}"", ""{1}"");", strTargetURL, strTarget), True)
    End Sub


End Class
