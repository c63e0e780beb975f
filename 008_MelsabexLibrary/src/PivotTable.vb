''' <summary>
''' Builds a cross-tab from a source DataTable. Distinct values of the header column become columns,
''' distinct anchor values become rows, and matching data values are summed into the cells. The
''' result is kept here until the next CreatePivotTable call replaces it.
''' </summary>
Public Class PivotTable
    'Initialize Local Variables
    Private m_dtbPivotTable As DataTable
    Private Const m_strTotalHeader As String = " < TOTAL > "
    Private Const m_strSubTotalHeader As String = " < SUB-TOTAL > "

    Public ReadOnly Property PivotTableResults() As DataTable
        Get
            Return m_dtbPivotTable
        End Get
    End Property

    ''' <summary>
    ''' A DataTable can belong to only one DataSet, so this succeeds once per built table and a
    ''' second read throws until CreatePivotTable builds a new one. Before any build, Add receives
    ''' Nothing and throws.
    ''' </summary>
    Public ReadOnly Property PivotTableResultsInDataset() As DataSet
        Get
            Dim dstContainer As New DataSet

            dstContainer.Tables.Add(m_dtbPivotTable)
            Return dstContainer
        End Get
    End Property

    Public Sub CreatePivotTable(ByVal tblSource As DataTable, ByVal strColumnToBeHeaderRow As String, ByVal strColumnToBeAnchorRow As String, ByVal strColumnOfData As String, ByVal blnIncludeRowTotal As Boolean, ByVal blnIncludeColumnTotal As Boolean)
        m_dtbPivotTable = PivotDataTable(tblSource, strColumnToBeHeaderRow, strColumnToBeAnchorRow, strColumnOfData, blnIncludeRowTotal, blnIncludeColumnTotal)
    End Sub
    Public Sub CreatePivotTable(ByVal tblSource As DataTable, ByVal strColumnToBeHeaderRow As String, ByVal strColumnToBeAnchorRow As String, ByVal strColumnOfData As String, ByVal strColumnSecondaryAnchor As String, ByVal blnIncludeSubTotal As Boolean, ByVal blnIncludeRowTotal As Boolean, ByVal blnIncludeColumnTotal As Boolean)
        m_dtbPivotTable = PivotDataTable(tblSource, strColumnToBeHeaderRow, strColumnToBeAnchorRow, strColumnOfData, strColumnSecondaryAnchor, blnIncludeSubTotal, blnIncludeRowTotal, blnIncludeColumnTotal)
    End Sub
    Public Function FetchColumnCount() As Integer
        If m_dtbPivotTable Is Nothing Then Return 0
        Return m_dtbPivotTable.Columns.Count
    End Function

    Public Function FetchColumnName(ByVal intColumnIndex As Integer) As String
        ' When nothing has been built, this returns the text instead of throwing, so the result is
        ' always a String.
        If m_dtbPivotTable Is Nothing Then Return "Error:  Pivot Table Not Created."
        Return m_dtbPivotTable.Columns(intColumnIndex).ColumnName
    End Function

    Public Function FetchColumnType(ByVal intColumnIndex As Integer) As System.Type
        If m_dtbPivotTable Is Nothing Then Return Nothing
        Return m_dtbPivotTable.Columns(intColumnIndex).DataType
    End Function

    ''' <summary>
    ''' Single-anchor pivot. Column 0 holds the anchor value, the next columns hold the header
    ''' values in sorted order, and the last column "&lt; Total &gt;" holds the row sum. With both
    ''' totals off, cells with no source row stay DBNull.
    ''' </summary>
    Private Function PivotDataTable(ByVal tblSource As DataTable, ByVal strColumnToBeHeaderRow As String, ByVal strColumnToBeAnchorRow As String, ByVal strColumnOfData As String, ByVal blnIncludeRowTotal As Boolean, ByVal blnIncludeColumnTotal As Boolean) As DataTable
        'Variable declarations
        Dim tblPivot As DataTable
        Dim rowPivot As DataRow
        Dim rowSource As DataRow
        Dim rowTotal As DataRow

        Dim tblUniqueHeaders As DataTable
        Dim tblAnchorUnique As DataTable
        Dim dvwFilteredView As DataView
        Dim rowFilteredView As DataRowView

        Dim strFilter As String
        Dim intColumnNumber As Integer
        Dim intFirstDataColumn As Integer = 1
        Dim intLastDataColumn As Integer
        'Run initial adjustments
        If tblSource.Columns(strColumnOfData).DataType Is System.Type.GetType("System.String") Then
            'If the Column of Data is a String, then no Summations are possible
            blnIncludeColumnTotal = False
            ' String data cannot be added, so totals are forced off. String cells are overwritten
            ' instead of summed.
            blnIncludeRowTotal = False
        End If
        'Fetch Unique Values of Columns to be Pivoted and Rows to be Pivoted.
        tblUniqueHeaders = SelectDistinct(tblSource, strColumnToBeHeaderRow, "")
        ' DBNull values are left out of the distinct lists, so source rows with a null anchor or
        ' header produce no row or column.
        tblAnchorUnique = SelectDistinct(tblSource, strColumnToBeAnchorRow, "")
        'Create new pivot datatable with the first column as the strColumnToBeAnchorRow and map the respective values
        tblPivot = New DataTable
        tblPivot.Columns.Add(tblSource.Columns(strColumnToBeAnchorRow).ColumnName, tblSource.Columns(strColumnToBeAnchorRow).DataType)
        For Each rowSource In tblUniqueHeaders.Rows
            ' Header values become column names. A value equal to the anchor column name or to "<
            ' Total >" collides, and Columns.Add throws DuplicateNameException.
            tblPivot.Columns.Add(rowSource.Item(0), tblSource.Columns(strColumnOfData).DataType)
        Next
        'If requested, insert a row total
        tblPivot.Columns.Add("< Total >", tblSource.Columns(strColumnOfData).DataType)
        'Add the total column to the table if requested
        If blnIncludeColumnTotal = True Then
            ' Item(0) is the anchor column and takes the label, so an anchor column of another type
            ' than String becomes an Object column, which holds both the anchor values and the label.
            If Not tblPivot.Columns(0).DataType Is System.Type.GetType("System.String") Then tblPivot.Columns(0).DataType = System.Type.GetType("System.Object")
            rowTotal = tblPivot.NewRow
            rowTotal.Item(0) = m_strTotalHeader
            ' Starts at intFirstDataColumn so the label in column 0 is kept. The count includes "<
            ' Total >", which gets the grand total.
            For intColumnNumber = intFirstDataColumn To rowTotal.Table.Columns.Count - 1
                rowTotal.Item(intColumnNumber) = 0
            Next
        End If
        'Create DataView for searching each column
        dvwFilteredView = tblSource.DefaultView
        'For the number of unique values to be anchored, loop through to filter and collate values for each row
        For Each rowSource In tblAnchorUnique.Rows
            'Create a New Data Row
            rowPivot = tblPivot.NewRow
            ' Seeded with 0 so the += below has a number to add to in the total column.
            rowPivot.Item("< Total >") = 0
            'Modify Anchor Value
            rowPivot.Item(strColumnToBeAnchorRow) = rowSource.Item(0)
            'Create the RowFilter, removing the quotes if the anchor type doesn't need them.
            strFilter = strColumnToBeAnchorRow & "= '" & CStr(rowSource.Item(0)).Replace("'", "''") & "'"
            If Not tblSource.Columns(strColumnToBeAnchorRow).DataType Is System.Type.GetType("System.String") AndAlso _
                    Not tblSource.Columns(strColumnToBeAnchorRow).DataType Is System.Type.GetType("System.DateTime") Then
                strFilter = strFilter.Replace("'", "")
            End If
            ' This is the source table's own default view, so the last anchor's filter stays on
            ' tblSource after the method returns.
            dvwFilteredView.RowFilter = strFilter
            For Each rowFilteredView In dvwFilteredView
                ' The header value picks the target column by name. The first value is stored as
                ' is because DBNull cannot be added to. Later numeric values are summed, and later
                ' string values overwrite, so the last matching row wins. For example, rows (A, x,
                ' 3) and (A, x, 4) give cell x = 7.
                If IsDBNull(rowPivot.Item(CStr(rowFilteredView.Item(strColumnToBeHeaderRow)))) Then
                    rowPivot.Item(CStr(rowFilteredView.Item(strColumnToBeHeaderRow))) = rowFilteredView.Item(strColumnOfData)
                Else
                    If Not tblSource.Columns(strColumnOfData).DataType Is System.Type.GetType("System.String") Then
                        If Not IsDBNull(rowFilteredView.Item(strColumnOfData)) Then rowPivot.Item(CStr(rowFilteredView.Item(strColumnToBeHeaderRow))) += rowFilteredView.Item(strColumnOfData)
                    Else
                        rowPivot.Item(CStr(rowFilteredView.Item(strColumnToBeHeaderRow))) = rowFilteredView.Item(strColumnOfData)
                    End If
                End If

            Next
            'Summarize this row if either a row or total is included
            If blnIncludeColumnTotal = True Or blnIncludeRowTotal = True Then
                ' The last column is "< Total >". It always exists at this point so this index is
                ' fixed, and it is removed only at the end when no row total is wanted. Cells
                ' before it feed both the row total and the column total, while the last column
                ' feeds only the grand total. For example, cells 3 and 4 give "< Total >" 7, and
                ' rowTotal gains 3, 4 and 7.
                intLastDataColumn = rowPivot.Table.Columns.Count - 1
                For intColumnNumber = intFirstDataColumn To intLastDataColumn
                    If IsDBNull(rowPivot.Item(intColumnNumber)) Then rowPivot.Item(intColumnNumber) = 0
                    If intColumnNumber < intLastDataColumn Then
                        'For each column, add the data to the row total lastcolumn item
                        rowPivot.Item("< Total >") += rowPivot.Item(intColumnNumber)
                        ' rowTotal is created only when blnIncludeColumnTotal is set, so every use
                        ' is guarded by the same flag.
                        If blnIncludeColumnTotal Then rowTotal.Item(intColumnNumber) += rowPivot.Item(intColumnNumber)
                    Else
                        'As a last step for this column, summarize this totals row
                        If blnIncludeColumnTotal Then rowTotal.Item(intColumnNumber) += rowPivot.Item(intColumnNumber)
                    End If
                Next
            End If
            'Run a final conditional of the total in case any pivots were missed
            If IsDBNull(rowPivot.Item("< Total >")) Then rowPivot.Item("< Total >") = 0
            'Now add the row to our pivot datatable
            tblPivot.Rows.Add(rowPivot)
        Next
        'If asked, add the rowTotal
        If blnIncludeColumnTotal = True Then tblPivot.Rows.Add(rowTotal)
        'Now remove the Row Total column Header if asked
        If Not blnIncludeRowTotal Then tblPivot.Columns.Remove("< Total >")

        Return tblPivot
    End Function


    ''' <summary>
    ''' Two-level pivot. Column 0 is the main anchor, column 1 the secondary anchor, and header
    ''' columns start at index 2. The detail rows for each main anchor are followed by its sub-total
    ''' row, and the grand total row comes last.
    ''' </summary>
    Private Function PivotDataTable(ByVal tblSource As DataTable, ByVal strColumnToBeHeaderRow As String, ByVal strColumnToBeAnchorRow As String, ByVal strColumnOfData As String, ByVal strColumnSecondaryAnchor As String, ByVal blnIncludeSubTotal As Boolean, ByVal blnIncludeRowTotal As Boolean, ByVal blnIncludeColumnTotal As Boolean) As DataTable
        Dim tblPivot As DataTable
        Dim rowPivot As DataRow
        Dim rowSource As DataRow
        Dim rowSecondaryValue As DataRow
        Dim rowTotal As DataRow
        Dim rowSubTotal As DataRow

        Dim tblUniqueHeaders As DataTable
        Dim tblAnchorUnique As DataTable
        Dim tblSecondaryUnique As DataTable
        Dim dvwFilteredView As DataView
        Dim rowFilteredView As DataRowView

        Dim strFilter As String
        Dim strSecondaryFilter As String
        Dim intColumnNumber As Integer
        Dim intFirstDataColumn As Integer = 2
        Dim intLastDataColumn As Integer

        If tblSource.Columns(strColumnOfData).DataType Is System.Type.GetType("System.String") Then
            'If the Column of Data is a String, then no Summations are possible
            blnIncludeColumnTotal = False
            blnIncludeRowTotal = False
            blnIncludeSubTotal = False
        End If

        ' Nothing is treated as an empty name, which leaves the secondary anchor column out of the
        ' table.
        If IsNothing(strColumnSecondaryAnchor) Then strColumnSecondaryAnchor = ""
        If strColumnSecondaryAnchor = "" Then intFirstDataColumn = 1
        'Fetch Unique Values of Columns to be Pivoted and Rows to be Pivoted and Secondary Row to be Pivoted.
        tblUniqueHeaders = SelectDistinct(tblSource, strColumnToBeHeaderRow, "")
        tblAnchorUnique = SelectDistinct(tblSource, strColumnToBeAnchorRow, "")
        'Create new pivot datatable with the first column as the strColumnToBeAnchorRow and 2nd as the strColumnSecondaryAnchor
        'and map the respective values
        tblPivot = New DataTable
        tblPivot.Columns.Add(tblSource.Columns(strColumnToBeAnchorRow).ColumnName, tblSource.Columns(strColumnToBeAnchorRow).DataType)
        If strColumnSecondaryAnchor <> "" Then tblPivot.Columns.Add(tblSource.Columns(strColumnSecondaryAnchor).ColumnName, tblSource.Columns(strColumnSecondaryAnchor).DataType)
        For Each rowSource In tblUniqueHeaders.Rows
            tblPivot.Columns.Add(rowSource.Item(0), tblSource.Columns(strColumnOfData).DataType)
        Next
        'Add row total
        tblPivot.Columns.Add("< Total >", tblSource.Columns(strColumnOfData).DataType)
        ' The anchor columns that take the sub-total or total label become Object columns unless
        ' they hold strings, as in the single-anchor pivot.
        If blnIncludeSubTotal AndAlso Not tblPivot.Columns(intFirstDataColumn - 1).DataType Is System.Type.GetType("System.String") Then tblPivot.Columns(intFirstDataColumn - 1).DataType = System.Type.GetType("System.Object")
        'Added total colum totals if specified
        If blnIncludeColumnTotal Then
            If Not tblPivot.Columns(0).DataType Is System.Type.GetType("System.String") Then tblPivot.Columns(0).DataType = System.Type.GetType("System.Object")
            rowTotal = tblPivot.NewRow
            rowTotal.Item(0) = m_strTotalHeader
            For intColumnNumber = intFirstDataColumn To rowTotal.Table.Columns.Count - 1
                rowTotal.Item(intColumnNumber) = 0
            Next
        End If

        'Create DataView for searching each column
        dvwFilteredView = tblSource.DefaultView
        'Loop through to filter and collate values for each row
        For Each rowSource In tblAnchorUnique.Rows
            'Modify the main anchor
            strFilter = strColumnToBeAnchorRow & " = '" & CStr(rowSource.Item(0)).Replace("'", "''") & "'"
            'Identify Secondary Anchor Values
            If strColumnSecondaryAnchor <> "" Then
                tblSecondaryUnique = SelectDistinct(tblSource, strColumnSecondaryAnchor, strFilter)
            Else
                tblSecondaryUnique = New DataTable
                tblSecondaryUnique.Rows.Add(tblSecondaryUnique.NewRow)
            End If
            'Add the Sub Total Column if Needed
            If blnIncludeSubTotal Then
                ' A fresh sub-total row for each main anchor, zeroed from the first data column so
                ' its sums start clean.
                rowSubTotal = tblPivot.NewRow
                For intColumnNumber = intFirstDataColumn To rowSubTotal.Table.Columns.Count - 1
                    rowSubTotal.Item(intColumnNumber) = 0
                Next
                ' The label goes in the last anchor column. With a secondary anchor, column 0 stays
                ' DBNull.
                rowSubTotal.Item(intFirstDataColumn - 1) = m_strSubTotalHeader
            End If
            ' The distinct secondary values come only from rows of the current main anchor, so
            ' each main anchor gets rows for its own combinations only.
            For Each rowSecondaryValue In tblSecondaryUnique.Rows
                'Create a New Data Row
                rowPivot = tblPivot.NewRow
                rowPivot.Item("< Total >") = 0
                'Modify Anchor Value
                rowPivot.Item(strColumnToBeAnchorRow) = rowSource.Item(0)
                If strColumnSecondaryAnchor <> "" Then rowPivot.Item(strColumnSecondaryAnchor) = rowSecondaryValue.Item(0)
                'Create the RowFilter, removing the quotes where an anchor type doesn't need them.
                strFilter = strColumnToBeAnchorRow & "= '" & CStr(rowSource.Item(0)).Replace("'", "''") & "'"
                If Not tblSource.Columns(strColumnToBeAnchorRow).DataType Is System.Type.GetType("System.String") AndAlso _
                        Not tblSource.Columns(strColumnToBeAnchorRow).DataType Is System.Type.GetType("System.DateTime") Then
                    strFilter = strFilter.Replace("'", "")
                End If
                If strColumnSecondaryAnchor <> "" Then
                    strSecondaryFilter = " and " & strColumnSecondaryAnchor & "= '" & CStr(rowSecondaryValue.Item(0)).Replace("'", "''") & "'"
                    If Not tblSource.Columns(strColumnSecondaryAnchor).DataType Is System.Type.GetType("System.String") AndAlso _
                            Not tblSource.Columns(strColumnSecondaryAnchor).DataType Is System.Type.GetType("System.DateTime") Then
                        strSecondaryFilter = strSecondaryFilter.Replace("'", "")
                    End If
                    strFilter &= strSecondaryFilter
                End If
                dvwFilteredView.RowFilter = strFilter
                For Each rowFilteredView In dvwFilteredView
                    If IsDBNull(rowPivot.Item(CStr(rowFilteredView.Item(strColumnToBeHeaderRow)))) Then
                        rowPivot.Item(CStr(rowFilteredView.Item(strColumnToBeHeaderRow))) = rowFilteredView.Item(strColumnOfData)
                    Else
                        If Not tblSource.Columns(strColumnOfData).DataType Is System.Type.GetType("System.String") Then
                            If Not IsDBNull(rowFilteredView.Item(strColumnOfData)) Then rowPivot.Item(CStr(rowFilteredView.Item(strColumnToBeHeaderRow))) += rowFilteredView.Item(strColumnOfData)
                        Else
                            rowPivot.Item(CStr(rowFilteredView.Item(strColumnToBeHeaderRow))) = rowFilteredView.Item(strColumnOfData)
                        End If
                    End If
                Next
                'Summarize this row if a row, column or sub-total is included
                If blnIncludeColumnTotal = True Or blnIncludeRowTotal = True Or blnIncludeSubTotal = True Then
                    intLastDataColumn = rowPivot.Table.Columns.Count - 1
                    For intColumnNumber = intFirstDataColumn To intLastDataColumn
                        If IsDBNull(rowPivot.Item(intColumnNumber)) Then rowPivot.Item(intColumnNumber) = 0
                        If intColumnNumber < intLastDataColumn Then
                            'For each column, add the data to the row total lastcolumn item
                            rowPivot.Item("< Total >") += rowPivot.Item(intColumnNumber)
                            If blnIncludeColumnTotal Then rowTotal.Item(intColumnNumber) += rowPivot.Item(intColumnNumber)
                            ' Sub-totals accumulate only the detail rows of the current main
                            ' anchor, while rowTotal spans all of them.
                            If blnIncludeSubTotal Then rowSubTotal.Item(intColumnNumber) += rowPivot.Item(intColumnNumber)
                        Else
                            'As a last step for this column, summarize this totals row
                            If blnIncludeColumnTotal Then rowTotal.Item(intColumnNumber) += rowPivot.Item(intColumnNumber)
                            If blnIncludeSubTotal Then rowSubTotal.Item(intColumnNumber) += rowPivot.Item(intColumnNumber)
                        End If
                    Next
                End If
                'Run a final conditional of the total in case any pivots were missed
                If IsDBNull(rowPivot.Item("< Total >")) Then rowPivot.Item("< Total >") = 0
                'Now add the row to our pivot datatable
                tblPivot.Rows.Add(rowPivot)
            Next
            'If asked, add the subTotal
            If blnIncludeSubTotal = True Then tblPivot.Rows.Add(rowSubTotal)
        Next
        'If asked, add the rowTotal
        If blnIncludeColumnTotal = True Then tblPivot.Rows.Add(rowTotal)
        'Now remove the Row Total column Header if asked
        If Not blnIncludeRowTotal Then tblPivot.Columns.Remove("< Total >")

        Return tblPivot
    End Function


    ''' <summary>
    ''' Two DBNull values count as equal and one DBNull as unequal. Otherwise the late-bound =
    ''' compares the values, so Integer 5 and Long 5 are equal.
    ''' </summary>
    Private Function ColumnsEqual(ByVal objValue1 As Object, ByVal objValue2 As Object) As Boolean
        'DBNull.Value is a special case and must be compared with IsDBNull
        If IsDBNull(objValue1) And IsDBNull(objValue2) Then
            Return True
        ElseIf IsDBNull(objValue1) Or IsDBNull(objValue2) Then
            Return False
        Else
            Return objValue1 = objValue2
        End If
    End Function
    ''' <summary>
    ''' Select sorts by strField so equal values are adjacent, and one pass keeps the first of each
    ''' run. objLastValue starts as DBNull and DBNull sorts first ascending, so null values match it
    ''' and are never output. For example, null, "a", "a", "b" gives "a", "b". A filter of ""
    ''' selects all rows.
    ''' </summary>
    Private Function SelectDistinct(ByVal tblSourceTable As DataTable, ByVal strField As String, ByVal strFilterString As String) As DataTable
        Dim tblData As DataTable = New DataTable
        Dim objLastValue As Object
        Dim objNewRow(0) As Object
        Dim rowSource As DataRow

        ' Column to return
        tblData.Columns.Add(strField, tblSourceTable.Columns(strField).DataType)

        ' Loop through each row in sort order.
        ' compare to last value, output row if different
        objLastValue = DBNull.Value
        For Each rowSource In tblSourceTable.Select(strFilterString, strField)
            If objLastValue Is Nothing Or Not (ColumnsEqual(objLastValue, rowSource(strField))) Then
                objLastValue = rowSource(strField)
                objNewRow(0) = objLastValue
                tblData.Rows.Add(objNewRow)
            End If
        Next

        Return tblData
    End Function
    ''' <summary>
    ''' Same scheme on a pair. Rows sort by both fields, and a row is emitted when either value
    ''' changes. A leading pair with both values DBNull is skipped.
    ''' </summary>
    Private Function SelectDistinct(ByVal tblSourceTable As DataTable, ByVal strField As String, ByVal strField2 As String, ByVal strFilterString As String) As DataTable
        Dim tblData As DataTable = New DataTable
        Dim objLastValue As Object
        Dim objLastValue2 As Object
        Dim objNewRow(1) As Object
        Dim rowSource As DataRow

        ' Columns to return
        tblData.Columns.Add(strField, tblSourceTable.Columns(strField).DataType)
        tblData.Columns.Add(strField2, tblSourceTable.Columns(strField2).DataType)

        ' Loop through each row in sort order.
        ' compare to last value, output row if different
        objLastValue = DBNull.Value
        objLastValue2 = DBNull.Value
        For Each rowSource In tblSourceTable.Select(strFilterString, strField & "," & strField2)
            If objLastValue Is Nothing Or Not (ColumnsEqual(objLastValue, rowSource(strField))) Or objLastValue2 Is Nothing Or Not (ColumnsEqual(objLastValue2, rowSource(strField2))) Then
                objLastValue = rowSource(strField)
                objLastValue2 = rowSource(strField2)
                objNewRow(0) = objLastValue
                objNewRow(1) = objLastValue2
                tblData.Rows.Add(objNewRow)
            End If
        Next

        Return tblData
    End Function
End Class
