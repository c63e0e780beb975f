' Shared ADO.NET helpers over DataSet, DataTable and DataRow. They build validation exceptions,
' count rows, map empty or unconvertible values to DBNull, check that required tables and columns
' exist, copy field values into rows matched on a key column, pick distinct rows and render values
' as SQL literal text. No state is kept, and the routines build on each other: UpdateBySource uses
' SelectDistinct or GetFieldVals plus UpdateFields, and SelectDistinct and SelectDistinctRefs both
' read rows through GetRowVals. The Update routines write straight into the DataRow objects they
' receive.
Imports System.Data.SqlClient

Public Class uDB

   ''' <summary>
   ''' A DataTable or DataRow contributes the DataSet it belongs to, which is Nothing for a table
   ''' outside any set. A row with no Table, any other object, or Nothing itself gets the
   ''' message-only exception.
   ''' </summary>
   Public Shared Function FormValidationException(ByVal strMsg As String, Optional ByVal objData As Object = Nothing) As ValidationException
      Dim objEx As ValidationException 
      If TypeOf (objData) Is DataSet Then
         objEx = New ValidationException(strMsg, DirectCast(objData, DataSet))
      ElseIf TypeOf (objData) Is DataTable Then
         objEx = New ValidationException(strMsg, DirectCast(objData, DataTable).DataSet)
      ElseIf TypeOf (objData) Is DataRow Then
         Dim dtb As DataTable = DirectCast(objData, DataRow).Table
         If dtb IsNot Nothing Then
            objEx = New ValidationException(strMsg, dtb.DataSet)
         Else
            objEx = New ValidationException(strMsg)
         End If
      Else
         objEx = New ValidationException(strMsg)
      End If
      Return objEx
   End Function
   ''' <summary>
   ''' Sums rows over all tables of a DataSet (tables of 3 and 5 rows give 8) or counts one
   ''' DataTable. A DataRow, Nothing or any other object gives 0.
   ''' </summary>
   Public Shared Function GetRowCount(ByVal objData As Object) As Integer
      Dim intCountRows As Integer = 0
      If objData IsNot Nothing AndAlso TypeOf (objData) Is DataSet Then
         Dim ds As DataSet = DirectCast(objData, DataSet)
         For intI As Integer = 0 To ds.Tables.Count - 1
            intCountRows += ds.Tables(intI).Rows.Count
         Next
      ElseIf objData IsNot Nothing AndAlso TypeOf (objData) Is DataTable Then
         intCountRows = DirectCast(objData, DataTable).Rows.Count
      End If
      Return intCountRows
   End Function
   ''' <summary>
   ''' Returns DBNull when uObj.IsNull accepts val or when its text matches strAsNull under uObj.Eq
   ''' with strOptions. Otherwise the original object comes back unconverted.
   ''' </summary>
   Public Shared Function ReNull(ByVal val As Object, Optional ByVal strAsNull As String = "", Optional ByVal strOptions As String = "UT") As Object
      Dim objDBVal As Object = val
      If uObj.IsNull(val) Then
         objDBVal = DBNull.Value
      ElseIf uObj.Eq(val.ToString(), strAsNull, strOptions) Then
         objDBVal = DBNull.Value
      End If
      Return objDBVal
   End Function
   ''' <summary>
   ''' A conversion failure such as "abc" is swallowed and yields DBNull. Convertible text is
   ''' rounded, so "3.7" gives 4.
   ''' </summary>
   Public Shared Function ReNullInt(ByVal val As Object) As Object
      Dim objIntVal As Object = DBNull.Value
      If Not uObj.IsNull(val) Then
         Try
            objIntVal = CInt(val)
         Catch ex As Exception
            'nop
         End Try
      End If
      Return objIntVal
   End Function
   ''' <summary>
   ''' Same pattern with CDate: null input or a failed conversion leaves DBNull instead of throwing.
   ''' </summary>
   Public Shared Function ReNullDateTime(ByVal val As Object) As Object
      Dim objDtmVal As Object = DBNull.Value
      If Not uObj.IsNull(val) Then
         Try
            objDtmVal = CDate(val)
         Catch ex As Exception
            'nop
         End Try
      End If
      Return objDtmVal
   End Function


   ''' <summary>
   ''' Reports every missing name on its own line in objErrors instead of stopping at the first.
   ''' Array.IndexOf matches with exact, case-sensitive string equality against TableName. objErrors
   ''' is appended to, so it must already exist. With zero tables every requested name is missing.
   ''' </summary>
   Public Shared Function CheckRequiredTables(ByVal dst As DataSet, ByVal aryTableNames As String(), ByRef objErrors As System.Text.StringBuilder) As Boolean
      Dim blnRet As Boolean = True
      If dst Is Nothing Then
         objErrors.AppendLine("Dataset is not assigned")
         blnRet = False
      Else
         Dim aryExistTableNames(dst.Tables.Count - 1) As String
         For intI As Integer = 0 To dst.Tables.Count - 1
            aryExistTableNames(intI) = dst.Tables(intI).TableName
         Next
         For intJ As Integer = 0 To aryTableNames.Length - 1
            If Array.IndexOf(Of String)(aryExistTableNames, aryTableNames(intJ)) < 0 Then
               objErrors.AppendLine(String.Format("Table [{0}] is missing", aryTableNames(intJ)))
               blnRet = False
            End If
         Next
      End If
      Return blnRet
   End Function

   '
   ' htbTablesAndFields : key - table name, value - fields (delimiter)
   ' 
   Public Shared Function CheckRequiredTablesAndFields(ByVal dst As DataSet, ByVal htbTablesAndFields As Hashtable, _
                                     ByRef objErrors As System.Text.StringBuilder, Optional ByVal FieldsDelimiter As String = ";") As Boolean
      Dim blnRet As Boolean = True
      If dst Is Nothing Then
         objErrors.AppendLine("Dataset is not assigned")
         blnRet = False
      Else
         Dim aryExistTableNames(dst.Tables.Count - 1) As String
         For intI As Integer = 0 To dst.Tables.Count - 1
            aryExistTableNames(intI) = dst.Tables(intI).TableName
         Next
         ' Each key is a table name. A missing table is reported once and its fields are skipped.
         ' For an existing table, the value is split on any character of FieldsDelimiter and each
         ' piece is looked up in Columns.
         For Each key As Object In htbTablesAndFields.Keys
            Dim strTable As String = uObj.ToStr(key)
            If Array.IndexOf(Of String)(aryExistTableNames, strTable) < 0 Then
               objErrors.AppendLine(String.Format("Table [{0}] is missing", strTable))
               blnRet = False
            Else
               Dim dtb As DataTable = dst.Tables(strTable)
               Dim aryFieldsNames() As String = uObj.ToStr(htbTablesAndFields(key)).Split(FieldsDelimiter.ToCharArray())
               If aryFieldsNames IsNot Nothing Then
                  For Each strField As String In aryFieldsNames
                     If dtb.Columns.IndexOf(strField) < 0 Then
                        objErrors.AppendLine(String.Format("Table[{0}].Field[{1}] is missing", strTable, strField))
                        blnRet = False
                     End If
                  Next
               End If
            End If
         Next
      End If
      Return blnRet
   End Function
   ''' <summary>
   ''' Goes through the Hashtable overload with the default ";" delimiter, so strTableField may list
   ''' several fields, such as "Id;Name".
   ''' </summary>
   Public Shared Function CheckRequiredTableAndField(ByVal dst As DataSet, ByVal strTableName As String, ByVal strTableField As String, _
                                     ByRef objErrors As System.Text.StringBuilder) As Boolean
      Dim htb As New Hashtable()
      htb.Add(strTableName, strTableField)
      Return CheckRequiredTablesAndFields(dst, htb, objErrors)
   End Function
   ''' <summary>
   ''' Throws instead of collecting messages. A Nothing or empty field list skips every check, even
   ''' when dtb is Nothing, and all missing columns are named together in one exception.
   ''' </summary>
   Public Shared Sub CheckRequiredFields(ByVal dtb As DataTable, ByVal aryFields As String())
      If aryFields IsNot Nothing AndAlso aryFields.Length > 0 Then
         If dtb Is Nothing Then
            Throw New Exception(String.Format("CheckRequiredFields: all required fields {0} are missing, because DataTable is Nothing", uObj.ToStr(aryFields, ";")))
         End If
         Dim arLst As New ArrayList()
         For Each strField As String In aryFields
            If dtb.Columns.IndexOf(strField) < 0 Then
               arLst.Add(strField)
            End If
         Next
         If arLst.Count > 0 Then
            Throw New Exception(String.Format("In DataTable {0} some required fields are missing:{1}", dtb.TableName, uObj.ToStr(arLst.ToArray(), ";")))
         End If
      End If
   End Sub
   ''' <summary>
   ''' Values come back in aryFields order. If either argument is Nothing the result is empty, and
   ''' an unknown column makes the DataRow indexer throw.
   ''' </summary>
   Public Shared Function GetRowVals(ByVal aryRow As DataRow, ByVal aryFields As String()) As Object()
      Dim aryVals() As Object = New Object() {}
      If aryRow IsNot Nothing And aryFields IsNot Nothing Then
         ReDim aryVals(aryFields.Length - 1)
         For i As Integer = 0 To aryFields.Length - 1
            aryVals(i) = aryRow(aryFields(i))
         Next
      End If
      Return aryVals
   End Function
   ''' <summary>
   ''' Each source row becomes a new row of the cloned schema, filled through mObj.PlugValues with
   ''' its GetRowVals values. DataRowComparer.Default then keeps the first of any rows equal in all
   ''' columns. If nothing survives, the empty clone is returned, so the result still has dtb's
   ''' columns.
   ''' </summary>
   Public Shared Function SelectDistinct(ByVal dtb As DataTable, ByVal aryFields As String()) As DataTable
      Dim dtbRes As DataTable = dtb.Clone()
      dtbRes.Clear()
      Dim distinctRows = (From row In dtb.Select() Select mObj.PlugValues(dtbRes.NewRow(), aryFields, GetRowVals(row, aryFields))).Distinct(DataRowComparer.Default)
      If distinctRows IsNot Nothing AndAlso distinctRows.Count > 0 Then
         dtbRes = distinctRows.CopyToDataTable()
      End If
      Return dtbRes
   End Function

   ' 
   ' aryRows - destination
   ' (Sets all fields [strFieldName] to value objVal in range of array of rows aryRows
   ' 
   Public Shared Sub UpdateField(ByRef aryRows As DataRow(), ByVal strFieldName As String, ByVal objVal As Object)
      For rowI As Integer = 0 To aryRows.Length - 1
         aryRows(rowI)(strFieldName) = objVal
      Next
   End Sub
   ' 
   ' drwSource - souce
   ' drwDest - destination
   ' Updates single row's fields from one row to another
   Public Shared Sub UpdateFields(ByVal drwSource As DataRow, ByVal aryFields As String(), ByRef drwDest As DataRow)
      ' Copies by column name, so both rows need each listed column, though their column order may
      ' differ.
      For i As Integer = 0 To aryFields.Length - 1
         drwDest(aryFields(i)) = drwSource(aryFields(i))
      Next
   End Sub
   ''' <summary>
   ''' Keys become column names through uObj.ToStr, and values are stored as given.
   ''' </summary>
   Public Shared Sub UpdateFields(ByVal htbFieldValues As Hashtable, ByRef drwDest As DataRow)
      For Each key As Object In htbFieldValues.Keys
         drwDest(uObj.ToStr(key)) = htbFieldValues(key)
      Next
   End Sub
   ''' <summary>
   ''' aryFields must include strPKField, because the key is read back from the distinct table.
   ''' Example: source rows (1,A),(1,A),(2,B) over {PK,Name} reduce to two, and every destination
   ''' row with PK 1 gets Name A. Two distinct source rows with the same key are applied in turn, so
   ''' the later one wins. Object.Equals compares boxed values, so Int32 1 does not match Int64 1.
   ''' </summary>
   Public Shared Sub UpdateBySource(ByVal dtbSource As DataTable, ByVal aryFields As String(), ByVal strPKField As String, ByRef aryDest As DataRow())
      Dim dtbSourcePKeys As DataTable = SelectDistinct(dtbSource, aryFields)
      If dtbSourcePKeys IsNot Nothing Then
         For intSourcePK As Integer = 0 To dtbSourcePKeys.Rows.Count - 1
            Dim objPkVal As Object = dtbSourcePKeys.Rows(intSourcePK)(strPKField)
            For Each drwDest As DataRow In aryDest.Where(Function(o As DataRow) (Object.Equals(objPkVal, o(strPKField)))).ToArray()
               UpdateFields(dtbSourcePKeys.Rows(intSourcePK), aryFields, drwDest)
            Next
         Next
      End If
   End Sub
   ''' <summary>
   ''' Every destination row whose key occurs anywhere in dtbSource receives the same
   ''' htbFieldValues. Distinct only stops duplicate keys from repeating that work.
   ''' </summary>
   Public Shared Sub UpdateBySource(ByVal dtbSource As DataTable, ByVal htbFieldValues As Hashtable, ByVal strPKField As String, ByRef aryDest As DataRow())
      Dim aryVals() As Object = GetFieldVals(dtbSource.Select(), strPKField)
      If aryVals IsNot Nothing Then
         For Each objVal As Object In aryVals.Distinct()
            For Each drwDest As DataRow In aryDest.Where(Function(o As DataRow) (Object.Equals(objVal, o(strPKField)))).ToArray()
               UpdateFields(htbFieldValues, drwDest)
            Next
         Next
      End If
   End Sub

   ' aryFields - array of fields needed to be found on destination
   Public Shared Function SelectDistinctRefsCIT(ByVal aryRows() As DataRow, ByVal aryFields As String()) As Int32()
      Return SelectDistinctRefs(aryRows, aryFields, New EqCompCaseInsensitiveTrim())
   End Function
   ''' <summary>
   ''' Returns, in ascending order, the indexes of rows whose aryFields values uObj.IndexOf finds no
   ''' match for among earlier kept rows under objEqComparer. For example, if row 2 matches row 0,
   ''' four rows give {0,1,3}. Either argument being Nothing gives an empty array.
   ''' </summary>
   Public Shared Function SelectDistinctRefs(ByVal aryRows() As DataRow, ByVal aryFields As String(), ByVal objEqComparer As System.Collections.IEqualityComparer) As Int32()
      Dim aryIndexes() As Int32 = New Int32() {}
      If aryRows IsNot Nothing And aryFields IsNot Nothing Then
         Dim arDistIndex As ArrayList = New ArrayList()
         Dim lstDistVals As Generic.List(Of Object()) = New Generic.List(Of Object())()
         For rowI As Integer = 0 To aryRows.Length - 1
            Dim objVals() As Object = GetRowVals(aryRows(rowI), aryFields)
            If uObj.IndexOf(objVals, lstDistVals, objEqComparer) < 0 Then
               arDistIndex.Add(rowI)
               lstDistVals.Add(objVals)
            End If
         Next
         ReDim aryIndexes(arDistIndex.Count - 1)
         For i As Integer = 0 To arDistIndex.Count - 1
            aryIndexes(i) = CInt(arDistIndex(i))
         Next
      End If
      Return aryIndexes
   End Function
   ''' <summary>
   ''' Numbers rows 0, 1, 2, ... in their current Rows order. Columns.Add throws if the column name
   ''' already exists.
   ''' </summary>
   Public Shared Sub AddSeqCol(ByRef dtb As DataTable, Optional ByVal strColName As String = "ID")
      dtb.Columns.Add(New DataColumn(strColName, Type.GetType("System.Int32")))
      For intI As Integer = 0 To dtb.Rows.Count - 1
         dtb.Rows(intI)(strColName) = intI
      Next
   End Sub
   ''' <summary>
   ''' Each row's key value is looked up in htbMap by boxed equality. A key absent from the map
   ''' makes the Hashtable return Nothing, and that Nothing is what gets written.
   ''' </summary>
   Public Shared Sub UpdateRowsFieldByMap(ByRef aryRows As DataRow(), ByVal htbMap As Hashtable, ByVal strKeyFieldName As String, ByVal strValFieldName As String)
      Dim objKey As Object
      For intI As Integer = 0 To aryRows.Length - 1
         objKey = aryRows(intI)(strKeyFieldName)
         aryRows(intI)(strValFieldName) = htbMap(objKey)
      Next
   End Sub
   Public Shared Sub UpdateRowsFieldByOtherField(ByRef aryRows As DataRow(), ByVal strSourceFieldName As String, ByVal strDestFieldName As String)
      For intI As Integer = 0 To aryRows.Length - 1
         aryRows(intI)(strDestFieldName) = aryRows(intI)(strSourceFieldName)
      Next
   End Sub
   ''' <summary>
   ''' Keeps row order, duplicates and DBNull values; UpdateBySource applies its own Distinct.
   ''' </summary>
   Public Shared Function GetFieldVals(ByVal aryDrw As DataRow(), ByVal strField As String) As Object()
      Dim arRes As New ArrayList()
      For intDrw As Integer = 0 To aryDrw.Length - 1
         arRes.Add(aryDrw(intDrw)(strField))
      Next
      Return arRes.ToArray()
   End Function
   ''' <summary>
   ''' Walks the whole InnerException chain, so SQL errors wrapped inside other exceptions are still
   ''' found. Each SqlError becomes one delimited entry, and a chain with no SqlException gives an
   ''' empty string.
   ''' </summary>
   Public Shared Function SqlErrorsToStr(ByVal objEx As Exception, Optional ByVal strDelimiter As String = vbCrLf) As String
      Dim strErr As String = ""
      Dim ex As Exception = objEx
      Do While Not ex Is Nothing 
         If TypeOf (ex) Is SqlException Then
            For Each err As SqlError In DirectCast(ex, SqlException).Errors
               strErr += String.Format("Server={0};Procedure={1};LineNumber={2};Message={3};Number={4};State={5};Class={6};Source={7};", err.Server, err.Procedure, err.LineNumber, err.Message, err.Number, err.State, err.Class, err.Source) + strDelimiter
            Next
         End If
         ex = ex.InnerException
      Loop
      ' TrimEnd strips any trailing run of the delimiter's characters, removing the separator
      ' after the last entry.
      Return strErr.TrimEnd(strDelimiter.ToCharArray())
   End Function
   ''' <summary>
   ''' Each embedded quote closes the literal, concatenates '''' (a one-quote string) and reopens
   ''' it. For example, it's becomes 'it'+''''+'s', which SQL evaluates back to it's.
   ''' </summary>
   Public Shared Function InQ(ByVal val As String) As String
      Return "'" + val.Replace("'", "'+''''+'") + "'"
   End Function
   ''' <summary>
   ''' Null becomes unquoted NULL, and strings, chars and dates are quoted through InQ. Booleans
   ''' become 1 or 0, and any other type is emitted unquoted as uObj.ToStr text.
   ''' </summary>
   Public Shared Function SqlStr(ByVal val As Object) As String
      Dim strRes As String = ""
      If uObj.IsNull(val) Then
         strRes = "NULL"
      ElseIf TypeOf (val) Is String OrElse TypeOf (val) Is Char OrElse TypeOf (val) Is DateTime OrElse TypeOf (val) Is DateTime? Then
         strRes = uDB.InQ(uObj.ToStr(val))
      ElseIf TypeOf (val) Is Boolean Then
         If Boolean.Parse(uObj.ToStr(val)) Then
            strRes = "1"
         Else
            strRes = "0"
         End If
      Else
         strRes = uObj.ToStr(val)
      End If
      Return strRes
   End Function

   Public Function [Default]() As uDB
      Return New uDB()
   End Function
