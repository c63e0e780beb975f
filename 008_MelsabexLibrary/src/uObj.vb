' Static helpers that turn loosely typed values into strings, integers, dates and booleans with
' fallback defaults, shape strings, render dictionaries, arrays, lists and exceptions as text,
' prune empty XML elements and compare rows of objects. Nothing is stored between calls. IsNull
' and ToStr(Object) are the base the other members build on: the Conv, ToInt and ToDateTime
' converters check IsNull before converting, and the array, list and dictionary renderers pass
' each item through ToStr(Object). Several members chain: Eq on strings calls Convert, IndexOf
' calls Eq on arrays, ToStrings calls the List ToStr overload repeatedly, and the dictionary
' renderers call each other for nested values.
Imports System.Collections.Specialized
Imports System.Collections.Generic
Imports System.Collections

Public Class uObj

    ' преобразовать строку к заданному стилю
    ' s - исходная строка
    ' U - в верхний регистр
    ' D - в нижний регистр
    ' T - Trim; вместе с R - TrimEnd, вместе с L - TrimStart
    ' S - удалить начальные и конечные символы 'Š' и 'ų'
    Public Shared Function Convert(ByVal s As String, ByVal options As String) As String

        ' An empty options string leaves s unchanged. Letters match in any case because options is
        ' upper-cased first.
        If options.Length > 0 Then

            Dim str As String = options.ToUpper
            Dim intLen As Integer = str.Length

            ' D runs before U, so passing both letters ends in upper case.
            If str.IndexOf("D"c, 0, intLen) >= 0 Then s = s.ToLower

            If str.IndexOf("U"c, 0, intLen) >= 0 Then s = s.ToUpper

            ' T alone trims both ends, TR trims only the end and TL only the start. TRL trims both
            ' ends through the two calls. Example: Convert("  ab ", "tr") gives "  ab".
            If str.IndexOf("T"c, 0, intLen) >= 0 Then
                Dim blnTrimForAll As Boolean = True
                If str.IndexOf("R"c, 0, intLen) >= 0 Then s = s.TrimEnd() : blnTrimForAll = False
                If str.IndexOf("L"c, 0, intLen) >= 0 Then s = s.TrimStart() : blnTrimForAll = False
                If blnTrimForAll Then s = s.Trim()
            End If

            ' This stripping runs after trimming, so whitespace uncovered by removing these
            ' characters stays in place.
            If str.IndexOf("S"c, 0, intLen) >= 0 Then s = s.Trim("Š"c).Trim("ų"c)
        End If
        Return s
    End Function

    Public Shared Function Conv(ByVal obj As Object, ByVal intDefault As Integer) As Integer
        Dim iRet As Integer = intDefault
        ' Nothing and DBNull skip conversion and return the default directly.
        If Not uObj.IsNull(obj) Then
            Try
                ' CType from Object follows VB conversion rules. The string "42" gives 42, a
                ' Double 2.5 rounds to even and gives 2, and a non-numeric string throws, which
                ' falls back to intDefault.
                iRet = CType(obj, Integer)
            Catch
                iRet = intDefault
            End Try
        End If
        Return iRet
    End Function

    Public Shared Function Conv(ByVal obj As Object, ByVal dtmDefault As DateTime) As DateTime
        Dim dtmRet As DateTime = dtmDefault
        If Not uObj.IsNull(obj) Then
            Try
                ' Strings go through VB date conversion; any value it rejects returns dtmDefault.
                dtmRet = CType(obj, DateTime)
            Catch
                dtmRet = dtmDefault
            End Try
        End If
        Return dtmRet
    End Function

    Public Shared Function Conv(ByVal obj As Xml.XmlNode, ByVal intDefault As Integer) As Integer
        Dim iRet As Integer = intDefault
        If Not uObj.IsNull(obj) Then
            Try
                ' InnerText joins the text of all descendant nodes before parsing, and surrounding
                ' whitespace is trimmed, so " 12 " gives 12.
                iRet = Integer.Parse(uObj.ToStr(obj.InnerText).Trim)
            Catch
                iRet = intDefault
            End Try
        End If
        Return iRet
    End Function

    Public Shared Function Conv(ByVal obj As Object, ByVal blnDefault As Boolean) As Boolean
        Dim blnRet As Boolean = blnDefault
        If Not uObj.IsNull(obj) Then
            Try
                ' Boolean.Parse accepts only "True" or "False", in any letter case, so "1" or
                ' "yes" returns blnDefault.
                blnRet = Boolean.Parse( _
                    uObj.ToStr(obj).Trim)
            Catch
                blnRet = blnDefault
            End Try
        End If
        Return blnRet
    End Function

    Public Shared Function ToInt(ByVal obj As Object) As Integer
        Dim iRet As Integer = 0
        If Not uObj.IsNull(obj) Then
            Try
                ' Behaves like Conv(obj, 0): a failed conversion also returns 0, so a failure
                ' can't be told apart from a real zero.
                iRet = CType(obj, Integer)
            Catch ex As Exception
                iRet = 0
            End Try
        End If
        Return iRet
    End Function

    Public Shared Function ToDateTime(ByVal obj As Object) As DateTime
        Dim dtmRet As DateTime = Nothing
        If Not uObj.IsNull(obj) Then
            Try
                ' On Nothing, DBNull or a failed cast, the result is DateTime's default value,
                ' DateTime.MinValue.
                dtmRet = CType(obj, DateTime)
            Catch ex As Exception
                dtmRet = Nothing
            End Try
        End If
        Return dtmRet
    End Function

    ' обрезать строку до maxLen. Если длина строки достаточна, возвращает строку
    ' исходной длины
    Public Shared Function Cut(ByVal strS As String, ByVal maxLen As Integer) As String
        ' 200601 добавила проверку на IsNull
        Dim s As String = strS
        ' Nothing passes through unchanged, and a string no longer than maxLen is returned as
        ' given.
        If Not uObj.IsNull(s) AndAlso s.Length > maxLen Then
            s = s.Substring(0, maxLen)
        End If
        Return s
    End Function

    ' сравнение строк с учетом options
    Public Shared Function Eq(ByVal a As String, ByVal b As String, ByVal options As String) As Boolean
        ' Both strings go through the same Convert options, so Eq(" A", "a", "TU") is True.
        a = Convert(a, options)
        b = Convert(b, options)
        ' VB string equality treats Nothing and "" as equal.
        Return a = b
    End Function

    ' подрезать строку до длины
    Public Shared Function Fit(ByVal s As String, ByVal totlength As Integer, ByVal align As Integer, _
                                ByVal padchar As Char) As String
