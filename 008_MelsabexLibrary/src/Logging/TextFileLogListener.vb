Imports System.IO
Imports System.Threading

Namespace Logging
Public Class TextFileLogListener
    Implements ILogListener


    Private m_objDirectory As DirectoryInfo
    Private m_objInterval As TimeSpan
    Private m_strFilePrefix As String
    Private m_strFileExtension As String
    Private m_strCurrentLog As String
    Private m_dtmNextChange As Date
    ''' <summary>
    ''' This lock is Shared, so writes from every instance, whatever directory they use, go through
    ''' one lock. It also guards each instance's rollover fields.
    ''' </summary>
    Private Shared m_objLogFileLock As Object = New Object

    Public Sub New(ByVal strDirectory As String, _
                   ByVal objInterval As TimeSpan, _
                   Optional ByVal strFilePrefix As String = "", _
                   Optional ByVal strFileExtension As String = "txt")
        Me.New(strDirectory, objInterval, strFilePrefix, strFileExtension, Date.MinValue)
    End Sub

    Public Sub New(ByVal strDirectory As String, _
                   ByVal objInterval As TimeSpan, _
                   ByVal strFilePrefix As String, _
                   ByVal strFileExtension As String, _
                   ByVal dtmForceStart As Date)
        m_objDirectory = New DirectoryInfo(strDirectory)
        m_objInterval = objInterval
        m_strFilePrefix = strFilePrefix
        m_strFileExtension = strFileExtension

        ' Intervals under one second are rejected before any directory work is done.
        If m_objInterval.TotalSeconds < 1 Then
            Throw New ArgumentException("Interval must be a TimeSpan greater than 1 second")
        End If

        'Create the directory if it doesn't exist
        m_objDirectory.Create()

        ' New Date() equals Date.MinValue, which is what the short constructor passes. That path
        ' scans the existing files to resume the rollover schedule.
        If dtmForceStart = New Date() Then
            'Now, if they don't want to force the start, let's look for the
            'most recent log file to decide what time we roll over
            Dim aryExistingFiles() As FileInfo = m_objDirectory.GetFiles(m_strFilePrefix & "*." & m_strFileExtension)
            m_dtmNextChange = Date.MinValue

            Dim intFile As Integer
            For intFile = 0 To aryExistingFiles.Length - 1
                ' Strips the prefix and the ".extension". With prefix "app" and extension "txt",
                ' "app2009-05-11-18-02-52.txt" loses 3 leading and 4 trailing characters, leaving
                ' the 19-character stamp. Names that are too short or don't parse are skipped.
                Dim strFile As String = aryExistingFiles(intFile).Name.Substring(m_strFilePrefix.Length)
                strFile = strFile.Substring(0, strFile.Length - 1 - m_strFileExtension.Length)
                'At this point strFile should, if we created the file name correctly
                'in the past, be something like: yyyy-MM-dd-HH-mm-ss
                '                             or: 2009-05-11-18-02-52
                '                                 19 characters
                If strFile.Length = "2009-05-11-18-02-52".Length Then
                    Dim aryDateParts() As String = strFile.Split("-"c)
                    If aryDateParts.Length = 6 Then
                        Dim aryDateValues(5) As Integer, i As Integer, blnSuccess As Boolean = True
                        For i = 0 To 5
                            ' A value below zero, such as the -1 fallback, rejects the file.
                            aryDateValues(i) = Utility.SafeParseInteger(aryDateParts(i), -1)
                            If aryDateValues(i) < 0 Then
                                blnSuccess = False
                                Exit For
                            End If
                        Next

                        If blnSuccess Then
                            'We have something we can try to date parse!
                            Try
                                ' Out-of-range parts, such as month 13, make the Date constructor
                                ' throw, and that file is ignored. The newest valid stamp wins.
                                Dim dtmNewChange As New Date(aryDateValues(0), aryDateValues(1), aryDateValues(2), aryDateValues(3), aryDateValues(4), aryDateValues(5))
                                If dtmNewChange > m_dtmNextChange Then
                                    m_dtmNextChange = dtmNewChange
                                End If
                            Catch
                                'Ah well
                            End Try
                        End If
                    End If
                End If
            Next
        Else
            m_dtmNextChange = dtmForceStart
        End If

        ' With no usable file and no forced start, the schedule starts now. A found stamp is the
        ' start of that file's period, not its end, so WriteEntry steps forward from it.
        m_dtmNextChange = If(m_dtmNextChange = Date.MinValue, Date.Now, m_dtmNextChange)
    End Sub

    Public Sub WriteEntry(ByVal objLogEntry As LogEntry) Implements ILogListener.WriteEntry
        Dim dtmNow As Date = Date.Now, blnChanged As Boolean = False
        Dim objStreamWriter As StreamWriter = Nothing
        Monitor.Enter(m_objLogFileLock)
        Try
            ' Steps forward by whole intervals until the boundary lies in the future, so periods
            ' stay aligned to the starting stamp. Newest file 10:00, interval one hour and now
            ' 12:30 give boundaries 11:00, 12:00 and 13:00, so the current period starts at 12:00.
            Do While dtmNow >= m_dtmNextChange
                m_dtmNextChange = m_dtmNextChange.Add(m_objInterval)
                blnChanged = True
            Loop

            If blnChanged OrElse m_strCurrentLog Is Nothing Then
                ' The file is named for its period start, one interval before the next boundary.
                ' The first write names a file even when no boundary has passed, as with a forced
                ' start in the future.
                Dim dtmLog As Date = m_dtmNextChange.Subtract(m_objInterval)
                m_strCurrentLog = Path.Combine(m_objDirectory.FullName, m_strFilePrefix & dtmLog.ToString("yyyy-MM-dd-HH-mm-ss") & "." & m_strFileExtension)
            End If

            Dim strDirectory As String = Path.GetDirectoryName(m_strCurrentLog)

            'Create the directory if it doesn't exist
            If Not (Directory.Exists(strDirectory)) Then
                Directory.CreateDirectory(strDirectory)
            End If

            ' The file is opened and closed for each entry, so nothing stays open between writes
            ' and the next period's file can take over at once.
            objStreamWriter = New StreamWriter(m_strCurrentLog, True) 'True to append text
            objStreamWriter.WriteLine(New String("*"c, 80))
            objStreamWriter.WriteLine("Time: " & Date.Now.ToString)
            With objLogEntry
                objStreamWriter.WriteLine("Application: " & .ApplicationCode)
                objStreamWriter.WriteLine("Entry Type: " & .Type.ToString)
                If .Token IsNot Nothing Then
                    objStreamWriter.WriteLine("Token: " & .Token)
                End If
                objStreamWriter.WriteLine()

                objStreamWriter.WriteLine(.Message)
                objStreamWriter.WriteLine()
            End With
        Finally
            Try
                If objStreamWriter IsNot Nothing Then
                    objStreamWriter.Close()
                End If
            Catch
                ' Don't care if we couldn't close
            End Try
            ' The lock is released only after the writer is closed, so another thread cannot open
            ' the file while it is still held.
            Monitor.Exit(m_objLogFileLock)
        End Try
    End Sub
End Class
End Namespace
