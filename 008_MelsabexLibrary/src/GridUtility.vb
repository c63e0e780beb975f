Imports System.Web.UI
Imports System.Web.UI.WebControls

Public Class GridUtility

    ''' <summary>
    ''' Walks row, cell and control collections by position and casts the result; an index out of
    ''' range throws, and a control of another type makes CType throw InvalidCastException.
    ''' </summary>
    Public Shared Function GetTextBoxFromGrid(ByVal grdGrid As GridView, ByVal intRowIndex As Integer, _
        ByVal intCellIndex As Integer, ByVal intControlIndex As Integer) As TextBox

        Return CType(grdGrid.Rows(intRowIndex).Cells(intCellIndex).Controls(intControlIndex), TextBox)

    End Function

    ''' <summary>
    ''' Same lookup as GetTextBoxFromGrid but for a CheckBox, failing the same way on a bad index or
    ''' a control of another type.
    ''' </summary>
    Public Shared Function GetCheckBoxFromGrid(ByVal grdGrid As GridView, ByVal intRowIndex As Integer, _
        ByVal intCellIndex As Integer, ByVal intControlIndex As Integer) As CheckBox

        Return CType(grdGrid.Rows(intRowIndex).Cells(intCellIndex).Controls(intControlIndex), CheckBox)

    End Function

    ''' <summary>
    ''' Builds one table for export: an optional title row, a row holding headerControl, an empty
    ''' spacer row, then a last row whose cell holds a nested table wrapping targetGrid.
    ''' </summary>
    Public Shared Function WrapHeaderControlWithGridForExport(headerControl As Control, _
                                                              targetGrid As Control, _
                                                              Optional Title As String = Nothing) As Table
        Dim headerRow As TableHeaderRow
        Dim headerCell As TableHeaderCell
        Dim headerRow2 As New TableRow()
        Dim headerCell2 As New TableCell()
        Dim spacerRow As New TableRow()
        Dim targetGridRow As New TableRow()
        Dim targetGridCell As New TableCell()
        Dim containerGridRow As New TableRow()
        Dim containerGridCell As New TableCell()

        Try
            '-- Display Header area
            Dim table As New Table()

                ' Only Nothing skips the title row; an empty or blank string still adds one. When
                ' skipped, headerRow and headerCell stay Nothing, which the Catch block checks
                ' before disposing.
                If Not IsNothing(Title) Then
                    headerRow = New TableHeaderRow()
                    headerCell = New TableHeaderCell()
                    headerCell.Text = Title.Trim()
                    headerCell.HorizontalAlign = HorizontalAlign.Left
                    headerRow.Cells.Add(headerCell)
                    table.Controls.Add(headerRow)
                End If

                ' The header control goes in after the optional title, so the title always sits
                ' above it.
                headerCell2.Controls.Add(headerControl)
                headerRow2.Cells.Add(headerCell2)
                table.Rows.Add(headerRow2)

                '-- Spacer
                spacerRow.Cells.Add(New TableCell())
                table.Rows.Add(spacerRow)

                '-- Display grid area
                Dim containerTable As New Table()
                    '-- Setup the Grid row
                    containerGridCell.Controls.Add(targetGrid)
                    containerGridRow.Cells.Add(containerGridCell)
                    containerTable.Controls.Add(containerGridRow)

                    '-- Setup the table cell
                    targetGridCell.Controls.Add(containerTable)
                    targetGridRow.Cells.Add(targetGridCell)

                    '-- Setup Table and necessary rows
                    table.Rows.Add(targetGridRow)

                    ' The caller receives the outer table and becomes responsible for it and every
                    ' control placed inside it.
                    Return table
        Catch
            ' On any failure the partly built controls are disposed, and the bare Throw rethrows
            ' the original exception with its stack trace intact.
            If Not IsNothing(headerRow) Then headerRow.Dispose()
            If Not IsNothing(headerCell) Then headerCell.Dispose()

            headerRow2.Dispose()
            headerCell2.Dispose()
            spacerRow.Dispose()
            targetGridRow.Dispose()
            targetGridCell.Dispose()
            containerGridRow.Dispose()
            containerGridCell.Dispose()
            Throw
        End Try
    End Function
End Class
