Imports System.Web, System.Web.UI, System.Web.UI.WebControls, System.ComponentModel, System.Text
Imports System.Drawing

''' <summary>
''' DataGrid with house defaults set in the constructor, so values omitted from markup fall back to
''' them. Sorting and paging only update state and raise SortChanged, then ModelChanged. Fetching
''' and binding data is left to the page.
''' </summary>
Public Class RALDERIAGrid : Inherits DataGrid


	Public Sub New()

	   
		'***************************************************
		'* Override defaults
		'***************************************************

		'Turn off paging.  Pagination HTML is inserted using
		'  classic ASP and paging is implemented with a stored
		'  procedure
		Me.PagerStyle.Visible = False

		'Turn on sorting.  Set sort expression for columns in
		'  the .aspx.  Pay close attention to the parameters that
		'  relate to the sort before carrying out the sort.
		Me.AllowSorting() = True

		'Set the defaults of the interface in the constructor as
		'  opposed to setting them in the designer.  The idea is
		'  that if a developer deletes the property from the .aspx
		'  it will inherit the default behavior which will conform
		'  to the LANDADEX standard
		Me.GridLines = GridLines.None
		Me.CellSpacing() = 1
		Me.CellPadding() = 0
		Me.BorderColor() = System.Drawing.Color.Black
		Me.BorderStyle() = BorderStyle.Solid
		Me.BorderWidth() = 1
		Me.ForeColor() = System.Drawing.Color.Black
		Me.Font.Size() = FontUnit.Small
		Me.Font.Name() = "Arial"

		'Items are separates into the following
		''AlternatingItem - Style for alternating rows in the datagrid
		''Item - Style for normal rows in datagrid
		''Header - Style for datagrid header row
		''Footer - Style for datagrid footer row
		''...in the HtmlTable code block

		Me.CssClass = "RALDERIAGrid"

		Me.ItemStyle.BackColor() = System.Drawing.Color.OldLace
		Me.AlternatingItemStyle.BackColor() = System.Drawing.Color.FloralWhite
		' This replaces the Black border colour set above, so Silver is what renders.
		Me.BorderColor = Color.Silver
		Me.BackColor = Color.Silver

		Me.HeaderStyle.Font.Bold() = True
		Me.HeaderStyle.BackColor() = System.Drawing.Color.Navy
		Me.HeaderStyle.ForeColor() = System.Drawing.Color.White
		Me.HeaderStyle.HorizontalAlign() = HorizontalAlign.Center

		'Underline header values when appropriate.
		AddHandler Me.ItemCreated, AddressOf OnItemCreated

		''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
		'   Added Custom Paging event code to the CMS Grid Control
		AddHandler Me.SortCommand, AddressOf OnSortCommand
		AddHandler Me.PageIndexChanged, AddressOf OnPageIndexChanged
		' ItemDataBound reuses the header handler, so it can run twice on the header.
		' OnItemCreated clears the cell before re-adding, so the arrow label is not duplicated.
		AddHandler Me.ItemDataBound, AddressOf OnItemCreated
		''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''


	End Sub

	''' <summary>
	''' The pager CSS classes are kept in fields, not ViewState, so they must be set again on every
	''' request.
	''' </summary>
	Private mpagerCurrentPageCssClass As String
	Public Property PagerCurrentPageCssClass() As String
		Get
			If mpagerCurrentPageCssClass Is Nothing Then
				Return String.Empty
			Else
				Return mpagerCurrentPageCssClass
			End If
		End Get
		Set(ByVal value As String)
			mpagerCurrentPageCssClass = value
		End Set
	End Property
	Private mpagerOtherPageCssClass As String
	Public Property PagerOtherPageCssClass() As String
		Get
			If mpagerOtherPageCssClass Is Nothing Then
				Return String.Empty
			Else
				Return mpagerOtherPageCssClass
			End If
		End Get
		Set(ByVal value As String)
			mpagerOtherPageCssClass = value
		End Set
	End Property

	Public Sub OnItemCreated(ByVal sender As [Object], ByVal e As DataGridItemEventArgs)

		If e.Item.ItemType = ListItemType.Header Then
			Dim strSort As String = Me.SortExpression
			' " 5" is used when ascending and " 6" when descending, drawn in the WebDings font.
			Dim strDirection As String = CStr(IIf(IsSortedAscending, " 5", " 6"))
			Dim cellCollection As TableCellCollection = e.Item.Cells
			For intCurrentCellPosition As Integer = 0 To cellCollection.Count - 1

				If (cellCollection.Item(intCurrentCellPosition).Controls.Count > 0) AndAlso _
					TypeOf cellCollection(intCurrentCellPosition).Controls(0) Is LinkButton Then
					Dim lnkButton As LinkButton = CType(cellCollection(intCurrentCellPosition).Controls(0), LinkButton)

					If (intCurrentCellPosition < Me.Columns.Count) Then

						If (Me.Columns(intCurrentCellPosition).SortExpression = strSort) Then
							Dim lblSortDirection As New Label()
							lblSortDirection.Font.Name = "WebDings"
							lblSortDirection.ForeColor = Color.White
							lblSortDirection.Font.Bold = True
							lblSortDirection.Text = strDirection
							cellCollection.Item(intCurrentCellPosition).Wrap = False
							' Clearing and re-adding keeps the link as the first control. The
							' LinkButton test above relies on that on a second pass.
							cellCollection.Item(intCurrentCellPosition).Controls.Clear()
							cellCollection.Item(intCurrentCellPosition).Controls.Add(lnkButton)
							cellCollection.Item(intCurrentCellPosition).Controls.Add(lblSortDirection)
						End If 'If - Correct column for addition
					End If 'If there are columns

				End If 'If the header has a child link control

			Next 'Itterate Through the table cells
		End If 'If the row is the header row

	End Sub 'OnItemCreated

	Public Property SortExpression() As String
		Get
			Dim strTmp As String = CStr(ViewState("SortExpression"))
			If strTmp Is Nothing Then
				Return String.Empty
			Else
				Return strTmp
			End If
		End Get

		Set(ByVal Value As String)
			ViewState("SortExpression") = Value
		End Set
	End Property

	Public Property IsSortedAscending() As Boolean
		Get
			Dim boolIsSortedAsc As Boolean
			Dim objIsSortedAsc As Object = ViewState("IsSortedAscending")
			If (objIsSortedAsc Is Nothing) Then
				' Default the sort to ascending the first time
				boolIsSortedAsc = True
			Else
				boolIsSortedAsc = CBool(objIsSortedAsc)
			End If
			Return boolIsSortedAsc
		End Get
		Set(ByVal Value As Boolean)
			ViewState("IsSortedAscending") = Value
		End Set
	End Property

	Public Sub OnSortCommand(ByVal sender As [Object], ByVal e As DataGridSortCommandEventArgs)

		' Get the SortExpression bound to the column from which the
		' SortCommand was raised.
		Dim strSortExpression As String = e.SortExpression

		' Compared before SortExpression is overwritten: the same column toggles direction, while
		' a new column starts ascending.
		If strSortExpression = Me.SortExpression Then
			IsSortedAscending = Not IsSortedAscending
		Else
			' Default the sort to ascending the first time
			Me.IsSortedAscending = True
		End If

		SortExpression = strSortExpression


		' Call OnSortChanged to raise the SortChanged event.
		OnSortChanged(New EventArgs())

		' Call OnModelChanged to raise the ModelChanged event.
		OnModelChanged(New EventArgs())

	End Sub 'OnSortCommand

	' This event is raised when a paging button is clicked. 
	' OnPageIndexChanged simply changes the page index to the one
	' requested and raises the change events.
	Public Sub OnPageIndexChanged(ByVal sender As [Object], ByVal e As DataGridPageChangedEventArgs)
		' An out-of-range index falls back to the first page. Both change events are raised on
		' paging as well, so listeners rebind either way.
		If e.NewPageIndex >= 0 And e.NewPageIndex < Me.PageCount Then
			Me.CurrentPageIndex = e.NewPageIndex
		Else
			Me.CurrentPageIndex = 0
		End If
		' Call OnSortChanged to raise the SortChanged event.
		OnSortChanged(New EventArgs())

		' Call OnModelChanged to raise the ModelChanged event.
		OnModelChanged(New EventArgs())

	End Sub 'OnPageIndexChanged


	Public Event ModelChanged As EventHandler
	Public Event SortChanged As EventHandler

	Protected Overridable Sub OnSortChanged(ByVal e As EventArgs)
		RaiseEvent SortChanged(Me, e)
	End Sub

	Protected Overridable Sub OnModelChanged(ByVal e As EventArgs)
		RaiseEvent ModelChanged(Me, e)
	End Sub

End Class