End Class

''' <summary>
''' Equals and GetHashCode both pass the uObj.ToStr text through the same "UT" option, which keeps
''' equal values hashing alike. Change both together.
''' </summary>
Public Class EqCompCaseInsensitiveTrim : Implements IEqualityComparer
   Public Overloads Function Equals(ByVal x As Object, ByVal y As Object) As Boolean Implements System.Collections.IEqualityComparer.Equals
      Return uObj.Eq(uObj.ToStr(x), uObj.ToStr(y), "UT")
   End Function
   Public Overloads Function GetHashCode(ByVal obj As Object) As Integer Implements System.Collections.IEqualityComparer.GetHashCode
      Return uObj.Convert(uObj.ToStr(obj), "UT").GetHashCode()
   End Function
End Class
''' <summary>
''' Tries numeric equality first, then date equality, then the "UT" string comparison, so " 1.50"
''' and "1.5" compare equal. Both parses use the current culture.
''' </summary>
Public Class EqCompByNumberDateStringUT : Implements IEqualityComparer
   Public Overloads Function Equals(ByVal x As Object, ByVal y As Object) As Boolean Implements System.Collections.IEqualityComparer.Equals
      Try
         Return Double.Parse(uObj.ToStr(x).Trim()) = Double.Parse(uObj.ToStr(y).Trim())
      Catch ex As Exception
         Try
            Return Date.Parse(uObj.ToStr(x).Trim()) = Date.Parse(uObj.ToStr(y).Trim())
         Catch ex2 As Exception
            Return uObj.Eq(uObj.ToStr(x), uObj.ToStr(y), "UT")
         End Try
      End Try
   End Function
   ''' <summary>
   ''' Follows the same number, then date, then text order, so values Equals matches by parsed
   ''' number or date hash alike.
   ''' </summary>
   Public Overloads Function GetHashCode(ByVal obj As Object) As Integer Implements System.Collections.IEqualityComparer.GetHashCode
      Dim strVal As String = uObj.ToStr(obj).Trim()
      Dim dblVal As Double
      Dim dtmVal As Date
      If Double.TryParse(strVal, dblVal) Then
         Return dblVal.GetHashCode()
      ElseIf Date.TryParse(strVal, dtmVal) Then
         Return dtmVal.GetHashCode()
      End If
      Return uObj.Convert(strVal, "UT").GetHashCode()
   End Function
End Class
