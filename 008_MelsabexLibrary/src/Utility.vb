Imports System.IO
Imports System.Web.Mail
Imports System.Text.RegularExpressions
Imports System.Text
Imports System.Web.UI.WebControls
Imports System.Web.UI
Imports System.Web
Imports System.Data.OleDb
Imports System.Threading

Imports Melsabex.JScript

Public Class Utility

    ''' <summary>
    ''' 10 * 1000 ms is 10 seconds, used when neither the argument nor the setting supplies a
    ''' timeout.
    ''' </summary>
    Public Const DEFAULT_SHARED_FILE_LOCK_TIME_OUT_MSEC As Integer = 10 * 1000
    ''' <summary>
    ''' This lock is shared by every WriteLogEntry call in the application domain, whatever the
    ''' target file.
    ''' </summary>
    Private Shared m_objSharedFileLock As New Object

#Region "Assembly Instantiation"

    ''' <summary>
    ''' CreateInstance returns Nothing when the class name is not found, and the name match is
    ''' case-sensitive. aryArgs decide which constructor is used.
    ''' </summary>
    Public Shared Function Instantiate(ByVal strAssemblyName As String, _
                        ByVal strFullClassName As String, _
                        Optional ByVal aryArgs() As Object = Nothing) As Object
        ' Loads an assembly and creates an instance of the specified class with
        ' the given argument array.

        Return System.Reflection.Assembly.Load( _
          strAssemblyName).CreateInstance(strFullClassName, _
                                          False, _
                                          Reflection.BindingFlags.CreateInstance, _
                                          Nothing, _
                                          aryArgs, _
                                          Nothing, _
                                          Nothing)

    End Function

    Public Shared Function InstantiateFrom(ByVal strAssemblyFile As String, _
                                           ByVal strFullClassName As String, _
                                           Optional ByVal aryArgs() As Object = Nothing) As Object
        ' Loads an assembly from the specified file and creates an instance of the
        ' specified class with the given argument array.  Any assembly which is then
        ' loaded as a result of loading this assembly files from the same directory 
        ' only.

        Dim objAssembly As System.Reflection.Assembly = System.Reflection.Assembly.LoadFile(strAssemblyFile)
        ' The directory is registered before CreateInstance because constructing the type can
        ' already require its dependencies.
        SupplementalAssemblyResolver.AddSearchDirectory(System.IO.Path.GetDirectoryName(strAssemblyFile))

        Return objAssembly.CreateInstance( _
            strFullClassName, _
            False, _
            Reflection.BindingFlags.CreateInstance, _
            Nothing, _
            aryArgs, _
            Nothing, _
            Nothing)

    End Function

#End Region

#Region "CHAT: Search Criteria Border Options"

    Public Shared Function FormatMultiValueStringForSQL(ByVal str As String) As String

        Dim iCounter As Integer
        Dim strArr() As String
        Dim strBorderList As String

        If str <> "" Then
            ' Example: "a, O'Neil" gives "'a','O''Neil'"; items are trimmed and single quotes
            ' doubled. Empty input returns Nothing.
            strArr = str.Split(",")
            For iCounter = 0 To UBound(strArr)
                strBorderList = IIf(strBorderList = "", "'" & Trim(strArr(iCounter)).Replace("'", "''") & "'", strBorderList & ",'" & Trim(strArr(iCounter)).Replace("'", "''") & "'")
            Next
        End If

        Return strBorderList

    End Function

    Public Shared Function FormatMultiValueStringForSQL(ByVal str As String, ByVal strFieldName As String, Optional ByVal strWildcardChar As String = "*") As String

        Dim iCounter As Integer
        Dim strTemp, strArr() As String
        Dim strBorderList As String

        If str <> "" Then
            strArr = str.Split(",")
            For iCounter = 0 To strArr.Length - 1
                strTemp = IIf(InStr(strArr(iCounter), strWildcardChar) = 0, " = ", " LIKE ")
                strBorderList = strBorderList & strFieldName & strTemp & "'" & Trim(strArr(iCounter)).Replace("*", "%").Replace("'", "''") & "' OR "
            Next
            ' This drops the trailing " OR ", which is four characters. Example: "ab*, c" with
            ' field F gives "F LIKE 'ab%' OR F = 'c'". Empty input returns Nothing.
            strBorderList = Left(strBorderList, strBorderList.Length - 4)
        End If

        Return strBorderList

    End Function

    Public Shared Function FormatMultiValueStringForSQL(ByVal str As String, _
                                                        ByVal strFieldName As String, _
                                                        ByVal strOperator As String, _
                                                        ByVal strWildcardCharRear As String, _
                                                        Optional ByVal strWildcardCharFront As String = "") As String

        '' Originally written to handle molded pulp criteria, but generic enough to be
        '' usable elsewhere.
        ''
        Dim iCounter As Integer
        Dim strArr() As String
        Dim strList As String

        If str <> "" Then
            strArr = str.Split(",")
            For iCounter = 0 To strArr.Length - 1
                strList = strList & strFieldName & " LIKE '" & strWildcardCharFront & Trim(strArr(iCounter)).Replace("'", "''") & strWildcardCharRear & "' " & strOperator & " "
            Next
            ' Dropping four characters removes " OR " whole but leaves one trailing space
            ' after " AND ", so strOperator is expected to be two or three letters. Example:
            ' "a,b", "F", "OR", "%" gives "F LIKE 'a%' OR F LIKE 'b%'".
            strList = Left(strList, strList.Length - 4)
        End If

        Return strList

    End Function

    Public Shared Function IsDelimitedStringNumeric(ByVal str As String, _
                                                    Optional ByVal strDelimiterChar As String = ",") As Boolean

        Dim iCounter As Integer
        Dim strArr() As String

        If str <> "" Then
            ' Only the first character of strDelimiterChar is used. Empty input returns True,
            ' while a blank item between two delimiters fails IsNumeric.
            strArr = str.Split(CChar(strDelimiterChar))
            For iCounter = 0 To strArr.Length - 1
                If Not IsNumeric(strArr(iCounter)) Then
                    Return False
                End If
            Next
        End If

        Return True

    End Function

