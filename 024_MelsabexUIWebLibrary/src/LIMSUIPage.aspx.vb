' Supplies SecurePage with the LIMS application code, error log path and error notification list,
' and adds an application name read from appSettings.
Imports Melsabex.Library

''' <summary>
''' Base for LIMS pages, reading settings from the MELSABEX/Melsabex.LIMSWEB section.
''' </summary>
Public Class LIMSUIPage : Inherits SecurePage
#Region "Constructors"
#End Region
#Region "Privates"
    Private m_strAppConfig As String = "MELSABEX/Melsabex.LIMSWEB"
#End Region
#Region "Properties"
    Protected Overrides ReadOnly Property ApplicationCode() As String
        Get
            Return Config.GetConfigEx(Me.m_strAppConfig, "ApplicationCode", True)
        End Get
    End Property
    Protected Overrides ReadOnly Property LogPath() As String
        Get
            Return Config.GetConfigEx(Me.m_strAppConfig, "ErrorLogPath", False)
        End Get
    End Property
    Protected Overrides ReadOnly Property ErrorNotificationList() As String
        Get
            Return Config.GetConfigEx(Me.m_strAppConfig, "ErrorNotificationList", False)
        End Get
    End Property
    ''' <summary>
    ''' Any failure while reading the setting is replaced by a ValidationException that names the
    ''' appSettings entry the page needs.
    ''' </summary>
    Protected ReadOnly Property ApplicationName() As String
        Get
            Try
                Return Config.AppSettings("ApplicationName", False)
            Catch ex As Exception
                Throw New ValidationException("<add key=ApplicationName value=Logistics /> must exist in <appSettings> of WEB.CONFIG")
            End Try

        End Get
    End Property
#End Region
End Class
