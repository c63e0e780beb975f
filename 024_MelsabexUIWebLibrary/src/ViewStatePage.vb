Imports System
Imports System.IO
Imports System.Web.UI
Imports Melsabex.Library

''' -----------------------------------------------------------------------------
''' <summary>
''' Page class that saves/retrieves the ViewState to a physical file in order to
''' avoid the 'Security error' when too many controls are loaded in a single
''' page. The specific error is:
'''  [ViewState is invalid for this page and might be corrupted]
''' </summary>
''' -----------------------------------------------------------------------------
Public Class ViewStatePage
    Inherits System.Web.UI.Page

    Private Const SESSION_KEY As String = "ViewStateFileNameArray"
    Private Const FLAG_HIDDEN_ELEMENT As String = "__VIEWSTATE_TO_FILE_FLAG_"
    Private Const FILE_HIDDEN_ELEMENT As String = "__VIEWSTATE_FILE_"
    Private Const FILE_PATH_APP_KEY As String = "__ViewStateFilePath__"
    Private Const FILE_GUID_QUERY_STRING_KEY As String = "__VSFGUID__"
    Private m_strViewStateFileName As String
    Private m_blnPersistFlagEvaluated As Boolean
    Private m_blnPersistViewStateToFile As Boolean
    Private m_strViewStateFilePath As String

    Protected Property PersistViewStateToFile() As Boolean
        Get
            Try
                'If this is a postback check if we have placed a hidden field in the page to
                'indicate that this page viewstate is persisted in a file.
                If Not m_blnPersistFlagEvaluated Then
                    If Me.Page.IsPostBack Then
                        m_blnPersistViewStateToFile = False

                        m_blnPersistFlagEvaluated = True
                        If Not IsNothing(Request.Form(ViewStatePage.FLAG_HIDDEN_ELEMENT)) Then
                            m_blnPersistViewStateToFile = True
                            m_blnPersistViewStateToFile = CType(Request.Form(ViewStatePage.FLAG_HIDDEN_ELEMENT) + String.Empty, Boolean)
                        End If
                    End If
                End If

            Catch ex As Exception
                m_blnPersistViewStateToFile = False
            End Try

            Return m_blnPersistViewStateToFile
        End Get
        Set(ByVal Value As Boolean)
            m_blnPersistViewStateToFile = Value
        End Set
    End Property

    Protected Overrides Sub SavePageStateToPersistenceMedium(ByVal objViewStateBag As Object)
        Dim objWriter As StreamWriter

        Try
            If Me.PersistViewStateToFile Then
                If Me.ViewStateFullFileName Is Nothing Or Me.ViewStateFullFileName = "" Then
                    MyBase.SavePageStateToPersistenceMedium(objViewStateBag)
                Else
                    'Serialize ViewState to the generated physical file
                    objWriter = New StreamWriter(Me.ViewStateFullFileName)

                    Dim objFomatter As LosFormatter = New LosFormatter

                    objFomatter.Serialize(objWriter, objViewStateBag)

                    'Write FileName to hidden input...
                    Me.ClientScript.RegisterHiddenField(ViewStatePage.FILE_HIDDEN_ELEMENT, m_strViewStateFileName.Substring(m_strViewStateFileName.LastIndexOf("\") + 1))
                End If
            Else
                MyBase.SavePageStateToPersistenceMedium(objViewStateBag)
            End If

            'Set flag in hidden input to indicate if the ViewState was saved to a file...
            Me.ClientScript.RegisterHiddenField(ViewStatePage.FLAG_HIDDEN_ELEMENT, CStr(CInt(Me.PersistViewStateToFile)))
        Catch ex As Exception
            Me.PersistViewStateToFile = False
            Me.ClientScript.RegisterHiddenField(ViewStatePage.FLAG_HIDDEN_ELEMENT, CStr(CInt(Me.PersistViewStateToFile)))
            MyBase.SavePageStateToPersistenceMedium(objViewStateBag)
        Finally
            If Not objWriter Is Nothing Then objWriter.Close()
        End Try
    End Sub

    Protected Overrides Function LoadPageStateFromPersistenceMedium() As Object
        Dim objReader As StreamReader

        Try
            If Me.PersistViewStateToFile Then
                objReader = New StreamReader(Me.ViewStateFullFileName)

                Dim objFomatter As LosFormatter = New LosFormatter
                Return objFomatter.Deserialize(objReader.ReadToEnd)
            Else
                Return MyBase.LoadPageStateFromPersistenceMedium
            End If
        Finally
            If Not objReader Is Nothing Then objReader.Close()
        End Try
    End Function

    Protected Overridable ReadOnly Property ViewStateFileName() As String
        Get
            If Me.PersistViewStateToFile AndAlso m_strViewStateFileName = String.Empty Then
                If Not Me.Page.IsPostBack Then
                    Dim viewStateFilePath As String = Config.AppSettingsEx("ViewStateFilePath", False)
                    viewStateFilePath = IIf(viewStateFilePath.EndsWith("\"), viewStateFilePath, viewStateFilePath & "\")
                    If Not Directory.Exists(viewStateFilePath) Then Directory.CreateDirectory(viewStateFilePath)

                    'Generate ViewState file name only if we are not in a postback...
                    m_strViewStateFileName = "{0}_{1}.txt"
                    m_strViewStateFileName = String.Format(m_strViewStateFileName, _
                                                           System.Guid.NewGuid().ToString("N"), _
                                                           Me.GetType.Name)

                    'Save file name to session for later deletion...
                    Dim objFilesArray As ArrayList = Session(ViewStatePage.SESSION_KEY)

                    If objFilesArray Is Nothing Then
                        objFilesArray = New ArrayList
                        Session(ViewStatePage.SESSION_KEY) = objFilesArray
                    End If

                    objFilesArray.Add(viewStateFilePath & m_strViewStateFileName)
                Else
                    'Get file name from hidden input when we are in postbacks...
                    Dim postedFileName As String = Request.Form(ViewStatePage.FILE_HIDDEN_ELEMENT)
                    If String.IsNullOrEmpty(postedFileName) _
                        OrElse postedFileName.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 _
                        OrElse postedFileName = "." OrElse postedFileName = ".." _
                        OrElse Path.GetFileName(postedFileName) <> postedFileName Then
                        Throw New System.Web.HttpException(400, "Invalid view state file name.")
                    End If
                    m_strViewStateFileName = postedFileName
                End If
            End If
            Return m_strViewStateFileName
        End Get
    End Property

    Public Shared Sub DeleteViewStateFilesOlderThanNDays(ByVal Days As Integer)
        Dim viewStateFilePath As String = Config.AppSettingsEx("ViewStateFilePath", False)
        Dim dirInfo As DirectoryInfo = New DirectoryInfo(viewStateFilePath)
        Dim strMsg As String = vbNullString

        Try
            Dim fileInfo As FileInfo

            For Each fileInfo In dirInfo.GetFiles
                'If ViewState is at least the given number of days old kill it...
                If fileInfo.CreationTime < DateTime.Now.AddDays(-Days) Then
                    Try
                        fileInfo.Delete()
                    Catch ex As Exception
                        strMsg &= ex.Message & vbCrLf & vbCrLf
                    End Try
                End If
            Next
        Catch ex As Exception
        End Try

        If strMsg <> "" Then Throw New Exception(strMsg)
    End Sub

    Public Shared Sub DeleteViewStateFilesBySession(ByVal objSession As System.Web.SessionState.HttpSessionState)
        Dim objFilesArray As ArrayList = objSession(ViewStatePage.SESSION_KEY)
        Dim strFileName As String
        Dim strMsg As String = vbNullString

        If Not objFilesArray Is Nothing Then
            For i As Integer = 0 To objFilesArray.Count - 1
                Try
                    strFileName = objFilesArray(i)

                    File.Delete(strFileName)
                Catch ex As Exception
                    strMsg &= ex.Message & vbCrLf & vbCrLf
                End Try
            Next

            If strMsg <> "" Then Throw New Exception(strMsg)
        End If
    End Sub

    Protected Overridable ReadOnly Property ViewStateFullFileName() As String
        Get
            Return Me.ViewStateFilePath & Me.ViewStateFileName
        End Get
    End Property

    Public Shared ReadOnly Property ViewStateFileGuidKey() As String
        Get
            Return ViewStatePage.FILE_GUID_QUERY_STRING_KEY
        End Get
    End Property

    Protected Overridable ReadOnly Property ViewStateFilePath() As String
        Get
            If Me.PersistViewStateToFile Then
                If m_strViewStateFilePath = String.Empty Then
                    'First check if the file path is stored in the global applicaiton object.
                    m_strViewStateFilePath = Application(ViewStatePage.FILE_PATH_APP_KEY)

                    If m_strViewStateFilePath = String.Empty Then
                        'WARNING: Directory must have write permissions for 'NETWORK SERVICE' windows user and read/write permissions for
                        'the AppPool identity.
                        m_strViewStateFilePath = Config.AppSettingsEx("ViewStateFilePath", False)
                        m_strViewStateFilePath = IIf(m_strViewStateFilePath.EndsWith("\"), m_strViewStateFilePath, m_strViewStateFilePath & "\")

                        'Save the path name at the application level...
                        Application(ViewStatePage.FILE_PATH_APP_KEY) = m_strViewStateFilePath

                        If Not Directory.Exists(m_strViewStateFilePath) Then Directory.CreateDirectory(m_strViewStateFilePath)
                    End If
                End If
                Return m_strViewStateFilePath
            Else
                Return String.Empty
            End If
        End Get
    End Property

End Class