#Region "Легенда"
        ' ОПИСАНИЕ: приведение строки к заданной длине
        ' align - 1 - 'слева', -1 - 'справа'
        ' строка длиннее totlength отрезается справа - берутся первые totlength символов
        ' если строка короче totlength - она дополняется padchar
#End Region
        ' Delegates with cutsize 1, so an overlong string keeps its first totlength characters.
        Return Fit(s, totlength, align, 1, padchar)
    End Function

    Public Shared Function Fit(ByVal s As String, ByVal totlength As Integer, ByVal align As Integer, ByVal cutsize As Integer, _
                                ByVal padchar As Char) As String
#Region "Легенда"
        ' ОПИСАНИЕ: приведение строки к заданной длине
        ' align - 1 - 'слева', -1 - 'справа'
        ' cutsize - -1 - отрезание слева, берутся последние totlength символов - применимо,
        ' если предполагается, что важные символы - в конце
        '  1 - отрезание справа, берутся первые totlength символов
        ' если строка короче totlength - она дополняется padchar
#End Region
        ' Nothing is returned as is, not padded.
        If uObj.IsNull(s) Then
            Return s
        End If
        If s.Length > totlength Then
            ' Example: "abcdef" with totlength 4 keeps "cdef" when cutsize is negative and "abcd"
            ' otherwise.
            If cutsize < 0 Then
                s = s.Substring(s.Length - totlength, totlength)
            Else
                s = s.Substring(0, totlength)
            End If
        End If
        ' Any negative align pads on the left, which right-aligns the text; 0 and positive values
        ' pad on the right. For example, "ab" with totlength 4, align -1 and '*' gives "**ab".
        If align < 0 Then
            s = s.PadLeft(totlength, padchar)
            Return s
        End If
        s = s.PadRight(totlength, padchar)
        Return s
    End Function

    Public Shared Function GetTypeName(ByVal obj As Object) As String
        Dim str As String = ""
        ' Gives the full type name including its namespace, e.g. System.Int32, or "" for Nothing.
        If Not (obj Is Nothing) AndAlso Not (obj.GetType Is Nothing) Then
            str = obj.GetType.ToString
        End If
        Return str
    End Function

    Public Shared Function IsNull(ByVal objVal As Object) As Boolean
        Dim blnRet As Boolean = False
        ' DBNull counts as null so that database values take the same default branches as Nothing
        ' in the converters.
        If objVal Is Nothing OrElse TypeOf objVal Is System.DBNull Then
            blnRet = True
        End If
        Return blnRet
    End Function

    Public Shared Function ToStr(ByVal obj As Object) As String
        ' Nothing becomes ""; DBNull also ends up as "" through its own ToString.
        If obj Is Nothing Then
            Return ""
        End If
        Return obj.ToString
    End Function

