Imports System.ComponentModel
Imports System.IO
Imports System.Web.Services
Imports Melsabex.Library

''' <summary>
''' Web service that takes an uploaded scanner data set and writes each supplied file into a
''' configured directory. All of its settings come from the configuration section named in
''' m_strAppConfig.
''' </summary>
<ToolboxItem(False)> _
Public Class CasperWebService : Inherits WebService

    ''' <summary>
    ''' Configuration section name passed to every Config lookup in this class. The properties and
    ''' directory helpers read through it on each access and keep no copy of the values.
    ''' </summary>
    Private m_strAppConfig As String = "MELSABEX/Melsabex.CasperWS"
    Public Const SCANDATA_HEADER_TABLE As String = "HEADER_DATA"
    Public Const SCANDATA_DETAIL_TABLE As String = "DETAIL_DATA"

    ''' <summary>
    ''' Each settings property reads its value afresh from the section in m_strAppConfig every time
    ''' it is called.
    ''' </summary>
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
    ''' The overridable table names default to the public constants. AddHeaderToParams reads the
    ''' constant directly, so overriding these properties only affects callers that use the
    ''' properties.
    ''' </summary>
    Protected Overridable ReadOnly Property ScanDataHeaderTableName() As String
        Get
            Return SCANDATA_HEADER_TABLE
        End Get
    End Property

    Protected Overridable ReadOnly Property ScanDataDetailTableName() As String
        Get
            Return SCANDATA_DETAIL_TABLE
        End Get
    End Property

    Protected Function AppSettings(ByVal strKey As String) As String
        Return Config.GetConfigEx(m_strAppConfig, strKey, False)
    End Function

    Public Overridable Sub AddHeaderToParams(ByRef dstScanData As DataSet, ByRef htbParams As Hashtable)
        Dim drHeader As DataRow = dstScanData.Tables(SCANDATA_HEADER_TABLE).Rows(0)
        With htbParams
            .Add("@DeviceName", drHeader.Item("DeviceName"))
            .Add("@DeviceID", drHeader.Item("DeviceID"))
            .Add("@AppVersion", drHeader.Item("AppVersion"))
            .Add("@TZOffset", drHeader.Item("TZOffset"))
            .Add("@EventTypeID", drHeader.Item("EventTypeID"))
            .Add("@EventDate", drHeader.Item("EventDate"))
            .Add("@CommunicationTypeID", drHeader.Item("CommunicationTypeID"))
            .Add("@CasperFileName", drHeader.Item("CasperFileName"))
            .Add("@ScannerProfileID", drHeader.Item("ScannerProfileID"))
            .Add("@LocationID", drHeader.Item("LocationID"))
            .Add("@Inspector1", drHeader.Item("Operator"))
            .Add("@WorkDate", drHeader.Item("WorkDate"))
            .Add("@Shift", drHeader.Item("Shift"))
        End With
    End Sub

    ''' <summary>
    ''' Returns the configured upload directory with all trailing backslashes removed, so
    ''' "D:\Upload\" becomes "D:\Upload". Callers can then append a separator and a file name
    ''' without getting a doubled backslash.
    ''' </summary>
    Public Function GetDataFileDirectory() As String
        Dim strFileDir As String = Config.GetConfigEx(m_strAppConfig, "DataFileDirectory", False)

        ' Remove the a trailing "\"
        strFileDir = strFileDir.TrimEnd("\"c)

        ' Create the data directory if it doesn't exist
        If Not Directory.Exists(strFileDir) Then
            ' A missing directory is created and the creation is reported through HandleException
            ' with mail requested. No exception reaches the caller, and the new path is returned
            ' as usual.
            Directory.CreateDirectory(strFileDir)
            Dim ex As System.Exception
            ex = New DirectoryNotFoundException("CasperWS created directory " & strFileDir & " to store uploaded data files")
            Me.HandleException(ex, True, "")
        End If

        Return strFileDir
    End Function

    ''' <summary>
    ''' Same steps as GetDataFileDirectory, applied to the BadFileDirectory setting;
    ''' ForwardScannerData does not call it.
    ''' </summary>
    Public Function GetBadFileDirectory() As String
        Dim strFileDir As String = Config.GetConfigEx(m_strAppConfig, "BadFileDirectory", False)

        ' Remove the a trailing "\"
        strFileDir = strFileDir.TrimEnd("\"c)

        ' Create the data directory if it doesn't exist
        If Not Directory.Exists(strFileDir) Then
            Directory.CreateDirectory(strFileDir)
            Dim ex As System.Exception
            ex = New DirectoryNotFoundException("CasperWS created directory " & strFileDir & " to store bad files")
            Me.HandleException(ex, True, "")
        End If

        Return strFileDir
    End Function

    ''' <summary>
    ''' Writes each row of the first table as a file, using fdFileName for the name and fdContent
    ''' for the text. The operation is all or nothing: any failure deletes every file created by
    ''' this call and returns False. The Boolean result is returned as the String "True" or "False".
    ''' </summary>
    <WebMethod()> _
    Public Overridable Function ForwardScannerData(ByVal dstScannerData As DataSet) As String
        Dim blnSuccess As Boolean = False
        Dim dfdDataFileDir As String
        Dim dfcDataFileContents As DataTable
        Dim dfrDataFileRow As DataRow
        Dim srdStreamReader As StreamReader
        Dim swrStreamWriter As StreamWriter
        Dim strDataFilePath As String = Nothing
        Dim strDataFileName As String
        Dim strFileWithOutExt As String
        Dim strFileExt As String
        Dim intDupCount As Integer
        Dim lstWrittenFiles As New System.Collections.Generic.List(Of String)

        Try
            dfdDataFileDir = GetDataFileDirectory()
            For Each dfrDataFileRow In dstScannerData.Tables(0).Rows
                'Write the contents of the data file to the Casper file
                strFileWithOutExt = Path.GetFileNameWithoutExtension(dfrDataFileRow("fdFileName").ToString)
                strFileExt = Path.GetExtension(dfrDataFileRow("fdFileName").ToString)
                ' Collision naming: if scan.txt exists, scan(1).txt is tried, then scan(2).txt,
                ' until a free name is found, so existing files are never overwritten.
                intDupCount = 0
                strDataFileName = String.Format("{0}{1}", strFileWithOutExt, strFileExt)
                strDataFilePath = dfdDataFileDir & System.IO.Path.DirectorySeparatorChar & strDataFileName
                While File.Exists(strDataFilePath)
                    intDupCount += 1
                    strDataFileName = String.Format("{0}({1}){2}", strFileWithOutExt, intDupCount, strFileExt)
                    strDataFilePath = dfdDataFileDir & System.IO.Path.DirectorySeparatorChar & strDataFileName
                End While
                ' The path is recorded before the file is created, so a file left half-written by
                ' a failing write is removed by the cleanup too.
                lstWrittenFiles.Add(strDataFilePath)
                Using objWriter As TextWriter = File.CreateText(strDataFilePath)
                    objWriter.Write(dfrDataFileRow("fdContent"))
                    objWriter.Close()
                End Using
            Next

            blnSuccess = True
        Catch ex As System.Exception
            ' The error is reported first, then the files written for earlier rows of this call
            ' are deleted.
            HandleException(ex, True, "")
            Try
                For Each strWrittenFile As String In lstWrittenFiles
                    If File.Exists(strWrittenFile) Then
                        File.Delete(strWrittenFile)
                    End If
                Next
            Catch ex1 As System.Exception
                ' A failure while deleting is also reported, and the loop stops, leaving any
                ' remaining files in place.
                HandleException(ex1, True, "")
            Finally
                blnSuccess = False
            End Try
        End Try
        Return blnSuccess
    End Function

End Class