#End Region

#Region "File Create"

    Public Shared Function NumToChar(ByVal int As Short) As String

        Dim strRtn As String

        ' Values 0 to 25 map to "A" to "Z"; any other value returns Nothing.
        Select Case int
            Case 0
                strRtn = "A"
            Case 1
                strRtn = "B"
            Case 2
                strRtn = "C"
            Case 3
                strRtn = "D"
            Case 4
                strRtn = "E"
            Case 5
                strRtn = "F"
            Case 6
                strRtn = "G"
            Case 7
                strRtn = "H"
            Case 8
                strRtn = "I"
            Case 9
                strRtn = "J"
            Case 10
                strRtn = "K"
            Case 11
                strRtn = "L"
            Case 12
                strRtn = "M"
            Case 13
                strRtn = "N"
            Case 14
                strRtn = "O"
            Case 15
                strRtn = "P"
            Case 16
                strRtn = "Q"
            Case 17
                strRtn = "R"
            Case 18
                strRtn = "S"
            Case 19
                strRtn = "T"
            Case 20
                strRtn = "U"
            Case 21
                strRtn = "V"
            Case 22
                strRtn = "W"
            Case 23
                strRtn = "X"
            Case 24
                strRtn = "Y"
            Case 25
                strRtn = "Z"
        End Select

        Return strRtn

    End Function

    Public Shared Function GetUniqueFileName(ByVal strPath As String) As String
        ' To guarantee uniqueness, the file name is based on the input path and a GUID.  If the
        ' specified path does not exist, that path is returned.

        If File.Exists(strPath) Then
            ' The specified path indicates a file that already exists.  Generate a unique filename.
            Dim strFileName As String = System.IO.Path.GetFileNameWithoutExtension(strPath)
            ' Format "N" gives 32 hex digits without hyphens, so "a.txt" becomes "a_" plus
            ' those digits plus ".txt" in the same folder. The new name is not checked again.
            strFileName &= "_" & Guid.NewGuid.ToString("N")
            strFileName &= System.IO.Path.GetExtension(strPath)
            strFileName = System.IO.Path.GetDirectoryName(strPath) & "\" & strFileName
            Return strFileName
        Else
            Return strPath
        End If

    End Function

#End Region


#Region "System Object Handling"

    ''' <summary>
    ''' The bracket list also admits "(", ")" and space, so "Ab (c)" returns True. An empty
    ''' string returns True as well.
    ''' </summary>
    Public Shared Function IsStringAlpha(ByVal strString As String) As Boolean
        '
        '** ISSTRINGALPHA
        '** Returns true if there are only alphabetic characters in the string and false if
        '** there are symbols or numerals interspersed within the text.
        '
        Return Not strString Like "*[!A-Za-z( )]*"

    End Function

    Public Shared Sub MergeDataSets(ByRef dstKeepDataset As DataSet, _
                                    ByVal dstNewDataSet As DataSet)
        ' Merges corresponding tables of two datasets.
        ' 
        ' Must change the current dataadapter and recordset
        ' for browsing through the values.
        Dim drwValueToCopy As DataRow
        Dim iTableCounter As Integer

        ' Tables are paired by index, not by name, so dstNewDataSet needs at least as many
        ' tables as dstKeepDataset.
        For iTableCounter = 0 To dstKeepDataset.Tables.Count - 1
            For Each drwValueToCopy In dstNewDataSet.Tables(iTableCounter).Rows
                Try
                    ' A row that fails to import is skipped without notice.
                    dstKeepDataset.Tables(iTableCounter).ImportRow(drwValueToCopy)
                Catch ex As Exception
                End Try
            Next
        Next

    End Sub

#End Region