#Region "Hashes"
    Public Shared Function ToStr(ByVal objHash As Hashtable, Optional ByVal strDelim As String = Chr(13) & Chr(10)) As String
        ' The cast selects the IDictionary overload. Without it, the call would bind back to this
        ' Hashtable overload and recurse without end.
        Return ToStr(CType(objHash, IDictionary), strDelim)
    End Function

    Public Shared Function ToStr(ByVal objHash As IDictionary, Optional ByVal strDelim As String = Chr(13) & Chr(10)) As String
        ' делаем этот метод универсальным - на вход принимает IDictionary, а не Hashtable
        Dim strS As String
        ' значение, которое само является словарем, раскрывается рекурсивно
        strS = ""
        If Not objHash Is Nothing Then
            ' Pairs come out in the dictionary's enumeration order, which for a Hashtable is
            ' unspecified.
            For Each key As Object In objHash.Keys
                Dim objVal As Object = objHash(key)
                Dim strVal As String = ""

                ' если значение - словарь, то выведем его методом ToStr(IDictionary, strDelim)
                ' иначе - выводим как строку
                If TypeOf objVal Is Collections.Specialized.IOrderedDictionary Then
                    strVal = ToStr(CType(objVal, Collections.Specialized.IOrderedDictionary), strDelim)
                ElseIf TypeOf objVal Is IDictionary Then
                    strVal = ToStr(CType(objVal, IDictionary), strDelim)
                Else
                    strVal = uObj.ToStr(objVal)
                End If
                ' Every pair, including the last, is followed by strDelim.
                strS = strS & String.Format("{0}={1}{2}", key, strVal, strDelim)
                ' необходимо определить тип значения
                ' 20050325
                ' если это IOrderedDictionary - то используем ToStr(IOrderedDictionary)
                ' если IDictionary - развернем ToStr(IDictionary)
                ' в остальных случаях - ToStr(Object)
            Next key
        End If
        Return strS
    End Function

    Public Shared Function ToStr(ByVal objHash As Collections.Specialized.IOrderedDictionary, Optional ByVal strDelim As String = Chr(13) & Chr(10)) As String
        Dim strS As String
        strS = ""
        If Not objHash Is Nothing Then
            ' Keys and values are copied into parallel arrays, so index i pairs each key with its
            ' own value in the dictionary's order. An empty dictionary gives zero-length arrays
            ' and "".
            Dim aryKeys(objHash.Count - 1) As Object
            Dim aryVals(objHash.Count - 1) As Object
            objHash.Keys.CopyTo(aryKeys, 0)
            objHash.Values.CopyTo(aryVals, 0)
            For i As Integer = 0 To objHash.Count - 1
                Dim strVal As String = ""
                Dim objVal As Object = aryVals(i)

                If TypeOf objVal Is Collections.Specialized.IOrderedDictionary Then
                    strVal = ToStr(CType(objVal, Collections.Specialized.IOrderedDictionary), strDelim)
                ElseIf TypeOf objVal Is IDictionary Then
                    strVal = ToStr(CType(objVal, IDictionary), strDelim)
                Else
                    strVal = uObj.ToStr(objVal)
                End If

                strS = strS & String.Format("{0}={1}{2}", aryKeys(i), strVal, strDelim)
                ' необходимо определить тип значения
                ' 20050325
                ' если это IOrderedDictionary - то используем ToStr(IOrderedDictionary)
                ' если IDictionary - развернем ToStr(IDictionary)
                ' в остальных случаях - ToStr(Object)
            Next i
        End If
        Return strS
    End Function
