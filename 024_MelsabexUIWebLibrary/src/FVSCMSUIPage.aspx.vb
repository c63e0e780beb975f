' Base page that keeps translated text alive across postbacks and emits client script for focus,
' alerts, dialogs, redirects and analytics. The two string tables can be filled by passing them to
' Multilingual.LoadPageLabelControls on the first request; the setters or PersistStrings put them
' in ViewState. On each postback Page_Load restores them and registers the client strings again as
' hidden fields, which the injected getText function reads by ID. OnInit adds two hidden inputs to
' the server form, and the MsgBox script fills them with the dialog result and the event name
' before it submits. Every script helper goes through RegisterStartupScript, and the key it passes
' decides whether a repeated call is dropped.
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Melsabex.Library

''' <summary>
''' Base for RALDERIA pages. It keeps translated strings in ViewState across postbacks and adds script
''' helpers built on two hidden fields.
''' </summary>
Public Class FVSCMSUIPage : Inherits SecurePage
    Protected objHiddenResponse As New HtmlInputHidden
    Protected objHiddenTarget As New HtmlInputHidden
    Protected objForm As HtmlForm
    Protected objWaterMark As New Image
#Region "Private variables"
    Private m_strAppConfig As String = "MELSABEX/Melsabex.RALDERIA"
    ''' <summary>
    ''' Both tables map a name to a translated string. The server table backs GetText, and the
    ''' client table becomes hidden fields that getText reads in the browser.
    ''' </summary>
    Private m_htbServerSideStrings As New Hashtable
    Private m_htbClientSideStrings As New Hashtable
#End Region
#Region "Properties"
    ''' <summary>
    ''' Assigning a new table also stores it in ViewState so that Page_Load can restore it on the
    ''' next postback. A table changed only through the getter reaches ViewState through
    ''' PersistStrings.
    ''' </summary>
    Protected Property ClientSideStrings() As Hashtable
        Get
            Return Me.m_htbClientSideStrings
        End Get
        Set(ByVal Value As Hashtable)
            Me.m_htbClientSideStrings = Value
            Me.ViewState.Add("m_htbClientSideStrings", Me.m_htbClientSideStrings)
        End Set
    End Property
    Protected Property ServerSideStrings() As Hashtable
        Get
            Return Me.m_htbServerSideStrings
        End Get
        Set(ByVal Value As Hashtable)
            Me.m_htbServerSideStrings = Value
            Me.ViewState.Add("m_htbServerSideStrings", Me.m_htbServerSideStrings)
        End Set
    End Property
#End Region
#Region "Presentation Text Support"
    ''' <summary>
    ''' Stores the current tables under the same ViewState keys that the setters and Page_Load use.
    ''' Call it after filling the tables in place, for instance after passing them ByRef to
    ''' Multilingual.LoadPageLabelControls.
    ''' </summary>
    Protected Sub PersistStrings()
        Me.ViewState.Add("m_htbClientSideStrings", Me.m_htbClientSideStrings)
        Me.ViewState.Add("m_htbServerSideStrings", Me.m_htbServerSideStrings)
    End Sub
    ''' <summary>
    ''' Looks only in the server-side table. A missing key gives Nothing, and calling ToString on it
    ''' throws NullReferenceException.
    ''' </summary>
    Public Function GetText(ByVal strKey As String) As String
        Return Me.m_htbServerSideStrings(strKey).ToString
    End Function