#Region "Null Conversions"

    ''' <summary>
    ''' Only DBNull.Value is replaced. Nothing and every other value go through the implicit
    ''' conversion to Long on return, so Nothing gives 0 and non-numeric text raises
    ''' InvalidCastException.
    ''' </summary>
    Public Shared Function DeNullLong(ByVal objExpression As Object, _
                                      Optional ByVal lngReplacementValue As Long = -1) As Long
        '
        '*****************************************************************
        '           TYPE CASTING ROUTINES
        '*****************************************************************
        ' Event handler accepts value, returns value reprented as long
        ' Same as above except accepts a longrn Value other than zero when
        ' supplied value is considered 'NULL'
        Return IIf(IsDBNull(objExpression), lngReplacementValue, objExpression)
    End Function

    Public Shared Function DeNullString(ByVal objExpression As Object, _
                                        Optional ByVal strReplacementValue As String = "") As String
        ' A Nothing argument comes back as Nothing, not as the replacement value.
        Return IIf(IsDBNull(objExpression), strReplacementValue, objExpression)
    End Function

    Public Shared Function DeNullDouble(ByVal objExpression As Object, _
                                        Optional ByVal dblReplacementValue As Double = 0) As Double
        Return IIf(IsDBNull(objExpression), dblReplacementValue, objExpression)
    End Function

    Public Shared Function DeNullBoolean(ByVal objExpression As Object, _
                                         Optional ByVal blnReplacementValue As Boolean = False) As Boolean
        If IsDBNull(objExpression) Then
            Return blnReplacementValue
        Else
            ' CBool turns any non-zero number into True and accepts "True"/"False" text; other
            ' text raises InvalidCastException.
            Return CBool(objExpression)
        End If
    End Function

    Public Shared Function DeNullDateTime(ByVal objExpression As Object) As Object
        ' Nothing for a DateTime is DateTime.MinValue, so DBNull becomes MinValue here,
        ' returned boxed as Object.
        Return DeNullDateTime(objExpression, Nothing)
    End Function

    Public Shared Function DeNullDateTime(ByVal objExpression As Object, _
                                          ByVal dtmReplacementValue As DateTime) As DateTime
        '*****************************************************************
        '           TYPE CASTING ROUTINES
        '*****************************************************************
        ' Event handler accepts value, returns value reprented as object
        If IsDBNull(objExpression) Then
            Return dtmReplacementValue
        Else
            ' DirectCast needs a boxed DateTime. A date held as text raises
            ' InvalidCastException instead of being parsed.
            Return DirectCast(objExpression, DateTime)
        End If
    End Function

    Public Shared Function DeNullObject(ByVal objExpression As Object) As Object
        Return DeNullObject(objExpression, Nothing)
    End Function

    Public Shared Function DeNullObject(ByVal objExpression As Object, _
                                        ByVal objReplacementValue As Object) As Object
        If IsDBNull(objExpression) Then
            Return objReplacementValue
        Else
            Return objExpression
        End If
    End Function

    Public Shared Function ReNullObject(ByVal objExpression As Object) As Object
        Return ReNullObject(objExpression, Nothing)
    End Function

    Public Shared Function ReNullObject(ByVal objExpression As Object, _
                                 ByVal objNullValue As Object) As Object
        ' Object.Equals compares the boxed type as well as the value. A Long -1 therefore does
        ' not match the Integer -1 used by ReNullInteger and is returned unchanged. Nothing
        ' matches only Nothing.
        If Object.Equals(objExpression, objNullValue) Then
            Return DBNull.Value
        Else
            Return objExpression
        End If
    End Function

    Public Shared Function ReNullInteger(ByVal objExpression As Object, _
                                  Optional ByVal intNullValue As Integer = -1) As Object
        Return ReNullObject(objExpression, intNullValue)
    End Function

    Public Shared Function ReNullLong(ByVal objExpression As Object, _
                                  Optional ByVal lngNullValue As Long = -1) As Object
        Return ReNullObject(objExpression, lngNullValue)
    End Function

    Public Shared Function ReNullString(ByVal objExpression As Object, _
                                        Optional ByVal strNullValue As String = "") As Object
        Return ReNullObject(objExpression, strNullValue)
    End Function

    Public Shared Function ReNullDouble(ByVal objExpression As Object, _
                                 Optional ByVal dblNullValue As Double = 0) As Object
        Return ReNullObject(objExpression, dblNullValue)
    End Function

    Public Shared Function ReNullDateTime(ByVal objExpression As Object) As Object
        Return ReNullDateTime(objExpression, Nothing)
    End Function

    Public Shared Function ReNullDateTime(ByVal objExpression As Object, _
                                   ByVal dtmNullValue As DateTime) As Object
        Return ReNullObject(objExpression, dtmNullValue)
    End Function

    ' ****************************************************
    ' Safe Parsing routines
    ' Takes risk out of TryCast/Parse casting:
    '  returns types used by parameters for both success and failure
    Public Shared Function SafeParseInteger(ByVal str As String, _
                                     Optional ByVal intDefault As Integer = 0) As Integer
        If str Is Nothing Then
            Return intDefault
        Else
            Try
                ' Parse follows the current culture, so numbers and dates are read according
                ' to the server's locale. Any parse failure returns the default.
                Return Integer.Parse(str)
            Catch
            End Try
        End If
        Return intDefault
    End Function

    Public Shared Function SafeParseLong(ByVal str As String, _
                                  Optional ByVal lngDefault As Long = 0) As Long
        If str Is Nothing Then
            Return lngDefault
        Else
            Try
                Return Long.Parse(str)
            Catch
            End Try
        End If
        Return lngDefault
    End Function

    Public Shared Function SafeParseSingle(ByVal str As String, _
                                    Optional ByVal sngDefault As Single = 0) As Single
        If str Is Nothing Then
            Return sngDefault
        Else
            Try
                Return Single.Parse(str)
            Catch
            End Try
        End If
        Return sngDefault
    End Function

    Public Shared Function SafeParseDouble(ByVal str As String, _
                                    Optional ByVal dblDefault As Double = 0) As Double
        If str Is Nothing Then
            Return dblDefault
        Else
            Try
                Return Double.Parse(str)
            Catch
            End Try
        End If
        Return dblDefault
    End Function

    Public Shared Function SafeParseBoolean(ByVal str As String, _
                                     Optional ByVal blnDefault As Boolean = False) As Boolean
        If str Is Nothing Then
            Return blnDefault
        Else
            Try
                Return Boolean.Parse(str)
            Catch
            End Try
        End If
        Return blnDefault
    End Function

    Public Shared Function SafeParseDateTime(ByVal str As String) As DateTime
        ' Nothing for a DateTime means DateTime.MinValue is the default.
        Return SafeParseDateTime(str, Nothing)
    End Function

    Public Shared Function SafeParseDateTime(ByVal str As String, _
                                      ByVal dtmDefault As DateTime) As DateTime
        If str Is Nothing Then
            Return dtmDefault
        Else
            Try
                Return DateTime.Parse(str)
            Catch
            End Try
        End If
        Return dtmDefault
    End Function

#End Region

#Region "Array Handling"

    Public Shared Function ListSwapItems(ByVal objList As IList, _
                                         ByVal intIndex1 As Integer, _
                                         ByVal intIndex2 As Integer)
        ' Swaps two elements of a list.
        Dim objTemp As Object
        ' Both indexes must be valid positions in objList.
        objTemp = objList(intIndex1)
        objList(intIndex1) = objList(intIndex2)
        objList(intIndex2) = objTemp
    End Function

    Public Shared Function SafeArrayLength(ByVal ary As Array) As Integer
        ' ** PERFORMS A SAFE ARR.LENGTH
        ' ** Used to determine if Array has a length that is safely accesible
        ' ** Also, to prevent null array exceptions
        ' ** 
        If ary Is Nothing Then
            Return 0
        Else
            Return ary.Length
        End If
    End Function

    Public Shared Function SafeStringLength(ByVal str As String, _
                                      Optional ByVal blnTrim As Boolean = False) As Integer
        '      Used to determine if a string has a length that is safely
        '      accessible.  Also, safe from null array exceptions.

        If str Is Nothing Then
            Return 0
        Else
            ' With blnTrim, surrounding white space is not counted, so "  " gives 0.
            If blnTrim Then str = str.Trim
            Return str.Length
        End If

    End Function

    Public Shared Function ListJoin(ByVal objList As IList, _
                                    ByVal strSeparator As String)
        Return ListJoin(objList, strSeparator, 0, objList.Count)
    End Function

    Public Shared Function ListJoin(ByVal objList As IList, _
                                    ByVal strSeparator As String, _
                                    ByVal intStartIndex As Integer, _
                                    ByVal intCount As Integer) As String
        ' Emulates String.Join(strSeparator, aryToConvert)
        Dim strResult As String = ""
        ' Nothing elements add empty text but keep their separator: ["a", Nothing, "c"] with
        ' "," gives "a,,c". intCount 0 gives "".
        For i As Integer = intStartIndex To (intStartIndex + intCount) - 1
            If i > intStartIndex Then strResult &= strSeparator
            If objList(i) IsNot Nothing Then strResult &= objList(i).ToString
        Next
        Return strResult
    End Function

#End Region

#Region "Web Page Handling"
    Public Shared Function GetPostBackControl(ByVal [page] As Page) As Control
        Dim ctrl As Control = Nothing

        ' first we will check the "__EVENTTARGET" because if post back made by the controls
        ' which used "_doPostBack" function also "Calendar" control, this is the best and 
        ' simplest way to get them
        Dim senderName As String = [page].Request.Params.Get("__EVENTTARGET")
        ' __EVENTTARGET is filled by __doPostBack. Submit buttons post their own name as a
        ' form key instead, hence the fallback search.
        If senderName <> Nothing And senderName <> String.Empty Then
            ctrl = [page].FindControl(senderName)
        Else
            ' if the control caused post back and this is not a Calendar
            ' we search for it manually
            For Each key As String In [page].Request.Form
                Dim postedControl As Control = [page].FindControl(key)
                ' Only Button controls are matched here; when none is found the result is
                ' Nothing.
                If TypeOf postedControl Is Button Then
                    ctrl = postedControl
                    Exit For
                End If
            Next
        End If
        Return ctrl
    End Function
#End Region

#Region "File Handling"

    Public Shared Function GetVersionedFileName(ByVal strDirectory As String, _
                                         ByVal strFileName As String) As String
        ' If file does not exist, returns original file name.  If file does 
        ' exist, returns a file name with an incremented count number appended
        ' to the name.
        Dim intFileCount As Integer
        Dim strNewFileName As String = strFileName

        ' Example: when "report.txt" exists, the loop tries "report.1.txt", "report.2.txt" and
        ' so on. Only the name is returned, without strDirectory.
        While File.Exists(Path.Combine(strDirectory, strNewFileName))
            intFileCount += 1
            strNewFileName = Path.GetFileNameWithoutExtension(strFileName) & "." & intFileCount & Path.GetExtension(strFileName)
        End While

        Return strNewFileName

    End Function

    Public Shared Function GetVersionedFileName(ByVal strPath As String, _
                                         ByVal strFileName As String, _
                                         ByVal strFileCountFormat As String) As String
        ' If file does not exist, returns original file name.  If file does 
        ' exist, returns a file name with an incremented count number appended
        ' to the name.
        Dim intFileCount As Integer
        Dim strFileExt As String = Path.GetExtension(strFileName)
        Dim strFileBase As String = Path.GetFileNameWithoutExtension(strFileName)
        ' A separator is always inserted, so strPath is passed without a trailing one. With
        ' strFileCountFormat "_{0:000}", the first alternative is "report_001.txt". This
        ' overload returns the full path.
        Dim strNewFileName As String = String.Format("{0}{1}{2}{3}", strPath, Path.DirectorySeparatorChar, strFileBase, strFileExt)

        While File.Exists(strNewFileName)
            intFileCount += 1
            strNewFileName = String.Format("{0}{1}{2}{3}{4}", strPath, Path.DirectorySeparatorChar, strFileBase, String.Format(strFileCountFormat, intFileCount), strFileExt)
        End While

        Return strNewFileName

    End Function

    Public Shared Sub MoveFile(ByVal objFile As FileInfo, _
                               ByVal strDestDirectory As String, _
                               Optional ByVal strDestFileName As String = "", _
                               Optional ByVal strDestExtension As String = "")
        ' To avoid filename conflicts, appends a filename count to the file.
        Dim strNewFileName As String

        If Not Directory.Exists(strDestDirectory) Then
            Directory.CreateDirectory(strDestDirectory)
        End If

        If strDestFileName = "" Then strDestFileName = objFile.Name
        ' ChangeExtension accepts the extension with or without its leading dot.
        If strDestExtension <> "" Then strDestFileName = Path.ChangeExtension(strDestFileName, strDestExtension)

        ' GetVersionedFileName returns only the name, hence the second Combine with the
        ' directory.
        strNewFileName = Path.Combine(strDestDirectory, GetVersionedFileName(strDestDirectory, strDestFileName))
        objFile.MoveTo(strNewFileName)

    End Sub

#End Region

#Region "Rounding"


#Region "Rounding: Asymetric Arithmetic"

    ''' <summary>
    ''' Int is floor, so adding 0.5 sends ties upward for either sign. Examples: X 2.345 with
    ''' Factor 100 gives Int(234.5 + 0.5) / 100 = 2.35. X -2.5 gives Int(-2.0) = -2, and X -2.6
    ''' gives Int(-2.1) = -3. Factor must not be 0.
    ''' </summary>
    Public Shared Function RoundAsymArith(ByVal X As Decimal, _
                                          Optional ByVal Factor As Decimal = 1) As Decimal
        ' ** ROUND Function -- ASSYMETRIC ARITHMETIC / PHB or POSITIVE HALF.
        ' ** If X is positive, rounds to nearest integer with halfway values (ties) rounding up away from zero.
        ' ** If X is negative, rounds to nearest integer with halfway values (ties) rounding up toward zero.
        ' ** X must be (-) or (+) regardless of format.
        ' ** Factor rounds to nearest hundreth, tenth, any multiple of ten.
        ' ** *****************************************
        ' ** Int(X++.5) - Add .5; negative or positive, any decimal or format.
        ' ** Returns the numerically smallest integer greater than or equal to Expression
        ' **********************************************************************
        ' ** TIP! Use Factor to expand usage beyond current Second, Cents,...
        ' ** That's perfect for Precision differences!
        Return Int((X * Factor) + 0.5) / Factor

    End Function

