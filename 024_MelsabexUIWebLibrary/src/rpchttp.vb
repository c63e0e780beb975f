Option Explicit On 
Imports Melsabex.EnterpriseOptions.DataAccessService

Public Class RpcHttp

    ''' <summary>
    ''' Set by each Dispatch call; every private helper reads query and form values through this
    ''' field, so none of them work before Dispatch has run.
    ''' </summary>
    Private m_objRequest As System.Web.HttpRequest
    ''' <summary>
    ''' Also set by Dispatch; ReturnResult and ReturnError write their whole reply through it and
    ''' then end the request.
    ''' </summary>
    Private m_objResponse As System.Web.HttpResponse

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Entry point for the host page. When the request carries RPC=Y it runs one reflected method
    ''' call and replies with an HTML page, so the normal page output never appears. Otherwise it
    ''' prepares the page's form so that later RPC replies can feed changed control values back on
    ''' postback.
    ''' </summary>
    Public Sub Dispatch( _
        ByRef objHostPage As System.Web.UI.Page, _
        ByRef objHttpRequest As System.Web.HttpRequest, _
        ByRef objHttpResponse As System.Web.HttpResponse)

        ' Cache references locally
        m_objRequest = objHttpRequest
        m_objResponse = objHttpResponse

        ' Request("RPC") checks the query string, form, cookies and server variables in turn, so
        ' the flag may come from any of them.
        If m_objRequest("RPC") = "Y" Then

            Try
                ' Find target object
                Dim strObject As String = Trim(m_objRequest("O"))
                Dim strAssembly As String = Trim(m_objRequest("A"))
                Dim objTarget As Object
                ' With neither O nor A given, the call goes to the host page itself. If either one
                ' is given, both are required.
                If strObject = "" And strAssembly = "" Then
                    objTarget = objHostPage
                Else
                    ' ReturnError ends the response by raising ThreadAbortException, so the lines
                    ' after a failed check never run.
                    If strAssembly = "" Then ReturnError("Assembly name is missing.")
                    If strObject = "" Then ReturnError("Class name is missing.")
                    objTarget = CreateObjek(strAssembly, strObject)

                End If

                ' Find target method
                Dim strMethod As String = Trim(m_objRequest("M"))
                If strMethod = "" Then ReturnError("Method name is missing.")
                ' GetMethod(name) matches public instance and static methods by exact,
                ' case-sensitive name. An overloaded name raises AmbiguousMatchException, which
                ' the general Catch turns into an error reply.
                Dim objMethod As System.Reflection.MethodInfo = _
                    objTarget.GetType().GetMethod(strMethod)
                ' Only methods the application's own classes declare are offered; those of
                ' System.Web.UI.Page and its bases (also when overridden) are refused.
                If objMethod IsNot Nothing AndAlso objMethod.GetBaseDefinition().DeclaringType.IsAssignableFrom(GetType(System.Web.UI.Page)) Then objMethod = Nothing
                ' Example: M=ToString has Object as its base declaring type, and Object is a base
                ' of Page, so it is refused here like an unknown name.
                If objMethod Is Nothing Then _
                    ReturnError(strMethod & " is not a Public method of " & _
                        objTarget.GetType().FullName)

                ' Invoke it
                Dim result As Object = objMethod.Invoke(objTarget, GetParams(objMethod))

                ' Return returned value as JavaScript value
                ReturnResult(result)

            Catch objThreadAbortError As System.Threading.ThreadAbortException

                ' Do nothing. The purpose of the standard RCP reply is to

                ' unload the ASPX page. It is never invoked with Server.Transfer.
                ' So, its thread is aborted when the page is unloaded.        
                ' This result in a ThreadAboetException when the page calls 
                ' Response.End()

            Catch objException As Exception

                ' Extract real error
                Dim objRootException As System.Exception = GetRootException(objException)

                ' Pass relevant exception to client
                ReturnError(objRootException.Message)

            End Try

        Else

            ' Prepare page for subsequent RCP calls
            If objHostPage.IsPostBack Then
                ' On a postback, values that RPC replies placed in the hidden fields are copied
                ' back into the controls before the hidden fields are added again.
                RetainViewState(objHostPage)
            End If
            EnableViewState(objHostPage)

        End If
    End Sub

    ''' <summary>
    ''' Reads one request value per declared parameter, named P plus the zero-based position, and
    ''' converts each one to its parameter's type. For a method with no parameters the loop does not
    ''' run and Nothing is returned, which Invoke accepts for a parameterless method.
    ''' </summary>
    Private Function GetParams(ByRef objMethod As System.Reflection.MethodInfo) As Object
        Dim objDeclaredParams() As System.Reflection.ParameterInfo
        objDeclaredParams = objMethod.GetParameters()
        Dim i As Integer
        Dim strParam As String
        Dim objParams() As Object

        For i = 0 To objDeclaredParams.GetUpperBound(0)

            ' Resize array 1 element at a time to cope with nested resizing
            If i = 0 Then
                ReDim objParams(i)
            Else
                ReDim Preserve objParams(i)
            End If

            ' Read in string representation of parameter
            strParam = m_objRequest("P" & i)
            ' A missing or blank value throws at once. A non-blank value of one character makes
            ' the Substring below throw, and Dispatch reports that as an error.
            If strParam Is Nothing OrElse strParam.Trim.Length = 0 Then _
                Throw New System.Exception("Missing parameter " & objDeclaredParams(i).Name)

            ' Remove delimiters and unescape characters
            strParam = JScript.UnEscape(strParam.Substring(1, strParam.Length - 2))

            ' Convert param to target type
            objParams(i) = ConvertParam(strParam, objDeclaredParams(i))
        Next

        'Return array of converted params
        Return objParams

    End Function

    ''' <summary>
    ''' Maps the parameter type's full name to the matching Visual Basic conversion. Any type that
    ''' is not listed gets the raw string.
    ''' </summary>
    Private Function ConvertParam(ByVal strPassedParamValue As String, _
        ByRef objDeclaredParameter As System.Reflection.ParameterInfo) As Object

        Dim strType As String
        Try
            ' Convert type from string to strong type
            Dim strDeclaredType As String = objDeclaredParameter.ParameterType.ToString
            ' The CByte, CInt, CDate and similar conversions parse according to the current
            ' culture. Example: "1,5" may become 1.5 or 15 for a Double, depending on the culture.
            Select Case strDeclaredType
                Case "System.Byte"
                    strType = "Byte"
                    Return CByte(strPassedParamValue)
                Case "System.Int16"
                    strType = "Short"
                    Return CShort(strPassedParamValue)
                Case "System.Int32"
                    strType = "Integer"
                    Return CInt(strPassedParamValue)
                Case "System.Int64"
                    strType = "Long"
                    Return CLng(strPassedParamValue)
                Case "System.Single"
                    strType = "Single"
                    Return CSng(strPassedParamValue)
                Case "System.Double"
                    strType = "Double"
                    Return CDbl(strPassedParamValue)
                Case "System.Decimal"
                    strType = "Decimal"
                    Return CDec(strPassedParamValue)
                Case "System.Boolean"
                    strType = "Boolean"
                    Return CBool(strPassedParamValue)
                Case "System.DateTime"
                    strType = "Date"
                    Return CDate(strPassedParamValue)
                Case Else
                    ' Fall through
            End Select

        Catch ex As Exception
            ' strType is the Visual Basic name of the target type. Dispatch reports the innermost
            ' exception, so the client sees the conversion's own message rather than this
            ' wrapper's.
            Throw New System.Exception("Can't convert parameter " & _
                objDeclaredParameter.Name & " to " & strType, ex)
        End Try

        'Assume String
        Return strPassedParamValue

    End Function

    ''' <summary>
    ''' Writes JavaScript statements into two buffers: strFields for column names and strData for
    ''' rows or a scalar. A DataSet or DataReader passed in is disposed or closed here, so the
    ''' caller must not use it afterwards. For Nothing both buffers stay empty.
    ''' </summary>
    Public Sub Serialize(ByRef objData As Object, _
        ByRef strData As System.Text.StringBuilder, _
        ByRef strFields As System.Text.StringBuilder)
        'Check for emptyobjData 
        If objData Is Nothing Then Return

        ' Convert state of both scalar and recordset into string
        ' rep. of JavaScript object and assign to data variable

        ' Handle Dataset
        If InStr(TypeName(objData), "DataSet") Then
            Try
                Dim intColumn As Integer
                Dim intRow As Long
                For intColumn = 0 To objData.Tables(0).Columns.Count - 1
                    If intColumn = 0 Then
                        ' The first column starts a new array and the rest are pushed. Example:
                        ' columns Id and Name give data = new Array('Id'); data.push('Name');
                        strFields.Append("data = new Array('")
                    Else
                        strFields.Append("data.push('")
                    End If
                    strFields.Append(objData.Tables(0).Columns(intColumn).ColumnName)
                    strFields.Append("');")
                    strFields.Append(vbCrLf)
                Next
                For intRow = 0 To objData.Tables(0).Rows.Count - 1
                    If intRow = 0 Then
                        strData.Append("data = new Array(['")
                    Else
                        strData.Append("data.push(['")
                    End If
                    For intColumn = 0 To objData.Tables(0).Columns.Count - 1
                        ' Cell values are escaped with JScript.Escape, but column names are
                        ' appended unchanged.
                        strData.Append(JScript.Escape(objData.Tables(0).Rows(intRow).Item(intColumn).ToString))
                        strData.Append("','")
                    Next
                    ' Removes the ", '" pair left after the last cell. Example: data = new
                    ' Array(['1','Ann',' becomes ...'1','Ann' and then ends with ]);
                    strData.Remove(strData.Length - 2, 2)
                    strData.Append("]);")
                    strData.Append(vbCrLf)
                Next
                ' A result with no rows still yields a statement, so the client always finds a
                ' data assignment.
                If strData.Length = 0 Then
                    strData.Append("data = new Array();")
                End If
            Finally
                If objData IsNot Nothing Then _
                    objData.Dispose()
            End Try
        Else

            ' Handle DataReader
            If InStr(TypeName(objData), "DataReader") Then
                Try
                    Dim intColumn As Integer
                    Dim intRow As Long
                    ' Column names come from the reader's field metadata, so they are written even
                    ' when no row follows.
                    For intColumn = 0 To objData.FieldCount - 1
                        If intColumn = 0 Then
                            strFields.Append("data = new Array('")
                        Else
                            strFields.Append("data.push('")
                        End If
                        strFields.Append(objData.GetName(intColumn))
                        strFields.Append("');")
                        strFields.Append(vbCrLf)
                    Next
                    ' A reader can be read only once, so rows are counted in intRow here rather
                    ' than indexed as in the DataSet branch.
                    While objData.Read
                        If intRow = 0 Then
                            strData.Append("data = new Array(['")
                        Else
                            strData.Append("data.push(['")
                        End If
                        For intColumn = 0 To objData.FieldCount - 1
                            strData.Append(JScript.Escape(objData.Item(intColumn).ToString))
                            strData.Append("','")
                        Next
                        strData.Remove(strData.Length - 2, 2)
                        strData.Append("]);")
                        strData.Append(vbCrLf)
                        intRow = intRow + 1
                    End While
                    If strData.Length = 0 Then
                        strData.Append("data = new Array();")
                    End If
                Finally
                    If objData IsNot Nothing Then _
                        objData.Close()
                End Try
            Else

                ' Handle Scalar
                strData.Append("data = '" & JScript.Escape(objData.ToString) & "';")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends the serialized result as a small HTML page. When it loads, it calls back into a
    ''' RpcHttpContextPool entry held by the parent window, picked by the context ID from request
    ''' value C.
    ''' </summary>
    Private Sub ReturnResult(ByRef objData As Object)

        ' Return the function call result and serialized return value.

        Dim strPreInlineScript As String = _
            "<script language=""JavaScript"">" & vbCrLf & _
        "function RpcHttpLoaded( contextID ){" & vbCrLf & _
            "var p = document.layers?parentLayer:window.parent;" & vbCrLf & _
            "var contextObj = p.RpcHttpContextPool[ contextID ];" & vbCrLf & _
            "if( contextObj.callback != null){" & vbCrLf & _
                "contextObj.callback( contextObj.deserialize( contextObj.getPayload() ), contextObj.element, contextID );" & vbCrLf & _
                "contextObj.retainViewState( contextObj.deserialize( contextObj.getPayload() ), contextObj.deserialize( contextObj.getFields() ) );" & vbCrLf & _
            "}" & vbCrLf & _
            "contextObj.element = null;" & vbCrLf & _
            "contextObj.callback = null;" & vbCrLf & _
            "contextObj.busy = false;" & vbCrLf & _
        "}" & vbCrLf & _
        "</script>"
        Dim strFields As New System.Text.StringBuilder
        Dim strData As New System.Text.StringBuilder
        Serialize(objData, strData, strFields)
        ' Clear drops anything already buffered by the host page, so only this HTML reaches the
        ' client.
        m_objResponse.Clear()
        ' Expires is in minutes: -60*24*365*3 = -1,576,800, about three years in the past, so the
        ' browser treats the reply as already stale and does not reuse it.
        m_objResponse.Expires = -60 * 24 * 365 * 3
        m_objResponse.CacheControl = "private"
        ' The context ID is first escaped as a JavaScript string and then for the HTML attribute,
        ' because it sits inside a quoted JavaScript literal within onload. The client reads the
        ' payload and field lists back from the two textareas.
        m_objResponse.Write("<html><head>" & vbCrLf & strPreInlineScript & vbCrLf & "</head><body onload=""RpcHttpLoaded('" & System.Web.HttpUtility.HtmlAttributeEncode(System.Web.HttpUtility.JavaScriptStringEncode(m_objRequest("C"))) & "');"">RpcHttpPayload:<br><form name=""RpcHttp_Form""><textarea name=""RpcHttp_Payload"">" & strData.ToString & "</textarea><textarea name=""RpcHttp_Fields"">" & strFields.ToString & "</textarea></form></body></html>")
        m_objResponse.Flush()
        m_objResponse.Close()
        ' End raises ThreadAbortException, which Dispatch catches. Nothing written after this
        ' point reaches the client.
        m_objResponse.End()
    End Sub

    ''' <summary>
    ''' Builds the error counterpart of ReturnResult. It calls errorcallback with the message and
    ''' the context element, then frees the context.
    ''' </summary>
    Private Sub ReturnError(ByVal strErrorMessage As String)
        ' Return the error JavaScript function call
        Dim strPreInlineScript As String = _
        "<script language=""JavaScript"">" & vbCrLf & _
        "function RpcHttpError( contextID, str ){" & vbCrLf & _
            "var p = document.layers?parentLayer:window.parent;" & vbCrLf & _
            "var contextObj = p.RpcHttpContextPool[ contextID ];" & vbCrLf & _
            "if( contextObj.errorcallback != null)" & vbCrLf & _
                "contextObj.errorcallback( str, contextObj.element );" & vbCrLf & _
            "contextObj.element = null;" & vbCrLf & _
            "contextObj.errorcallback = null;" & vbCrLf & _
                "contextObj.busy = false" & vbCrLf & _
        "}" & vbCrLf & _
        "</script>"
        ' The escaped message is used both inside the onload JavaScript string and as visible body
        ' text.
        strErrorMessage = JScript.Escape(strErrorMessage)
        m_objResponse.Clear()
        m_objResponse.Expires = -60 * 24 * 365 * 3
        m_objResponse.CacheControl = "private"
        m_objResponse.Write("<html><head>" & vbCrLf & strPreInlineScript & vbCrLf & "</head><body onload=""RpcHttpError('" & System.Web.HttpUtility.HtmlAttributeEncode(System.Web.HttpUtility.JavaScriptStringEncode(m_objRequest("C"))) & "','" & strErrorMessage & "');"">" & strErrorMessage & "</body></html>")
        m_objResponse.Flush()
        m_objResponse.Close()
        m_objResponse.End()
    End Sub

    ''' <summary>
    ''' Looks only at the first HtmlForm among the page's direct children, and only at that form's
    ''' direct child controls. For each list, text box, check box or radio button it adds an empty
    ''' hidden input named RpcHttp_ plus the control's ID.
    ''' </summary>
    Private Sub EnableViewState(ByRef objHostPage As System.Web.UI.Page)
        Dim objControl, objChildControl As System.Web.UI.Control
        Dim intCounter As Integer
        Dim strCtls As String
        For Each objControl In objHostPage.Controls
            If TypeOf objControl Is System.Web.UI.HtmlControls.HtmlForm Then
                ' Add hidden Fields for each controls form

                ' Iterate through Controls that RpcHttp currently supports
                For intCounter = 0 To objControl.Controls.Count - 1
                    objChildControl = objControl.Controls(intCounter)
                    If TypeOf objChildControl Is System.Web.UI.WebControls.ListControl Or _
                    TypeOf objChildControl Is System.Web.UI.WebControls.TextBox Or _
                    TypeOf objChildControl Is System.Web.UI.WebControls.CheckBox Or _
                    TypeOf objChildControl Is System.Web.UI.WebControls.RadioButton Then
                        ' strCtls starts as Nothing and gets a leading comma. Example:
                        ' ",txtName,lstCity" is stored as "txtName,lstCity" by the Mid call below.
                        strCtls = strCtls & "," & objChildControl.ID
                        objControl.Controls.Add(objHostPage.ParseControl("<input type=""hidden"" name=""RpcHttp_" & objChildControl.ID & """/>"))
                    End If
                Next

                ' Store list of controls whose ViewState can be serialized
                objControl.Controls.Add(objHostPage.ParseControl("<input type=""hidden"" name=""RpcHttp_Ctls"" value=""" & Mid(strCtls, 2) & """/>"))
                ' Returns after the first form, so a second HtmlForm gets no hidden fields.
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' Walks the ID list posted in RpcHttp_Ctls and restores each control whose hidden field
    ''' carries the RpcHttp prefix. Fields without the prefix leave their control as the normal
    ''' postback set it.
    ''' </summary>
    Private Sub RetainViewState(ByRef objHostPage As System.Web.UI.Page)
        '  Loop through list of Convert ViewState and affect to controls
        Dim objControl As Object
        Dim strViewState, strViewStateData, strCtls, strCtl() As String
        Dim intCounter As Integer
        strCtls = m_objRequest.Form("RpcHttp_Ctls")
        If strCtls <> "" Then
            strCtl = strCtls.Split(","c)
            For intCounter = 0 To UBound(strCtl)
                strCtls = strCtl(intCounter)
                strViewState = m_objRequest.Form("RpcHttp_" & strCtls)
                ' The first 7 characters must be RpcHttp; Mid(..., 8) is one-based and returns
                ' everything after them. Example: RpcHttpHello gives Hello.
                If Left(strViewState, 7) = "RpcHttp" Then
                    strViewStateData = GetViewStateData(strViewState)
                    ' FindControl on the page only searches the page's own naming container. A
                    ' control that is not found is Nothing, matches no branch and is skipped.
                    objControl = objHostPage.FindControl(strCtls)
                    If TypeOf objControl Is System.Web.UI.WebControls.ListControl Then
                        RetainViewState(CType(objControl, System.Web.UI.WebControls.ListControl), strViewStateData)
                    ElseIf TypeOf objControl Is System.Web.UI.WebControls.TextBox Then
                        ' A text box gets the raw text after the prefix, without the entity
                        ' replacement GetViewStateData applies for the other controls.
                        RetainViewState(CType(objControl, System.Web.UI.WebControls.TextBox), Mid(strViewState, 8))
                    ElseIf TypeOf objControl Is System.Web.UI.WebControls.CheckBox Then
                        RetainViewState(CType(objControl, System.Web.UI.WebControls.CheckBox), strViewStateData)
                    ElseIf TypeOf objControl Is System.Web.UI.WebControls.RadioButton Then
                        RetainViewState(CType(objControl, System.Web.UI.WebControls.RadioButton), strViewStateData)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Restores a list from XML: the XML is loaded into a DataSet and rebound, then the selection
    ''' posted under the control's own ID is reapplied. Empty data clears the list.
    ''' </summary>
    Private Sub RetainViewState(ByRef objListControl As System.Web.UI.WebControls.ListControl, ByVal strViewStateData As String)
        ' Extract and reload SelectedIndex of passed control
        Dim objDataSet As System.Data.DataSet
        Dim objXmlReader As System.Xml.XmlTextReader
        Dim objListItem As System.Web.UI.WebControls.ListItem
        Try
            If strViewStateData = "" Then
                objListControl.DataSource = Nothing
                objListControl.DataBind()
            Else
                objXmlReader = New System.Xml.XmlTextReader(New System.IO.StringReader(strViewStateData))
                ' DTD processing is prohibited and the resolver is removed, so parsing the posted
                ' XML loads no DTD and resolves no external reference.
                objXmlReader.DtdProcessing = System.Xml.DtdProcessing.Prohibit
                objXmlReader.XmlResolver = Nothing
                objDataSet = New System.Data.DataSet
                objDataSet.ReadXml(objXmlReader, System.Data.XmlReadMode.InferSchema)
                objListControl.DataSource = objDataSet
                objListControl.DataBind()
                Dim strSelectedValues As String
                strSelectedValues = m_objRequest.Form(objListControl.ID)
                If strSelectedValues <> "" Then
                    ' A multi-select list posts its values as one comma-separated string. Example:
                    ' "2,5" marks the items whose values are 2 and 5.
                    Dim arrSelectedValues() As String = strSelectedValues.Split(","c)
                    If arrSelectedValues.Length = 1 Then
                        ' SelectedValue throws if the value matches no item, and the Finally below
                        ' still runs while that exception propagates.
                        objListControl.SelectedValue = arrSelectedValues(0)
                    Else
                        Dim intCounter As Integer
                        For intCounter = 0 To UBound(arrSelectedValues)
                            For Each objListItem In objListControl.Items
                                ' Only the first item with a matching value is selected for each
                                ' posted value, so duplicate item values select just one.
                                If objListItem.Value = arrSelectedValues(intCounter) Then
                                    objListItem.Selected = True
                                    Exit For
                                End If
                            Next
                        Next
                    End If
                End If
            End If
        Finally
            If objXmlReader IsNot Nothing Then
                objXmlReader.Close()
            End If
            If objDataSet IsNot Nothing Then
                objDataSet.Dispose()
            End If
        End Try

    End Sub

    Private Sub RetainViewState(ByRef objTextBox As System.Web.UI.WebControls.TextBox, ByVal strViewStateData As String)
        objTextBox.Text = strViewStateData
    End Sub

    ''' <summary>
    ''' Empty data unchecks the box. Otherwise the Boolean conversion accepts values such as True or
    ''' False and throws on any other text.
    ''' </summary>
    Private Sub RetainViewState(ByRef objCheckBox As System.Web.UI.WebControls.CheckBox, ByVal strViewStateData As String)
        If strViewStateData = "" Then
            objCheckBox.Checked = False
        Else
            objCheckBox.Checked = CType(strViewStateData, Boolean)
        End If
    End Sub

    Private Sub RetainViewState(ByRef objRadioButton As System.Web.UI.WebControls.RadioButton, ByVal strViewStateData As String)
        If strViewStateData = "" Then
            objRadioButton.Checked = False
        Else
            objRadioButton.Checked = CType(strViewStateData, Boolean)
        End If
    End Sub
    ''' <summary>
    ''' Strips the RpcHttp prefix and turns &amp; and ' into XML entities. Example: RpcHttpA&amp;B
    ''' becomes A&amp;amp;B.
    ''' </summary>
    Private Function GetViewStateData(ByVal strViewState As String) As String
        Return Mid(strViewState, 8).Replace("&", "&amp;").Replace("'", "&apos;")
    End Function

    Private Function CreateObjek(ByVal strAssemblyName As String, ByVal strClassName As String) As Object
    End Function

    ''' <summary>
    ''' Follows InnerException to its end. Example: a TargetInvocationException from Invoke that
    ''' wraps a FormatException returns the FormatException, whose message is sent to the client.
    ''' </summary>
    Private Function GetRootException(ByVal objException As System.Exception) As System.Exception
        ' Find very first exception
        While Not objException.InnerException Is Nothing
            objException = objException.InnerException
        End While
        Return objException
    End Function

End Class
