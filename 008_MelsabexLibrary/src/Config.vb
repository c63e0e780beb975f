Imports System.Configuration

''' <summary>
''' Lookups go through appSettings and named sections, falling back to ENTERPRISE_CONFIG_SECTION.
''' Required values throw when they are missing or empty.
''' </summary>
Public Class Config

    ''' <summary>
    ''' Name of the AppSettings section in the web.config
    ''' </summary>
    Public Const ENTERPRISE_CONFIG_SECTION As String = "MELSABEX/Melsabex.Enterprise"

    ''' <summary>
    ''' Gets the correponding value of a Key in the AppSettings section of the Web.config
    ''' </summary>
    ''' <param name="strKey">Key in the AppSesstion Section of Web.config</param>
    ''' <param name="blnIsOptional">Optional. Set to True if the value  is allowed to be empty or nothing.  False by default</param>
    ''' <returns>The value of the Key, in string type.  Throws an exception if the value is nothing or empty string except False is passed to the [blnIsOptional] parameter</returns>
    Public Shared Function AppSettings(ByVal strKey As String, Optional ByVal blnIsOptional As Boolean = False) As String

        Dim nvcAppSettings As Specialized.NameValueCollection

        nvcAppSettings = ConfigurationManager.AppSettings
        ' This is returned only when the section is absent and the value is optional.
        AppSettings = ""

        'throw exception if APPSETTINGS section not found
        If nvcAppSettings Is Nothing Then

            If Not blnIsOptional Then
                Throw New Exception("Make sure that <appSettings> exists in Web.config or Web.config or App.config or Machine.config!")
            End If

        Else

            ' An absent key yields Nothing here. With blnIsOptional, Nothing is returned rather
            ' than "".
            AppSettings = nvcAppSettings.Item(strKey)

            'throw exception if KEY not found
            If Not blnIsOptional Then
                ' Nothing means the key is absent, and "" means it is present but empty. Both are
                ' errors unless the value is optional.
                If AppSettings Is Nothing Then
                    Throw New Exception("Make sure that appSettings->" & strKey & " exists in Web.config or App.config or Machine.config!")
                ElseIf AppSettings = String.Empty Then
                    Throw New Exception("Empty string is not allowed as a value of appSettings->" & strKey & " in Web.config or App.config or Machine.config!")
                End If
            End If

        End If

    End Function

    ''' <summary>
    ''' Gets the correponding value of a Key in the AppSettings section of the Web.config.
    ''' However, checks if the Machine.Config/SectionName is defined
    ''' If it is try to return the values within this sectio
    ''' Otherwise, returns the given section
    ''' </summary>
    ''' <param name="strKey">Key in the AppSesstion Section of Web.config</param>
    ''' <param name="blnIsOptional">Optional. Set to True if the value  is allowed to be empty or nothing.  False by default</param>
    ''' <returns>The value of the Key, in string type.  Throws an exception if the value is nothing or empty string except False is passed to the [blnIsOptional] parameter</returns>
    Public Shared Function AppSettingsEx(ByVal strKey As String, Optional ByVal blnIsOptional As Boolean = False) As String

        ' Search order: appSettings, then the section named by Machine.Config.SectionName, then
        ' ENTERPRISE_CONFIG_SECTION. Only the last lookup applies blnIsOptional.
        Dim strSource As String

        'Check if the "Machine.Config" setting is defined
        'If it is use it, otherwise use the default SectionName
        AppSettingsEx = AppSettings(strKey, True)

        ' In VB, Nothing = String.Empty is True, so a missing key also falls through to the
        ' sections.
        If AppSettingsEx = String.Empty Then
            ' When this setting is absent or empty, the enterprise section is searched directly.
            strSource = AppSettings("Machine.Config.SectionName", True)
            If strSource <> String.Empty Then
                AppSettingsEx = GetConfigEx(strSource, strKey, blnIsOptional)
            Else
                AppSettingsEx = GetConfig(Config.ENTERPRISE_CONFIG_SECTION, strKey, blnIsOptional)
            End If

        End If

    End Function
    ''' <summary>
    ''' Gets the correponding value of a Key in the specified section of the Machine.config or Web.config or App.config.<br/>
    ''' </summary>
    ''' <param name="strSectionName">Name of the target section in the Machine.config or Web.config or App.config</param>
    ''' <param name="strKey">Key in the given Section, in string type</param>
    ''' <param name="blnIsOptional">Optional. Set to True if the value of the key is allowed to be empty or nothing.  False by default</param>
    ''' <returns>The value of the Key.  Throws an exception if the value is nothing or empty string except False is passed to the [blnIsOptional] parameter</returns>
    Public Shared Function GetConfig(ByVal strSectionName As String, ByVal strKey As String, Optional ByVal blnIsOptional As Boolean = False) As String

        Dim nvcAppSettings As Specialized.NameValueCollection

        ' The section must load as a NameValueCollection. A section of another type fails this
        ' conversion.
        nvcAppSettings = ConfigurationManager.GetSection(strSectionName)
        GetConfig = ""

        'throw exception if SECTION NAME not found
        If nvcAppSettings Is Nothing Then

            If Not blnIsOptional Then
                Throw New Exception("Make sure that " & strSectionName & " exists in Machine.config or Web.Config or App.config!")
            End If

        Else

            ' An absent key yields Nothing. With blnIsOptional, that Nothing is returned.
            GetConfig = nvcAppSettings.Item(strKey)

            'throw exception if KEY not found
            If Not blnIsOptional Then
                If GetConfig Is Nothing Then
                    Throw New Exception("Make sure that " & strSectionName & "->" & strKey & " exists in  Web.config or App.config or Machine.config!")
                ElseIf GetConfig = String.Empty Then
                    Throw New Exception("Empty string is not allowed as a value of " & strSectionName & "->" & strKey & " in Web.config or App.config or Machine.config!")
                End If
            End If

        End If

    End Function

    ''' <summary>
    ''' Gets the correponding value of a Key in the specified section of the Machine.config or Web.config or App.config.<br/>
    ''' If the value is not found there, searches in the ENTERPRISE_CONFIG_SECTION, otherwise raises an exception
    ''' </summary>
    ''' <param name="strSectionName">Name of the target section in the Machine.config or Web.config or App.config</param>
    ''' <param name="strKey">Key in the given Section, in string type</param>
    ''' <param name="blnIsOptional">Optional. Set to True if the value of the key is allowed to be empty or nothing.  False by default</param>
    ''' <returns>The value of the Key.  Throws an exception if the value is nothing or empty string except False is passed to the [blnIsOptional] parameter</returns>
    Public Shared Function GetConfigEx(ByVal strSectionName As String, ByVal strKey As String, Optional ByVal blnIsOptional As Boolean = False) As String

        ' The first lookup is always optional, so a missing section or key falls back instead of
        ' throwing.
        GetConfigEx = GetConfig(strSectionName, strKey, True)

        'FALL BACK TO THE ENTERPRISE SECTION
        If GetConfigEx = String.Empty Then
            GetConfigEx = GetConfig(Config.ENTERPRISE_CONFIG_SECTION, strKey, blnIsOptional)
        End If

    End Function

End Class
