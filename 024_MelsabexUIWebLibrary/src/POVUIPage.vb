Imports Melsabex.Library
Imports System.Threading
Imports System.Text
Imports System.Web
Imports System.Web.UI

Partial Public Class POVUIPage
    Inherits SecurePage

    ''' <summary>
    ''' Same value as POVUserControl.APP_ID.
    ''' </summary>
    Public Const APP_ID As Integer = 30

    ''' <summary>
    ''' Hidden inputs with fixed ids. The MsgBox scripts put the dialog result in objHiddenResponse
    ''' and, when posting back, the event name in objHiddenTarget. The inputs exist only once OnInit
    ''' has added them to the form.
    ''' </summary>
    Protected objHiddenResponse As New System.Web.UI.HtmlControls.HtmlInputHidden
    Protected objHiddenTarget As New System.Web.UI.HtmlControls.HtmlInputHidden
    Protected objForm As System.Web.UI.HtmlControls.HtmlForm
    Protected objWaterMark As New System.Web.UI.WebControls.Image
    Private m_strAppConfig As String = "MELSABEX/Melsabex.POV"

    ''' <summary>
    ''' Key/value strings kept across postbacks in ViewState. The client-side strings are emitted as
    ''' hidden fields that the getText script function reads, and the server-side strings are read
    ''' with GetText.
    ''' </summary>
    Private m_htbServerSideStrings As New Hashtable
    Private m_htbClientSideStrings As New Hashtable

    ''' <summary>
    ''' Assigning a table stores it in ViewState at once. Strings added to the table returned by the
    ''' getter survive a postback only after PersistStrings or a setter call.
    ''' </summary>
    Protected Property ClientSideStrings() As Hashtable
        Get
            Return m_htbClientSideStrings
        End Get
        Set(ByVal value As Hashtable)
            m_htbClientSideStrings = value
            ViewState.Add("m_htbClientSideStrings", m_htbClientSideStrings)
        End Set
    End Property

    Protected Property ServerSideStrings() As Hashtable
        Get
            Return m_htbServerSideStrings
        End Get
        Set(ByVal value As Hashtable)
            m_htbServerSideStrings = value
            ViewState.Add("m_htbServerSideStrings", m_htbServerSideStrings)
        End Set
    End Property

    ''' <summary>
    ''' Stores both current tables in ViewState. This is needed when strings were added through the
    ''' getters without ever assigning a table; otherwise they are lost on the next postback.
    ''' </summary>
    Protected Sub PersistStrings()
        ViewState.Add("m_htbClientSideStrings", m_htbClientSideStrings)
        ViewState.Add("m_htbServerSideStrings", m_htbServerSideStrings)
    End Sub

    ''' <summary>
    ''' For a missing key the Hashtable returns Nothing, so ToString throws NullReferenceException.
    ''' </summary>
    Public Function GetText(ByVal strKey As String) As String
        Return m_htbServerSideStrings(strKey).ToString
    End Function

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

    Protected Overrides ReadOnly Property ErrorNotificationList() As String
        Get
            Return Config.GetConfigEx(m_strAppConfig, "ErrorNotificationList", False)
        End Get
    End Property

    ''' <summary>
    ''' Both overloads drop ThreadAbortException, which ASP.NET raises when a request is ended
    ''' early, such as by Response.End in ExportToExcel.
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
    ''' On the first request outside production, appends the environment name to the title, so
    ''' "Orders" in TEST becomes "Orders - TEST". The Contains check stops it being added twice.
    ''' </summary>
    Private Sub Page_Init(sender As Object, e As System.EventArgs) Handles Me.Init
        If Not Page.IsPostBack AndAlso _
           Not HostEnvironment.ToUpper = "PRODUCTION" AndAlso _
           Not Page.Title.Contains(HostEnvironment) Then
            Page.Title &= " - " & HostEnvironment
        End If
    End Sub

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Expires is in minutes: 1,576,800 minutes is 1,095 days in the past, so browsers treat
        ' the page as already expired and fetch it again.
        Response.Expires = -1576800
        Response.CacheControl = "private"
        ' Client helper that returns the value of the element whose id is key, matching the hidden
        ' fields made from ClientSideStrings. It returns undefined when no such element exists.
        RegisterStartupScript("getText", "<script type=""text/javascript"">" & _
                              "function getText(key) {" & _
                              "objText = document.getElementById(key);" & _
                              "if (objText != null) return objText.value;" & _
                              "}" & _
                              "</script>")
        If IsPostBack Then

            ' Hidden fields last for only one response, so on each postback the client strings are
            ' restored from ViewState and registered again. On the first request this block does
            ' not register them.
            If Not ViewState.Item("m_htbClientSideStrings") Is Nothing Then
                m_htbClientSideStrings = CType(ViewState.Item("m_htbClientSideStrings"), Hashtable)
                If Not m_htbClientSideStrings Is Nothing Then
                    For Each objDictionaryEntry As DictionaryEntry In m_htbClientSideStrings
                        RegisterHiddenField(objDictionaryEntry.Key, objDictionaryEntry.Value)
                    Next
                End If
            End If

            If Not ViewState.Item("m_htbServerSideStrings") Is Nothing Then
                m_htbServerSideStrings = CType(ViewState.Item("m_htbServerSideStrings"), Hashtable)
            End If

        End If

        If Not String.IsNullOrEmpty(Me.HostEnvironment) Then
            ' Trimmed, case-insensitive match: only BETA and PRODUCTION get the tracking script,
            ' each with its own property id, and other environments get none.
            Select Case Me.HostEnvironment.Trim().ToUpper()
                Case "BETA"
                    If Not Me.ClientScript.IsStartupScriptRegistered("GATrackingCode") Then ' GA Beta
                        RegisterStartupScript("GATrackingCode", Me.BuildGAScript("UA-00000000-1"), True)
                    End If
                Case "PRODUCTION"
                    If Not Me.ClientScript.IsStartupScriptRegistered("GATrackingCode") Then ' GA PROD
                        RegisterStartupScript("GATrackingCode", Me.BuildGAScript("UA-00000000-2"), True)
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Builds the asynchronous Google Analytics ga.js snippet without script tags. It queues the
    ''' account and a page view in _gaq, then inserts a script element before the page's first
    ''' script. The ssl or www host is chosen by the page's protocol.
    ''' </summary>
    Private Function BuildGAScript(ByVal WebPropertyID As String) As String
        Dim sb As New StringBuilder()

        sb.AppendLine("var _gaq = _gaq || [];")
        sb.AppendLine()
        sb.AppendFormat("_gaq.push(['_setAccount', '{0}']);", WebPropertyID)
        sb.AppendLine()
        sb.AppendLine("_gaq.push(['_trackPageview']);")
        sb.AppendLine("(function() {")
        sb.AppendLine("var ga = document.createElement('script'); ga.type = 'text/javascript'; ga.async = true;")
        sb.AppendLine("ga.src = ('https:' == document.location.protocol ? 'https://ssl' : 'http://www') + '.google-analytics.com/ga.js';")
        sb.AppendLine("var s = document.getElementsByTagName('script')[0]; s.parentNode.insertBefore(ga, s);")
        sb.AppendLine("})();")

        Return sb.ToString()
    End Function

    ''' <summary>
    ''' The base OnInit runs first; it raises Init, which runs Page_Init. The hidden inputs get
    ''' matching Name and ID so the generated scripts can find them with getElementById, and a page
    ''' without a server form gets none.
    ''' </summary>
    Protected Overrides Sub OnInit(ByVal e As System.EventArgs)
        Try
            MyBase.OnInit(e)
            objHiddenResponse.Name = "objHiddenResponse"
            objHiddenResponse.ID = "objHiddenResponse"
            objHiddenTarget.Name = "objHiddenTarget"
            objHiddenTarget.ID = "objHiddenTarget"

            Dim objForm As Control = Me.Page.Form
            If Not IsNothing(objForm) Then
                objForm.Controls.Add(objHiddenResponse)
                objForm.Controls.Add(objHiddenTarget)
            End If
        Catch ex As ThreadAbortException
            'do nothing on purpose to prevent thread abort error
        Catch ex As System.Exception
            Throw
        End Try

    End Sub

    Protected Sub SetFocus(ByVal strElement As String)
        SetFocus(strElement, False)
    End Sub

    ''' <summary>
    ''' Focuses the element and, where createTextRange exists, moves the caret to the end of its
    ''' value. Selected adds select(), so SetFocus("txtName", True) focuses the box and selects all
    ''' of its text. SetCursorToEnd repeats the caret move afterwards, which collapses that
    ''' selection again.
    ''' </summary>
    Protected Sub SetFocus(ByVal strElement As String, ByVal Selected As Boolean, Optional ByVal SetCursorToEnd As Boolean = False)
        Dim strFocusJS As String = "if(document.getElementById('" & strElement & "').focus)document.getElementById('" & strElement & "').focus();" & _
        "el = document.getElementById('" & strElement & "');" & _
        "if (el.createTextRange) {" & _
        "var v = el.value;" & _
        "var r = el.createTextRange();" & _
        vbTab & "r.moveStart('character', v.length);" & _
        vbTab & "r.select();" & _
        vbTab & "}"
        If Selected Then
            strFocusJS += "document.getElementById('" & strElement & "').select();"
        End If
        If SetCursorToEnd Then
            strFocusJS += "el= document.getElementById('" & strElement & "');" & _
            "if (el.createTextRange) {" & _
            "var v = el.value;" & _
            "var r = el.createTextRange();" & _
            vbTab & "r.moveStart('character', v.length);" & _
            vbTab & "r.select();" & _
            vbTab & "}"
        End If
        ' The script text is its own key, so each distinct element or option set registers its own
        ' script, which runs at window load.
        RunJavaScriptOnLoad(strFocusJS, strFocusJS)
    End Sub

    Protected Sub Alert(ByVal strText As String)
        ' JScript.Escape on the server and unescape in the browser carry quotes and line breaks
        ' through the string literal intact.
        Dim strAlertJS As String = "alert(unescape('" & JScript.Escape(strText) & "'));"
        RunJavaScript(strAlertJS, strAlertJS)
    End Sub

    Protected Sub RunJavaScript(ByVal Script As String)
        RunJavaScript(Script, Script)
    End Sub

    ''' <summary>
    ''' Wraps the code in a script tag. Page.RegisterStartupScript keeps only the first script
    ''' registered under a key, so callers that reuse a key get one script per response.
    ''' </summary>
    Protected Sub RunJavaScript(ByVal Script As String, ByVal Key As String)
        Dim strScriptTag As String = "<script language=""javascript"" type=""text/javascript"">" & Script & "</script>"
        RegisterStartupScript(Key, strScriptTag)
    End Sub

    Protected Sub RunJavaScriptOnLoad(ByVal Script As String, ByVal Key As String)
        ' The FOR=window EVENT=onload attributes bind the script body to the window's load event
        ' in browsers that honour them.
        Dim strScriptTag As String = "<script FOR=window EVENT=onload language=""javascript"" type=""text/javascript"">" & Script & "</script>"
        RegisterStartupScript(Key, strScriptTag)
    End Sub

    ''' <summary>
    ''' The shorter overloads default to no postback and to the event name "Button1_Click".
    ''' </summary>
    Protected Overloads Sub MsgBox(ByVal Prompt As String, ByVal Style As MsgBoxStyle, ByVal Title As String)
        MsgBox(Prompt, Style, Title, False)
    End Sub

    Protected Overloads Sub MsgBox(ByVal Prompt As String, ByVal Style As MsgBoxStyle, ByVal Title As String, ByVal DoPostBack As Boolean)
        MsgBox(Prompt, Style, Title, DoPostBack, "Button1_Click")
    End Sub

    ''' <summary>
    ''' Exact matches are checked first, so Question alone gives prompt. Otherwise the low four bits
    ''' choose the buttons: Critical Or OkCancel (16 + 1 = 17) masks to 1 and gives confirm.
    ''' Critical alone (16) masks to 0 and gives alert.
    ''' </summary>
    Protected Function ConvertVBStyleToJS(ByVal Style As MsgBoxStyle) As String
        Select Case Style
            Case MsgBoxStyle.Question
                Return "prompt"
            Case MsgBoxStyle.OkCancel
                Return "confirm"
            Case MsgBoxStyle.YesNoCancel
                Return "confirm"
            Case MsgBoxStyle.YesNo
                Return "confirm"
        End Select
        Select Case Style And CType(&HF, MsgBoxStyle)
            Case MsgBoxStyle.OkCancel, MsgBoxStyle.YesNoCancel, MsgBoxStyle.YesNo
                Return "confirm"
            Case Else
                Return "alert"
        End Select
    End Function

    Protected Overloads Sub MsgBox(ByVal Prompt As String, ByVal Style As MsgBoxStyle, ByVal Title As String, ByVal DoPostBack As Boolean, ByVal EventName As String)
        Dim strFormName = Form.ClientID

        ' Order matters: backslashes are doubled before quotes are escaped, otherwise the
        ' backslash added for each quote would be doubled too. So It's becomes It\'s, ampersands
        ' are dropped, and "vbCrLf" or any line break becomes \n.
        Prompt = Prompt.Replace("&", "")
        Prompt = Prompt.Replace("\", "\\")
        Prompt = Prompt.Replace("'", "\'")
        Prompt = Prompt.Replace("vbCrLf", "\n").Replace(vbCrLf, "\n").Replace(vbCr, "\n").Replace(vbLf, "\n")
        Dim JScriptFunction = ConvertVBStyleToJS(Style)
        ' The dialog's return value goes into objHiddenResponse for the server to read after
        ' postback: undefined for alert, true or false for confirm, and the text or null for
        ' prompt.
        Dim Script As String = String.Format("document.getElementById('objHiddenResponse').value = " & JScriptFunction & "('{0}');", Prompt)
        If DoPostBack = True Then
            ' With postback, the event name goes into objHiddenTarget and the form is submitted
            ' through its client id.
            Script += vbCrLf & "document.getElementById('objHiddenTarget').value=""" & EventName & """" & vbCrLf & "document.getElementById('" & strFormName & "').submit();"
        End If
        RunJavaScript(Script, Prompt)
    End Sub

    ''' <summary>
    ''' Reports the last unhandled page error with mail, then clears it so ASP.NET does not show its
    ''' own error page. MyBase.OnError is not called, so handlers of the page's Error event do not
    ''' run.
    ''' </summary>
    Protected Overrides Sub OnError(ByVal e As System.EventArgs)
        Dim objException As System.Exception = Server.GetLastError
        Me.HandleException(objException, True, "")
        Server.ClearError()
    End Sub

    Public Function AppSettings(ByVal strKey As String) As String
        Return Config.GetConfigEx(m_strAppConfig, strKey, False)
    End Function

    ''' <summary>
    ''' Creates an Excel Spreadsheet out of a Control
    ''' </summary>
    ''' <param name="objGrid">The Control object to convert to Excel.  This can be a Datagrid, etc</param>
    ''' <param name="strFileName">The name of the resulting Excel file</param>
    Protected Sub ExportToExcel(ByVal objGrid As Object, ByVal strFileName As String)
        ' objGrid is late bound, so any object with a RenderControl(HtmlTextWriter) method works
        ' and others fail at run time. A Control argument selects the (Control, String) overload
        ' instead, which delegates to Utility.ExportToExcel.
        Dim objStringWriter As New System.IO.StringWriter
        Dim objHtmlTextWriter As New System.Web.UI.HtmlTextWriter(objStringWriter)

        Dim objResponse As HttpResponse = Me.Response
        ' The response is cleared and buffered so that only the rendered control is sent, as an
        ' attachment under the spreadsheet content type.
        objResponse.Clear()
        objResponse.Buffer = True

        'Set content type
        objResponse.ContentType = "application/vnd.ms-excel"
        EnableViewState = False

        'Set Header
        objResponse.AppendHeader("Content-Disposition", "attachment;filename=" & strFileName)

        objResponse.Charset = ""

        objGrid.RenderControl(objHtmlTextWriter)

        objResponse.Write(objStringWriter.ToString())
        ' Response.End stops the request by raising ThreadAbortException, which this class's
        ' HandleException overrides ignore.
        objResponse.End()
        objResponse = Nothing
    End Sub

    <Obsolete("Deprecated: Use Public Sub ExportToExcel without the HttpResponse parameter or Melsabex.Library.Utility.ExportToExcel instead.")> _
    Public Shared Sub ExportToExcel(ByVal dstDataset As DataSet, ByVal response As HttpResponse, ByVal strFileName As String)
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
        Utility.ExportToExcel(ctrl, Me.Response, strFileName)
    End Sub

    Public Sub Redirect(ByVal strTargetURL As String, ByVal strTarget As String)
        ' ResolveClientUrl turns app-relative paths such as ~/Orders.aspx into a URL the browser
        ' can use. The URL is then opened in the named window or frame through a startup script
        ' registered under the key "Redirect".
        strTargetURL = ResolveClientUrl(strTargetURL)

        RegisterStartupScript("Redirect", _
            String.Format("window.open(""{0}"", ""{1}"");", strTargetURL, strTarget), _
            True)
    End Sub

End Class