#End Region

#End Region

#Region "Logging"

    Public Shared Sub WriteLogEntry(ByVal strSource As String, _
                                    ByVal strMessage As String, _
                           Optional ByVal enmLogEntryType As LogEntryType = LogEntryType.Warning, _
                           Optional ByVal strLogPath As String = "", _
                           Optional ByVal strNotificationList As String = "", _
                           Optional ByVal intSharedFileLockTimeOutMsec As Integer = Nothing)

        Dim objFileStream As StreamWriter

        Dim dtmNow As Date = Now
        Dim strLogFileName As String

        ' Information and Warning entries get subfolders under the parent of the ErrorLogPath
        ' setting. Other entry types are written straight into that parent.
        If strLogPath = String.Empty Then
            strLogPath = Directory.GetParent(Config.AppSettingsEx("ErrorLogPath", False)).FullName
            Select Case enmLogEntryType
                Case LogEntryType.Information
                    strLogPath = System.IO.Path.Combine(strLogPath, "Informations")
                Case LogEntryType.Warning
                    strLogPath = System.IO.Path.Combine(strLogPath, "Warnings")
            End Select
        End If

        ' Nothing for an Integer is 0, so an explicit timeout of 0 is also treated as "not
        ' given". It is then replaced by the SharedFileLockTimeOutMsec setting, or by the 10
        ' second default when that setting is missing or not an integer.
        If intSharedFileLockTimeOutMsec = Nothing Then
            If Not Integer.TryParse(Config.AppSettingsEx("SharedFileLockTimeOutMsec", True), intSharedFileLockTimeOutMsec) Then
                intSharedFileLockTimeOutMsec = Utility.DEFAULT_SHARED_FILE_LOCK_TIME_OUT_MSEC
            End If
        End If

        If Not Directory.Exists(strLogPath) Then
            Directory.CreateDirectory(strLogPath)
        End If

        ' One file is kept per local calendar day, named yyyyMMdd.txt.
        strLogFileName = System.IO.Path.Combine(strLogPath, Format(dtmNow, "yyyyMMdd") & ".txt")

        ' The lock is a Shared object, so it only orders writers within this application
        ' domain. Other processes writing the same daily file are not held back by it. If the
        ' lock is not obtained in time, an exception is thrown and no e-mail goes out.
        If Monitor.TryEnter(m_objSharedFileLock, intSharedFileLockTimeOutMsec) Then
            Try
                objFileStream = New StreamWriter(strLogFileName, True)
                ' hh together with tt gives a 12-hour clock.
                objFileStream.WriteLine("***************************** " & UCase(enmLogEntryType.ToString) & ": " & Format(dtmNow, "MM/dd/yyyy hh:mm:ss tt") & " ***************************************************")
                objFileStream.WriteLine("Machine: " & UCase(Environment.MachineName) & vbCrLf & _
                                        "Source: " & strSource & vbCrLf & _
                                        "Message: " & strMessage & vbCrLf & vbCrLf)
            Finally
                Monitor.Exit(m_objSharedFileLock)
                If objFileStream IsNot Nothing Then objFileStream.Close()
            End Try
        Else
            Throw New Exception(String.Format("Failed to acquire file lock within {0} msec for file {1}", intSharedFileLockTimeOutMsec, strLogFileName))
        End If

        ' The notice is sent only after the entry has been written, since a lock timeout
        ' throws before this point.
        If strNotificationList <> String.Empty Then
            Email.Send(strNotificationList, _
                                    "notifier@company.example", _
                                    enmLogEntryType.ToString & " from " & UCase(Environment.MachineName), _
                                    "Source: " & strSource & vbCrLf & "Message: " & strMessage, _
                                    "", _
                                    MailFormat.Text, _
                                    "", _
                                    "", _
                                    MailPriority.Normal)
        End If

    End Sub

