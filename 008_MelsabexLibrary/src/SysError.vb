Imports System.IO

''' <summary>
''' Use this class to log exceptions to disk, a database and/or send email notifications.
''' </summary>
Public Class SysError

#Region " Data Members "

    Private m_objException As System.Exception

#End Region

#Region " New "

    ''' <summary>
    ''' The exception is kept until Log walks its InnerException chain.
    ''' </summary>
    Public Sub New(ByRef objException As System.Exception)

        m_objException = objException

    End Sub

#End Region

#Region " Functions "

    Public Sub Log( _
    Optional ByVal strLoginName As String = "", _
    Optional ByRef objRequest As System.Web.HttpRequest = Nothing, _
    Optional strLogPath As String = "", _
    Optional ByVal blnSendMail As Boolean = False, _
    Optional ByVal strNotificationList As String = "")

        'Store the time the error occured
        Dim dtmError As DateTime = Now

        'Create a string builder instance to store
        'additional information into
        Dim objExtendedInfo As New System.Text.StringBuilder("")
        Dim objErrorInfo As New System.Text.StringBuilder("")

        ' Any failure while resolving the path or building the text goes to the Application
        ' event log instead, and then no e-mail is sent.
        Try

            'Get the log path from the config file
            If strLogPath = "" Then
                ' The path is resolved in this order: the argument, then the ErrorLogPath
                ' setting, then the fallback below.
                strLogPath = Config.GetConfig("MELSABEX/Melsabex.Enterprise", "ErrorLogPath", True)
            End If

            'If the log path is still empty we will assume
            'that a <appdir>\Log directory should exist for us.
            If strLogPath = "" Then
                ' IIf avoids a doubled backslash, so both C:\App\ and C:\App give C:\App\Log.
                strLogPath = Environment.CurrentDirectory & IIf(Environment.CurrentDirectory.EndsWith("\"), "Log", "\Log")
            End If

            'Make sure the log directory exists....
            If Not Directory.Exists(strLogPath) Then
                Directory.CreateDirectory(strLogPath)
            End If

            'Now create the file name for today
            strLogPath = strLogPath & "\" & Format(dtmError, "yyyyMMdd") & ".log"

            'Loop through all nested exceptions
            Do While Not m_objException Is Nothing

                ' The outer exception is written first, then each inner one. The loop leaves
                ' m_objException as Nothing, so a second Log call on the same instance records
                ' no exception details.
                With objErrorInfo
                    .AppendFormat("Err Msg: {0}", m_objException.Message)
                    .AppendLine()
                    .AppendLine(m_objException.StackTrace)
                    .AppendLine()
                End With

                'Get the next one
                m_objException = m_objException.InnerException

            Loop


            'Now get the rest of the information
            If Not String.IsNullOrEmpty(strLoginName) Then
                With objExtendedInfo
                    .AppendLine(String.Format("Login Name: {0}", strLoginName))
                End With
            End If

            If Not objRequest Is Nothing Then

                'Store information from the current HTTP request context

                Dim objServerVariable As System.Collections.Specialized.NameValueCollection
                ' Missing server variables come back as Nothing. An absent QUERY_STRING
                ' compares equal to "" so no "?" is added, and Trim turns a missing referer
                ' into an empty string before Replace runs.
                objServerVariable = objRequest.ServerVariables

                'User's IP
                'NOTE: If the proxy server is used we'll see the proxy's IP first! The remote_addr will be the proxy IP address.
                objExtendedInfo.AppendLine(String.Format("User's IP: {0}", objServerVariable("REMOTE_ADDR")))

                objExtendedInfo.AppendLine(String.Format("User's Browser: {0}", objServerVariable("HTTP_USER_AGENT")))

                'Protocol
                objExtendedInfo.AppendLine(String.Format("Protocol: {0}", objServerVariable("SERVER_PROTOCOL")))

                'Current URL
                objExtendedInfo.AppendLine(String.Format("URL: {0}{1}{2}", objServerVariable("SERVER_NAME"), objServerVariable("URL"), IIf(objServerVariable("QUERY_STRING") = "", "", "?" & objServerVariable("QUERY_STRING"))))

                'Referring URL 
                objExtendedInfo.AppendLine(String.Format("Referer: {0}", Trim(objServerVariable("HTTP_REFERER")).Replace("http://", "").Replace("https://", "")))

            End If

            ' Final layout is login and request details, then the exception chain, then the
            ' loaded Melsabex assemblies.
            objExtendedInfo.AppendLine(objErrorInfo.ToString)
            objExtendedInfo.AppendLine()
            objExtendedInfo.AppendLine(ReflectionUtility.GetAppDomainAssemblyInformation)

            'Create a new stream, assume we'll open something if it exists 
            Try
                Using sw As StreamWriter = New StreamWriter(strLogPath, True)
                    ' Each entry is appended to the day's file behind a timestamped banner. The
                    ' yyyyMMdd file name starts a new file each calendar day.
                    sw.WriteLine("********************************* " & Format(dtmError, "MM/dd/yyyy hh:mm:ss tt") & " *********************************************************")
                    sw.WriteLine(objExtendedInfo.ToString)
                    sw.Close()
                End Using
            Catch exFile As IOException
                objExtendedInfo.AppendLine("Log file not written: " & exFile.Message)
            Catch exFile As UnauthorizedAccessException
                objExtendedInfo.AppendLine("Log file not written: " & exFile.Message)
            End Try

            'Send Email Notification
            If blnSendMail Then
                ' The e-mail carries the same text as the log entry, and is sent also when the
                ' file could not be written.
                Email(strNotificationList, objExtendedInfo.ToString)
            End If

        Catch ex As Exception

            'Most likely a security violation, write to the Event Log instead

            Try
                'Make sure we have the App's event source 
                If Not EventLog.SourceExists(Me.GetType.FullName) Then
                    ' Creating an event source needs administrative rights.
                    EventLog.CreateEventSource(Me.GetType.FullName, "Application")
                End If

                'Write the error message
                EventLog.WriteEntry(Me.GetType.FullName, "Method: Log()" & vbCrLf & "Error Message: " & ex.Message, EventLogEntryType.Error)
            Catch exEventLog As Exception
                'The Windows event log is not available, so nothing more can be recorded
            End Try

        End Try

    End Sub

#End Region

#Region " Functions "

    Public Sub Email(ByVal strNotificationList As String, ByVal strErrorInfo As String)

        Try

            If strNotificationList = "" Then
                ' Recipients are resolved in this order: the argument, then the
                ' ErrorNotificationList setting, then the fixed address below.
                strNotificationList = Config.GetConfig("MELSABEX/Melsabex.Enterprise", "ErrorNotificationList", True)
            End If

            If strNotificationList = "" Then
                strNotificationList = "ExceptionManager@company.example"
            End If

            ' The message is sent as plain text with high priority. The subject names the
            ' machine, so alerts from several servers can be told apart.
            Melsabex.Library.Email.Send(strNotificationList, _
                                                       "ExceptionManager@company.example", _
                                                       "Exception Notification from " & System.Environment.MachineName, _
                                                       strErrorInfo, _
                                                       "", _
                                                       System.Web.Mail.MailFormat.Text, _
                                                       "", _
                                                       "", _
                                                       System.Web.Mail.MailPriority.High)

        Catch ex As System.Exception

            'Most likely a security violation, write to the Event Log instead

            Try
                'Make sure we have the App's event source 
                If Not EventLog.SourceExists("Melsabex.Library.SysError") Then
                    ' The source name is fixed here, whereas Log uses the runtime type name, so a
                    ' subclass records Log failures under its own source.
                    EventLog.CreateEventSource("Melsabex.Library.SysError", "Application")
                End If

                'Write the error message
                EventLog.WriteEntry("Melsabex.Library.SysError", "Method: Email()" & vbCrLf & "Error Message: " & ex.Message, EventLogEntryType.Error)
            Catch exEventLog As Exception
                'The Windows event log is not available, so nothing more can be recorded
            End Try

        End Try

    End Sub

#End Region

#Region " Public Properties "

    Public ReadOnly Property IsSqlTimeout() As Boolean
        Get

        End Get
    End Property

#End Region

End Class
