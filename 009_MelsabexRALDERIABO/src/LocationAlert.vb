' Sends location alert emails. SendNotification looks up the recipients for the location and alert
' code, and the sender and reply-to addresses for the alert code. It mails and logs a vehicle
' event only when recipients exist. SendMail builds and sends the HTML message with a footer
' naming the event source.
Imports Melsabex.RALDERIA.DA

Public Class LocationAlert
    ''' <summary>
    ''' Given to every Email this class builds.
    ''' </summary>
    Private Const APP_NAME As String = "RALDERIA"

#Region " Public Functions "

    Public Sub New()
    End Sub

    Public Shared Function FetchDistributionList(ByVal intLocationID As Integer, ByVal strAlertTypeCode As String) As String
        Return DA.LocationAlert.FetchDistributionList(intLocationID, strAlertTypeCode)
    End Function

    Public Shared Sub SendNotification(ByVal strSubject As String, ByVal objMessage As System.IO.StringWriter, ByVal intVehicleID As Integer, ByVal intLocationID As Integer, ByVal strAlertTypeCode As String, ByVal intUserID As Integer, ByVal intEventSourceID As Integer, ByVal EnumEventEventID As DA.EnumEvent, ByVal strEventComment As String)
        Dim strDistributionList As String = DA.LocationAlert.FetchDistributionList(intLocationID, 0, strAlertTypeCode)
        ' Only the first options row is used; if there are no tables or no rows, both addresses
        ' become empty strings.
        Dim alertds As DataSet = DA.AlertNotificationOptions.Fetch(0, strAlertTypeCode, ResultSetType.DataSet)
        Dim strFromAddress As String
        Dim strReplyToAddress As String

        If alertds.Tables.Count > 0 AndAlso alertds.Tables(0).Rows.Count > 0 Then
            strFromAddress = alertds.Tables(0).Rows(0).Item("fdEmailFromAddress").ToString
            strReplyToAddress = alertds.Tables(0).Rows(0).Item("fdEmailReplyToAddress").ToString
        Else
            strFromAddress = ""
            strReplyToAddress = ""
        End If

        ' If there are no recipients, no mail is sent and no vehicle event is logged.
        If Not String.IsNullOrEmpty(strDistributionList) Then
            SendMail(strSubject, objMessage, strDistributionList, intEventSourceID, String.Format("ATC {0}", strAlertTypeCode), strFromAddress, strReplyToAddress)
            vehicleEvent.Insert(intVehicleID, EnumEventEventID, Now, , intUserID, , , , Now, intEventSourceID, strEventComment, intLocationID)
        End If
    End Sub

    Public Shared Sub SendMail(ByVal Subject As String, ByVal objBody As System.IO.StringWriter, ByVal SendTo As String, ByVal intEventSourceID As Integer, ByVal MessageID As String, ByVal strFromAddress As String, ByVal strReplyTo As String)
        ' The message ID is "ATC " followed by the alert code; for example, code X1 gives "ATC
        ' X1". The body is the writer's current text, and it is sent as HTML.
        With New Melsabex.Common.Email(APP_NAME, Subject, objBody.ToString, SendTo, MessageID, strFromAddress, strReplyTo)
            .Message.IsBodyHtml = True
            .AdditionalFooterText = "Event Source ID: " + intEventSourceID.ToString
            .Send()
        End With
    End Sub
#End Region
End Class