#End Region

#Region "Melsabex.Library.Utility"

    Public Shared Function DeNullInteger(ByVal objExpression As Object, _
                                         Optional ByVal intReplacementValue As Integer = -1) As Integer
        '*****************************************************************
        '           TYPE CASTING ROUTINES
        '*****************************************************************
        ' Event handler accepts value, returns value reprented as Integer
        ' Same as above except accepts an integer Value other than zero when
        ' supplied value is considered 'NULL'

        Return IIf(IsDBNull(objExpression), intReplacementValue, objExpression)
    End Function

#End Region


#Region "Search Keyword Marking"

    ''' <summary>
    ''' The match is inserted as {0} in strMatchFormatString, e.g. "&lt;b&gt;{0}&lt;/b&gt;".
    ''' Literal braces must be doubled for String.Format.
    ''' </summary>
    Public Shared Function MarkMatchingKeywords(ByRef strSearchSourceText As String, _
                                                ByVal strKeywords As String, _
                                                ByVal strMatchFormatString As String) As String
        ' Marks matching keywords. The regex Replace function finds all the matching keywords
        ' and passes each match to the MatchEvaluator function for a replacement string. 
        ' Each keyword is matched literally; empty ones from doubled or trailing spaces are left out.
        Dim strPattern As String = String.Join("|", Array.ConvertAll(strKeywords.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries), AddressOf Regex.Escape))
        If strPattern = "" Then Return strSearchSourceText
        Dim rgexKeywordReplace As New Regex(strPattern, RegexOptions.IgnoreCase)
        Dim smtMatchMarker As New StringMatchingUtility(strMatchFormatString)
        Return rgexKeywordReplace.Replace(strSearchSourceText, AddressOf smtMatchMarker.MarkStringMatch)
    End Function

    ''' <summary>
    ''' Carries the format string so that the MatchEvaluator delegate, which only receives the
    ''' Match, can reach it.
    ''' </summary>
    Private Class StringMatchingUtility
        ' Encapsulates the matching instance as well as the replacement format.

        Public Sub New(ByVal MatchFormatString As String)
            m_MatchFormatString = MatchFormatString
        End Sub

        Private m_MatchFormatString As String

        Public Property MatchFormatString() As String
            Get
                Return m_MatchFormatString
            End Get
            Set(ByVal value As String)
                m_MatchFormatString = value
            End Set
        End Property

        Public Function MarkStringMatch(ByVal mRegExMatch As Match) As String
            ' Single operation constructs the replacement string per the MatchFormatString.
            Return String.Format(m_MatchFormatString, mRegExMatch.Value)
        End Function

    End Class