#End Region

    Public Shared Function ToStr(ByVal ex As Exception) As String
        Dim strS As String = ""
        If Not ex Is Nothing Then
            ' Only the first inner exception's message is added; deeper levels are not read.
            strS = strS & ex.Message
            If Not ex.InnerException Is Nothing Then
                strS = strS & "; Inner:" & ex.InnerException.Message
            End If
        End If
        Return strS
    End Function

    Public Shared Function ToStr(ByVal ex As Exception, ByVal strDelimiter As String, ByVal blnIncludeDetails As Boolean) As String
        Dim strS As String = ""
        If Not ex Is Nothing Then
            strS = strS & ex.Message

            ' uDB.SqlErrorsToStr is called for the outer and then the inner exception. Its text is
            ' appended only when blnIncludeDetails is True and the text is non-empty.
            Dim strSqlErrors As String = uDB.SqlErrorsToStr(ex, strDelimiter)
            If blnIncludeDetails And Not (strSqlErrors = "") Then
                strS = strS & strDelimiter & String.Format("Sql Details:<{0}>", strSqlErrors)
            End If

            If Not ex.InnerException Is Nothing Then
                strS = strS & strDelimiter & " Inner:" & ex.InnerException.Message

                strSqlErrors = uDB.SqlErrorsToStr(ex.InnerException, strDelimiter)
                If blnIncludeDetails And Not (strSqlErrors = "") Then
                    strS = strS & strDelimiter & String.Format("Inner Sql Details:<{0}>", strSqlErrors)
                End If

            End If
        End If
        Return strS
    End Function