#End Region
#Region "Exception handling"
    ''' <summary>
    ''' All three settings are read from the section named in m_strAppConfig.
    ''' </summary>
    Protected Overrides ReadOnly Property ApplicationCode() As String
        Get
            Return Config.GetConfig(Me.m_strAppConfig, "ApplicationCode", True)
        End Get
    End Property
    Protected Overrides ReadOnly Property LogPath() As String
        Get
            Return Config.GetConfig(Me.m_strAppConfig, "ErrorLogPath", True)
        End Get
    End Property
    Protected Overrides ReadOnly Property ErrorNotificationList() As String
        Get
            Return Config.GetConfigEx(Me.m_strAppConfig, "ErrorNotificationList", False)
        End Get
    End Property
    ''' <summary>
    ''' Response.End and Response.Redirect end a request by raising ThreadAbortException, so those
    ''' exceptions are dropped here instead of being logged or mailed; ExportToExcel depends on
    ''' this.
    ''' </summary>
    Public Overrides Sub HandleException(ByRef ex As System.Exception, ByVal SendMail As Boolean, ByVal strErrorNotificationList As String)
        If Not TypeOf ex Is System.Threading.ThreadAbortException Then MyBase.HandleException(ex, SendMail, strErrorNotificationList)
    End Sub
    Public Overrides Sub HandleException(ByVal ex As System.Exception, ByVal SendMail As Boolean)
        If Not TypeOf ex Is System.Threading.ThreadAbortException Then MyBase.HandleException(ex, SendMail)
    End Sub