#End Region

#Region "ListBox"

    Public Shared Sub MoveSelectedListItems(ByVal lstSource As ListBox, _
                                            ByVal lstTarget As ListBox)
        ' Removes all selected items and loads into the predefined listboxes.
        Dim lstSelected As ListItem
        Dim intSourceCount As Integer

        intSourceCount = 0

        ' RemoveAt shifts the next item into the current index, so the index advances only
        ' when nothing was removed. The same ListItem instance is moved and keeps its Selected
        ' state.
        While intSourceCount < lstSource.Items.Count
            lstSelected = lstSource.Items(intSourceCount)
            If lstSelected.Selected Then
                lstTarget.Items.Add(lstSelected)
                lstSource.Items.RemoveAt(intSourceCount)
            Else
                intSourceCount += 1
            End If
        End While
    End Sub

    Public Shared Sub CopySelectedListItems(ByVal lstSource As ListBox, _
                                    ByVal lstTarget As ListBox)
        ' Copies all selected items from the souce listbox into the target listbox.
        Dim lstSelected As ListItem
        Dim intSourceCount As Integer

        intSourceCount = 0

        While intSourceCount < lstSource.Items.Count
            lstSelected = lstSource.Items(intSourceCount)
            If lstSelected.Selected Then
                ' The same ListItem instance is placed in the target, still selected, and
                ' nothing is removed from lstSource.
                lstTarget.Items.Add(lstSelected)
            End If
            intSourceCount += 1
        End While
    End Sub

    Public Shared Sub RemoveDuplicateListItems(ByVal lstSource As ListBox, _
                                            ByVal lstTarget As ListBox)
        ' Removes any duplicates from the target list.
        Dim lstItem As ListItem
        Dim intSourceCount As Integer

        intSourceCount = 0

        While intSourceCount < lstTarget.Items.Count
            lstItem = lstTarget.Items(intSourceCount)
            ' Items match by Value only; Text is ignored. Items are removed from lstTarget,
            ' while lstSource stays unchanged.
            If lstSource.Items.FindByValue(lstItem.Value) IsNot Nothing Then
                lstTarget.Items.RemoveAt(intSourceCount)
            Else
                intSourceCount += 1
            End If
        End While
    End Sub

#End Region

