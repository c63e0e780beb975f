' Applies translated text to a page on its first request, choosing the language from the
' LanguageID cookie. For any language other than 1, it loads rows from the EnterpriseOptions
' database through spPageControlGetPageControlLabels. Each row whose control name is found on the
' page sets that control's Text. The other rows go into the caller's string tables and into hidden
' fields that the browser's getText reads. Nothing happens on postbacks, so keeping those tables
' is left to the caller, such as FVSCMSUIPage through ViewState.
Imports Melsabex.Library

Public Class Multilingual
    ''' <summary>
    ''' Returns True on a postback and after a translation pass. It returns False for language 1,
    ''' because Exit Try skips the Return, and when an outer step fails, such as a non-numeric
    ''' cookie or a failed query.
    ''' </summary>
    Public Shared Function LoadPageLabelControls(ByVal objPage As System.Web.UI.Page, ByVal intPageID As Integer, Optional ByRef htbServerSideMulitlingualStrings As Hashtable = Nothing, _
                                                 Optional ByRef htbClientSideMulitlingualStrings As Hashtable = Nothing) As Boolean
        Dim htbParameters As Hashtable = Nothing
        Dim dstLanguages As DataSet = Nothing
        Dim ctlControl As Object = Nothing
        Try
            If objPage.IsPostBack = False Then
                htbParameters = New Hashtable
                dstLanguages = New DataSet
                Dim intLanguage As Integer
                If objPage.Request.Cookies("LanguageID") IsNot Nothing AndAlso objPage.Request.Cookies("LanguageID").Value <> "" Then
                    intLanguage = CType(objPage.Request.Cookies("LanguageID").Value, Integer)
                Else
                    ' A missing or empty cookie means language 1. Only the request's cookie object
                    ' is changed; nothing is sent to the browser.
                    If objPage.Request.Cookies("LanguageID") IsNot Nothing Then objPage.Request.Cookies("LanguageID").Value = CType(1, String)
                    intLanguage = 1
                End If
                If intLanguage <> 1 Then
                    htbParameters.Add("@PageID", intPageID)
                    htbParameters.Add("@LanguageID", intLanguage)
                    dstLanguages = Melsabex.Data.SqlData.GetDataSet("EnterpriseOptions", "spPageControlGetPageControlLabels", htbParameters, CommandType.StoredProcedure, "")
                    Dim dtbLanguages As DataTable
                    For intLoop As Integer = 0 To dstLanguages.Tables(0).Rows.Count - 1
                        dtbLanguages = Nothing
                        dtbLanguages = dstLanguages.Tables(0)
                        Try
                            ' Page.FindControl searches only the page's own naming container, so
                            ' controls inside user controls or content placeholders fall through
                            ' to the string tables. Text is set late bound; a control without a
                            ' Text property throws, and the inner Catch skips that row.
                            ctlControl = objPage.FindControl(dtbLanguages.Rows(intLoop).Item("fdControlName"))
                            If ctlControl IsNot Nothing Then
                                ctlControl.Text = dtbLanguages.Rows(intLoop).Item("fdText")
                            Else
                                If htbServerSideMulitlingualStrings IsNot Nothing Then
                                    ' A name already present as a key in the server table has its
                                    ' value replaced. Any other name is added to the client table
                                    ' and registered as a hidden field holding the text. A
                                    ' duplicate name makes Add throw, which also skips the hidden
                                    ' field for that row.
                                    If htbServerSideMulitlingualStrings.ContainsKey(dtbLanguages.Rows(intLoop).Item("fdControlName")) Then
                                        htbServerSideMulitlingualStrings(dtbLanguages.Rows(intLoop).Item("fdControlName")) = dtbLanguages.Rows(intLoop).Item("fdText")
                                    Else
                                        If htbClientSideMulitlingualStrings IsNot Nothing Then
                                            htbClientSideMulitlingualStrings.Add(dtbLanguages.Rows(intLoop).Item("fdControlName"), dtbLanguages.Rows(intLoop).Item("fdText"))
                                        End If
                                        objPage.RegisterHiddenField(dtbLanguages.Rows(intLoop).Item("fdControlName"), dtbLanguages.Rows(intLoop).Item("fdText"))
                                    End If
                                Else
                                    If htbClientSideMulitlingualStrings IsNot Nothing Then
                                        htbClientSideMulitlingualStrings.Add(dtbLanguages.Rows(intLoop).Item("fdControlName"), dtbLanguages.Rows(intLoop).Item("fdText"))
                                    End If
                                    objPage.RegisterHiddenField(dtbLanguages.Rows(intLoop).Item("fdControlName"), dtbLanguages.Rows(intLoop).Item("fdText"))
                                End If
                            End If
                        Catch ex As Exception
                        End Try
                        dtbLanguages = Nothing
                    Next
                Else
                    Exit Try
                End If
            End If
            Return True
        Catch ex As Exception
        Finally
            Try
                If htbParameters IsNot Nothing Then htbParameters.Clear()
                ctlControl = Nothing
                If dstLanguages IsNot Nothing Then dstLanguages.Dispose()
            Catch
            End Try
        End Try
    End Function
End Class
