Public Class Email
    ''' <summary>
    ''' Sends an e-mail message
    ''' </summary>
    ''' <param name="SendTo">The message's recipient. This value 
    ''' can not contain a semicolon (;) to indicate more than one recipient.</param>
    ''' <param name="From">The message's sender.</param>
    ''' <param name="Subject">The message's subject line.</param>
    ''' <param name="Body">The message's body.</param>
    ''' <param name="Attachments">Semicolon separated list over demand. To send more than
    ''' one attachment are use this parameter. Is empty by default.</param>
    ''' <param name="BodyFormat">Optional. Indicates whether the message's body uses text or 
    ''' HTML format.  Possible values: </param>
    ''' <param name="cc">Optional. A semicolon-delimited list of e-mail addresses to receive 
    ''' copies of the message.</param>
    ''' <param name="bcc">Optional. A semicolon-delimited list of e-mail addresses to receive 
    ''' blind copies of the message.</param>
    ''' <param name="priority">Optional. The message's priority. Possible values: </param>
    ''' <remarks>If the configuration setting MELSABEX/Melsabex.Library/HostEnvironment = "Production" 
    ''' it will not alter the e-mail's subject line nor its body. All other value will be considered 
    ''' not having a Production Environment. In those instances, the e-mail's subject line will be 
    ''' preceded with the name of the environment.  The body of the message will also have a foot 
    ''' note indicating that the information does not reflect Production Data and also indicating
    ''' the originating environment and computer.</remarks>
    Public Shared Sub Send(ByVal SendTo As String, _
                      ByVal From As String, _
                      ByVal Subject As String, _
                      ByVal Body As String, _
                      Optional ByVal Attachments As String = "", _
                      Optional ByVal BodyFormat As System.Web.Mail.MailFormat = Web.Mail.MailFormat.Text, _
                      Optional ByVal Cc As String = "", _
                      Optional ByVal Bcc As String = "", _
                      Optional ByVal Priority As System.Web.Mail.MailPriority = Web.Mail.MailPriority.Normal)
        Dim strAttachments() As String
        Dim intAttachment As Integer
        Dim SMTPServer As String
        Dim HostEnvironment As String

        SMTPServer = Config.GetConfigEx("MELSABEX/Melsabex.Library", "SMTPServer", False)
        HostEnvironment = Config.GetConfigEx("MELSABEX/Melsabex.Library", "HostEnvironment", True)

        If SMTPServer = "" Then
            Throw New Exception("Name of the SMTP server to be used for delivering the E-mail is not found. " & _
                                "Make sure that MELSABEX->Melsabex.Library->SMTPServer setting exists in MACHINE.CONFIG")
        End If

        If Not String.IsNullOrEmpty(HostEnvironment) AndAlso HostEnvironment.ToUpper() <> "PRODUCTION" Then
            Subject = String.Format("[{0}]* {1}", HostEnvironment.ToUpper(), Subject)
            Body = String.Format("{0}{1} *THE CONTENT OF THIS MESSAGE DOES NOT REFLECT PRODUCTION DATA. Originated by the {2} environment on {3}.", _
                                 Body, _
                                 Environment.NewLine, _
                                 HostEnvironment.ToUpper(), _
                                 Environment.MachineName)
        End If

        Dim objMessage As New System.Web.Mail.MailMessage
        With objMessage
            .To = SendTo
            .From = From
            .Subject = Subject
            .Body = Body
            .Cc = Cc
            .Bcc = Bcc
            .Priority = Priority
            .BodyFormat = BodyFormat

            If Attachments <> "" Then
                strAttachments = Attachments.Split(";"c)
                For intAttachment = 0 To UBound(strAttachments)
                    .Attachments.Add(New System.Web.Mail.MailAttachment(Trim(strAttachments(intAttachment))))
                Next
            End If

            Web.Mail.SmtpMail.SmtpServer = SMTPServer
            Web.Mail.SmtpMail.Send(objMessage)
        End With
    End Sub
End Class