#Region "Arrays"

    ' вывести xml nodes (doesn't perform xpath!
    Public Shared Function ToStr(ByVal objNode As Xml.XmlNode) As String
        Dim strS As String
        strS = ""
        ' InnerText joins the text of the node and all its descendants without separators.
        If Not objNode Is Nothing Then strS = objNode.InnerText
        Return strS
    End Function
    Public Shared Function ToStr(ByVal ary As Array, _
                        Optional ByVal strDelimiter As String = ";") As String
        Dim strS As String = ""
        If Not ary Is Nothing Then
            If ary.Length > 0 Then
                ' Each element goes through ToStr(Object), so Nothing becomes an empty field: {1,
                ' Nothing, 3} gives "1;;3", and an empty array gives "".
                strS = ToStr(ary.GetValue(0))
            End If
            For i As Integer = 1 To ary.Length - 1
                strS = strS & strDelimiter & ToStr(ary.GetValue(i))
            Next i
        End If
        Return strS
    End Function

    Public Shared Function ToStr(Of T)(ByVal ary As List(Of T), ByRef intIndexOfLastAccepted As Integer, _
                        Optional ByVal strDelimiter As String = ";", _
                        Optional ByVal intMaxStrLength As Integer = 0) As String
        ' добавляет новое значение ary до тех пор, пока размер строки не превышен
        ' игнорирует intMaxStrLength, если он не положителен
        Dim strS As String = ""
        ' An index of -1 tells the caller that no item was accepted.
        intIndexOfLastAccepted = -1
        If Not ary Is Nothing Then
            If ary.Count > 0 Then
                Dim strTemp As String = ToStr(ary.Item(0))
                ' Len returns 0 for Nothing, and a limit of zero or less switches the length check
                ' off.
                If intMaxStrLength <= 0 OrElse Len(strTemp) <= intMaxStrLength Then
                    strS = strTemp
                    intIndexOfLastAccepted = 0
                End If
            End If
            ' Items are accepted while the joined text stays within the limit, and the loop stops
            ' at the first item that would go over. Example: "ab", "cd", "ef" with ";" and limit 5
            ' give "ab;cd" (length 5) and index 1, because "ab;cd;ef" would be 8.
            For i As Integer = 1 To ary.Count - 1
                Dim strTemp As String = strS & strDelimiter & ToStr(ary.Item(i))
                If intMaxStrLength <= 0 OrElse Len(strTemp) <= intMaxStrLength Then
                    strS = strTemp
                    intIndexOfLastAccepted = i
                Else
                    ' все - прерываем - ничего не добавляем
                    Exit For
                End If
            Next i
        End If
        Return strS
    End Function
    Public Shared Function ToStr(Of T)(ByVal ary As List(Of T), _
                        Optional ByVal strDelimiter As String = ";", _
                        Optional ByVal intMaxStrLength As Integer = 0) As String
        Dim intIndexOfLastAccepted As Integer
        ' Discards the last accepted index for callers that need only the text.
        Return ToStr(Of T)(ary, intIndexOfLastAccepted, strDelimiter, intMaxStrLength)
    End Function
    Public Shared Function ToStrings(Of T)(ByVal ary As List(Of T), _
                    Optional ByVal strDelimiter As String = ";", _
                    Optional ByVal intMaxStrLength As Integer = 0) As List(Of String)
        ' добавляет новое значение ary до тех пор, пока размер строки не превышен,
        ' остальные значения выводятся в следующие строки
        ' игнорирует intMaxStrLength, если он не положителен
        Dim ret As New List(Of String)
        ret.Clear()
        Dim strS As String
        Dim intIndexOfLastAccepted As Integer

        If Not ary Is Nothing Then
            ' Each call takes the longest prefix that fits, then recurses on the rest. With "ab",
            ' "cd", "ef" and limit 5, the result is ["ab;cd", "ef"].
            strS = ToStr(Of T)(ary, intIndexOfLastAccepted, strDelimiter, intMaxStrLength)
            ' When no item is accepted, nothing is added and the recursion ends.
            If intIndexOfLastAccepted >= 0 Then
                ret.Add(strS)
                If intIndexOfLastAccepted < (ary.Count - 1) Then
                    ' GetRange takes every item after the last accepted index.
                    Dim list As List(Of T) = ary.GetRange(intIndexOfLastAccepted + 1, (ary.Count - 1) - intIndexOfLastAccepted)
                    ret.AddRange(ToStrings(Of T)(list, strDelimiter, intMaxStrLength))
                End If
            End If

        End If
        Return ret
    End Function

    Public Shared Function SubStr(ByVal s As String, ByVal start As Integer, ByVal length As Integer) As String
        s = uObj.ToStr(s)
        If s <> "" Then
            ' A negative start counts as 0, and length is cut to what remains. So SubStr("hello",
            ' 3, 10) gives "lo", a start of 7 gives "", and Nothing gives "".
            Dim _start As Integer = Math.Max(start, 0)
            Dim _length As Integer = Math.Min(length, s.Length - _start)
            If _start < s.Length AndAlso _length > 0 Then
                Return s.Substring(_start, _length)
            End If
            Return ""
        End If
        Return s
    End Function

    Public Shared Function IndexOfFirstEmptyChildNode(ByVal objNode As Xml.XmlNode) As Integer
        Dim intPos As Integer = -1
        If Not objNode Is Nothing AndAlso objNode.ChildNodes.Count > 0 Then
            For i As Integer = 0 To objNode.ChildNodes.Count - 1
                Dim objNodeChild As Xml.XmlNode = objNode.ChildNodes.Item(i)
                ' An element's Value is Nothing, so a child element with no children counts as
                ' empty even if it has attributes. Text, whitespace and comment nodes carry a
                ' Value and are kept.
                If objNodeChild.HasChildNodes = False And objNodeChild.Value Is Nothing Then
                    intPos = i
                    Exit For
                End If
            Next
        End If
        Return intPos
    End Function

    Public Shared Sub RemoveEmptyNodes(ByRef objNode As Xml.XmlNode)
        If Not objNode Is Nothing Then
            If objNode.ChildNodes.Count > 0 Then
                ' Children are cleaned first, so an element left empty once its own children are
                ' gone is then removed at this level: <a><b><c/></b><d>x</d></a> becomes
                ' <a><d>x</d></a>.
                For i As Integer = 0 To objNode.ChildNodes.Count - 1
                    Dim objChild As Xml.XmlNode = objNode.ChildNodes(i)
                    RemoveEmptyNodes(objChild)
                Next
            End If
            Dim intPos As Integer
            Do
                ' The scan restarts after each removal because removing a child shifts the indexes
                ' of the rest. The node passed in is never removed itself.
                intPos = IndexOfFirstEmptyChildNode(objNode)
                If intPos >= 0 Then
                    With objNode
                        .RemoveChild(.ChildNodes(intPos))
                    End With
                End If
            Loop While intPos >= 0
        End If
    End Sub

    Public Shared Function ToArr(ByVal s As String, ByVal _default As Integer, _
                Optional ByVal delimiter As String = ";") As Integer()
        ' создает вектор из строки - элементы - по delimiter 
        Dim ret() As Integer = New Integer() {}
        If Not s Is Nothing Then
            ' Split treats each character of delimiter as a separate separator. An empty s gives
            ' one empty item, which converts to _default.
            Dim ary() As String = s.Split(delimiter.ToCharArray)
            If Not ary Is Nothing Then
                ReDim ret(ary.Length - 1)
                For i As Integer = 0 To ary.Length - 1
                    ' ary(i) is a String, so this calls Conv(Object, Integer): "1;x;3" with
                    ' default 0 gives {1, 0, 3}.
                    ret(i) = Conv(ary(i), _default)
                Next
            End If
        End If
        Return ret
    End Function
    ' 20061030 создали перегруженный вариант
    Public Shared Function ToArr(ByVal s As String, Optional ByVal delimiter As String = ";") As String()
        Dim ret() As String = New String() {}
        If Not s Is Nothing Then
            ' Empty fields are kept: "a;;b" gives {"a", "", "b"}.
            Dim ary() As String = s.Split(delimiter.ToCharArray)
            If Not ary Is Nothing Then
                ReDim ret(ary.Length - 1)
                For i As Integer = 0 To ary.Length - 1
                    ret(i) = ary(i)
                Next
            End If
        End If
        Return ret
    End Function
