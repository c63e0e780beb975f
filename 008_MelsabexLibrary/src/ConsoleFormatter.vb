''' <summary>
''' Builds console text lines from delimited messages, and each returned line ends in
''' StringDelimiter. WordWrap splits the message on the characters of InStringDelimiter and greedily
''' packs the pieces back together, joined by that delimiter. It starts a new strLeftIdent-prefixed
''' line before the next piece would overflow Width. Ident and Tab each emit a single line,
''' optionally passed through uObj.Fit with Width. The public fields are read on every call, so
''' changing them affects only later output.
''' </summary>
Public Class ConsoleFormatter
   Const DEFAULT_FILL As Char = "-"c

   Public Width As Int32 = 256
   Public StringDelimiter As String = vbNewLine
   Public InStringDelimiter As String = ";"

   Public Function GetSectionDelimiter(Optional ByVal strFill As Char = DEFAULT_FILL) As String
      Return uObj.Fit("/*", Me.Width, 1, strFill) + Me.StringDelimiter
   End Function
   Public Function WordWrap(ByVal strMsg As String, Optional ByVal strLeftIdent As String = "") As String
      Dim strRet As String = strLeftIdent
      Dim arrMsg As String() = strMsg.Split(Me.InStringDelimiter.ToCharArray())
      If arrMsg IsNot Nothing Then
         Dim intI As Integer = 0
         Dim strAccum As String = ""
         Do While intI < arrMsg.Length
            Dim strWord As String = arrMsg(intI)
            ' Example with Width 10 and no indent: "aa;bbbb;cccccc" packs "aa;bbbb" (length 7).
            ' Then 7+6+1=14 exceeds 10, so that line is flushed and "cccccc" is retried on a fresh
            ' line. A word too long even for an empty line is fitted to Width by itself.
            If strAccum.Length + strWord.Length + Me.InStringDelimiter.Length > Me.Width Then
               If strAccum = "" OrElse strAccum = strLeftIdent Then
                  strAccum += uObj.Fit(strWord, Me.Width, 1, 1, " "c)
                  intI += 1
               Else
                  strRet += strAccum + Me.StringDelimiter
                  strAccum = strLeftIdent
               End If
            Else
               If strAccum <> "" AndAlso strAccum <> strLeftIdent Then
                  strAccum += Me.InStringDelimiter + strWord
               Else
                  strAccum += strWord
               End If
               intI += 1
            End If
         Loop
         If strAccum <> "" Then
            strRet += strAccum + Me.StringDelimiter
         End If
      End If
      Return strRet
   End Function
   Public Function Ident(ByVal strMsg As String, Optional ByVal strLeftIdent As String = "", Optional ByVal blnPreserveWidth As Boolean = True) As String
      If blnPreserveWidth Then
         Return uObj.Fit(strLeftIdent + strMsg, Me.Width, 1, 1, " "c) + Me.StringDelimiter
      End If
      Return strLeftIdent + strMsg + Me.StringDelimiter
   End Function
   Public Function Tab(ByVal strMsg As String, ByVal intColWidth As Integer, ByVal strInDelim As String, Optional ByVal blnPreserveWidth As Boolean = True) As String
      Dim strRet As String = ""
      ' Splits on any character of strInDelim but rejoins the cells with the whole string, each
      ' cell first fitted to intColWidth.
      Dim arrMsg As String() = strMsg.Split(strInDelim.ToCharArray())
      If arrMsg IsNot Nothing Then
         Dim strST As String = ""
         If arrMsg.Length > 0 Then
            strST = uObj.Fit(arrMsg(0), intColWidth, 1, 1, " "c)
         End If
         For intI As Integer = 1 To arrMsg.Length - 1
            strST += strInDelim + uObj.Fit(arrMsg(intI), intColWidth, 1, 1, " "c)
         Next
         If blnPreserveWidth Then
            strRet = uObj.Fit(strST, Me.Width, 1, 1, " "c) + Me.StringDelimiter
         Else
            strRet = strST + Me.StringDelimiter
         End If
      End If
      Return strRet
   End Function

   Public Shared Function GetDefault() As ConsoleFormatter
      Return New ConsoleFormatter()
   End Function
End Class
