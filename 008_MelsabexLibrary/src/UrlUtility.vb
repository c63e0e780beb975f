' Builds links to other pages for ASP.NET Web Forms, either as a plain query-string URL or as a
' "javascript:" call to a generated pop-up function that opens the page with window.open. The
' pop-up path emits one JavaScript function per function name as a startup script, then returns a
' link that passes the encoded values as arguments. Each registered script is also kept in a
' hidden field, protected with MachineKey under its key. The keys are appended client-side to a
' shared hidden field, and RestoreScripts reads them back and registers the scripts again, so it
' must run in page load on each postback.
Imports System.Security.Cryptography
Imports System.Web.Security
Imports System.Web.UI

Public Class UrlUtility

#Region " Declarations "
    ''' <summary>
    ''' Name of the hidden field that collects the pipe-separated script keys; the same literal is
    ''' repeated inside the client script in RegisterScript, so both must change together.
    ''' </summary>
    Private Const UTIL_CTL_ID As String = "#UrlUtil_Ctls#"
#End Region

#Region " GetUrl "
    ''' <summary>
    ''' Dispatches on blnPopup; the window options and objPageType only reach BuildPopupUrl and are
    ''' ignored for a regular URL.
    ''' </summary>
    Public Shared Function BuildUrl(ByRef objReferer As Page, ByVal blnPopup As Boolean, _
                    ByRef objPageType As System.Type, ByVal strPageAddress As String, ByVal aryQueryStrings As String(), _
                    ByVal aryQueryStringValues As String(), Optional ByVal strPopupWindowNameScript As String = Nothing, _
                    Optional ByVal intWidth As Integer = 1100, Optional ByVal intHeight As Integer = 700, _
                    Optional ByVal intTop As Integer = 10, Optional ByVal intLeft As Integer = 5, _
                    Optional ByVal blnShowAddressBar As Boolean = False, _
                    Optional ByVal blnShowMenuBar As Boolean = True, _
                    Optional ByVal blnShowToolBar As Boolean = False, _
                    Optional ByVal blnShowScrollBars As Boolean = True, _
                    Optional ByVal blnShowTitleBar As Boolean = False, _
                    Optional ByVal blnShowStatusBar As Boolean = False, _
                    Optional ByVal blnIsResizable As Boolean = True, _
                    Optional ByVal strPopupFunctionName As String = Nothing) As String
        If blnPopup Then
            Return BuildPopupUrl(objReferer, objPageType, strPageAddress, aryQueryStrings, aryQueryStringValues, _
                                strPopupWindowNameScript, intWidth, intHeight, intTop, intLeft, _
                                blnShowAddressBar, blnShowMenuBar, _
                                blnShowToolBar, blnShowScrollBars, _
                                blnShowTitleBar, blnShowStatusBar, _
                                blnIsResizable, strPopupFunctionName)
        Else
            Return BuildRegularUrl(objReferer, strPageAddress, aryQueryStrings, aryQueryStringValues)
        End If
    End Function

    ''' <summary>
    ''' Appends each name=value pair, the first after "?" and the rest after "&amp;", URL-encoding
    ''' only the values. Example: "Edit.aspx" with names {"id","q"} and values {"7","a b"} gives
    ''' "Edit.aspx?id=7&amp;q=a+b". The value array needs at least as many entries as the name
    ''' array, and a null name array returns the address unchanged.
    ''' </summary>
    Public Shared Function BuildRegularUrl(ByRef objReferer As Page, ByVal strPageAddress As String, _
                        ByVal aryQueryStrings As String(), ByVal aryQueryStringValues As String()) As String

        If Not aryQueryStrings Is Nothing Then
            For i As Integer = 0 To UBound(aryQueryStrings)
                strPageAddress += IIf(i = 0, "?", "&") & aryQueryStrings(i) & "=" _
                    & objReferer.Server.UrlEncode(aryQueryStringValues(i))
            Next
        End If

        Return strPageAddress

    End Function

    Public Shared Function BuildPopupUrl(ByRef objReferer As Page, ByRef objPageType As System.Type, _
                        ByVal strPageAddress As String, ByVal aryQueryStrings As String(), _
                        ByVal aryQueryStringValues As String(), _
                        Optional ByVal strPopupWindowNameScript As String = Nothing, _
                        Optional ByVal intWidth As Integer = 1100, Optional ByVal intHeight As Integer = 700, _
                        Optional ByVal intTop As Integer = 10, Optional ByVal intLeft As Integer = 5, _
                        Optional ByVal blnShowAddressBar As Boolean = False, _
                        Optional ByVal blnShowMenuBar As Boolean = True, _
                        Optional ByVal blnShowToolBar As Boolean = False, _
                        Optional ByVal blnShowScrollBars As Boolean = True, _
                        Optional ByVal blnShowTitleBar As Boolean = False, _
                        Optional ByVal blnShowStatusBar As Boolean = False, _
                        Optional ByVal blnIsResizable As Boolean = True, _
                        Optional ByVal strPopupFunctionName As String = Nothing) As String

        ' With no window name given, it defaults to a JavaScript string literal of the page type
        ' name, or an empty literal; a caller-supplied value is inserted into the script as-is, so
        ' it must already be valid JavaScript.
        If strPopupWindowNameScript Is Nothing Then
            If objPageType Is Nothing Then
                strPopupWindowNameScript = "''"
            Else
                strPopupWindowNameScript = "'" & objPageType.Name & "'"
            End If
        End If

        ' The default name "Popup" plus the type name means that calls for the same page type
        ' share one function and one script key.
        If strPopupFunctionName Is Nothing Then
            If objPageType Is Nothing Then
                Throw New Exception("Please provide the pop-up function name if the page type is not available.")
            End If
            strPopupFunctionName = "Popup" & objPageType.Name
        End If

        Dim strQueryString, strQueryStringParameters, strQueryStringValues, strScriptKey As String

        strScriptKey = "function~" & strPopupFunctionName
        ' The function text is built only when this key is not yet registered on the page. Later
        ' calls with the same key return just a new link, reusing the parameter list of the first
        ' registration.
        Dim blnScriptAlreadyRegistred As Boolean = objReferer.IsStartupScriptRegistered(strScriptKey)

        If Not blnScriptAlreadyRegistred Then
            ' Quoting turns the address into the JavaScript string literal that the query-string
            ' pieces are concatenated onto.
            strPageAddress = "'" & strPageAddress & "'"
        End If

        If Not aryQueryStrings Is Nothing Then
            For i As Integer = 0 To UBound(aryQueryStrings)

                If Not blnScriptAlreadyRegistred Then
                    strQueryString = IIf(i = 0, "?", "&")
                    strQueryStringParameters += "," & aryQueryStrings(i)
                    ' Each name serves as both a parameter of the generated function and a
                    ' query-string name, so names must be valid JavaScript identifiers. Example:
                    ' names {"id","mode"} give the parameters "id,mode" and the address
                    ' 'Edit.aspx' + '?id=' + id + '&mode=' + mode.
                    strPageAddress += " + '" & strQueryString & aryQueryStrings(i) & "=' + " & aryQueryStrings(i)
                End If

                ' Values are collected on every call, registered or not, because they form the
                ' arguments of the returned link.
                ' Each value is URL-encoded for the address, then its percent signs are encoded once
                ' more, because the browser decodes a "javascript:" link before running it.
                strQueryStringValues += ",'" & Uri.EscapeDataString(If(aryQueryStringValues(i), String.Empty)).Replace("'", "%27").Replace("%", "%25") & "'"

            Next
        End If

        If Not blnScriptAlreadyRegistred Then

            ' Mid(..., 2) drops the leading comma that the loop left; with no query names it
            ' yields an empty parameter list.
            RegisterScript(objReferer, strScriptKey, _
                "function " & strPopupFunctionName & "(" & Mid(strQueryStringParameters, 2) & _
                "){window.open(" & strPageAddress & "," & strPopupWindowNameScript & "," & _
                BuildPopupFeatures(intTop, intLeft, intWidth, intHeight, blnShowAddressBar, blnShowMenuBar, _
                    blnShowToolBar, blnShowScrollBars, blnShowTitleBar, blnShowStatusBar, blnIsResizable) & _
                   ");void(0);}")
        End If

        ' Example: value "a b" becomes 'a%2520b' in the link; the browser decodes it once to
        ' a%20b, which the function then places into the address.
        Return "javascript:" & strPopupFunctionName & "(" & Mid(strQueryStringValues, 2) & ")"

    End Function

    ''' <summary>
    ''' Produces the third window.open argument as a quoted JavaScript string; the defaults give
    ''' 'location=no,menubar=yes,toolbar=no,scrollbars=yes,titlebar=no,status=no,resizable=yes,height=700,width=1100,left=5,top=10'.
    ''' </summary>
    Private Shared Function BuildPopupFeatures(ByVal intTop As Integer, ByVal intLeft As Integer, _
                           ByVal intWidth As Integer, ByVal intHeight As Integer, _
                           ByVal blnShowAddressBar As Boolean, _
                           ByVal blnShowMenuBar As Boolean, _
                           ByVal blnShowToolBar As Boolean, _
                           ByVal blnShowScrollBars As Boolean, _
                           ByVal blnShowTitleBar As Boolean, _
                           ByVal blnShowStatusBar As Boolean, _
                           ByVal blnIsResizable As Boolean) As String

        Dim objBuilder As New Text.StringBuilder

        objBuilder.Append("'location=").Append(IIf(blnShowAddressBar, "yes", "no")) _
                    .Append(",menubar=").Append(IIf(blnShowMenuBar, "yes", "no")) _
                    .Append(",toolbar=").Append(IIf(blnShowToolBar, "yes", "no")) _
                    .Append(",scrollbars=").Append(IIf(blnShowScrollBars, "yes", "no")) _
                    .Append(",titlebar=").Append(IIf(blnShowTitleBar, "yes", "no")) _
                    .Append(",status=").Append(IIf(blnShowStatusBar, "yes", "no")) _
                    .Append(",resizable=").Append(IIf(blnIsResizable, "yes", "no")) _
                    .Append(",height=").Append(intHeight) _
                    .Append(",width=").Append(intWidth) _
                    .Append(",left=").Append(intLeft) _
                    .Append(",top=").Append(intTop) _
                    .Append("'")

        Return objBuilder.ToString()

    End Function


    ''' <summary>
    ''' An apostrophe is rejected because the key sits inside a single-quoted string in the client
    ''' script. A pipe is rejected because it separates keys in the field that RestoreScripts
    ''' splits.
    ''' </summary>
    Private Shared Sub RegisterScript(ByRef objPage As Page, ByVal strScriptKey As String, _
                                       ByVal strScript As String)

        If strScriptKey.IndexOf("'") <> -1 Then
            Throw New Exception("Apostrophe is not allowed in the script key.")
        End If
        If strScriptKey.IndexOf("|") <> -1 Then
            Throw New Exception("Pipe character is not allowed in the script key.")
        End If

        'Store names of the scripts in the hidden control so that it survives postbacks. 
        objPage.RegisterHiddenField(UTIL_CTL_ID, Nothing)
        ' The script is stored encrypted and signed by MachineKey, with the key as a purpose, so
        ' on postback a value altered or moved to another key fails Unprotect.
        objPage.RegisterHiddenField(strScriptKey, ProtectScript(strScriptKey, strScript))

        'The following lines allow the script restoration during post back.
        strScript = "<script language=""JavaScript"">if(document.forms.length > 0){document.forms[0]['#UrlUtil_Ctls#'].value += '|" & strScriptKey & "';}" & strScript & "</script>"
        ' The client snippet appends "|key" to the shared field before defining the function;
        ' RestoreScripts removes the leading pipe before splitting.
        objPage.RegisterStartupScript(strScriptKey, strScript)

    End Sub

    ''' <summary>
    ''' Each restored key passes through RegisterScript again, so it gets a fresh hidden field and
    ''' is re-added to the shared field, which keeps the scripts across any number of postbacks.
    ''' </summary>
    Public Shared Sub RestoreScripts(ByRef objPage As Page)
        'Restore the registered scripts during post backs otherwise they are lost.
        'Call the method in the page load method of your web page.
        Dim aryScriptKeys() As String, strScriptKeys As String

        strScriptKeys = objPage.Request.Form(UTIL_CTL_ID)
        ' A missing form value compares equal to String.Empty here, so nothing is restored.
        ' Example: "|function~PopupEdit|function~PopupView" yields two keys.
        If strScriptKeys <> String.Empty Then
            aryScriptKeys = Mid(strScriptKeys, 2).Split("|"c)
            For i As Integer = 0 To aryScriptKeys.Length - 1
                Dim strScript As String = UnprotectScript(aryScriptKeys(i), objPage.Request.Form(aryScriptKeys(i)))
                ' A value that is missing, malformed or fails to unprotect gives Nothing, and that
                ' key is skipped instead of throwing.
                If strScript IsNot Nothing Then
                    RegisterScript(objPage, aryScriptKeys(i), strScript)
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Script text becomes UTF-8 bytes, is protected with the purposes "UrlUtility" and the key,
    ''' then is Base64-encoded for the form field; a null script stays Nothing.
    ''' </summary>
    Private Shared Function ProtectScript(ByVal strScriptKey As String, ByVal strScript As String) As String
        If strScript Is Nothing Then Return Nothing
        Return Convert.ToBase64String(MachineKey.Protect(Text.Encoding.UTF8.GetBytes(strScript), "UrlUtility", strScriptKey))
    End Function

    Private Shared Function UnprotectScript(ByVal strScriptKey As String, ByVal strValue As String) As String
        ' Empty inputs return Nothing before decoding. Bad Base64 (FormatException), a failed
        ' check (CryptographicException) and a null result also return Nothing.
        If String.IsNullOrEmpty(strScriptKey) OrElse String.IsNullOrEmpty(strValue) Then Return Nothing
        Try
            Dim aryBytes As Byte() = MachineKey.Unprotect(Convert.FromBase64String(strValue), "UrlUtility", strScriptKey)
            If aryBytes Is Nothing Then Return Nothing
            Return Text.Encoding.UTF8.GetString(aryBytes)
        Catch ex As FormatException
            Return Nothing
        Catch ex As CryptographicException
            Return Nothing
        End Try
    End Function

#End Region


End Class