#End Region
    ''' <summary>
    ''' Outside production, the first request appends the environment name to the title;
    ''' SecurePage.Page_Init does so on every request. The Contains check stops it being added twice.
    ''' </summary>
    Private Sub Page_Init(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Init
        If Not Me.Page.IsPostBack Then
            If Not HostEnvironment.ToUpper = "PRODUCTION" Then
                If Not Me.Page.Title.Contains(HostEnvironment) Then Me.Page.Title = Me.Page.Title & " - " & HostEnvironment
            End If
        End If
    End Sub
    Private Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Prevent page from being cached
        Response.Expires = -1576800
        Response.CacheControl = "private"
        ' Registered on every request. getText(key) returns the value of the element whose ID is
        ' key, and returns undefined when there is no such element.
        Me.RegisterStartupScript("getText", "<script type=""text/javascript"">function getText(key) {objText = document.getElementById(key);if (objText != null) return objText.value;}</script>")
        ' Hidden fields from RegisterHiddenField are not rendered again on a postback by
        ' themselves, so the client strings are registered again from ViewState each time to keep
        ' getText working.
        If IsPostBack Then
            If Me.ViewState("m_htbClientSideStrings") IsNot Nothing Then
                Me.m_htbClientSideStrings = Me.ViewState("m_htbClientSideStrings")
                If Me.m_htbClientSideStrings IsNot Nothing Then
                    For Each dic As DictionaryEntry In Me.m_htbClientSideStrings
                        Me.RegisterHiddenField(dic.Key, dic.Value)
                    Next
                End If
            End If

            ' The field is replaced only when ViewState holds a table. Otherwise the empty table
            ' from the initializer stays, and GetText throws for any key.
            If Me.ViewState("m_htbServerSideStrings") IsNot Nothing Then
                Me.m_htbServerSideStrings = Me.ViewState("m_htbServerSideStrings")
            End If
        End If
        ' The tracking script is added only for BETA and PRODUCTION, compared after Trim and
        ' ToUpper, and each uses its own web property ID. The IsStartupScriptRegistered check
        ' stops a second copy.
        If Not String.IsNullOrEmpty(HostEnvironment) Then
            Select Case HostEnvironment.Trim.ToUpper
                Case "BETA"
                    If Not ClientScript.IsStartupScriptRegistered("GATrackingCode") Then
                        RegisterStartupScript("GATrackingCode", Me.BuildGAScript("UA-XXXXXXXX-1"), True)
                    End If
                Case "PRODUCTION"
                    If Not ClientScript.IsStartupScriptRegistered("GATrackingCode") Then
                        RegisterStartupScript("GATrackingCode", BuildGAScript("UA-XXXXXXXX-2"), True)
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Builds the asynchronous Google Analytics ga.js snippet without script tags. The loader uses
    ''' the ssl host on https pages and the www host on http pages.
    ''' </summary>
    Private Function BuildGAScript(ByVal WebPropertyID As String) As String
        Dim GAScript As New Text.StringBuilder
        GAScript.AppendLine("var _gaq = _gaq || [];")
        GAScript.AppendLine()
        GAScript.AppendFormat("_gaq.push(['_setAccount', '{0}']);", WebPropertyID)
        GAScript.AppendLine()
        GAScript.AppendLine("_gaq.push(['_trackPageview']);")
        GAScript.AppendLine("(function() {")
        GAScript.AppendLine("var ga = document.createElement('script'); ga.type = 'text/javascript'; ga.async = true;")
        GAScript.AppendLine("ga.src = ('https:' == document.location.protocol ? 'https://ssl' : 'http://www') + '.google-analytics.com/ga.js';")
        GAScript.AppendLine("var s = document.getElementsByTagName('script')[0]; s.parentNode.insertBefore(ga, s);")
        GAScript.AppendLine("})();")
        Return GAScript.ToString
    End Function

#Region " WebForm Designer Generated Code "
    ''' <summary>
    ''' The MsgBox script finds these two fields by these exact IDs: one holds the dialog result,
    ''' the other the event name. A page without a server form gets neither field, and any failure
    ''' here is rethrown so it reaches OnError.
    ''' </summary>
    Protected Overrides Sub OnInit(ByVal e As EventArgs)
        Try
            MyBase.OnInit(e)
            objHiddenResponse.Name = "objHiddenResponse"
            objHiddenResponse.ID = "objHiddenResponse"
            objHiddenTarget.Name = "objHiddenTarget"
            objHiddenTarget.ID = "objHiddenTarget"
            Dim ctlForm As System.Web.UI.Control = Me.Page.Form
            If Not IsNothing(ctlForm) Then
                ctlForm.Controls.Add(objHiddenResponse)
                ctlForm.Controls.Add(objHiddenTarget)
            End If
        Catch exThread As Threading.ThreadAbortException
        Catch ex As Exception
            Throw
        End Try
    End Sub

#End Region
    Protected Sub SetFocus(ByVal strElement As String)
        SetFocus(strElement, False)
    End Sub
    ''' <summary>
    ''' With only an element ID such as 'txtName', the script focuses that element and, where
    ''' createTextRange exists, moves the caret to the end of its value. Selected appends select(),
    ''' and SetCursorToEnd then appends the caret move again, so the caret ends up after the text
    ''' instead of the text staying selected. The script is also its own key.
    ''' </summary>
    Protected Sub SetFocus(ByVal strElement As String, ByVal Selected As Boolean, Optional ByVal SetCursorToEnd As Boolean = False)
        Dim strScript As String
        strScript = "if(document.getElementById('" & strElement & "').focus)document.getElementById('" & strElement & "').focus();" & _
                   "el = document.getElementById('" & strElement & "');if (el.createTextRange) {var v = el.value;var r = el.createTextRange();" & _
                   vbTab & "r.moveStart('character', v.length);" & vbTab & "r.select();" & vbTab & "}"
        If Selected = True Then
            strScript &= "document.getElementById('" & strElement & "').select();"
        End If
        If SetCursorToEnd = True Then
            strScript &= "el= document.getElementById('" & strElement & "');if (el.createTextRange) {var v = el.value;var r = el.createTextRange();" & _
                   vbTab & "r.moveStart('character', v.length);" & vbTab & "r.select();" & vbTab & "}"
        End If
        RunJavaScriptOnLoad(strScript, strScript)
    End Sub

    Protected Sub Alert(ByVal strText As String)
        Dim strScript As String

        ' JScript.Escape percent-encodes the text and the browser's unescape restores it, so
        ' quotes, backslashes and line breaks in strText cannot end the string literal. Because
        ' the script is its own key, the same alert called twice in one request shows once.
        strScript = "alert(unescape('" & JScript.Escape(strText) & "'));"
        RunJavaScript(strScript, strScript)
    End Sub

    Protected Sub RunJavaScript(ByVal Script As String)
        RunJavaScript(Script, Script)
    End Sub

    ''' <summary>
    ''' RegisterStartupScript ignores a second registration under a Key already used in this
    ''' request, so the first script registered for a key is the one rendered.
    ''' </summary>
    Protected Sub RunJavaScript(ByVal Script As String, ByVal Key As String)
        Dim strScript As String
        strScript = "<script language=""javascript"" type=""text/javascript"">" & Script & "</script>"
        RegisterStartupScript(Key, strScript)
    End Sub

    ''' <summary>
    ''' The FOR=window EVENT=onload attributes ask for the block to run when the window loads, not
    ''' at the point where it is rendered.
    ''' </summary>
    Protected Sub RunJavaScriptOnLoad(ByVal Script As String, ByVal Key As String)
        Dim strScript As String
        strScript = "<script FOR=window EVENT=onload language=""javascript"" type=""text/javascript"">" & Script & "</script>"
        RegisterStartupScript(Key, strScript)
    End Sub

    Protected Shadows Sub MsgBox(ByVal Prompt As String, ByVal Style As MsgBoxStyle, ByVal Title As String)
        MsgBox(Prompt, Style, Title, False)
    End Sub

    Protected Shadows Sub MsgBox(ByVal Prompt As String, ByVal Style As MsgBoxStyle, ByVal Title As String, ByVal DoPostBack As Boolean)
        ' When no event name is given, the postback target defaults to Button1_Click.
        MsgBox(Prompt, Style, Title, DoPostBack, "Button1_Click")
    End Sub

    ''' <summary>
    ''' Icon flags are ignored for the button choice. For example, YesNo Or Question is
    ''' 4 + 32 = 36, which still maps to confirm.
    ''' </summary>
    Protected Function ConvertVBStyleToJS(ByVal Style As MsgBoxStyle) As String
        Select Case Style
            Case MsgBoxStyle.Question
                Return "prompt"
            Case MsgBoxStyle.OkCancel, MsgBoxStyle.YesNoCancel, MsgBoxStyle.YesNo
                Return "confirm"
        End Select
        ' Masks to the low four bits, which hold the button group, so icon and default-button
        ' flags drop out. For example, OkCancel Or Exclamation is 1 + 48 = 49, and 49 And 15 = 1,
        ' which gives confirm; OKOnly, AbortRetryIgnore and RetryCancel fall through to alert.
        Select Case Style And CType(&HF, MsgBoxStyle)
            Case MsgBoxStyle.OkCancel, MsgBoxStyle.YesNoCancel, MsgBoxStyle.YesNo
                Return "confirm"
            Case Else
                Return "alert"
        End Select
    End Function

    Protected Shadows Sub MsgBox(ByVal Prompt As String, ByVal Style As MsgBoxStyle, ByVal Title As String, ByVal DoPostBack As Boolean, ByVal EventName As String)
        Dim strScript As String, strFormName, strFunc As String
        ' Form.ClientID is read before anything else, so on a page without a server form this
        ' throws NullReferenceException.
        strFormName = Me.Form.ClientID
        'Sanitize Dialog with a script tag, breaks the function, and ampersands will cause the querystring values to jump the track and wreck a postback
        Prompt = Prompt.Replace("&", "")
        ' Backslashes and quotes are escaped and CRLF, CR or LF becomes \n, so the prompt stays one
        ' single-quoted literal. Ampersands are dropped outright.
        Prompt = Prompt.Replace("\", "\\")
        ' Backslashes are doubled before quotes are escaped. In the opposite order, the backslash
        ' added before each quote would itself be doubled, and the quote would close the literal.
        Prompt = Prompt.Replace("'", "\'")
        ' CRLF is replaced before lone CR and LF, so a Windows line break becomes one \n instead
        ' of two.
        Prompt = Prompt.Replace(vbCrLf, "\n")
        Prompt = Prompt.Replace(vbCr, "\n")
        Prompt = Prompt.Replace(vbLf, "\n")
        strFunc = ConvertVBStyleToJS(Style)

        ' For the Prompt It's done with Style YesNo, the script is
        ' document.getElementById('objHiddenResponse').value = confirm('It\'s done'); so the
        ' hidden field holds the user's choice when the form is posted.
        strScript = String.Format("document.getElementById('objHiddenResponse').value = " & strFunc & "('{0}');", Prompt)
        If DoPostBack = True Then
            ' When DoPostBack is set, the event name is written into objHiddenTarget and the form
            ' is submitted at once, which carries both hidden values to the server.
            strScript &= vbCrLf & "document.getElementById('objHiddenTarget').value=""" & EventName & """" & vbCrLf & "document.getElementById('" & strFormName & "').submit();"
        End If
        ' The escaped prompt is used as the key, so two MsgBox calls with the same text in one
        ' request render only the first.
        RunJavaScript(strScript, Prompt)
    End Sub

    ''' <summary>
    ''' Every unhandled page error goes to HandleException with mail enabled and an empty list. It
    ''' is then cleared so that ASP.NET does not go on to show its own error page.
    ''' </summary>
    Protected Overrides Sub OnError(ByVal e As EventArgs)
        Dim ex As Exception = Server.GetLastError()
        Me.HandleException(ex, True, "")
        Server.ClearError()
    End Sub

    Public Function AppSettings(ByVal strKey As String) As String
        Return Config.GetConfigEx(Me.m_strAppConfig, strKey, False)
    End Function

    ''' <summary>
    ''' objGrid is late bound and must have a RenderControl method; inside a derived page, a Control
    ''' argument binds to the more specific Control overload instead. Clear and Buffer drop output
    ''' already queued, the grid's HTML is sent as an Excel attachment, and End stops the page by
    ''' raising the ThreadAbortException that HandleException skips.
    ''' </summary>
    Protected Sub ExportToExcel(ByVal objGrid As Object, ByVal strFileName As String)
        Dim oStringWriter As New System.IO.StringWriter()
        Dim oHtmlTextWriter As New System.Web.UI.HtmlTextWriter(oStringWriter)
        With Response
            .Clear()
            .Buffer = True
            .ContentType = "application/vnd.ms-excel"

            Me.EnableViewState = False

            .AppendHeader("Content-Disposition", "attachment;filename=" & strFileName)
            .Charset = ""
            objGrid.RenderControl(oHtmlTextWriter)
            .Write(oStringWriter.ToString)
            .End()
        End With
    End Sub

#Region "Shared Methods"
    <Obsolete("Deprecated: Use Public Sub ExportToExcel without the HttpResponse parameter or Melsabex.Library.Utility.ExportToExcel instead.")> Public Shared Sub ExportToExcel(ByVal dstDataset As DataSet, ByVal response As System.Web.HttpResponse, ByVal strFileName As String)
        Utility.ExportToExcel(dstDataset, response, strFileName)
    End Sub

    <Obsolete("Deprecated: Use Public Sub ExportToExcel without the HttpResponse parameter or Melsabex.Library.Utility.ExportToExcel instead.")> Public Shared Sub ExportToExcel(ByVal objData As Object, ByVal response As System.Web.HttpResponse, ByVal strFileName As String)
        Utility.ExportToExcel(objData, response, strFileName)
    End Sub

    Public Shared Sub ExportToExcel(ByVal ctrl As System.Web.UI.Control, ByVal htrResponse As System.Web.HttpResponse, ByVal strFileName As String)
        Utility.ExportToExcel(ctrl, htrResponse, strFileName)
    End Sub
#End Region
    Public Sub ExportToExcel(ByVal ctrl As System.Web.UI.Control, ByVal strFileName As String)
        Utility.ExportToExcel(ctrl, Me.Response, strFileName)
    End Sub

    ''' <summary>
    ''' ResolveClientUrl turns an app-relative path such as ~/Report.aspx into one the browser can
    ''' use, and window.open then opens it in the window named by strTarget.
    ''' </summary>
    Public Sub Redirect(ByVal strTargetURL As String, ByVal strTarget As String)
        strTargetURL = Me.ResolveClientUrl(strTargetURL)
        RegisterStartupScript("Redirect", String.Format("window.open(""{0}"", ""{1}"");", strTargetURL, strTarget), True)
    End Sub
End Class
