' Shared helpers over ADO.NET rows and tables: copying rows and schemas, comparing and grouping
' rows, loading a SqlDataReader, writing rows as XML attributes and parsing XML back, plus
' building ObjectDataSource filter expressions from page controls. Most overloads fill in a
' default column list from GetColumnNames and delegate to one full version. DataTableSelectInto
' and DataTableFromRowArray build columns with DataTableSafeColumnAdd and then fill them through
' DataTableImportRows and DataRowCopy. GetODSFilter numbers each parameter in the order it adds
' it, and BuildStartsWithFilterExpression writes that number as the placeholder.
Imports System.Text
Imports System.Web.UI
Imports System.Web.UI.WebControls

Public Class DataUtility

    ''' <summary>
    ''' By default, source columns the target table lacks are skipped, so rows can move between
    ''' tables with different schemas.
    ''' </summary>
    Public Shared Sub DataRowCopy(ByVal drwSource As DataRow, ByVal drwTarget As DataRow)
        DataRowCopy(drwSource, drwTarget, True)
    End Sub

    Public Shared Sub DataRowCopy(ByVal drwSource As DataRow, ByVal drwTarget As DataRow, ByVal blnIgnoreMissingTargetColumns As Boolean)
        DataRowCopy(drwSource, drwTarget, blnIgnoreMissingTargetColumns, Nothing)
    End Sub

    ''' <summary>
    ''' Copies by column name, not by ordinal; with no list, every source column is tried.
    ''' </summary>
    Public Shared Sub DataRowCopy(ByVal drwSource As DataRow, ByVal drwTarget As DataRow, ByVal blnIgnoreMissingTargetColumns As Boolean, ByVal aryColumnNames() As String)

        If aryColumnNames Is Nothing Then
            aryColumnNames = GetColumnNames(drwSource.Table)
        End If

        For intColumnIndex As Integer = 0 To aryColumnNames.Length - 1
            Dim strColumnName As String = aryColumnNames(intColumnIndex)
            ' When missing columns are not ignored, every listed name is assigned, and a name
            ' absent from the target makes the row indexer throw.
            If Not blnIgnoreMissingTargetColumns Or drwTarget.Table.Columns.Contains(strColumnName) Then
                drwTarget(strColumnName) = drwSource(strColumnName)
            End If
        Next

    End Sub

    Public Shared Function DataRowsEquivalent(ByVal drw1 As Data.DataRow, _
                                              ByVal drw2 As Data.DataRow) As Boolean
        Return DataRowsEquivalent(drw1, drw2, Nothing)
    End Function

    Public Shared Function DataRowsEquivalent(ByVal drw1 As Data.DataRow, _
                                              ByVal drw2 As Data.DataRow, _
                                              ByVal aryColumnNames() As String) As Boolean

        Dim varVal1 As Object
        Dim varVal2 As Object

        ' The same instance, including both being Nothing, counts as equivalent without any values
        ' being compared.
        If drw1 Is drw2 Then
            Return True
        End If

        'SWITCH THEM SO drw1 REFERS TO THE ROW WITH  THE FEWER COLUMNS
        If drw1.Table.Columns.Count > drw2.Table.Columns.Count Then
            Dim drw As Data.DataRow
            drw = drw1
            drw1 = drw2
            drw2 = drw
        End If

        ' The default list comes from the narrower row, so every default column exists in drw1 and
        ' only drw2 can lack one; a lacking column makes the rows unequal.
        If aryColumnNames Is Nothing Then
            aryColumnNames = GetColumnNames(drw1.Table)
        End If

        For intColumnIndex As Integer = 0 To aryColumnNames.Length - 1

            If Not drw2.Table.Columns.Contains(aryColumnNames(intColumnIndex)) Then
                Return False
            Else
                varVal1 = drw1(aryColumnNames(intColumnIndex))
                varVal2 = drw2(aryColumnNames(intColumnIndex))
                ' Two DBNull values count as equal and a single one as a difference. Other values
                ' use the boxed Equals, so an Int32 5 and an Int64 5 compare unequal.
                If IsDBNull(varVal1) Or IsDBNull(varVal2) Then
                    If IsDBNull(varVal1) And IsDBNull(varVal2) Then
                        Continue For
                    Else
                        Return False
                    End If
                ElseIf Not varVal1.Equals(varVal2) Then
                    Return False
                End If
            End If


        Next

        Return True

    End Function

    ''' <summary>
    ''' Returns the default only when the column does not exist; an existing column holding DBNull
    ''' returns DBNull.Value, not the default.
    ''' </summary>
    Public Shared Function DataRowSafeItem(ByVal drw As Data.DataRow, ByVal strColumnName As String, Optional ByVal objDefaultValue As Object = Nothing) As Object
        If drw.Table.Columns.Contains(strColumnName) Then
            Return drw(strColumnName)
        Else
            Return objDefaultValue
        End If
    End Function

    Public Shared Function DataRowViewSafeItem(ByVal drv As DataRowView, ByVal strColumnName As String, Optional ByVal objDefaultValue As Object = Nothing) As Object
        If drv.DataView.Table.Columns.Contains(strColumnName) Then
            Return drv(strColumnName)
        Else
            Return objDefaultValue
        End If
    End Function

    ''' <summary>
    ''' Attributes go onto whatever element the writer has open, so the caller must open an element
    ''' first and close it afterwards.
    ''' </summary>
    Public Shared Sub DataRowSerializeXmlToWriter(ByVal drw As Data.DataRow, ByVal objWriter As System.Xml.XmlTextWriter, Optional ByVal aryColumnNames() As String = Nothing, Optional ByVal htbColumnToAttribMap As Hashtable = Nothing)

        ' Columns come from the explicit list, else from the map's keys in Hashtable enumeration
        ' order, else from every column of the row's table.
        If aryColumnNames Is Nothing Then
            If htbColumnToAttribMap Is Nothing Then
                'SERIALIZE ALL COLUMNS
                aryColumnNames = GetColumnNames(drw.Table)
            Else
                'SERIALIZE COLUMNS AS FOUND IN HASHTABLE
                Dim i As Integer = 0
                ReDim aryColumnNames(htbColumnToAttribMap.Count - 1)
                For Each key As Object In htbColumnToAttribMap.Keys
                    aryColumnNames(i) = CStr(key)
                    i += 1
                Next
            End If
        End If

        For intColumnIndex As Integer = 0 To aryColumnNames.Length - 1
            Dim strColumnName As String = aryColumnNames(intColumnIndex)
            ' DBNull columns are left out rather than written as empty attributes, so a missing
            ' attribute means null. Mapped columns are renamed; unmapped ones keep their own name.
            If Not IsDBNull(drw(strColumnName)) Then
                Dim strAttributeName As String
                If Not htbColumnToAttribMap Is Nothing AndAlso _
                   htbColumnToAttribMap.Contains(strColumnName) Then
                    strAttributeName = CStr(htbColumnToAttribMap.Item(strColumnName))
                Else
                    strAttributeName = strColumnName
                End If
                Dim varVal As Object = drw(strColumnName)
                Dim strValue As String
                ' Booleans become 1 or 0; other values use ToString, which formats dates and
                ' numbers with the current culture.
                If TypeOf varVal Is Boolean Then
                    strValue = IIf(CBool(varVal), "1", "0")
                Else
                    strValue = varVal.ToString
                End If
                objWriter.WriteAttributeString(strAttributeName, strValue)
            End If
        Next

    End Sub

    Public Shared Function GetColumnNames(ByVal dtb As Data.DataTable) As String()
        ' Names follow column ordinal order; a table with no columns gives an empty array because
        ' the upper bound is -1.
        Dim aryColumnNames(dtb.Columns.Count - 1) As String
        For intColumnIndex As Integer = 0 To aryColumnNames.Length - 1
            aryColumnNames(intColumnIndex) = dtb.Columns.Item(intColumnIndex).ColumnName
        Next
        Return aryColumnNames
    End Function

    ''' <summary>
    ''' Only name and data type are carried over. A same-named target column of another type throws,
    ''' and one of the same type is left as it is.
    ''' </summary>
    Public Shared Sub DataTableCopySchema(ByVal dtbSource As Data.DataTable, ByVal dtbTarget As Data.DataTable)
        For intColumnIndex As Integer = 0 To dtbSource.Columns.Count - 1
            With dtbSource.Columns.Item(intColumnIndex)
                DataTableSafeColumnAdd(dtbTarget, .ColumnName, .DataType)
            End With
        Next
    End Sub

    ''' <summary>
    ''' Rows matching the Select filter expression are copied value by value into new rows of a new
    ''' table, so the result holds new DataRow instances rather than the source rows.
    ''' </summary>
    Public Shared Function DataTableSelectInto(ByVal dtbSource As Data.DataTable, ByVal strFilterExpression As String) As Data.DataTable
        Dim dtbTarget As New Data.DataTable
        DataTableCopySchema(dtbSource, dtbTarget)
        DataTableImportRows(dtbTarget, dtbSource.Select(strFilterExpression))
        DataTableSelectInto = dtbTarget
    End Function

    ''' <summary>
    ''' Each row is copied by name with missing target columns skipped, so source-only columns are
    ''' dropped and target-only columns keep their defaults.
    ''' </summary>
    Public Shared Sub DataTableImportRows(ByVal dtb As Data.DataTable, ByVal aryRows() As Data.DataRow)
        For Each drwSource As Data.DataRow In aryRows
            Dim drwTarget As Data.DataRow = dtb.NewRow
            DataRowCopy(drwSource, drwTarget)
            dtb.Rows.Add(drwTarget)
        Next
    End Sub

    ''' <summary>
    ''' The result's columns are the union over every row's table, and a name with two different
    ''' types throws. An empty array gives a table with no columns.
    ''' </summary>
    Public Shared Function DataTableFromRowArray(ByVal aryRows() As Data.DataRow) As Data.DataTable
        If aryRows Is Nothing Then
            Return Nothing
        Else
            Dim dtbReturn As New Data.DataTable
            For intRowIndex As Integer = 0 To aryRows.Length - 1
                With aryRows(intRowIndex).Table.Columns
                    For intColumnIndex As Integer = 0 To .Count - 1
                        With .Item(intColumnIndex)
                            DataTableSafeColumnAdd(dtbReturn, .ColumnName, .DataType)
                        End With
                    Next
                End With
            Next
            DataTableImportRows(dtbReturn, aryRows)
            DataTableFromRowArray = dtbReturn
        End If
    End Function

    Public Shared Function DataTableGroupRows(ByVal dtb As Data.DataTable, ByVal strColumnName As String) As Data.DataRow()()
        Return DataTableGroupRows(dtb, New String() {strColumnName})
    End Function

    Public Shared Function DataTableGroupRows(ByVal dtb As Data.DataTable, ByVal aryColumnNames() As String) As Data.DataRow()()
        If dtb.Rows.Count = 0 Then
            Return New Data.DataRow(-1)() {}
        Else
            'BUILD ARRAY OF ORDINALS
            Dim aryOrdinals(aryColumnNames.Length - 1) As Integer
            For intColumnIndex As Integer = 0 To aryColumnNames.Length - 1
                aryOrdinals(intColumnIndex) = dtb.Columns.IndexOf(aryColumnNames(intColumnIndex))
            Next

            'SORT DATA ROWS BY COLUMN NAMES
            Dim aryDataRows() As Data.DataRow = dtb.Select(Nothing, String.Join(", ", aryColumnNames))
            Dim lstRowGroups As New ArrayList
            Dim intIndexOfCurrentRowInGroup As Integer = 0
            ' intRowNumber runs one past the last index, and that final step forces a break so the
            ' last run is emitted. Example with sorted keys A, A, B: row 1 matches row 0; row 2
            ' differs, so rows 0 and 1 form a group and the run restarts at 2; step 3 closes the
            ' group holding row 2.
            For intRowNumber As Integer = 1 To aryDataRows.Length
                Dim blnBreakGroup As Boolean = False
                If intRowNumber = aryDataRows.Length Then
                    blnBreakGroup = True
                Else
                    For intColumnIndex As Integer = aryColumnNames.Length - 1 To 0 Step -1
                        Dim intColumnOrdinal As Integer = aryOrdinals(intColumnIndex)
                        ' Each row is compared with the first row of the current run using boxed
                        ' Equals, so DBNull matches DBNull and nulls group together; any differing
                        ' column ends the run.
                        If Not aryDataRows(intIndexOfCurrentRowInGroup).Item(intColumnOrdinal).Equals(aryDataRows(intRowNumber).Item(intColumnOrdinal)) Then
                            blnBreakGroup = True
                            Exit For
                        End If
                    Next
                End If
                If blnBreakGroup Then
                    Dim intRowsInGroup As Integer = intRowNumber - intIndexOfCurrentRowInGroup
                    Dim aryThisRowGroup(intRowsInGroup - 1) As Data.DataRow
                    For x As Integer = 0 To intRowsInGroup - 1
                        aryThisRowGroup(x) = aryDataRows(intIndexOfCurrentRowInGroup + x)
                    Next
                    lstRowGroups.Add(aryThisRowGroup)
                    intIndexOfCurrentRowInGroup = intRowNumber
                End If

            Next
            Return (DirectCast(lstRowGroups.ToArray(GetType(Data.DataRow())), Data.DataRow()()))
        End If
    End Function

    ''' <summary>
    ''' VB converts True to -1 and False to 0, so a contained row returns -1, not 1.
    ''' </summary>
    Public Shared Function DataTableContainsRow(ByVal dtb As Data.DataTable, ByVal drw As Data.DataRow) As Integer
        Return CInt(DataTableIndexOfRow(dtb, drw) > -1)
    End Function

    ''' <summary>
    ''' Matches by reference, not by values; a Nothing table or row, or a row from another table,
    ''' gives -1.
    ''' </summary>
    Public Shared Function DataTableIndexOfRow(ByVal dtb As Data.DataTable, ByVal drw As Data.DataRow) As Integer
        If Not dtb Is Nothing And Not drw Is Nothing Then
            For Rowindex As Integer = 0 To dtb.Rows.Count - 1
                If drw Is dtb.Rows(Rowindex) Then
                    Return Rowindex
                End If
            Next
        End If
        Return -1
    End Function

    ''' <summary>
    ''' Column names and types come from the reader's schema, and rows come only from the current
    ''' result set. The Finally closes the reader whether or not reading succeeds, so callers always
    ''' get it back closed.
    ''' </summary>
    Public Shared Function SqlDataReaderReadIntoDataTable(ByVal dr As Data.SqlClient.SqlDataReader) As Data.DataTable
        Try
            Dim dtbResult As New Data.DataTable
            Dim intFieldCount As Integer = dr.FieldCount
            For intColumnIndex As Integer = 0 To intFieldCount - 1
                dtbResult.Columns.Add(New Data.DataColumn(dr.GetName(intColumnIndex), dr.GetFieldType(intColumnIndex)))
            Next
            While dr.Read
                Dim drwNew As Data.DataRow = dtbResult.NewRow
                For intColumnIndex As Integer = 0 To intFieldCount - 1
                    drwNew(intColumnIndex) = dr(intColumnIndex)
                Next
                dtbResult.Rows.Add(drwNew)
            End While
            Return dtbResult
        Finally
            dr.Close()
        End Try
    End Function

    Public Shared Function DataTableSerializeXml(ByVal dtb As Data.DataTable) As String
        Return DataTableSerializeXml(dtb, GetColumnNames(dtb))
    End Function

    Public Shared Function DataTableSerializeXml(ByVal dtb As Data.DataTable, ByVal aryColumnNames() As String) As String
        Return DataRowSerializeXml(dtb.Select, aryColumnNames)
    End Function

    Public Shared Function DataRowSerializeXml(ByVal aryRows() As Data.DataRow) As String
        Dim aryColumnNames() As String = Nothing
        ' Column names come from the first row's table, and later rows are read by those same
        ' names.
        If Not aryRows Is Nothing AndAlso aryRows.Length > 0 Then
            aryColumnNames = GetColumnNames(aryRows(0).Table)
        End If
        Return DataRowSerializeXml(aryRows, aryColumnNames)
    End Function

    ''' <summary>
    ''' Output is an R root holding one D element per row, with one attribute per non-null column.
    ''' No XML declaration is written, and the writer escapes attribute values.
    ''' </summary>
    Public Shared Function DataRowSerializeXml(ByVal aryRows() As Data.DataRow, ByVal aryColumnNames() As String) As String
        Dim sbb As New Text.StringBuilder
        Dim objXmlWriter As New System.Xml.XmlTextWriter(New IO.StringWriter(sbb))
        With objXmlWriter
            .WriteStartElement("R")
            If Utility.SafeArrayLength(aryRows) > 0 Then
                For intRowIndex As Integer = 0 To aryRows.Length - 1
                    Dim drw As Data.DataRow = aryRows(intRowIndex)
                    .WriteStartElement("D")
                    For intColumnIndex As Integer = 0 To aryColumnNames.Length - 1
                        Dim strColumnName As String = aryColumnNames(intColumnIndex)
                        If Not IsDBNull(drw(strColumnName)) Then
                            Dim strValue As String
                            ' Here Boolean is detected from the column's DataType, whereas
                            ' DataRowSerializeXmlToWriter tests the value itself.
                            If drw.Table.Columns(strColumnName).DataType Is GetType(Boolean) Then
                                strValue = IIf(CBool(drw(strColumnName)), "1", "0")
                            Else
                                strValue = drw(strColumnName).ToString
                            End If
                            .WriteAttributeString(strColumnName, strValue)
                        End If
                    Next
                    .WriteEndElement()
                Next
            End If
            .WriteEndElement()
            ' Closing flushes the writer, so the whole document is in the StringBuilder before it
            ' is read.
            .Close()
        End With
        DataRowSerializeXml = sbb.ToString
    End Function

    Public Shared Function DataRowsSerializeXml(ByVal aryRows() As Data.DataRow, ByVal aryColumnNames() As String) As Object
        Return DataRowSerializeXml(aryRows, aryColumnNames)
    End Function


    Public Shared Function DataRowToHashtable(ByVal drw As Data.DataRow) As Hashtable
        Return DataRowToHashtable(drw, GetColumnNames(drw.Table))
    End Function

    Public Shared Function DataRowToHashtable(ByVal drw As Data.DataRow, ByVal strColumnName As String) As Hashtable
        Return DataRowToHashtable(drw, New String() {strColumnName})
    End Function

    ''' <summary>
    ''' Hashtable.Add throws on a repeated name in the list; DBNull values are stored as they are.
    ''' </summary>
    Public Shared Function DataRowToHashtable(ByVal drw As Data.DataRow, ByVal aryColumnNames() As String) As Hashtable
        Dim htbReturn As New Hashtable
        For intColumnIndex As Integer = 0 To aryColumnNames.Length - 1
            htbReturn.Add(aryColumnNames(intColumnIndex), drw(aryColumnNames(intColumnIndex)))
        Next
        Return htbReturn
    End Function

    Public Shared Sub DataTableSafeColumnAdd(ByVal dtb As Data.DataTable, ByVal strColumnName As String, ByVal objColumnType As Type)
        DataTableSafeColumnAdd(dtb, strColumnName, objColumnType, Nothing)
    End Sub

    ''' <summary>
    ''' A Nothing table is ignored. An existing column of the same type is reused and one of a
    ''' different type throws. A non-Nothing initial value then overwrites that column in every
    ''' existing row, even if the column already existed.
    ''' </summary>
    Public Shared Sub DataTableSafeColumnAdd(ByVal dtb As Data.DataTable, ByVal strColumnName As String, ByVal objColumnType As Type, ByVal objInitialValue As Object)
        If Not dtb Is Nothing Then
            If dtb.Columns.Contains(strColumnName) Then
                Dim objType As Type = dtb.Columns(strColumnName).DataType
                If Not objType.Equals(objColumnType) Then
                    Throw New Exception("Column " & strColumnName & " exists, but has a type of " & objType.FullName & ", not " & objColumnType.FullName)
                End If
            Else
                'ELSE ADD COLUMN
                dtb.Columns.Add(strColumnName, objColumnType)
            End If
            If Not objInitialValue Is Nothing Then
                For intRowIndex As Integer = 0 To dtb.Rows.Count - 1
                    dtb.Rows(intRowIndex).Item(strColumnName) = objInitialValue
                Next
            End If
        End If


    End Sub

    '''<summary>Returns Filter expression for a HIERARCHY DropDownList Type of Search.
    ''' Called directly in Web Only if Backend that does not support Sp's
    '''</summary>
    Public Shared Function GetODSFilter(ByRef pgePage As Page, ByVal lstFilterParameters As List(Of ControlParameter), ByRef odsToFilter As ObjectDataSource, ByVal strOperator As String, ByVal blnAsString As Boolean) As String

        ' ObjectDataSource resolves each {n} in its FilterExpression against FilterParameters by
        ' position, so counting only the added parameters keeps the numbers aligned when that
        ' collection starts empty.
        Dim intParameterCount As Integer = 0
        Dim sbb As New StringBuilder

        For Each cpmParam As ControlParameter In lstFilterParameters

            Dim blnDoNotUseParameter As Boolean = False

            ' A Text parameter is skipped when its TextBox is blank after trimming, and a
            ' SelectedValue parameter when the DropDownList's first item is selected; any other
            ' property name is always used.
            Select Case cpmParam.PropertyName
                Case "Text"
                    blnDoNotUseParameter = DirectCast(pgePage.FindControl(cpmParam.ControlID), TextBox).Text.Trim.Length <= 0
                Case "SelectedValue"
                    blnDoNotUseParameter = DirectCast(pgePage.FindControl(cpmParam.ControlID), DropDownList).SelectedIndex = 0
                Case Else
                    'UNSUPPORTED TYPE
            End Select

            If Not blnDoNotUseParameter Then
                'If the user typed something, add a parameter and contribute to the filter
                odsToFilter.FilterParameters.Add(cpmParam)
                sbb.Append(BuildStartsWithFilterExpression(cpmParam, intParameterCount, strOperator, blnAsString))
                intParameterCount += 1
            End If

        Next

        Return sbb.ToString

    End Function

    '''<summary>Returns a Filter expression for a 1FILTER type of search.
    ''' Also called from TaskPaneFilterSearchBox class
    ''' Also called directly if Backend that does not support Sp's
    '''</summary>
    Public Shared Function BuildStartsWithFilterExpression(ByVal cpmParam As ControlParameter, ByVal intParamCount As Integer, ByVal strOperator As String, ByVal blnAsString As Boolean) As String

        Dim sbb As New StringBuilder
        ' The placeholder is passed as an AppendFormat argument, so it is inserted literally; for
        ' example, index 1 writes {1} into the expression for ObjectDataSource to fill.
        Dim strThisParameter As String = "{" & intParamCount & "}"
        ' The operator joins this fragment to the previous one, so only the first fragment has
        ' none, and every fragment ends in a space.
        If intParamCount > 0 Then
            sbb.AppendFormat("{0} ", strOperator)
        End If

        'BUILD FILTER EXPRESSION
        If Not blnAsString Then
            ' Only Int16, Int32 and Int64 stay unquoted; decimals, dates and other types are
            ' quoted. Example with AND: a String TextBox at index 0 and an Int32 DropDownList at
            ' index 1 give Name LIKE '{0}%' AND CategoryId = {1}, while an integer TextBox uses
            ' >=.
            Select Case cpmParam.Type
                Case TypeCode.Int16, TypeCode.Int32, TypeCode.Int64
                    If cpmParam.PropertyName = "SelectedValue" Then
                        'A DropDownList's SelectedValue property
                        sbb.AppendFormat("{0} = {1} ", cpmParam.Name, strThisParameter)
                    Else
                        sbb.AppendFormat("{0} >= {1} ", cpmParam.Name, strThisParameter)
                    End If
                Case Else
                    'Is it a TextBox's Text property or a DropDownList's SelectedValue property?
                    If cpmParam.PropertyName = "SelectedValue" Then
                        'A DropDownList's SelectedValue property
                        sbb.AppendFormat("{0} = '{1}' ", cpmParam.Name, strThisParameter)
                    Else
                        'A TextBox's Text property
                        sbb.AppendFormat("{0} LIKE '{1}%' ", cpmParam.Name, strThisParameter)
                    End If
            End Select
        Else
            'Just compare as STRING...used for another backend, that does not support Sp's
            sbb.AppendFormat("{0} LIKE '{1}' ", cpmParam.Name, strThisParameter)
        End If
        ' With blnAsString, every type gets LIKE with no trailing %, so the value must match as a
        ' whole pattern rather than as a prefix.
        Return sbb.ToString

    End Function


    'Helper function that Takes XML string and converting to DATATABLE ''
    Public Shared Function XMLToDataTable(ByVal strXMLString As String) As DataTable

        Dim dtbResult As DataTable = Nothing
        If String.IsNullOrEmpty(strXMLString) Then Return Nothing

        Dim objStringReader As New IO.StringReader(strXMLString)
        Dim objDataSet As New DataSet
        Dim objSettings As New System.Xml.XmlReaderSettings
        ' DTDs are prohibited and no resolver is set, so a document with a DOCTYPE throws
        ' XmlException and no external resources are fetched.
        objSettings.DtdProcessing = System.Xml.DtdProcessing.Prohibit
        objSettings.XmlResolver = Nothing
        Using objReader As System.Xml.XmlReader = System.Xml.XmlReader.Create(objStringReader, objSettings)
            objDataSet.ReadXml(objReader)
        End Using

        ' ReadXml infers a schema from the data. Only the first table is returned, and a document
        ' that yields no tables returns Nothing.
        If objDataSet IsNot Nothing AndAlso objDataSet.Tables.Count > 0 Then
            dtbResult = objDataSet.Tables(0)
        End If

        Return dtbResult
    End Function

End Class