#End Region

    ' 20070618 добавила проверку, что дата в пределах между 1900 и 2200
    Public Shared Function IsContemporary(ByVal dtm As DateTime, _
                                        Optional ByVal intMinYear As Integer = 1900, _
                                        Optional ByVal intMaxYear As Integer = 2200) As Boolean
        ' Both bounds exclude midnight on 1 January: 1900-01-01 00:00 returns False and 1900-01-01
        ' 00:01 returns True.
        Return (dtm.CompareTo(New DateTime(intMinYear, 1, 1)) > 0) And _
            (dtm.CompareTo(New DateTime(intMaxYear, 1, 1)) < 0)
    End Function

    ' добавляет в конец строки - _end, только если его там нет
    Public Shared Function EndWith(ByVal a As String, ByVal _end As String) As String
        ' EndWith("C:\dir", "\") gives "C:\dir\"; a string that already ends with _end is returned
        ' unchanged.
        If Not a.EndsWith(_end) Then
            Return a & _end
        End If
        Return a
    End Function

    ' 20110317
    ' сравнение двух векторов объектов; недостающие элементы считаются равными Nothing
    Public Shared Function Eq(ByVal aryA() As Object, ByVal aryB() As Object, ByVal objEqComparer As IEqualityComparer) As Boolean
        Dim blnRet As Boolean = True
        ' Two Nothing arrays are equal; if exactly one is Nothing, they are unequal.
        If (Not aryA Is Nothing) And (Not aryB Is Nothing) Then
            Dim la As Integer = aryA.Length
            Dim lb As Integer = aryB.Length
            ' The shared prefix is compared with the supplied comparer. Any extra items of the
            ' longer array must then equal Nothing under that comparer, so {1, 2} equals {1, 2,
            ' Nothing} but not {1, 2, 3}.
            For icnt As Integer = 0 To Math.Min(la, lb) - 1
                If Not objEqComparer.Equals(aryA(aryA.GetLowerBound(0) + icnt), aryB(aryA.GetLowerBound(0) + icnt)) Then
                    blnRet = False
                    Exit For
                End If
            Next
            If blnRet Then
                If la > lb Then
                    For icnt As Integer = Math.Min(la, lb) To la - 1
                        If Not objEqComparer.Equals(aryA(aryA.GetLowerBound(0) + icnt), Nothing) Then
                            blnRet = False
                            Exit For
                        End If
                    Next
                Else
                    For icnt As Integer = Math.Min(la, lb) To lb - 1
                        If Not objEqComparer.Equals(Nothing, aryB(aryA.GetLowerBound(0) + icnt)) Then
                            blnRet = False
                            Exit For
                        End If
                    Next
                End If
            End If
        Else
            blnRet = (aryA Is Nothing) And (aryB Is Nothing)
        End If
        Return blnRet
    End Function

    ' индекс строки матрицы, равной aryVals
    Public Shared Function IndexOf(ByVal aryVals() As Object, ByVal objMatrix As List(Of Object()), _
            ByVal objEqComparer As IEqualityComparer) As Integer
        Dim intPos As Integer = -1
        ' Returns the first matching row index, or -1 when no row matches, using Eq's rule that
        ' missing items count as Nothing.
        For i As Integer = 0 To objMatrix.Count - 1
            If Eq(aryVals, objMatrix(i), objEqComparer) Then
                intPos = i
                Exit For
            End If
        Next
        Return intPos
    End Function

End Class
