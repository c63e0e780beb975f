Imports System.IO
Imports System.Web.Services.Protocols
Imports Melsabex.Library
Imports Melsabex.Library.Cache
Imports Xunit

''' <summary>
''' Tests of the shared library: configuration, encryption, parsing, logging, caching, pivoting,
''' ranges, export, sorting, XML helpers, SOAP fault transport and keyword marking.
''' </summary>
Public Class P008_LibraryTests

    ''' <summary>
    ''' Makes a unique, empty folder under the system temp path so each test's files cannot mix with
    ''' another run's.
    ''' </summary>
    Private Shared Function NewTempDir() As String
        ' The "N" format gives 32 hex digits without hyphens, which keeps the folder name valid.
        Dim strDir As String = Path.Combine(Path.GetTempPath(), "P008_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(strDir)
        Return strDir
    End Function

    <Fact>
    Public Sub ConfigReadsTheSectionAndFallsBackToTheEnterpriseSection()
        ' Timeout is found directly in the MELSABEX/Melsabex.Data section.
        Assert.Equal("5", Config.GetConfigEx("MELSABEX/Melsabex.Data", "Timeout"))
        ' A missing key throws. The message names the enterprise section, "->" and the key, which
        ' shows the lookup fell back to that section before failing.
        Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Function() Config.GetConfigEx("MELSABEX/Melsabex.Data", "NoSuchKey"))
        Assert.Contains(Config.ENTERPRISE_CONFIG_SECTION & "->NoSuchKey", ex.Message)
        ' AppSettingsEx reports a missing key in the same form.
        ex = Assert.ThrowsAny(Of Exception)(Function() Config.AppSettingsEx("NoSuchKey"))
        Assert.Contains(Config.ENTERPRISE_CONFIG_SECTION & "->NoSuchKey", ex.Message)
    End Sub

    <Fact>
    Public Sub TripleDESEncryptGivesTheEncConnectionStrings()
        ' Encrypting the plain connection string must reproduce the stored SecretAppENC value
        ' exactly. So the same input always encrypts to the same text, and the encrypted config
        ' entry can be produced this way.
        Assert.Equal(Config.GetConfig("MELSABEX/Melsabex.Data", "SecretAppENC"), (New Encryption).TripleDESEncrypt("Server=127.0.0.1;Database=EncDb"))
    End Sub

    <Fact>
    Public Sub SafeParseKeepsTheParsedTypeAndFallsBackToTheDefault()
        ' Each parser returns its own type: Double, Single and Long. 5000000000 is beyond Integer
        ' range, so SafeParseLong must not narrow it.
        Assert.Equal(2.7, Utility.SafeParseDouble("2.7"))
        Assert.Equal(2.5F, Utility.SafeParseSingle("2.5"))
        Assert.Equal(5000000000L, Utility.SafeParseLong("5000000000"))
        ' Unparsable input returns the supplied default, -1.5 here, instead of throwing.
        Assert.Equal(-1.5, Utility.SafeParseDouble("x", -1.5))
    End Sub

    <Fact>
    Public Sub WriteLogEntryAppendsToTheDailyFile()
        Dim strDir As String = NewTempDir()
        ' Both entries go to one file in strDir named by today's date as yyyyMMdd.txt; the second
        ' call appends rather than overwrites.
        Utility.WriteLogEntry("P008", "first", LogEntryType.Error_, strDir, "", 1000)
        Utility.WriteLogEntry("P008", "second", LogEntryType.Warning, strDir, "", 1000)
        Dim strText As String = File.ReadAllText(Path.Combine(strDir, Now.ToString("yyyyMMdd") & ".txt"))
        ' The entry type is written upper-cased with its trailing underscore, then ": ".
        Assert.Contains("ERROR_: ", strText)
        ' Source and Message follow on their own CRLF-separated lines.
        Assert.Contains("Source: P008" & vbCrLf & "Message: first", strText)
        ' The later entry appears after the earlier one in the file.
        Assert.True(strText.IndexOf("WARNING: ") > strText.IndexOf("first"))
    End Sub

    <Fact>
    Public Sub LogFiltersEntriesAndTheTextListenerResumesTheNewestFile()
        Dim strDir As String = NewTempDir()
        ' A file started 23 hours ago is still inside the one-day interval. The listener must
        ' therefore resume it instead of creating a new file. Names are the prefix plus the
        ' interval start as yyyy-MM-dd-HH-mm-ss.
        Dim strExisting As String = Path.Combine(strDir, "app-" & Now.AddHours(-23).ToString("yyyy-MM-dd-HH-mm-ss") & ".txt")
        File.WriteAllText(strExisting, "")
        Dim objListener As New Logging.TextFileLogListener(strDir, TimeSpan.FromDays(1), "app-")
        ' With this filter the listener only receives entries of application P008 whose type is
        ' error or warning.
        Logging.Log.AddListener(objListener, "P008", Logging.Log.EntryTypeFilter_ErrorAndWarning)
        Try
            ' Info is dropped by the type filter and OTHER by the application filter; only "kept"
            ' should reach the file.
            Logging.Log.Info("skipped", "P008")
            Logging.Log.Error("kept", "P008", "Tok")
            Logging.Log.Error("other app", "OTHER")
        Finally
            ' Listeners are held by the shared Log, so removing this one in Finally keeps later
            ' tests from writing into this folder.
            Logging.Log.RemoveListener(objListener)
        End Try
        ' Only one file exists, so the existing file was reused.
        Assert.Single(Directory.GetFiles(strDir))
        Dim strText As String = File.ReadAllText(strExisting)
        ' Line endings are normalised to CRLF before matching. The token line directly follows the
        ' entry type line.
        Assert.Contains("Entry Type: ERROR" & vbCrLf & "Token: Tok", strText.Replace(Environment.NewLine, vbCrLf))
        Assert.Contains("kept", strText)
        Assert.DoesNotContain("skipped", strText)
        Assert.DoesNotContain("other app", strText)
    End Sub

    <Fact>
    Public Sub TextListenerWithAFutureStartWritesToTheIntervalBeforeIt()
        Dim strDir As String = NewTempDir()
        ' The start is tomorrow, so now falls in the interval before it. The file is named after
        ' today at midnight, one interval earlier.
        Dim objListener As New Logging.TextFileLogListener(strDir, TimeSpan.FromDays(1), "app-", "txt", Date.Today.AddDays(1))
        objListener.WriteEntry(New Logging.LogEntry(Logging.LogEntryType.ERROR, "kept", "P008"))
        Assert.Contains("kept", File.ReadAllText(Path.Combine(strDir, "app-" & Date.Today.ToString("yyyy-MM-dd-HH-mm-ss") & ".txt")))
    End Sub

    <Fact>
    Public Sub SysErrorListenerLogsTheExceptionChain()
        Dim strDir As String = NewTempDir()
        ' Writes .log files into the temp folder.
        Dim objListener As New Logging.SysErrorLogListener(strDir, "", False)
        Logging.Log.AddListener(objListener)
        Try
            ' The logged exception wraps an inner one, so the listener has a two-level chain to
            ' write.
            Logging.Log.MakeEntry(New Logging.LogEntry(Logging.LogEntryType.ERROR, "failed", "P008", Nothing, _
                                  New InvalidOperationException("outer", New ArgumentException("inner"))))
        Finally
            Logging.Log.RemoveListener(objListener)
        End Try
        ' SysError joins folder and file name with a backslash.
        Dim strText As String = File.ReadAllText(strDir & "\" & Now.ToString("yyyyMMdd") & ".log")
        ' The outer message is written before the inner one, so the chain is walked from the
        ' outermost exception inward.
        Assert.True(strText.IndexOf("Err Msg: outer") >= 0 AndAlso strText.IndexOf("Err Msg: inner") > strText.IndexOf("Err Msg: outer"))
    End Sub

    <Fact>
    Public Sub LRUCacheReadsMissesAndEvictsTheLeastRecentlyUsedKey()
        Dim lstReads As New List(Of Object)
        ' Capacity 2. The read delegate records every miss and returns "v" plus the key.
        Dim objCache As New LRUCache(2, Function(objKey As Object)
                                            lstReads.Add(objKey)
                                            Return "v" & objKey
                                        End Function)
        ' Trace: a miss; b miss; a hit; c miss evicts b (least recently used); a hit; b miss
        ' evicts c.
        For Each strKey As String In {"a", "b", "a", "c", "a", "b"}
            Assert.Equal("v" & strKey, objCache(strKey))
        Next
        ' Only misses call the delegate, giving a, b, c, b.
        Assert.Equal(New Object() {"a", "b", "c", "b"}, lstReads.ToArray())
        ' A capacity of 0 is refused with ArgumentException.
        Assert.Throws(Of ArgumentException)(Function() New LRUCache(0, Function(k As Object) k))
    End Sub

    <Fact>
    Public Sub LRUCacheTellsApartKeysWithTheSameHashCode()
        ' 0 and &H100000001 have the same Long hash code.
        Dim lstReads As New List(Of Object)
        Dim objCache As New LRUCache(2, Function(objKey As Object)
                                            lstReads.Add(objKey)
                                            Return objKey
                                        End Function)
        ' Trace: 0 miss; the large key miss; the large key hit; 2 miss evicts 0; the large key
        ' hit.
        For Each lngKey As Long In {0L, &H100000001L, &H100000001L, 2L, &H100000001L}
            Assert.Equal(lngKey, objCache(lngKey))
        Next
        ' Keys are told apart by equality as well as hash code, so each distinct key is read
        ' exactly once.
        Assert.Equal(New Object() {0L, &H100000001L, 2L}, lstReads.ToArray())
    End Sub

    <Fact>
    Public Sub PivotTableSumsCellsWithRowAndColumnTotals()
        Dim dtb As New DataTable
        dtb.Columns.Add("Region") : dtb.Columns.Add("Month") : dtb.Columns.Add("Amount", GetType(Integer))
        ' Region N has two January rows, 3 and 4, which must be summed into one cell.
        dtb.Rows.Add("N", "Jan", 3) : dtb.Rows.Add("N", "Jan", 4) : dtb.Rows.Add("N", "Feb", 1) : dtb.Rows.Add("S", "Jan", 2)
        Dim objPivot As New PivotTable
        ' Columns come from Month values, rows from Region values, and cells sum Amount. Both
        ' flags add totals.
        objPivot.CreatePivotTable(dtb, "Month", "Region", "Amount", True, True)
        Dim dtbPivot As DataTable = objPivot.PivotTableResults
        Assert.Equal("Region,Feb,Jan,< Total >", String.Join(",", DataUtility.GetColumnNames(dtbPivot)))
        ' N/Jan is 3+4=7 and N's total is 1+7=8. S has no Feb row, so its cell is 0. The TOTAL row
        ' gives Feb 1, Jan 7+2=9 and 10 overall; its label keeps a leading space.
        Assert.Equal("N,1,7,8| S,0,2,2|  < TOTAL > ,1,9,10",
                     String.Join("| ", dtbPivot.Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray))))
    End Sub

    <Fact>
    Public Sub PivotTableNamesNumericHeadersAndSumsDecimalsInBothLayouts()
        Dim dtb As New DataTable
        dtb.Columns.Add("Dealer") : dtb.Columns.Add("Year", GetType(Integer)) : dtb.Columns.Add("Amount", GetType(Decimal))
        ' Integer years become the column names 2019 and 2020. O'Neil's apostrophe must come
        ' through unchanged, and Smith's DBNull amount must add nothing.
        dtb.Rows.Add("O'Neil", 2019, 1.5D) : dtb.Rows.Add("O'Neil", 2020, 2.25D) : dtb.Rows.Add("Smith", 2019, 3.5D) : dtb.Rows.Add("Smith", 2019, DBNull.Value)
        Dim objPivot As New PivotTable
        objPivot.CreatePivotTable(dtb, "Year", "Dealer", "Amount", True, True)
        ' Smith/2019 is 3.5 because the null is skipped. The 2019 total is 1.5+3.5=5.0, with
        ' Decimal keeping one digit of scale. The grand total is 3.75+3.5=7.25.
        Assert.Equal("Dealer,2019,2020,< Total >| O'Neil,1.5,2.25,3.75| Smith,3.5,0,3.5|  < TOTAL > ,5.0,2.25,7.25",
                     String.Join(",", DataUtility.GetColumnNames(objPivot.PivotTableResults)) & "| " &
                     String.Join("| ", objPivot.PivotTableResults.Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray))))
        ' Sub-totals alone, without a secondary anchor.
        objPivot.CreatePivotTable(dtb, "Year", "Dealer", "Amount", "", True, False, False)
        ' Each dealer row is followed by a SUB-TOTAL row repeating its values. No Total column is
        ' added and no TOTAL row ends the table.
        Assert.Equal("Dealer,2019,2020| O'Neil,1.5,2.25|  < SUB-TOTAL > ,1.5,2.25| Smith,3.5,0|  < SUB-TOTAL > ,3.5,0",
                     String.Join(",", DataUtility.GetColumnNames(objPivot.PivotTableResults)) & "| " &
                     String.Join("| ", objPivot.PivotTableResults.Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray))))
    End Sub

    <Fact>
    Public Sub RangeDictionaryReturnsEveryRangeHoldingTheKey()
        Dim objBrackets As New RangeDictionary
        ' Ranges are [0,10), [10,20] and (15,30]; each Boolean marks whether the end before it is
        ' inclusive.
        objBrackets.Add(New Range(0, True, 10, False), "low")
        objBrackets.Add(New Range(10, True, 20, True), "mid")
        objBrackets.Add(New Range(15, False, 30, True), "high")
        ' 10 is outside low because low's upper end is excluded, and inside mid.
        Assert.Equal({"mid"}, objBrackets(10).Select(Function(i) CStr(i.Value)))
        ' 15 is outside high because high's lower end is excluded.
        Assert.Equal({"mid"}, objBrackets(15).Select(Function(i) CStr(i.Value)))
        ' 20 lies in both mid and high and is listed as mid, then high.
        Assert.Equal({"mid", "high"}, objBrackets(20).Select(Function(i) CStr(i.Value)))
        ' A key in no range gives Nothing, not an empty list.
        Assert.Null(objBrackets(31))
    End Sub

    <Fact>
    Public Sub TextFileExportsFieldsWithHeaderFormatAndDelimiterCleanup()
        Dim strDir As String = NewTempDir()
        Dim dtbData As New DataTable
        dtbData.Columns.Add("Name") : dtbData.Columns.Add("Amt", GetType(Double))
        ' The second row is all null, to check how empty fields are written.
        dtbData.Rows.Add("a,b", 3.5) : dtbData.Rows.Add(DBNull.Value, DBNull.Value)
        Dim dtbFields As New DataTable
        ' For each exported column, the field table gives the header, source column, format,
        ' prefix and suffix, in output order.
        For Each strColumn As String In {"fdColumnHeaderText", "fdDataFieldName", "fdFormatString", "fdDataPrefix", "fdDataSuffix"}
            dtbFields.Columns.Add(strColumn)
        Next
        dtbFields.Rows.Add("Name", "Name", DBNull.Value, "<", ">")
        dtbFields.Rows.Add("Amount", "Amt", "0.00", DBNull.Value, DBNull.Value)
        Dim objFile As New TextFile With {.Path = strDir, .FileName = "out.csv", .WriteColumnHeader = True}
        ' The comma inside "a,b" becomes a space, the prefix and suffix wrap the value, and 3.5 is
        ' formatted as 3.50. Null fields are written empty, leaving only the delimiter.
        objFile.Write(dtbData, dtbFields)
        ' TextFile joins folder and file name with a backslash.
        Assert.Equal("Name,Amount" & vbCrLf & "<a b>,3.50" & vbCrLf & "," & vbCrLf, File.ReadAllText(strDir & "\out.csv"))
    End Sub

    <Fact>
    Public Sub PropertyComparerOrdersByEachPropertyInTurn()
        Dim aryVersions() As Version = {New Version(1, 2), New Version(2, 0), New Version(1, 5)}
        ' Major ascending, then Minor descending within equal Major: 1.5, then 1.2, then 2.0.
        Array.Sort(aryVersions, New PropertyComparer({"Major", "Minor"}, {PropertyComparerDirection.ASC, PropertyComparerDirection.DESC}))
        Assert.Equal("1.5 1.2 2.0", String.Join(" ", aryVersions.Select(Function(v) v.ToString)))
        ' An unknown property name fails only when Compare runs, not at construction.
        Assert.ThrowsAny(Of Exception)(Function() New PropertyComparer("Nope").Compare(aryVersions(0), aryVersions(1)))
        ' A directions array shorter than the properties array (0 against 1) is refused at
        ' construction.
        Assert.ThrowsAny(Of Exception)(Function() New PropertyComparer({"Major"}, New PropertyComparerDirection() {}))
    End Sub

    <Fact>
    Public Sub DataTableXmlHelpersRoundTripAndGroup()
        Dim dtb As New DataTable
        dtb.Columns.Add("Id", GetType(Integer)) : dtb.Columns.Add("Ok", GetType(Boolean)) : dtb.Columns.Add("Note")
        dtb.Rows.Add(1, True, DBNull.Value) : dtb.Rows.Add(2, False, "x") : dtb.Rows.Add(1, False, "y")
        Dim strXml As String = DataUtility.DataTableSerializeXml(dtb)
        ' Each row becomes a D element under R. Booleans are written as 1 and 0, and null columns
        ' get no attribute.
        Assert.Equal("<R><D Id=""1"" Ok=""1"" /><D Id=""2"" Ok=""0"" Note=""x"" /><D Id=""1"" Ok=""0"" Note=""y"" /></R>", strXml)
        Assert.Equal("x", DataUtility.XMLToDataTable(strXml).Rows(1)("Note"))
        ' Rows are grouped by Id in order of first appearance: Id 1 has two rows, Id 2 has one.
        Assert.Equal({2, 1}, DataUtility.DataTableGroupRows(dtb, "Id").Select(Function(g) g.Length))
        ' SelectDistinct on Id keeps one row for each of the two Ids.
        Assert.Equal(2, uDB.SelectDistinct(dtb, {"Id"}).Rows.Count)
    End Sub

    <Fact>
    Public Sub SoapFaultDetailCarriesTheExceptionBackToTheCaller()
        Dim objDoc As New Xml.XmlDocument
        objDoc.LoadXml("<soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body><soap:Fault>" &
                       "<faultcode>soap:Server</faultcode><faultstring>x</faultstring><detail /></soap:Fault></soap:Body></soap:Envelope>")
        ' AddDetail puts the inner ArgumentException into the fault's empty detail element.
        SerializedExceptionExtension.AddDetail(objDoc, New SoapException("wrapped", SoapException.ServerFaultCode, "", New ArgumentException("bad arg")))
        ' Built from that detail node, the client exception takes its message and type name from
        ' the carried exception and rebuilds it as InnerException.
        Dim objEx As New MelsabexSoapException(New SoapException("x", SoapException.ServerFaultCode, "", objDoc.SelectSingleNode("//detail")))
        Assert.Equal("bad arg", objEx.Message)
        Assert.Equal("System.ArgumentException", objEx.Type)
        Assert.IsType(Of ArgumentException)(objEx.InnerException)
        Dim stm As New MemoryStream
        ' The payload is a serialized List(Of String), a valid binary payload that is not an
        ' exception.
        Call New Runtime.Serialization.Formatters.Binary.BinaryFormatter().Serialize(stm, New List(Of String) From {"x"})
        objDoc.LoadXml("<detail><Serialized>" & Convert.ToBase64String(stm.ToArray) & "</Serialized></detail>")
        ' Such a payload must be refused with SerializationException rather than returned.
        Assert.Throws(Of Runtime.Serialization.SerializationException)(Function() MelsabexSoapException.DeserializeException(objDoc.DocumentElement))
    End Sub

    <Fact>
    Public Sub SoapFaultCarriesAValidationExceptionBackAndAFaultWithoutDetailWraps()
        Dim objDoc As New Xml.XmlDocument
        objDoc.LoadXml("<soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body><soap:Fault>" &
                       "<faultcode>soap:Server</faultcode><faultstring>x</faultstring><detail /></soap:Fault></soap:Body></soap:Envelope>")
        Dim objValidation As New ATDException("VIN is invalid")
        objValidation.Source = "P008"
        ' A validation exception goes through the same detail round trip.
        SerializedExceptionExtension.AddDetail(objDoc, New SoapException("wrapped", SoapException.ServerFaultCode, "", objValidation))
        Dim objEx As New MelsabexSoapException(New SoapException("x", SoapException.ServerFaultCode, "", objDoc.SelectSingleNode("//detail")))
        Dim objInner As ATDException = Assert.IsType(Of ATDException)(objEx.InnerException)
        Assert.Equal("VIN is invalid", objInner.Message)
        ' Both its message and Source survive the round trip.
        Assert.Equal("P008", objInner.Source)
        ' A client fault with no detail yields no InnerException.
        Assert.Null(New MelsabexSoapException(New SoapException("x", SoapException.ClientFaultCode)).InnerException)
    End Sub

    <Fact>
    Public Sub ToDBNullOnARowColumnMapsNullDefaultAndComparisonValueToDBNull()
        Dim dtb As New DataTable
        dtb.Columns.Add("Id", GetType(Integer)) : dtb.Columns.Add("Code")
        dtb.Rows.Add(DBNull.Value, DBNull.Value) : dtb.Rows.Add(0, "") : dtb.Rows.Add(5, "y")
        ' For Integer, both a null cell and the default 0 map to DBNull.
        Assert.Equal(Of Object)(DBNull.Value, dtb.Rows(0).ToDBNull(Of Integer)("Id"))
        Assert.Equal(Of Object)(DBNull.Value, dtb.Rows(1).ToDBNull(Of Integer)("Id"))
        ' A non-default value such as 5 comes through unchanged.
        Assert.Equal(Of Object)(5, dtb.Rows(2).ToDBNull(Of Integer)("Id"))
        ' For strings, the given comparison value "" maps to DBNull, just as a null cell does.
        Assert.Equal(Of Object)(DBNull.Value, dtb.Rows(0).ToDBNull("Code", ""))
        Assert.Equal(Of Object)(DBNull.Value, dtb.Rows(1).ToDBNull("Code", ""))
        Assert.Equal(Of Object)("y", dtb.Rows(2).ToDBNull("Code", ""))
    End Sub

    <Fact>
    Public Sub MarkMatchingKeywordsMarksEachKeywordOnlyAndTakesItLiterally()
        ' Matching ignores case while keeping the text's own casing. Extra spaces in the keyword
        ' list are skipped.
        Assert.Equal("a <b>Car</b> and a <b>van</b>.", Utility.MarkMatchingKeywords("a Car and a van.", "car  van ", "<b>{0}</b>"))
        ' c++ is taken literally, so its plus signs match. The lone (c) is not a keyword and stays
        ' unmarked.
        Assert.Equal("<b>C++</b> (c)", Utility.MarkMatchingKeywords("C++ (c)", "c++", "<b>{0}</b>"))
        ' A keyword list of blanks only leaves the text unchanged.
        Assert.Equal("no keywords", Utility.MarkMatchingKeywords("no keywords", " ", "<b>{0}</b>"))
    End Sub

    <Fact>
    Public Sub PivotTableLabelsTotalsBesideANumericAnchor()
        Dim dtb As New DataTable
        dtb.Columns.Add("DealerID", GetType(Integer)) : dtb.Columns.Add("Month") : dtb.Columns.Add("Amount", GetType(Integer))
        dtb.Rows.Add(7, "Jan", 3) : dtb.Rows.Add(7, "Feb", 1) : dtb.Rows.Add(9, "Jan", 2)
        Dim objPivot As New PivotTable
        ' An Integer anchor column still receives the TOTAL label. Dealer 7 sums 1+3=4, dealer 9
        ' sums 0+2=2, and the totals are Feb 1, Jan 5 and 6 overall.
        objPivot.CreatePivotTable(dtb, "Month", "DealerID", "Amount", True, True)
        Assert.Equal("7,1,3,4| 9,0,2,2|  < TOTAL > ,1,5,6",
                     String.Join("| ", objPivot.PivotTableResults.Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray))))
        ' With these flags each dealer row gets a SUB-TOTAL row, a final TOTAL row follows, and no
        ' Total column is added.
        objPivot.CreatePivotTable(dtb, "Month", "DealerID", "Amount", "", True, False, True)
        Assert.Equal("7,1,3|  < SUB-TOTAL > ,1,3| 9,0,2|  < SUB-TOTAL > ,0,2|  < TOTAL > ,1,5",
                     String.Join("| ", objPivot.PivotTableResults.Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray))))
    End Sub

End Class
