' An image button that shows whether the current page is the user's default start page and
' switches that setting when clicked. A page calls InitializePushPin with user, application and
' page IDs; these go into ViewState next to the four image URLs. VerifyPropertiesExist checks them
' all, then the page ID is compared with the default page read from the database to pick the "on"
' or "off" picture. On click, SetDefaultPage reads the current ImageUrl to decide whether to
' insert or delete the default page row through stored procedures. It then swaps the image,
' tooltip and mouse-over script to match.
Imports System.Web.UI.WebControls
Imports Melsabex.Data
Imports Melsabex.Library

Public Class DefaultStartPage : Inherits ImageButton

#Region "Public Properties"

	''' <summary>
	''' Passed as the first argument to every SqlData call in this class.
	''' </summary>
	Private Const APP_NAME As String = "SecurityBase"

	Public Property PinOnImage() As String
		Get
			' CStr of a missing ViewState entry gives Nothing, so an unset image reads as
			' String.Empty here and in the other three image getters; VerifyPropertiesExist,
			' SetPinOn and SetPinOff all treat empty as "not set".
			Dim strTmp As String = CStr(ViewState.Item("PinOnImage"))
			If strTmp Is Nothing Then
				Return String.Empty
			Else
				Return strTmp
			End If
		End Get
		Set(ByVal Value As String)
			ViewState.Item("PinOnImage") = Value
		End Set
	End Property

	Public Property PinOffImage() As String
		Get
			Dim strTmp As String = CStr(ViewState.Item("PinOffImage"))
			If strTmp Is Nothing Then
				Return String.Empty
			Else
				Return strTmp
			End If
		End Get
		Set(ByVal Value As String)
			ViewState.Item("PinOffImage") = Value
		End Set
	End Property

	Public Property PinOnHotImage() As String
		Get
			Dim strTmp As String = CStr(ViewState.Item("PinOnHotImage"))
			If strTmp Is Nothing Then
				Return String.Empty
			Else
				Return strTmp
			End If
		End Get
		Set(ByVal Value As String)
			ViewState.Item("PinOnHotImage") = Value
		End Set
	End Property

	Public Property PinOffHotImage() As String
		Get
			Dim strTmp As String = CStr(ViewState.Item("PinOffHotImage"))
			If strTmp Is Nothing Then
				Return String.Empty
			Else
				Return strTmp
			End If
		End Get
		Set(ByVal Value As String)
			ViewState.Item("PinOffHotImage") = Value
		End Set
	End Property

#End Region

	'*****************************************************************************************
	' <summary>
	' CTOR
	' </summary>
	''' -----------------------------------------------------------------------------
	''' Date         Comment 
	''' 12/13/2005   Added Default Tooltip and AlternateText properties
	''' -----------------------------------------------------------------------------
	'*****************************************************************************************
	Public Sub New()
		MyBase.New()

		' This default tooltip stays until SetPinOn or SetPinOff runs with a non-empty image.
		ToolTip = "InitializePushPin Method has NOT been called or Graphic Unavailable"
		AlternateText = ToolTip

	End Sub

	'*****************************************************************************************
	' <summary>Initalizes the controll with the nessesary information to determine if the 
	' page calling it is indeed the user's start page with .
	' </summary>
	' <param name="intUserID"></param>
	' <param name="intApplicationID"></param>
	' <param name="intPageID"></param>
	''' -----------------------------------------------------------------------------
	''' Date         Comment 
	''' 12/13/2005   Set Alternate text to empty prior to processing.
	''' -----------------------------------------------------------------------------
	'*****************************************************************************************
	Public Sub InitializePushPin(ByVal intUserID As Integer, ByVal intApplicationID As Integer, ByVal intPageID As Integer)

		' Kept in ViewState so the PageID, UserID and ApplicationID accessors, and the click path
		' that uses them, read these values from there.
		ViewState.Item("UserID") = intUserID
		ViewState.Item("ApplicationID") = intApplicationID
		ViewState.Item("PageID") = intPageID

		'Test for properties
		VerifyPropertiesExist()

		' Only reached when verification passed; if it throws, the alternate text it set stays in
		' place.
		AlternateText = ""

		' Example: if spGetUsersDefaultPages returns fdPageID 12 and this page's ID is 12, the pin
		' shows "on". With no row the result is -1, which cannot match a page ID that passed the
		' greater-than-zero check, so the pin shows "off".
		If GetUsersDefaultPage() = PageID() Then
			SetPinOn()
		Else
			SetPinOff()
		End If

	End Sub

	'*****************************************************************************************
	' <summary>Set the Image to a "Down" type, and determine the tooltip.
	' </summary>
	'*****************************************************************************************
	Private Sub SetPinOn()

		' With no "on" image, the ImageUrl, tooltip and hover script are all left as they were.
		If PinOnImage = String.Empty Then
		Else
			' Hovering shows the "off" hot image, previewing what a click would do, and mouse-out
			' restores the "on" image.
			Me.Attributes.Add("onmouseout", "this.src='" & PinOnImage & "'")
			Me.Attributes.Add("onmouseover", "this.src='" & PinOffHotImage & "'")
			ImageUrl = PinOnImage
			ToolTip = "Click to Remove Your Default Start Page."
		End If

	End Sub

	'*****************************************************************************************
	' <summary>Set the Image to an "Up" type, and set the tooltip</summary>
	'*****************************************************************************************
	Private Sub SetPinOff()

		' Mirror of SetPinOn: the hover previews the "on" state and mouse-out returns to the "off"
		' image.
		If PinOffImage = String.Empty Then
		Else
			ImageUrl = PinOffImage
			ToolTip = "Click to Set This Page as your Default Start Page."
			Me.Attributes.Add("onmouseout", "this.src='" & PinOffImage & "'")
			Me.Attributes.Add("onmouseover", "this.src='" & PinOnHotImage & "'")
		End If

	End Sub

	'*****************************************************************************************
	' <summary>Determine if this is the User's Default Page</summary>
	' <returns>Integer</returns>
	'*****************************************************************************************
	Private Function GetUsersDefaultPage() As Integer

		Dim params As New Hashtable
		Dim dr As SqlClient.SqlDataReader
		Dim da As New SqlData()

		Try
			params.Add("@userID", UserID())
			params.Add("@appID", ApplicationID())

			' Only the first row is read; any further rows are ignored.
			dr = SqlData.GetDataReader(APP_NAME, "spGetUsersDefaultPages", params, CommandType.StoredProcedure)

			If dr.Read = True Then
				Return dr.GetInt32(dr.GetOrdinal("fdPageID"))
			Else
				Return -1
			End If

		Finally
			' If GetDataReader threw, dr is Nothing and Close fails. The inner Catch absorbs that,
			' so the original exception is the one that propagates.
			Try
				dr.Close()
				params.Clear()
			Catch
			End Try
		End Try

	End Function

	'*****************************************************************************************
	' <summary>Change out the User's Default page to this one.</summary>
	' <remarks>Does not check to see if there is an existing default page.</remarks>
	'*****************************************************************************************
	Private Sub SetUsersDefaultPage()

		Dim params As New Hashtable
		Dim da As New SqlData()

		' The delete runs with only the user and application keys. @fdPageID is added to the same
		' Hashtable afterwards, so the insert receives all three.
		Try
			params.Add("@fdUserID", UserID())
			params.Add("@fdApplicationID", ApplicationID())
			SqlData.RunSql(APP_NAME, "spUserDefaultPageDelete", params, CommandType.StoredProcedure)

			params.Add("@fdPageID", PageID())
			SqlData.RunSql(APP_NAME, "spUserDefaultPageInsert", params, CommandType.StoredProcedure)

		Finally
			Try
				params.Clear()
			Catch
			End Try
		End Try

	End Sub

	'*****************************************************************************************
	' <summary>Remove the User's Default Page.</summary>
	'*****************************************************************************************
	Private Sub RemoveUsersDefaultPage()

		Dim params As New Hashtable
		Dim da As New SqlData()

		Try
			params.Add("@fdUserID", UserID())
			params.Add("@fdApplicationID", ApplicationID())
			SqlData.RunSql(APP_NAME, "spUserDefaultPageDelete", params, CommandType.StoredProcedure)

		Finally
			Try
				params.Clear()
			Catch

			End Try
		End Try

	End Sub

	'*****************************************************************************************
	' <summary>Changes the PinImage </summary>
	' <remarks>If the Image is Up and the pageID is greater that 0, set the default page
	' and change the image to Down.
	' If the image is down, remove the defualt page, and change the image to Up.</remarks>
	'*****************************************************************************************
	Private Sub SetDefaultPage()

		' The current state is read from ImageUrl, which ImageButton keeps in ViewState, so it
		' matches what was last rendered. Example: ImageUrl equals PinOffImage and PageID is 5, so
		' the row is inserted and the pin turns on. ImageUrl equals PinOnImage, so the row is
		' deleted and the pin turns off. Any other ImageUrl changes nothing.
		If PageID() > 0 AndAlso ImageUrl = PinOffImage Then
			SetUsersDefaultPage()
			SetPinOn()
		ElseIf ImageUrl = PinOnImage Then
			RemoveUsersDefaultPage()
			SetPinOff()
		End If

	End Sub

	'*****************************************************************************************
	' <summary>Triggers the Change of the picture and default status of the page.</summary>
	' <param name="sender"></param>
	' <param name="e"></param>
	'*****************************************************************************************
	Private Sub DefaultStartPage_Click(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs) Handles Me.Click

		' All toggle logic lives in SetDefaultPage.
		SetDefaultPage()

	End Sub



	Private Sub VerifyPropertiesExist()

		' Plain And evaluates every condition. The message below names an ID only when it equals
		' 0, so a negative ID fails this test without being listed.
		If PageID() > 0 And ApplicationID() > 0 And UserID() > 0 And _
		PinOnImage <> "" And PinOnHotImage <> "" And PinOffHotImage <> "" And PinOffImage <> "" Then
		Else
			Dim strMessage As String = "The following PushPin Properties are missing:"
			If UserID() = 0 Then
				strMessage &= vbLf & " UserID"
			End If

			If ApplicationID() = 0 Then
				strMessage &= vbLf & " ApplicationID"
			End If

			If PageID() = 0 Then
				strMessage &= vbLf & " PageID"
			End If

			If PinOnImage = "" Then
				strMessage &= vbLf & " PinOnImage"
			End If

			If PinOnHotImage = "" Then
				strMessage &= vbLf & " PinOnHotImage"
			End If

			If PinOffImage = "" Then
				strMessage &= vbLf & " PinOffImage"
			End If

			If PinOffHotImage = "" Then
				strMessage &= vbLf & " PinOffHotImage"
			End If
			strMessage &= vbLf & "Calling Page ID: " & PageID()
			strMessage &= vbLf & "Calling Application ID: " & ApplicationID()
			strMessage &= vbLf & "Calling User ID: " & UserID()
			strMessage &= vbLf & "--------------------------------------------"
			' The button is disabled and its alternate text set before throwing, so it stays inert
			' if the page catches the exception.
			Enabled = False
			AlternateText = "Missing attribute, check Exceptions for details."
			Throw New Exception(strMessage)
		End If
	End Sub

	Private Function PageID() As Integer

		' CInt of a missing ViewState entry gives 0, which VerifyPropertiesExist reports as
		' missing; the same holds for UserID and ApplicationID.
		Return CInt(ViewState.Item("PageID"))

	End Function

	Private Function UserID() As Integer

		Return CInt(ViewState.Item("UserID"))

	End Function

	Private Function ApplicationID() As Integer

		Return CInt(ViewState.Item("ApplicationID"))

	End Function

End Class
