Imports Melsabex.Library

Partial Public Class LIMSUIPublicPage
    Inherits Melsabex.UI.Web.Library.PublicBasePage

    ''' <summary>
    ''' Configuration section for every lookup in this class except ApplicationName, which reads the
    ''' general application settings.
    ''' </summary>
    Private m_strAppConfig As String = "MELSABEX/Melsabex.LIMSWEB"

    ''' <summary>
    ''' Shadows hides the base members, so code that reaches this page through a PublicBasePage
    ''' reference still gets the base values.
    ''' </summary>
    Protected Overridable Shadows ReadOnly Property ApplicationCode() As String
        Get
            Return Config.GetConfigEx(m_strAppConfig, "ApplicationCode", True)
        End Get
    End Property

    Protected Overridable Shadows ReadOnly Property ErrorLogPath() As String
        Get
            Return Config.GetConfigEx(m_strAppConfig, "ErrorLogPath", False)
        End Get
    End Property

    Protected Overridable Shadows ReadOnly Property ErrorNotificationList() As String
        Get
            Return Config.GetConfigEx(m_strAppConfig, "ErrorNotificationList", False)
        End Get
    End Property

    Protected ReadOnly Property ApplicationName() As String
        Get
            Return Config.AppSettings("ApplicationName", False)
        End Get
    End Property

    ''' <summary>
    ''' Builds a VBScript msgbox call. Double quotes become single quotes so they cannot end the
    ''' string, and the literal token "vbCrLf" or any real line break becomes " &amp; vbCrLf &amp;",
    ''' which shows as a line break in the box.
    ''' </summary>
    Protected Overridable Overloads Sub MsgBox(ByVal Prompt As String, ByVal Style As MsgBoxStyle, ByVal Title As String, ByVal DoPostBack As Boolean)
        Dim strFormName = Form.ClientID

        Prompt = Prompt.Replace("""", "'")
        Prompt = Prompt.Replace("vbCrLf", """ & vbCrLf &""")
        ' CRLF pairs are reduced to LF first, so each pair yields one break rather than two.
        Prompt = Prompt.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Replace(vbLf, """ & vbCrLf &""")
        Dim Script As String = "msgbox """ & Prompt & """, " & Style & ",""" & Title & """" & ""
        If DoPostBack = True Then
            Script += vbCrLf & "Button1_Click""" & vbCrLf & strFormName & ".submit()"
        End If
        RunVBScript(Script, Prompt)
    End Sub

    ''' <summary>
    ''' Logs with empty login and session values and uses the class notification list when none is
    ''' passed, then shows the message. The "vbCrLf vbCrLf" tokens in that message become two line
    ''' breaks through MsgBox.
    ''' </summary>
    Protected Sub HandleException(ByRef ex As System.Exception, ByVal SendMail As Boolean, Optional ByVal ErrorNotificationList As String = "")
        Dim er As New Melsabex.EnterpriseOptions.Library.SysError(ex)
        Dim strLoginName As String = ""
        Dim strSessionID As String = ""

        er.Log(ApplicationCode, strLoginName, Me, ErrorLogPath, IIf(String.IsNullOrEmpty(ErrorNotificationList), Me.ErrorNotificationList, ErrorNotificationList), SendMail, strSessionID)
        MsgBox(ex.Message & "vbCrLf vbCrLf If you need help, please contact our Help Desk at 555-555-0100 ext. 100", MsgBoxStyle.Critical, ApplicationCode, False)
    End Sub

End Class
