Imports System
Imports System.Reflection
Imports System.Web
Imports System.Web.Services
Imports System.ComponentModel
Imports Melsabex.Library
Imports Melsabex.EnterpriseOptions.Library

''' <summary>
''' Base class for web services, hidden from the designer toolbox; subclasses override
''' ApplicationCode, LogPath and ErrorNotificationList, which HandleException feeds into
''' SysError.Log.
''' </summary>
<ToolboxItem(False)> _
Public Class WebService
    Inherits System.Web.Services.WebService
    Private mstrBasePath As String
    Protected m_objInitializerAssemblyType As Type


    Public Sub New()
        MyBase.New()
    End Sub

    Public ReadOnly Property BasePath() As String
        Get
            ' In VB, comparing a String with Nothing also matches an empty string, so an empty
            ' setting is read again on every access rather than cached.
            If mstrBasePath = Nothing Then
                mstrBasePath = Config.AppSettingsEx("BasePath", True).ToString
            End If

            Return mstrBasePath

        End Get
    End Property

    Public ReadOnly Property SecurityPath() As String
        Get
            ' Read from config on every access, with no caching.
            SecurityPath = Config.GetConfig("MELSABEX/Melsabex.Security", "SecurityPath", False)
        End Get
    End Property


    Protected Overridable ReadOnly Property ApplicationCode() As String
        Get
            ApplicationCode = Nothing 'do not use this one for melsabex web site.
        End Get
    End Property

    Protected Overridable ReadOnly Property LogPath() As String
        Get
            LogPath = Nothing
        End Get
    End Property

    Protected Overridable ReadOnly Property ErrorNotificationList() As String
        Get
            ErrorNotificationList = Nothing
        End Get
    End Property


    Public Sub HandleException(ByRef ex As Exception, ByVal SendMail As Boolean, Optional ByVal strErrorNotificationList As String = "")
        Dim lvar_error As New Melsabex.EnterpriseOptions.Library.SysError(ex)
        ' A non-empty list passed by the caller takes the place of ErrorNotificationList;
        ' Context.Request is read here, so the call only works while a request is being served.
        lvar_error.Log(ApplicationCode, Context.Request, LogPath, IIf(String.IsNullOrEmpty(strErrorNotificationList), ErrorNotificationList, strErrorNotificationList), SendMail, "")
    End Sub

    Public Property InitializerAssemblyType() As Type
        Get
            Return m_objInitializerAssemblyType
        End Get
        Set(ByVal Value As Type)
            m_objInitializerAssemblyType = Value
        End Set
    End Property


    <WebMethod()> _
    Public Function Version() As String
        Dim lobjAssembly As [Assembly]
        Dim lobjAssemblyName As AssemblyName

        If Not IsNothing(m_objInitializerAssemblyType) Then lobjAssembly = [Assembly].GetAssembly(m_objInitializerAssemblyType)

        If Not IsNothing(lobjAssembly) Then
            lobjAssemblyName = lobjAssembly.GetName()
            Version = String.Format("{0}", lobjAssemblyName.Version)   '"1.0.0.0"
        Else
            Version = "unknown"
        End If

    End Function

End Class