#Region "File Handling"
    Public Shared Function ReadExcelFile(ByVal FileName As String) As DataSet
        ' Loads the first column of the first worksheet into a table of VINs.

        Dim cnnDatabase As OleDbConnection
        Dim adpDataAdapter As OleDbDataAdapter
        Dim dstDataset As DataSet

        Try

            Dim dstFileData As New DataSet
            Dim drwFileStorage As DataRow

            Dim iColumnCount As Integer
            Dim iRowCount As Integer
            Dim iCounter As Integer

            dstFileData.Tables.Add("VINs")
            dstFileData.Tables("VINs").Columns.Add("fdWholeVIN", GetType(String))

            cnnDatabase = New OleDbConnection("provider=Microsoft.Jet.OLEDB.4.0; " & _
                    "data source=" & FileName & "; " & _
                    "Extended Properties=Excel 8.0; ")

            ' The worksheet must be named Sheet1. With Excel 8.0 Jet reads .xls workbooks and
            ' by default treats the first row as column headers, so that row never becomes a
            ' VIN.
            adpDataAdapter = New OleDbDataAdapter("select * from [Sheet1$]", cnnDatabase)
            dstDataset = New DataSet()
            adpDataAdapter.Fill(dstDataset)

            cnnDatabase.Close()

            'Load spreadsheet values into a datarow

            iRowCount = dstDataset.Tables(0).Rows.Count
            iColumnCount = dstDataset.Tables(0).Columns.Count

            'Only insert if there is a row to insert

            If iRowCount > 0 Then

                For iCounter = 0 To iRowCount - 1
                    drwFileStorage = dstFileData.Tables("VINs").NewRow
                    ' Only column 0 is read. An empty cell arrives as DBNull, and its ToString
                    ' stores "".
                    drwFileStorage.Item("fdWholeVIN") = dstDataset.Tables(0).Rows(iCounter).Item(0).ToString
                    dstFileData.Tables("VINs").Rows.Add(drwFileStorage)
                Next

            End If

            ' A sheet with no data rows still returns the VINs table, empty. Errors from
            ' opening or reading the file propagate to the caller.
            Return dstFileData

        Finally
            If Not adpDataAdapter Is Nothing Then adpDataAdapter.Dispose()
            If Not dstDataset Is Nothing Then dstDataset.Dispose()
        End Try

    End Function

#End Region

#Region "Data-Grid/Table/Excel Export"

    Public Shared Sub ExportToExcel(ByVal dstDataset As DataSet, _
                             ByVal response As System.Web.HttpResponse, _
                             ByVal strFileName As String)
        ' Added to export a DataSet's first table to Excel.

        Utility.ExcelResponseSetup(response, strFileName)
        Using sw As New System.IO.StringWriter()
            Using hw As New HtmlTextWriter(sw)
                Using dg As New System.Web.UI.WebControls.DataGrid()
                    ' Only the first table is exported. The output is HTML served with the
                    ' Excel content type.
                    dg.DataSource = dstDataset.Tables(0)
                    dg.DataBind()
                    dg.RenderControl(hw)
                End Using
            End Using
            Utility.ExcelResponseEnd(response, sw.ToString)
        End Using

    End Sub

    Public Shared Sub ExportToExcel(ByVal objData As Object, _
                             ByVal response As System.Web.HttpResponse, _
                             ByVal strFileName As String)
        ' Added to export a grid to Excel.  Assumes that the object has a method
        '   named "RenderControl" where the single argument of that function is a text writer. 

        Utility.ExcelResponseSetup(response, strFileName)
        Using sw As New System.IO.StringWriter()
            Using hw As New HtmlTextWriter(sw)
                ' This call is late bound: objData needs a RenderControl method taking the
                ' writer, else MissingMemberException is raised at run time. Arguments typed
                ' as Control resolve to the Control overload instead.
                objData.RenderControl(hw)
            End Using
            Utility.ExcelResponseEnd(response, sw.ToString)
        End Using

    End Sub

    Public Shared Sub ExportToExcel(ByVal ctrl As System.Web.UI.Control, _
                             ByVal htrResponse As System.Web.HttpResponse, _
                             ByVal strFileName As String)
        ' Added to export a control to excel.  Converts GridView controls
        '   nested in tables to Table controls so they can be exported to Excel.

        Utility.ExcelResponseSetup(htrResponse, strFileName)
        Using sw As New System.IO.StringWriter()
            Using hw As New HtmlTextWriter(sw)
                ' Changes any GridView controls to Table controls for export
                Utility.ReplaceGridsWithTables(ctrl)
                ctrl.RenderControl(hw)
            End Using
            Utility.ExcelResponseEnd(htrResponse, sw.ToString)
        End Using

    End Sub

    Public Shared Sub ReplaceGridsWithTables(ByRef ctrl As System.Web.UI.Control)
        ' Recursively replaces all GridView controls with superficially functional
        '   Table controls, ensuring that "nested" GridView controls are exported to Excel.
        Dim iPosition, iCounter As Integer
        Dim objParent As System.Web.UI.Control

        If ctrl.HasControls Then

            ' Replaces current GridView control if eligible
            If TypeOf ctrl Is GridView Then
                ' The Table is inserted at the grid's old index, which keeps sibling order in
                ' the rendered output.
                iPosition = ctrl.Parent.Controls.IndexOf(ctrl)
                objParent = ctrl.Parent
                ctrl.Parent.Controls.Remove(ctrl)
                ctrl = Utility.ConvertGridViewToTable(CType(ctrl, GridView))
                objParent.Controls.AddAt(iPosition, ctrl)
                objParent.Dispose()
            End If

            ' Calls ReplaceGridsWithTables recursively
            For iCounter = 0 To ctrl.Controls.Count - 1
                Dim ctrlLocal As System.Web.UI.Control = ctrl.Controls(iCounter)
                Utility.ReplaceGridsWithTables(ctrlLocal)
            Next

        Else

            ' Replaces current GridView control if eligible
            If TypeOf ctrl Is GridView Then
                ctrl = Utility.ConvertGridViewToTable(CType(ctrl, GridView))
            End If

        End If

    End Sub

    ''' <summary>
    ''' Header, data rows and footer are added in that order. GridLines is the only styling
    ''' taken over from the grid.
    ''' </summary>
    Public Shared Function ConvertGridViewToTable(ByVal grdSource As System.Web.UI.WebControls.GridView) As System.Web.UI.WebControls.Table
        ' Creates a Table control based on a GridView control.
        Using tblResult As New Table()
            tblResult.GridLines = grdSource.GridLines
            If Not IsNothing(grdSource.HeaderRow) Then tblResult.Rows.Add(grdSource.HeaderRow)
            For Each objRow As GridViewRow In grdSource.Rows
                tblResult.Rows.Add(objRow)
            Next
            If Not IsNothing(grdSource.FooterRow) Then tblResult.Rows.Add(grdSource.FooterRow)
            Return tblResult
        End Using
    End Function

    Public Shared Sub ExcelResponseSetup(ByRef htrResponse As System.Web.HttpResponse, _
                                         ByRef strFileName As String)
        ' Performs initial response setup.
        htrResponse.Clear()
        ' Clear drops anything already buffered so the download holds only the export. An
        ' empty Charset leaves the charset out of the Content-Type header.
        htrResponse.Charset = ""
        htrResponse.ContentType = "application/vnd.ms-excel"
        htrResponse.AppendHeader("Content-Disposition", String.Format("attachment;filename={0}", strFileName))
    End Sub

    Public Shared Sub ExcelResponseEnd(ByRef htrResponse As System.Web.HttpResponse, _
                                         ByVal strHTMLOutput As String, _
                              Optional ByVal blnEndResponse As Boolean = True)
        ' Writes and ends the response.
        Try
            htrResponse.Write(strHTMLOutput)
            ' Response.End stops the page by raising ThreadAbortException. Catching it keeps
            ' it out of callers' error handling, but the runtime raises it again at the end of
            ' the Catch. Code after this call therefore still does not run when blnEndResponse
            ' is True.
            If blnEndResponse Then htrResponse.End()
        Catch ex As System.Threading.ThreadAbortException
            ' Do nothing
        End Try
    End Sub

