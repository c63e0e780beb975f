' Builds a detailed error report for an exception and its InnerException chain and sends it to
' several places. Both Log overloads gather each exception's message, Data entries and stack
' trace. They add request details (from a Page or an HttpRequest) and assembly information, append
' the result to a daily file, optionally e-mail it through the base class, and hand it to
' SessionException.LogException. The exception is stored at construction and consumed by the first
' Log call. Any failure inside Log goes to the Windows Application event log instead of to the
' caller.
Imports System.Text
Imports System.IO
Imports Melsabex.EnterpriseOptions.DA
Imports MelsabexLibrary = Melsabex.Library

''' <summary>
''' Handles Enterprise error grabbing. It inherits from MelsabexLibrary.SysError and it overrides the Log method to log the error into the Enterprise tables.
''' </summary>
Public Class SysError
    Inherits MelsabexLibrary.SysError

    ''' <summary>
    ''' Walked down to Nothing by Log; a second Log call on the same instance finds Nothing and adds
    ''' no exception text.
    ''' </summary>
    Private m_objException As Exception

    Sub New(ByRef objException As Exception)

        MyBase.New(objException)

        m_objException = objException

    End Sub

    Public Overloads Sub Log(ByVal strApplicationCode As String _
                   , Optional ByVal strLoginName As String = "" _
                   , Optional ByVal objPage As Web.UI.Page = Nothing _
                   , Optional ByVal strLogPath As String = "" _
                   , Optional ByVal strNotificationList As String = "" _
                   , Optional ByVal blnSendMail As Boolean = False _
                   , Optional ByVal strSessionID As String = "")
        ''' <summary>
        ''' Records an exception information in the Eneterprise Database.
        ''' </summary>
        ''' <param name="strApplicationCode">Application Code. This value must exist in tblApplications table.</param>
        ''' <param name="strLoginName">Login of the user executing the application.</param>
        ''' <param name="objPage">Page that represent the information about the user's request.</param>
        ''' <param name="strLogPath">Folder of the log file. When empty, the configured path or a Log folder in the current directory is used.</param>
        ''' <param name="strNotificationList">Recipients of the error e-mail.</param>
        ''' <param name="blnSendMail">True to e-mail the error to the notification list.</param>
        ''' <param name="strSessionID">ID of the user's session.</param>        
        ''' <remarks></remarks>

        Dim dtmError As Date = Now()
        Dim sbException As StringBuilder = New StringBuilder("")
        Dim sbRequestData As StringBuilder = New StringBuilder("")
        Dim strScreenWidth As String = ""
        Dim strIP As String
        Dim strHTTPUserAgent As String
        Dim strUrl As String
        Dim strReferer As String

        Try

            ' An explicit folder wins, then the ErrorLogPath setting, then a Log folder under the
            ' current directory.
            If strLogPath = "" Then strLogPath = MelsabexLibrary.Config.GetConfig("MELSABEX/Melsabex.Enterprise", "ErrorLogPath", True)

            ' Avoids a doubled separator: "C:\App" gives "C:\App\Log" and "C:\" gives "C:\Log".
            If strLogPath = "" Then strLogPath = Environment.CurrentDirectory & IIf(Environment.CurrentDirectory.EndsWith("\"), "Log", "\Log")

            If Not Directory.Exists(strLogPath) Then Directory.CreateDirectory(strLogPath)

            ' One file per calendar day, named from the error time as yyyyMMdd.log, so every error
            ' of that day is appended to the same file.
            strLogPath += "\" & Format(dtmError, "yyyyMMdd") & ".log"

            ' Exceptions are written outermost first; each block lists the message, every Data
            ' entry as key: value, and the stack trace.
            While m_objException IsNot Nothing

                With sbException
                    .AppendFormat("Err Msg: {0}{1}", Environment.NewLine, m_objException.Message)
                    .AppendLine()

                    For Each objData As DictionaryEntry In m_objException.Data
                        .AppendLine(String.Format("{0}: {1}", objData.Key, objData.Value))
                    Next

                    .AppendLine(m_objException.StackTrace)

                End With

                m_objException = m_objException.InnerException

            End While

            If Not String.IsNullOrEmpty(strLoginName) Then sbRequestData.AppendLine(String.Format("Login Name: {0}", strLoginName))

            If objPage IsNot Nothing Then

                ' Get information about the request: URL, Browser type, etc.
                Dim sbForm As StringBuilder = New StringBuilder("")

                ' Form fields are copied except null keys and __VIEWSTATE; any key containing
                ' "password" in any case is written with a mask instead of its value.
                For Each strKey As Object In objPage.Request.Form

                    If IsNothing(strKey) OrElse strKey.ToString = "__VIEWSTATE" Then Continue For

                    If strKey.ToString.IndexOf("password", StringComparison.OrdinalIgnoreCase) >= 0 Then
                        sbForm.AppendLine(String.Format("{0}: {1}", strKey.ToString, "********"))
                        Continue For
                    End If

                    sbForm.AppendLine(String.Format("{0}: {1}", strKey.ToString, objPage.Request.Form(strKey.ToString)))

                Next

                Dim objRequest As Web.HttpRequest = objPage.Request
                Dim strProtocol As String

                If Not objRequest Is Nothing Then

                    With objPage.Request.Cookies

                        ' The cookie's value is passed on to SessionException as the screen width;
                        ' it stays empty when the cookie is absent.
                        If Not IsNothing(.Item("MelsabexScreenResolution")) Then strScreenWidth = .Item("MelsabexScreenResolution").Value

                    End With

                    With objRequest.ServerVariables

                        strIP = .Item("REMOTE_ADDR")
                        strHTTPUserAgent = .Item("HTTP_USER_AGENT")
                        strProtocol = .Item("SERVER_PROTOCOL")
                        ' Host, path and query string are joined, adding "?" only when there is a
                        ' query: "host", "/a.aspx" and "id=1" give "host/a.aspx?id=1".
                        strUrl = .Item("SERVER_NAME") & .Item("URL") & IIf(.Item("QUERY_STRING") = "", "", "?" & .Item("QUERY_STRING"))
                        strReferer = Trim$(.Item("HTTP_REFERER")).Replace("http://", "").Replace("https://", "").Replace("www.", "")

                    End With

                    With sbRequestData
                        .AppendLine(String.Format("User's IP: {0}", strIP))
                        .AppendLine(String.Format("User's Browser: {0}", strHTTPUserAgent))
                        .AppendLine(String.Format("Protocol: {0}", strProtocol))
                        .AppendLine(String.Format("URL: {0}", strUrl))
                        .AppendLine(String.Format("Referer: {0}", strReferer))
                    End With

                End If

                ' Page layout: login and request lines, then the exception text, then the form
                ' fields.
                sbRequestData.AppendLine()
                sbRequestData.AppendLine(sbException.ToString)
                sbRequestData.AppendLine()
                sbRequestData.AppendLine()

                sbRequestData.AppendLine(String.Format("Form Contents: {0}{1}", Environment.NewLine, sbForm.ToString))
                sbRequestData.AppendLine()

            Else

                ' Without a page only the login line, if any, precedes the exception text, and the
                ' request values passed to SessionException stay Nothing.
                sbRequestData.AppendLine(sbException.ToString)
                sbRequestData.AppendLine()

            End If

            ' Assembly information closes the report in both branches.
            sbRequestData.AppendLine(MelsabexLibrary.ReflectionUtility.GetAppDomainAssemblyInformation)

            Try
                ' Opened in append mode, creating the file if needed, so earlier entries of the
                ' day are kept.
                Dim sw As New StreamWriter(strLogPath, True)

                Try

                    ' Each entry starts with a banner holding the error time on a 12-hour clock.
                    sw.WriteLine("********************************* " & Format(dtmError, "MM/dd/yyyy hh:mm:ss tt") & " *********************************************************")
                    sw.WriteLine(sbRequestData.ToString)

                    sw.Close()

                Finally
                    If Not sw Is Nothing Then sw.Dispose()

                End Try
            Catch exFile As IOException
                ' A file failure does not stop the method; the reason is added to the report so
                ' the e-mail and session log still carry it.
                sbRequestData.AppendLine("Log file not written: " & exFile.Message)
            Catch exFile As UnauthorizedAccessException
                sbRequestData.AppendLine("Log file not written: " & exFile.Message)
            End Try

            If blnSendMail Then
                ' Mail goes to strNotificationList through the base class only when requested.
                MyBase.Email(strNotificationList, sbRequestData.ToString)
            End If

            ' Runs even when the file write failed with an I/O or access error, and receives the
            ' full report plus the request details gathered above.
            SessionException.LogException(strSessionID, sbRequestData.ToString(), strReferer, strIP, strLoginName, strHTTPUserAgent, strUrl, strScreenWidth)

        Catch ex As Exception

            Try
                ' The event source is named after the runtime type and created under the
                ' Application log on first use; if even this fails, the error is dropped.
                If Not EventLog.SourceExists(Me.GetType.FullName) Then EventLog.CreateEventSource(Me.GetType.FullName, "Application")

                EventLog.WriteEntry(Me.GetType.FullName, "Method: Log()" & Environment.NewLine & "Error Message: " & ex.Message, EventLogEntryType.Error)
            Catch exEventLog As Exception
                ' The event log is not available to this process; the caller is not interrupted.
            End Try

        End Try

    End Sub

    ''' <summary>
    ''' Same flow as the Page overload, driven by a bare HttpRequest: there are no form fields,
    ''' cookie or login.
    ''' </summary>
    Public Overloads Sub Log(ByVal strApplicationCode As String _
                   , ByVal objRequest As Web.HttpRequest _
                   , Optional ByVal strLogPath As String = "" _
                   , Optional ByVal strNotificationList As String = "" _
                   , Optional ByVal blnSendMail As Boolean = False _
                   , Optional ByVal strSessionID As String = "")
        ''' <summary>
        ''' Records an exception information in the Eneterprise Database.
        ''' </summary>
        ''' <param name="strApplicationCode">Application Code. This value must exist in tblApplications table.</param>
        ''' <param name="objRequest">Request object representing the information about the user's request.</param>
        ''' <param name="strLogPath">Folder of the log file. When empty, the configured path or a Log folder in the current directory is used.</param>
        ''' <param name="strNotificationList">Recipients of the error e-mail.</param>
        ''' <param name="blnSendMail">True to e-mail the error to the notification list.</param>
        ''' <param name="strSessionID">ID of the user's session.</param>
        ''' <remarks></remarks>
        Dim dtmError As Date = Now()
        Dim sbException As StringBuilder = New StringBuilder("")
        Dim sbRequestData As StringBuilder = New StringBuilder("")
        Dim strIP As String
        Dim strHTTPUserAgent As String
        Dim strUrl As String
        Dim strReferer As String

        Try

            If strLogPath = "" Then strLogPath = MelsabexLibrary.Config.GetConfig("MELSABEX/Melsabex.Enterprise", "ErrorLogPath", True)

            If strLogPath = "" Then strLogPath = Environment.CurrentDirectory & IIf(Environment.CurrentDirectory.EndsWith("\"), "Log", "\Log")

            If Not Directory.Exists(strLogPath) Then Directory.CreateDirectory(strLogPath)

            ' Same yyyyMMdd daily file name as the other overload, built with a composite format.
            strLogPath = String.Format("{0}\{1:yyyyMMdd}.log", strLogPath, dtmError)

            ' Consumes m_objException just as the other overload does; here a blank line follows
            ' each exception block.
            While Not IsNothing(m_objException)

                With sbException
                    .AppendFormat("Err Msg: {0}{1}", Environment.NewLine, m_objException.Message)
                    .AppendLine()

                    For Each objData As DictionaryEntry In m_objException.Data

                        .AppendLine(String.Format("{0}: {1}", objData.Key, objData.Value))

                    Next

                    .AppendLine(m_objException.StackTrace)
                    .AppendLine()

                End With

                m_objException = m_objException.InnerException

            End While

            ' When objRequest is Nothing, IP, browser, URL and referer stay Nothing and reach
            ' SessionException that way.
            If objRequest IsNot Nothing Then

                ' Get information about the request: URL, Browser type, etc.
                Dim strProtocol As String

                With objRequest.ServerVariables

                    strIP = .Item("REMOTE_ADDR")
                    strHTTPUserAgent = .Item("HTTP_USER_AGENT")
                    strProtocol = .Item("SERVER_PROTOCOL")
                    strUrl = .Item("SERVER_NAME") & .Item("URL") & IIf(.Item("QUERY_STRING") = "", "", "?" & .Item("QUERY_STRING"))
                    strReferer = Trim$(.Item("HTTP_REFERER")).Replace("http://", "").Replace("https://", "").Replace("www.", "")

                End With

                ' Blank lines split the client details from the location details.
                With sbRequestData
                    .AppendLine("User's IP: " & strIP)
                    .AppendLine("User's Browser: " & strHTTPUserAgent)
                    .AppendLine()
                    .AppendLine("Protocol: " & strProtocol)
                    .AppendLine("URL: " & strUrl)
                    .AppendLine("Referer: " & strReferer)
                    .AppendLine()

                End With

            End If

            ' The exception text always follows the request lines, and there is no form section.
            sbRequestData.AppendLine(sbException.ToString)
            sbRequestData.AppendLine(MelsabexLibrary.ReflectionUtility.GetAppDomainAssemblyInformation)

            Try
                ' Appends to the day's file exactly as the other overload does.
                Dim sw As New StreamWriter(strLogPath, True)

                Try

                    sw.WriteLine("********************************* " & Format(dtmError, "MM/dd/yyyy hh:mm:ss tt") & " *********************************************************")
                    sw.WriteLine(sbRequestData.ToString & Environment.NewLine)

                    sw.Close()

                Finally

                    If Not sw Is Nothing Then sw.Dispose()

                End Try
            Catch exFile As IOException
                ' As above, the failure reason travels on in the report instead of stopping the
                ' method.
                sbRequestData.AppendLine("Log file not written: " & exFile.Message)
            Catch exFile As UnauthorizedAccessException
                sbRequestData.AppendLine("Log file not written: " & exFile.Message)
            End Try

            If blnSendMail Then
                MyBase.Email(strNotificationList, sbRequestData.ToString)
            End If

            ' Login and screen width are passed as empty strings because this overload gathers
            ' neither.
            SessionException.LogException(strSessionID, sbRequestData.ToString(), strReferer, strIP, "", strHTTPUserAgent, strUrl, "")

        Catch ex As Exception

            Try
                ' Same fallback as the Page overload: failures are written to the event log, not
                ' raised to the caller.
                If Not EventLog.SourceExists(Me.GetType.FullName) Then EventLog.CreateEventSource(Me.GetType.FullName, "Application")

                EventLog.WriteEntry(Me.GetType.FullName, "Method: Log()" & Environment.NewLine & "Error Message: " & ex.Message, EventLogEntryType.Error)
            Catch exEventLog As Exception
                ' The event log is not available to this process; the caller is not interrupted.
            End Try

        End Try

    End Sub

End Class
