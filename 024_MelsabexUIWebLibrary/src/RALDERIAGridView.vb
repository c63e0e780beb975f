Imports System.Web, System.Web.UI, System.Web.UI.WebControls, System.ComponentModel, System.Text, System.Collections.Generic
Imports System.Drawing

''' <summary>
''' GridView with house CSS classes, sort arrows in the header, direction toggling and an optional
''' whole-row click postback.
''' </summary>
Public Class RALDERIAGridView : Inherits GridView

	''' <summary>
	''' Provides control over the application of prdefined stylesheet classes vs custom style definitions.
	''' Setting it True applies the constructor's custom defaults in place of the CSS classes; set it
	''' before the grid's own style properties (first in the markup), as these defaults replace them.
	''' </summary>
	''' <value></value>
	''' <returns></returns>
	''' <remarks>
	''' Control utilizes this value to determine the HTML Tag attributes to output.
	''' </remarks>
	Public Property AllowCustomStyles() As Boolean
		Get
			' When unset, the getter ends without a Return, which yields False in VB.
			Dim objTemp As Object = ViewState.Item("AllowCustomStyles")
			If Not IsNothing(objTemp) Then
				Return CBool(objTemp)
			End If
		End Get
		Set(ByVal value As Boolean)
			ViewState.Item("AllowCustomStyles") = value
			' The constructor ran before a page can set this, so True applies here what its Else branch applies.
			If value Then
				For Each objStyle As Style In New Style() {RowStyle, AlternatingRowStyle, SelectedRowStyle, EditRowStyle, EmptyDataRowStyle, HeaderStyle, FooterStyle, PagerStyle}
					objStyle.CssClass = ""
				Next
				BorderColor() = Drawing.Color.Silver
				BackColor = Color.Silver
				BorderStyle() = BorderStyle.Solid
				BorderWidth() = 1
				ForeColor() = Color.Black
				Font.Size() = FontUnit.Small
				Font.Name() = "Arial"
				RowStyle.BackColor() = Color.OldLace
				AlternatingRowStyle.BackColor() = Color.FloralWhite
				HeaderStyle.Font.Bold() = True
				HeaderStyle.BackColor() = Color.Navy
				HeaderStyle.ForeColor() = Color.White
				HeaderStyle.HorizontalAlign() = HorizontalAlign.Center
			End If
		End Set
	End Property

	''' <summary>
	''' Controls whether or not the OnClick of a datarow pass a command usually used for select the row
	''' </summary>
	''' <value></value>
	''' <returns></returns>
	''' <remarks>
	''' Only data driven rows which have not been currently been selected will be passed a command
	''' The command will appear at Row insert the command name of the Row OnClickCommandName
	''' </remarks>
	Public Property AutoGenerateRowOnClick() As Boolean
		Get
			' Stored under the key "AutoGenerateFullRowSelect" rather than the property name.
			' Unset reads as False.
			Dim objTemp As Object = ViewState.Item("AutoGenerateFullRowSelect")
			If Not IsNothing(objTemp) Then
				Return CBool(objTemp)
			End If
		End Get
		Set(ByVal value As Boolean)
			ViewState.Item("AutoGenerateFullRowSelect") = value
		End Set
	End Property
	Public Property RowOnClickCommandName() As String
		Get
			' Defaults to "Select", which GridView treats as row selection.
			Dim objTemp As Object = ViewState.Item("RowOnClickCommandName")
			If Not (IsNothing(objTemp)) Then
				Return CStr(objTemp)
			Else
				Return "Select"
			End If
		End Get

		Set(ByVal value As String)
			ViewState.Item("RowOnClickCommandName") = value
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

	''' <summary>
	''' When never set, this is built from SortExpression using the current direction. When set, the
	''' direction at that moment is fixed into the stored string, so later toggles do not change it.
	''' </summary>
	Public Property SortValue() As String
		Get

			Dim strTmp As String = DirectCast(ViewState("SortValue"), String)

			If IsNothing(strTmp) Then
				Return BuildSort(SortExpression)
			Else
				Return strTmp
			End If

		End Get
		Set(ByVal Value As String)

			ViewState("SortValue") = BuildSort(Value)

		End Set
	End Property

	''' <summary>
	''' Trims each comma-separated field and appends the direction. For "Name, Date" descending, the
	''' result is "Name DESC, Date DESC". Empty entries keep their separator but get no direction,
	''' so "A,,B" gives "A ASC, , B ASC", and an empty list gives "".
	''' </summary>
	Private Function BuildSort(ByVal strFieldList As String)
		Dim itemColl() As String = strFieldList.Split(",")
		Dim sb As New StringBuilder(255)

		For intItemCursor As Integer = 0 To itemColl.Length - 1
			If intItemCursor > 0 Then sb.Append(", ")
			sb.Append(itemColl(intItemCursor).Trim())
			If Not String.IsNullOrEmpty(itemColl(intItemCursor).Trim()) Then
				If IsSortedAscending = False Then
					sb.Append(" DESC")
				Else
					sb.Append(" ASC")
				End If
			End If
		Next
		Return sb.ToString()
	End Function

	''' <summary>
	''' Controls the displays and assignmnet of the selected columnn's sort icon
	''' </summary>
	''' <param name="sender"></param>
	''' <param name="e"></param>
	''' <remarks>
	''' Parses the SortExpression when assigning the sort icon
	''' </remarks>
	Public Sub OnRowCreated(ByVal sender As [Object], ByVal e As GridViewRowEventArgs) Handles Me.RowCreated
		If e.Row.RowType = DataControlRowType.Header Then

			If Not SortExpression = String.Empty Then

				' Both sides are upper-cased, so the match ignores case. Every header whose
				' LinkButton argument is one of the listed fields gets an arrow, so a multi-field
				' sort marks several columns.
				Dim strSortFieldList() As String = SortExpression.ToUpper.Split(",")
				For intTrim As Integer = 0 To strSortFieldList.Length - 1
					strSortFieldList(intTrim) = strSortFieldList(intTrim).Trim()
				Next
				Dim strDirection As String = CStr(IIf(IsSortedAscending, " 5", " 6"))
				Dim cellCollection As TableCellCollection = e.Row.Cells

				For intCursor As Integer = 0 To cellCollection.Count - 1

					If Not (cellCollection.Item(intCursor).Controls.Count > 0 AndAlso _
						TypeOf cellCollection(intCursor).Controls(0) Is LinkButton AndAlso _
						strSortFieldList.Contains(CType(cellCollection(intCursor).Controls(0), LinkButton).CommandArgument.ToUpper)) Then
						Continue For
					End If

					Dim lblSortDirection As New Label()
					lblSortDirection.Font.Name = "WebDings"
					' Colour and weight come from HeaderStyle, so the arrow follows the header
					' row's look.
					lblSortDirection.ForeColor = HeaderStyle.ForeColor
					lblSortDirection.Font.Bold = HeaderStyle.Font.Bold
					' The Asc or Desc CSS class lets stylesheets restyle the arrow per direction.
					lblSortDirection.CssClass = String.Format("GridHeaderSortDirection {0}", _
						If(strDirection = " 5", " Asc", " Desc"))
					lblSortDirection.Text = strDirection
					cellCollection.Item(intCursor).Wrap = False
					cellCollection.Item(intCursor).Controls.Add(lblSortDirection)

				Next
			End If
		End If

	End Sub


	Public Sub OnSortCommand(ByVal sender As [Object], ByVal e As GridViewSortEventArgs) Handles Me.Sorting

		Dim strSortExpression As String = e.SortExpression

		' Compared before the overwrite: the same expression toggles, while a new one starts
		' ascending. e.SortDirection is then set to match, so the grid's own sort agrees with the
		' arrow.
		If strSortExpression = SortExpression Then
			IsSortedAscending = Not IsSortedAscending
		Else
			IsSortedAscending = True
		End If
		SortExpression = strSortExpression

		e.SortDirection = CInt(IIf(IsSortedAscending, SortDirection.Ascending, SortDirection.Descending))

	End Sub 'OnSortCommand

	Public Sub OnPageIndexChanged(ByVal sender As [Object], ByVal e As GridViewPageEventArgs) Handles Me.PageIndexChanging
		' An out-of-range index falls back to the first page. Rebinding is left to the page.
		If e.NewPageIndex >= 0 And e.NewPageIndex < PageCount Then
			PageIndex = e.NewPageIndex
		Else
			PageIndex = 0
		End If

	End Sub

	Public Sub OnRowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs) Handles Me.RowDataBound
		' Rows in edit mode get no click handler, so clicks inside their editors do not post back.
		If AutoGenerateRowOnClick AndAlso e.Row.RowType = DataControlRowType.DataRow AndAlso _
		Me.EditIndex <> e.Row.RowIndex Then
			With e.Row
				.Attributes("onmouseover") = "this.style.cursor='pointer';"
				' With the default command name and row 3, this builds the postback argument
				' "Select$3", which GridView handles as that command on that row.
				.Attributes("onclick") = Page.ClientScript.GetPostBackClientHyperlink(Me, String.Format("{0}$", RowOnClickCommandName) & .RowIndex)
			End With
		End If
	End Sub

	Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
		If AutoGenerateRowOnClick Then
			For Each row As GridViewRow In Rows
				If row.RowType = DataControlRowType.DataRow AndAlso Me.EditIndex <> row.RowIndex Then
					Page.ClientScript.RegisterForEventValidation(UniqueID, String.Format("{0}$", RowOnClickCommandName) & row.RowIndex)
				End If
			Next
		End If
		MyBase.Render(writer)
	End Sub
	''' <summary>
	''' Filters out denial of selection if row has already been selected and RowOnClickCommandName values if set to 'Select'.
	''' </summary>
	''' <param name="sender"></param>
	''' <param name="e"></param>
	''' <remarks>
	''' If Select is the RowOnClickCommandName, new selectedRow index is compared to selected row index.
	''' If the values match the RowSelect event will filter the select and set the new index to -1.
	''' </remarks>
	Public Sub OnSelectedIndexChanging(ByVal sender As Object, ByVal e As GridViewSelectEventArgs) Handles Me.SelectedIndexChanging
		If AutoGenerateRowOnClick And RowOnClickCommandName.ToUpper = "SELECT" Then
			' Clicking the already selected row sets -1, so a second click clears the selection.
			If e.NewSelectedIndex = SelectedIndex Then
				e.NewSelectedIndex = -1
			End If
		End If
	End Sub

	''' <summary>
	''' Constructor for LANDADEXControl
	''' </summary>
	''' <remarks>
	''' Provides defaults and initialization for LANDADEX Control
	''' </remarks>
	Public Sub New()

		'***************************************************
		'* Override defaults
		'***************************************************

		'Turn on sorting.  Set sort expression for columns in
		'  the .aspx.  Pay close attention to the parameters that
		'  relate to the sort before carrying out the sort.
		AllowSorting() = True

		EmptyDataText = "No data."
		CellSpacing() = 1
		CellPadding() = 0
		GridLines = GridLines.None
		Me.CssClass = "RALDERIAGrid"

		' At construction nothing is stored yet, so AllowCustomStyles reads False here and the CSS
		' classes are applied. Its setter applies the Else branch when a page sets it True.
		If Not (AllowCustomStyles) Then
			RowStyle.CssClass = "GridRow"
			AlternatingRowStyle.CssClass = "GridRowAlt"
			SelectedRowStyle.CssClass = "GridRowSelected"
			EditRowStyle.CssClass = "GridRowEdited"
			EmptyDataRowStyle.CssClass = "GridRowEmpty"
			HeaderStyle.CssClass = "GridHeaderRow"
			FooterStyle.CssClass = "GridFooterRow"
			PagerStyle.CssClass = "GridPagerRow"
		Else
			'Set the defaults of the interface in the constructor as
			'   opposed to setting them in the designer.  The idea is
			'   that if a developer deletes the property from the .aspx
			'   it will inherit the default behavior which will conform
			'	to the LANDADEX standard
			BorderColor() = Drawing.Color.Silver
			BackColor = Color.Silver
			BorderStyle() = BorderStyle.Solid
			BorderWidth() = 1
			ForeColor() = Color.Black
			Font.Size() = FontUnit.Small
			Font.Name() = "Arial"

			RowStyle.BackColor() = Color.OldLace
			AlternatingRowStyle.BackColor() = Color.FloralWhite

			HeaderStyle.Font.Bold() = True
			HeaderStyle.BackColor() = Color.Navy
			HeaderStyle.ForeColor() = Color.White
			HeaderStyle.HorizontalAlign() = HorizontalAlign.Center
		End If

	End Sub

End Class