#End Region

#Region "String Clean-Up"

    Public Shared Function RemoveNonAlphaNumericCharacters(ByVal strInput As String) As String
        ' Removes all non-alphanumeric characters from a string.

        'Declarations
        Dim strBuffer As New StringBuilder
        Dim i As Integer

        ' Traverses the string and appends alphanumeric characters to the new string
        For i = 0 To strInput.Length - 1
            ' IsLetterOrDigit follows Unicode, so accented letters and non-Latin digits are
            ' kept. Example: "A-1 b!" gives "A1b". strInput must not be Nothing.
            If Char.IsLetterOrDigit(strInput.Chars(i)) Then
                strBuffer.Append(strInput.Chars(i))
            End If
        Next

        Return strBuffer.ToString

    End Function

#End Region

#Region "Object Transition Tracking"
    Public Shared Function GetKeyValueChangingString(Of TKey, TValue)(ByVal strValueName As String, _
                                                                      ByVal kvpOld As KeyValuePair(Of TKey, TValue), _
                                                                      ByVal kvpNew As KeyValuePair(Of TKey, TValue)) As String

        ' Returns a string containing a consistently-formatted description of a value change

        Dim objDefaultKey As TKey = Nothing

        ' AndAlso binds tighter than OrElse, so this reads as (both keys present and equal)
        ' OrElse (both keys Nothing). Only the keys are compared, so a change in Value alone
        ' returns Nothing.
        If Not IsNothing(kvpOld.Key) AndAlso Not IsNothing(kvpNew.Key) AndAlso kvpOld.Key.Equals(kvpNew.Key) OrElse _
                IsNothing(kvpOld.Key) AndAlso IsNothing(kvpNew.Key) Then
            ' Values are the same
            Return Nothing
        Else
            ' Values have changed

            Dim strOldValue As String
            ' A key equal to the default of TKey, such as 0 for Integer, is also shown as
            ' "<null>". Example: "Status" going from (1, "Open") to (2, "Closed") gives
            ' "Status changed from Open (1) to Closed (2)".
            If Not IsNothing(kvpOld.Key) AndAlso Not kvpOld.Key.Equals(objDefaultKey) Then
                strOldValue = String.Format("{0} ({1})", Extensions.ToValue(Of String)(kvpOld.Value, ""), Extensions.ToValue(Of String)(kvpOld.Key, ""))
            Else
                strOldValue = "<null>"
            End If

            Dim strNewValue As String
            If Not IsNothing(kvpNew.Key) AndAlso Not kvpNew.Key.Equals(objDefaultKey) Then
                strNewValue = String.Format("{0} ({1})", Extensions.ToValue(Of String)(kvpNew.Value, ""), Extensions.ToValue(Of String)(kvpNew.Key, ""))
            Else
                strNewValue = "<null>"
            End If

            Return String.Format("{0} changed from {1} to {2}", strValueName, strOldValue, strNewValue)

        End If

    End Function
#End Region

End Class
'##EOF##
