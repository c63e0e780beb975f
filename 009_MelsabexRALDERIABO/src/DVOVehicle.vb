' Manages DVO vehicle records. Save checks that the dates are in order. Inside one transaction
' scope it then either inserts a record or updates it, logging vehicle events through LogEvent and
' sending HTML notification emails along the way. For an update, the stored row is read before
' anything is written, so the old status, category and supplemental estimate can be compared with
' the incoming values. Each detected change logs an event, sends a notification, or both. Every
' notification builder writes an HTML body and passes it to SendNotification, which finds
' recipients and sender settings by location, customer and alert code, mails through SendMail and
' logs the send. Close records a closing event, and StageEDI writes EDI staging rows from a stored
' record.
Imports Melsabex.RALDERIA.DA
Imports Melsabex.RALDERIA.DA.DVOVehicle

Imports System.IO
Imports System.Web.UI

Imports Melsabex.Library
Imports Melsabex.Library.Utility


Public Class DVOVehicle

    ''' <summary>
    ''' Application name given to Common.Email for every message this class sends.
    ''' </summary>
    Private Const APP_NAME As String = "RALDERIA"

    ''' <summary>
    ''' Returns the record id: the new id when intDVOVehicleID is -1, otherwise the id passed in.
    ''' Any other value, 0 included, is treated as an existing record and goes down the update path.
    ''' A date equal to DateTime.MinValue counts as not set and is skipped by the order checks. The
    ''' currency id parameters default to -1, and intClosedByUserID reaches only the Update call.
    ''' </summary>
    Public Function Save(ByVal intDVOVehicleID As Integer, _
                      ByVal intRampLocationID As Integer, _
                      ByVal intVehicleID As Integer, _
                      ByVal intCategoryID As Integer, _
                      ByVal intDVOStatusID As Integer, _
                      ByVal strRailCarNumber As String, _
                      ByVal strDamageDescription As String, _
                      ByVal strApparentCause As String, _
                      ByVal blnDamageBeforeUnload As Boolean, _
                      ByVal strRailCarrierAcknowledge As String, _
                      ByVal blnDuring As Boolean, _
                      ByVal blnAfter As Boolean, _
                      ByVal blnYardDamage As Boolean, _
                      ByVal strRampOperatorAcknowledge As String, _
                      ByVal intRepairingDealerID As Integer, _
                      ByVal strRepairOrderNumber As String, _
                      ByVal strFormPreparedBy As String, _
                      ByVal strHaulawayProNumber As String, _
                      ByVal strManager As String, _
                      ByVal dtmInitialInspectionRequested As DateTime, _
                      ByVal strRepairsAuthorized As String, _
                      ByVal dteInitialInspectionCompletedDate As DateTime, _
                      ByVal dteVehicleForwardedToRepairDate As DateTime, _
                      ByVal dteRepairsCompletedDate As DateTime, _
                      ByVal dteReturnedToRampDate As DateTime, _
                      ByVal dteShippedDate As DateTime, _
                      ByVal strCopiesForwarded As String, _
                      ByVal strRemarks As String, _
                      ByVal intCarrier As Integer, _
                      ByVal strCarrierSignature As String, _
                      ByVal intRepairTypeID As Integer, _
                      ByVal strVehicleValue As String, _
                      ByVal dtmAuctionSoldDate As DateTime, _
                      ByVal intAuctionSiteID As Integer, _
                      ByVal strInitialTotalEstimate As String, _
                      ByVal strInitialDisclosableValue As String, _
                      ByVal strSupplementalEstimate As String, _
                      ByVal strSupplementalDisclosableValue As String, _
                      ByVal strRepairStatus As String, _
                      ByVal strRepairInspectionNotes As String, _
                      ByVal blnActofGod As Boolean, _
                      ByVal strVIN As String, _
                      ByVal intUserID As Integer, _
                      ByVal intEventSourceID As Integer, _
                      ByVal intCustomerID As Integer, _
                      ByVal dtmTitleReceived As DateTime, _
                      ByVal blnSupportsLossOfSaleClaim As Boolean, _
                      ByVal dtmClosedDate As DateTime, _
                      Optional intVehicleValueCurrencyID As Integer = -1, _
                      Optional intInitialTotalEstimateCurrencyID As Integer = -1, _
                      Optional intInitialDisclosableValueCurrencyID As Integer = -1, _
                      Optional intSupplementalEstimateCurrencyID As Integer = -1, _
                      Optional intSupplementalDisclosableValueCurrencyID As Integer = -1, _
                      Optional intClosedByUserID As Integer = -1) As Integer

        ' Taken once, before any work, and passed as the event date of every event this save logs.
        ' Each event's work date is instead the time of its own LogEvent call.
        Dim dtmStartSave As DateTime = DateTime.Now

        ' The check applies only when both dates are set. Because the test is <=, equal timestamps
        ' fail too, so a vehicle returned at the same instant it was forwarded is rejected.
        If dteReturnedToRampDate <> DateTime.MinValue AndAlso dteVehicleForwardedToRepairDate <> DateTime.MinValue AndAlso _
           dteReturnedToRampDate <= dteVehicleForwardedToRepairDate Then
            Throw New ValidationException("Returned to Ramp Date cannot be the same or earlier than the Forwarded to Repair Date.")
        End If
        ' Same rule against the inspection request date. Either date left at DateTime.MinValue
        ' turns the check off.
        If dteReturnedToRampDate <> DateTime.MinValue AndAlso dtmInitialInspectionRequested <> DateTime.MinValue AndAlso _
           dteReturnedToRampDate <= dtmInitialInspectionRequested Then
            Throw New ValidationException("Returned to Ramp Date cannot be the same or earlier than the Initial Inspection Requested Date.")
        End If

        ' The inserts, updates and event logs below all share this scope. Complete is reached only
        ' when nothing throws, so any failure leaves the scope uncompleted. The notification
        ' emails are sent from inside the scope, and sending them does not depend on whether it
        ' later completes.
        Using objTX As New Melsabex.Transactions.TxScope(System.Transactions.TransactionScopeOption.Required)

            ' Set only by the -1 marker; it chooses between the insert and update branches.
            Dim blnInsert As Boolean = False
            ' On the update path this object is replaced by the fetched data set. The Finally
            ' block disposes whichever one it then holds.
            Dim objDS As New DataSet
            Dim objRow As DataRow = Nothing

            Try
                ' -1 is the only value that means insert.
                If intDVOVehicleID = -1 Then
                    blnInsert = True
                Else
                    '   Get Current Data (if any)
                    objDS = CType(DA.DVOVehicle.Fetch(intDVOVehicleID, ResultSetType.DataSet), DataSet)
                    ' The row is read before Update runs, so objRow keeps the pre-update values
                    ' that the status, category and supplemental estimate comparisons depend on.
                    ' Moving the fetch after Update would make every comparison see the new
                    ' values. ElementAtOrDefault returns Nothing when the fetch yields no rows.
                    objRow = objDS.Tables(0).AsEnumerable.ElementAtOrDefault(0)
                End If

                If blnInsert Then

                    ' Insert takes the vehicle id before the ramp location id, the reverse of
                    ' Update's order. When adding a field, keep each argument list aligned with
                    ' its own signature.
                    intDVOVehicleID = DA.DVOVehicle.Insert(intVehicleID, _
                                                    intRampLocationID, _
                                                    intCategoryID, _
                                                    intDVOStatusID, _
                                                    strRailCarNumber, _
                                                    strDamageDescription, _
                                                    strApparentCause, _
                                                    blnDamageBeforeUnload, _
                                                    strRailCarrierAcknowledge, _
                                                    blnDuring, _
                                                    blnAfter, _
                                                    blnYardDamage, _
                                                    strRampOperatorAcknowledge, _
                                                    intRepairingDealerID, _
                                                    strRepairOrderNumber, _
                                                    strFormPreparedBy, _
                                                    strHaulawayProNumber, _
                                                    strManager, _
                                                    dtmInitialInspectionRequested, _
                                                    strRepairsAuthorized, _
                                                    dteInitialInspectionCompletedDate, _
                                                    dteVehicleForwardedToRepairDate, _
                                                    dteRepairsCompletedDate, _
                                                    dteReturnedToRampDate, _
                                                    dteShippedDate, _
                                                    strCopiesForwarded, _
                                                    strRemarks, _
                                                    intCarrier, _
                                                    strCarrierSignature, _
                                                    intRepairTypeID, _
                                                    strVehicleValue, _
                                                    dtmAuctionSoldDate, _
                                                    intAuctionSiteID, _
                                                    strInitialTotalEstimate, _
                                                    strInitialDisclosableValue, _
                                                    strSupplementalEstimate, _
                                                    strSupplementalDisclosableValue, _
                                                    strRepairStatus, _
                                                    strRepairInspectionNotes, _
                                                    blnActofGod, _
                                                    0, _
                                                    intCustomerID, _
                                                    dtmTitleReceived, _
                                                    blnSupportsLossOfSaleClaim, _
                                                    dtmClosedDate, _
                                                    intEventSourceID, _
                                                    intVehicleValueCurrencyID, _
                                                    intInitialTotalEstimateCurrencyID, _
                                                    intInitialDisclosableValueCurrencyID, _
                                                    intSupplementalEstimateCurrencyID, _
                                                    intSupplementalDisclosableValueCurrencyID)

                    ' A returned id of 0 is the insert's failure signal. Throwing here skips the
                    ' event log, the begin-event update and the email, and leaves the scope
                    ' uncompleted.
                    If intDVOVehicleID = 0 Then Throw New InvalidOperationException("Unknown error--DVO record failed to insert.")

                    ' Logs the creation event with the new DVO id as the source record and the
                    ' save's start time as the event date. CInt throws OverflowException if
                    ' LogEvent's Long result falls outside the Integer range.
                    Dim intBeginningVehicleEventID As Integer = CInt(DVOVehicle.LogEvent(EnumEvent.DVONew, _
                                                                                         intVehicleID, _
                                                                                         intUserID, _
                                                                                         1, _
                                                                                         CStr(DateTime.Now), _
                                                                                         "", _
                                                                                         "", _
                                                                                         "DVOVehicle.Save", _
                                                                                         intRampLocationID, _
                                                                                         intEventSourceID, _
                                                                                         intDVOVehicleID, _
                                                                                         CStr(dtmStartSave)))

                    ' Must come after both the insert and the event log, because it stores the
                    ' event id against the new record id.
                    DA.DVOVehicle.UpdateBeginVehicleEvent(intDVOVehicleID, intBeginningVehicleEventID)

                    '   Send new DVO notification email.
                    SendNewDVONotification(intVehicleID, _
                                           strVIN, _
                                           intDVOVehicleID, _
                                           intCustomerID, _
                                           intRampLocationID, _
                                           intRepairTypeID, _
                                           dtmInitialInspectionRequested, _
                                           strDamageDescription, _
                                           strFormPreparedBy, _
                                           intUserID, _
                                           intEventSourceID)

                Else
                    ' Writes every field first. The checks that follow compare the pre-update
                    ' objRow with the incoming values, and only status, category and supplemental
                    ' estimate changes produce events or emails.
                    DA.DVOVehicle.Update(intDVOVehicleID, _
                                intRampLocationID, _
                                intVehicleID, _
                                intCategoryID, _
                                intDVOStatusID, _
                                strRailCarNumber, _
                                strDamageDescription, _
                                strApparentCause, _
                                blnDamageBeforeUnload, _
                                strRailCarrierAcknowledge, _
                                blnDuring, _
                                blnAfter, _
                                blnYardDamage, _
                                strRampOperatorAcknowledge, _
                                intRepairingDealerID, _
                                strRepairOrderNumber, _
                                strFormPreparedBy, _
                                strHaulawayProNumber, _
                                strManager, _
                                dtmInitialInspectionRequested, _
                                strRepairsAuthorized, _
                                dteInitialInspectionCompletedDate, _
                                dteVehicleForwardedToRepairDate, _
                                dteRepairsCompletedDate, _
                                dteReturnedToRampDate, _
                                dteShippedDate, _
                                strCopiesForwarded, _
                                strRemarks, _
                                intCarrier, _
                                strCarrierSignature, _
                                intRepairTypeID, _
                                strVehicleValue, _
                                dtmAuctionSoldDate, _
                                intAuctionSiteID, _
                                strInitialTotalEstimate, _
                                strInitialDisclosableValue, _
                                strSupplementalEstimate, _
                                strSupplementalDisclosableValue, _
                                strRepairStatus, _
                                strRepairInspectionNotes, _
                                blnActofGod, _
                                intCustomerID, _
                                dtmTitleReceived, _
                                blnSupportsLossOfSaleClaim, _
                                dtmClosedDate, _
                                intEventSourceID, _
                                intVehicleValueCurrencyID, _
                                intInitialTotalEstimateCurrencyID, _
                                intInitialDisclosableValueCurrencyID, _
                                intSupplementalEstimateCurrencyID, _
                                intSupplementalDisclosableValueCurrencyID, _
                                intClosedByUserID)


                    '   Was DVO Status changed?
                    Dim strDVOLocationName As String = Nothing

                    ' The location name is fetched once here and passed to both change
                    ' notifications, which query it themselves only when it is empty. An unknown
                    ' location leaves it Nothing.
                    Using drd As SqlClient.SqlDataReader = CType(DA.Location.FetchWithoutPrivilege(intRampLocationID, ResultSetType.DataReader), SqlClient.SqlDataReader)
                        ' ReplaceNull is given an empty-string fallback here, so a found row with
                        ' a null name yields an empty string rather than Nothing.
                        If drd.HasRows AndAlso drd.Read() Then strDVOLocationName = drd.ReplaceNull(Of String)("fdLocationName", "")
                        drd.Close()
                    End Using

                    ' The old status comes from the pre-update row; ReplaceNull supplies a
                    ' substitute when the column is null.
                    Dim intOldDVOStatusID As Integer = objRow.ReplaceNull(Of Integer)("fdDVOStatusID")

                    ' A status change logs a DVOStatusChanged event but sends no email, unlike a
                    ' category change.
                    If intOldDVOStatusID <> intDVOStatusID Then

                        ' Pairs the old id with the description carried in the fetched row, so the
                        ' change string shows text as well as the number.
                        Dim kvpOldStatusValue As New KeyValuePair(Of Integer, String)(intOldDVOStatusID, objRow.ReplaceNull(Of String)("fdDVOStatus"))
                        Dim kvpNewStatusValue As KeyValuePair(Of Integer, String)

                        '   Get the new DVOStatusid description value.
                        Dim strDescription As String = Nothing

                        ' Looks up the new status description by id. If no row is found, the
                        ' description stays Nothing and enters the pair as Nothing.
                        Using objStatusReader As SqlClient.SqlDataReader = CType(DA.DVOStatus.Fetch(intDVOStatusID, ResultSetType.DataReader), SqlClient.SqlDataReader)
                            If objStatusReader.HasRows AndAlso objStatusReader.Read() Then
                                strDescription = objStatusReader.ReplaceNull(Of String)("fdDescription")
                            End If
                        End Using

                        kvpNewStatusValue = New KeyValuePair(Of Integer, String)(intDVOStatusID, strDescription)
                        ' GetKeyValueChangingString may return Nothing, in which case If
                        ' substitutes an empty comment. The event uses the same source record and
                        ' start time as the other events of this save.
                        Dim intStatusVehicleEventID As Integer = CInt(LogEvent(EnumEvent.DVOStatusChanged, intVehicleID, intUserID, 1, CStr(DateTime.Now), "", "", _
                                                                              If(Utility.GetKeyValueChangingString(Of Integer, String)("DVO Status", kvpOldStatusValue, kvpNewStatusValue), ""), _
                                                                              intRampLocationID, intEventSourceID, intDVOVehicleID, CStr(dtmStartSave)))

                    End If
                    '   Handle changes to Supplemental Estimate.
                    Dim strOldValue As String = objRow.ReplaceNull(Of String)("fdSupplementalEstimate")

                    ' Both sides are lowercased before comparing, so a change in letter case
                    ' alone, for example ABC to abc, does not count as a change. The lowercased
                    ' forms are also what the email shows.
                    If Not String.IsNullOrEmpty(strOldValue) Then
                        strOldValue = strOldValue.ToLower()
                    End If

                    ' The parameter is lowercased only after Update has already written it, so the
                    ' stored value keeps its original case.
                    If Not String.IsNullOrEmpty(strSupplementalEstimate) Then
                        strSupplementalEstimate = strSupplementalEstimate.ToLower()
                    End If

                    ' VB's string <> treats Nothing and the empty string as equal, so moving
                    ' between null and empty sends nothing. Old 100 and new empty do differ and
                    ' send the email.
                    If strOldValue <> strSupplementalEstimate Then

                        SendSupplementalEstimateChangeNotification(intVehicleID, _
                                                                    strVIN, _
                                                                    intDVOVehicleID, _
                                                                    intCustomerID, _
                                                                    intRampLocationID, _
                                                                    strDVOLocationName, _
                                                                    strOldValue, _
                                                                    strSupplementalEstimate, _
                                                                    intUserID, _
                                                                    intEventSourceID)

                    End If

                    '   Handle changes to Category.
                    Dim intOldCategoryID As Integer = objRow.ReplaceNull(Of Integer)("fdCategoryID")

                    ' A category change both logs an event and sends an email, and both are built
                    ' from the same old and new pairs.
                    If intOldCategoryID <> intCategoryID Then

                        ' The old description comes from the fetched row's Category column rather
                        ' than a lookup by id.
                        Dim kvpOldCategoryValue As New KeyValuePair(Of Integer, String)(intOldCategoryID, objRow.ReplaceNull(Of String)("Category"))
                        Dim kvpNewCategoryValue As KeyValuePair(Of Integer, String)

                        '   Get the new CategoryID description value.
                        Dim strDescription As String = Nothing

                        ' Looks up the new category description by id. With no matching row it
                        ' stays Nothing, and the email subject then shows an empty category name.
                        Using objCategoryReader As SqlClient.SqlDataReader = CType(DA.DVOCategory.Fetch(intCategoryID, ResultSetType.DataReader), SqlClient.SqlDataReader)
                            If objCategoryReader.HasRows AndAlso objCategoryReader.Read() Then
                                strDescription = objCategoryReader.ReplaceNull(Of String)("fdDescription")
                            End If
                        End Using

                        kvpNewCategoryValue = New KeyValuePair(Of Integer, String)(intCategoryID, strDescription)
                        ' The change string is labelled ITR Category. An empty comment replaces a
                        ' Nothing result, as in the status branch.
                        Dim intCategoryVehicleEventID As Integer = CInt(LogEvent(EnumEvent.DVOCategoryChanged, intVehicleID, intUserID, 1, CStr(DateTime.Now), "", "", _
                                                                              If(Utility.GetKeyValueChangingString(Of Integer, String)("ITR Category", kvpOldCategoryValue, kvpNewCategoryValue), ""), _
                                                                              intRampLocationID, intEventSourceID, intDVOVehicleID, CStr(dtmStartSave)))

                        ' Receives the location name fetched above, so no second location query
                        ' happens unless that name was empty.
                        SendCategoryChangeNotification(intVehicleID, _
                                                        strVIN, _
                                                        intDVOVehicleID, _
                                                        intCustomerID, _
                                                        intRampLocationID, _
                                                        strDVOLocationName, _
                                                        kvpOldCategoryValue, _
                                                        kvpNewCategoryValue, _
                                                        intUserID, _
                                                        intEventSourceID)

                    End If

                End If

            Finally
                '   Release resources.
                If Not IsNothing(objDS) Then objDS.Dispose()

            End Try

            ' Reached only when nothing escaped the Try. An exception still runs the Finally
            ' block, which disposes the data set, and then leaves the scope without Complete.
            objTX.Complete()

        End Using

        ' For an insert this is the id the insert returned; for an update it is the unchanged
        ' argument.
        Return intDVOVehicleID

    End Function

    ''' <summary>
    ''' Logs a DVOClosed event through Vehicle.LogEvent, a different class from this one's LogEvent,
    ''' then stores that event id as the record's end event, both in one scope. Returns the event
    ''' id. The event date is dtmEventDate.ToString in the current culture's format, while the work
    ''' date is the time of the call.
    ''' </summary>
    Public Function Close(ByVal intDVOVehicleID As Integer, ByVal intVehicleID As Integer, ByVal intLocationID As Integer, ByVal intUserID As Integer, ByVal dtmEventDate As DateTime, ByVal strComments As String, ByVal intEventSourceID As Integer) As Integer

        Dim intEndVehicleEventID As Integer

        Using objTX As New Melsabex.Transactions.TxScope(System.Transactions.TransactionScopeOption.Required)
            ' The event must be logged first, since its id is the value stored on the record next.
            intEndVehicleEventID = CInt(Vehicle.LogEvent(EnumEvent.DVOClosed, intVehicleID, intUserID, 1, CStr(DateTime.Now), "", "", strComments, intLocationID, intEventSourceID, intDVOVehicleID, dtmEventDate.ToString))
            DA.DVOVehicle.UpdateEndVehicleEvent(intDVOVehicleID, intEndVehicleEventID)
            objTX.Complete()
        End Using

        Return intEndVehicleEventID
    End Function

    ''' <summary>
    ''' Sends the text gathered in the writer as an HTML body. Subject, recipients, message id,
    ''' sender and reply-to pass to Common.Email unchanged.
    ''' </summary>
    Public Sub SendMail(ByVal Subject As String, ByVal objBody As StringWriter, ByVal SendTo As String, ByVal intEventSourceID As Integer, ByVal MessageID As String, ByVal strFromAddress As String, ByVal strReplyTo As String)
        Dim objEmail As New Common.Email(APP_NAME, Subject, objBody.ToString, SendTo, MessageID, strFromAddress, strReplyTo)
        objEmail.Message.IsBodyHtml = True
        ' Appends the event source id so every message shows which source produced it.
        objEmail.AdditionalFooterText = "Event Source ID: " & intEventSourceID.ToString
        objEmail.Send()
    End Sub

    ''' <summary>
    ''' Reorders its arguments into DA.VehicleEvent.Insert's order and returns the new event id as a
    ''' Long; callers needing an Integer convert with CInt. Being Shared, it can be called without
    ''' an instance. The last Insert argument is always an empty string.
    ''' </summary>
    Public Shared Function LogEvent(ByVal intEventID As EnumEvent, _
                                    ByVal intVehicleID As Integer, _
                                    ByVal intUserID As Integer, _
                                    ByVal intShift As Integer, _
                                    ByVal strWorkDate As String, _
                                    ByVal strOperator As String, _
                                    ByVal strDriver As String, _
                                    ByVal strComment As String, _
                                    ByVal intLocationID As Integer, _
                                    ByVal intEventSourceID As Integer, _
                                    ByVal intEventSourceRecordID As Integer, _
                                    ByVal strEventDate As String) As Long

        ' IIf evaluates both branches and returns an Object. An empty or Nothing work date (Len
        ' gives 0 for both) becomes the current time converted by CStr, and any other string
        ' passes through unchanged.
        Return DA.VehicleEvent.Insert(intVehicleID, _
                                        intEventID, _
                                        CStr(IIf(Len(strWorkDate) = 0, Now, strWorkDate)), _
                                        intShift, _
                                        intUserID, _
                                        strOperator, _
                                        strDriver, _
                                        intEventSourceRecordID, _
                                        strEventDate, _
                                        intEventSourceID, _
                                        strComment, _
                                        intLocationID, _
                                        "")

    End Function

    ''' <summary>
    ''' Builds the new-record email and sends it under the alert code that DA.DVORepairType.GetCode
    ''' returns for the repair type, so recipients depend on the repair type. Unlike the change
    ''' notifications, it always queries the location name itself; an unknown location gives an
    ''' empty name in both body and subject.
    ''' </summary>
    Private Sub SendNewDVONotification(ByVal intVehicleID As Integer, _
                                        ByVal strVIN As String, _
                                        ByVal intDVOVehicleID As Integer, _
                                        ByVal intCustomerID As Integer, _
                                        ByVal intRampLocationID As Integer, _
                                        ByVal intRepairTypeID As Integer, _
                                        ByVal dtmInitialInspection As DateTime, _
                                        ByVal strDamageDescription As String, _
                                        ByVal strFormPreparedBy As String, _
                                        ByVal intUserID As Integer, _
                                        ByVal intEventSourceID As Integer)

        '   Format message body.
        Dim strLocationName As String = ""
        ' SendNotification must be called inside this Using, because the body is read from
        ' objStringWriter before both writers are disposed.
        Using objStringWriter As New StringWriter, _
            objHTMLTextWriter As New HtmlTextWriter(objStringWriter)

            ' A missing location row leaves strLocationName at its empty initial value.
            Using drd As SqlClient.SqlDataReader = CType(DA.Location.FetchWithoutPrivilege(intRampLocationID, ResultSetType.DataReader), SqlClient.SqlDataReader)

                If drd.HasRows AndAlso drd.Read Then
                    strLocationName = drd.ReplaceNull(Of String)("fdLocationName", "")
                End If

                drd.Close()

            End Using

            Dim strRalderiaHttpServer As String = Melsabex.Library.Config.GetConfig("MELSABEX/Melsabex.RALDERIA", "HttpServer", False)

            ' The body is a paragraph followed by a two-column table of labelled values; the table
            ' is opened here and closed after the last row.
            objHTMLTextWriter.WriteLine("<p>")
            objHTMLTextWriter.WriteLine("The following vehicle was added to the MELSABEX DVO system:")
            objHTMLTextWriter.WriteLine("</p><table>")
            ' The VIN cell holds ready-made HTML from GetDVOVehicleDetailUrlLinkHtml, which
            ' encodes its own parts. The free-text cells after it are HtmlEncoded here.
            objHTMLTextWriter.WriteLine(String.Format("<tr><td><strong>{0}:</strong></td><td>{1}</td></tr>", "VIN", GetDVOVehicleDetailUrlLinkHtml(strVIN, intVehicleID)))
            objHTMLTextWriter.WriteLine(String.Format("<tr><td><strong>{0}:</strong></td><td>{1}</td></tr>", "Ramp", System.Web.HttpUtility.HtmlEncode(strLocationName)))
            objHTMLTextWriter.WriteLine(String.Format("<tr><td><strong>{0}:</strong></td><td>{1}</td></tr>", "Form Prepared By", System.Web.HttpUtility.HtmlEncode(strFormPreparedBy)))
            objHTMLTextWriter.WriteLine(String.Format("<tr><td><strong>{0}:</strong></td><td>{1}</td></tr>", "Damage Description", System.Web.HttpUtility.HtmlEncode(strDamageDescription)))
            ' {1:g} prints the short date and short time in the current culture. An unset date
            ' prints as DateTime.MinValue rather than being left blank.
            objHTMLTextWriter.WriteLine(String.Format("<tr><td><strong>{0}:</strong></td><td>{1:g}</td></tr>", "Initial Inspection Date", dtmInitialInspection))
            objHTMLTextWriter.WriteLine(String.Format("<tr><td><strong>{0}:</strong></td><td>{1}</td></tr>", "10032 #", intDVOVehicleID))
            objHTMLTextWriter.WriteLine("</table><p>")
            objHTMLTextWriter.WriteLine("The full record can be accessed directly by clicking on the VIN above or pointing your internet browser to www.finishedvehicles.example and selecting Finished Vehicles on the login page.")
            objHTMLTextWriter.WriteLine("</p>")

            ' The subject is plain text, so the VIN and location name go in unencoded.
            SendNotification(String.Format("Notification: A new DVO record was created for {0} at {1}.", strVIN, strLocationName), _
                             objStringWriter, _
                             intDVOVehicleID, _
                             intVehicleID, _
                             intRampLocationID, _
                             intCustomerID, _
                             DA.DVORepairType.GetCode(intRepairTypeID), _
                             intUserID, _
                             intEventSourceID)
        End Using

    End Sub

    ''' <summary>
    ''' Builds the category change email showing the old and new descriptions, and sends it under
    ''' the fixed alert code ITR-CatCh. The caller's location name is reused; only an empty or
    ''' Nothing name triggers a lookup.
    ''' </summary>
    Private Sub SendCategoryChangeNotification(ByVal intVehicleID As Integer, _
                                                ByVal strVIN As String, _
                                                ByVal intDVOVehicleID As Integer, _
                                                ByVal intCustomerID As Integer, _
                                                ByVal intLocationID As Integer, _
                                                ByVal strLocationName As String, _
                                                ByVal kvpOldValue As KeyValuePair(Of Integer, String), _
                                                ByVal kvpNewValue As KeyValuePair(Of Integer, String), _
                                                ByVal intUserID As Integer, _
                                                ByVal intEventSourceID As Integer)
        '   Format message body.
        Using objStringWriter As New StringWriter, _
            objHTMLTextWriter As New HtmlTextWriter(objStringWriter)

            ' Save passes the name it already fetched, so this query runs only when that fetch
            ' found nothing or an empty name.
            If String.IsNullOrEmpty(strLocationName) Then

                Using drd As SqlClient.SqlDataReader = _
                    CType(DA.Location.FetchWithoutPrivilege(intLocationID, ResultSetType.DataReader), SqlClient.SqlDataReader)

                    If drd.HasRows AndAlso drd.Read Then
                        strLocationName = drd.ReplaceNull(Of String)("fdLocationName", "")
                    End If

                    drd.Close()

                End Using

            End If

            Dim strRalderiaHttpServer As String = Melsabex.Library.Config.GetConfig("MELSABEX/Melsabex.RALDERIA", "HttpServer", False)

            objHTMLTextWriter.WriteLine("<p>")
            objHTMLTextWriter.WriteLine("The following vehicle in the MELSABEX DVO system has triggered this message: ")
            objHTMLTextWriter.WriteLine("</p><table>")
            objHTMLTextWriter.WriteLine(String.Format("<tr><td><strong>{0}:</strong></td><td>{1}</td></tr>", "VIN", GetDVOVehicleDetailUrlLinkHtml(strVIN, intVehicleID)))
            objHTMLTextWriter.WriteLine(String.Format("<tr><td><strong>{0}:</strong></td><td>{1}</td></tr>", "Ramp", System.Web.HttpUtility.HtmlEncode(strLocationName)))
            With objHTMLTextWriter
                ' A Nothing description appears as the literal marker <null>, written without
                ' encoding. Any other value is HtmlEncoded.
                .WriteLine(String.Format("<tr><td><strong>{0}:</strong></td><td>{1}</td></tr>", "Changed From", If(kvpOldValue.Value Is Nothing, "<null>", System.Web.HttpUtility.HtmlEncode(kvpOldValue.Value))))
                .WriteLine(String.Format("<tr><td><strong>{0}:</strong></td><td>{1}</td></tr>", "To", If(kvpNewValue.Value Is Nothing, "<null>", System.Web.HttpUtility.HtmlEncode(kvpNewValue.Value))))
                .WriteLine(String.Format("<tr><td><strong>{0}:</strong></td><td>{1}</td></tr>", "10032 #", intDVOVehicleID))
                .WriteLine("</table><p>")
                .WriteLine("The full record can be accessed directly by clicking on the VIN above or pointing your internet browser to www.finishedvehicles.example and selecting Finished Vehicles on the login page.")
                .WriteLine("</p>")
            End With

            ' {2} is the new description; a Nothing value formats as empty text, giving Category
            ' "" in the subject.
            SendNotification(String.Format("Notification: Category ""{2}"" has been assigned to {0} at {1}.", strVIN, strLocationName, kvpNewValue.Value), _
                            objStringWriter, _
                            intDVOVehicleID, _
                            intVehicleID, _
                            intLocationID, _
                            intCustomerID, _
                            "ITR-CatCh", _
                            intUserID, _
                            intEventSourceID)

        End Using

    End Sub

    ''' <summary>
    ''' Same layout as the category email, but it shows the old and new estimate strings as Save
    ''' passes them, already lowercased, and uses alert code ITR-SupEst.
    ''' </summary>
    Private Sub SendSupplementalEstimateChangeNotification(ByVal intVehicleID As Integer, _
                                                ByVal strVIN As String, _
                                                ByVal intDVOVehicleID As Integer, _
                                                ByVal intCustomerID As Integer, _
                                                ByVal intLocationID As Integer, _
                                                ByVal strLocationName As String, _
                                                ByVal strOldValue As String, _
                                                ByVal strNewValue As String, _
                                                ByVal intUserID As Integer, _
                                                ByVal intEventSourceID As Integer)
        '   Format message body.
        Using objStringWriter As New StringWriter, _
            objHTMLTextWriter As New HtmlTextWriter(objStringWriter)

            ' Looks up the location only when the caller supplied no name, as in the category
            ' email.
            If String.IsNullOrEmpty(strLocationName) Then

                Using drd As SqlClient.SqlDataReader = _
                    CType(DA.Location.FetchWithoutPrivilege(intLocationID, ResultSetType.DataReader), SqlClient.SqlDataReader)

                    If drd.HasRows AndAlso drd.Read Then
                        strLocationName = drd.ReplaceNull(Of String)("fdLocationName", "")
                    End If

                    drd.Close()

                End Using

            End If

            Dim strRalderiaHttpServer As String = Melsabex.Library.Config.GetConfig("MELSABEX/Melsabex.RALDERIA", "HttpServer", False)

            objHTMLTextWriter.WriteLine("<p>")
            objHTMLTextWriter.WriteLine("The following vehicle in the MELSABEX DVO system has triggered this message: ")
            objHTMLTextWriter.WriteLine("</p><table>")
            objHTMLTextWriter.WriteLine(String.Format("<tr><td><strong>{0}:</strong></td><td>{1}</td></tr>", "VIN", GetDVOVehicleDetailUrlLinkHtml(strVIN, intVehicleID)))
            objHTMLTextWriter.WriteLine(String.Format("<tr><td><strong>{0}:</strong></td><td>{1}</td></tr>", "Ramp", System.Web.HttpUtility.HtmlEncode(strLocationName)))
            With objHTMLTextWriter
                ' A Nothing value shows as <null>, while an empty string gives an empty cell.
                .WriteLine(String.Format("<tr><td><strong>{0}:</strong></td><td>{1}</td></tr>", "Changed From", If(strOldValue Is Nothing, "<null>", System.Web.HttpUtility.HtmlEncode(strOldValue))))
                .WriteLine(String.Format("<tr><td><strong>{0}:</strong></td><td>{1}</td></tr>", "To", If(strNewValue Is Nothing, "<null>", System.Web.HttpUtility.HtmlEncode(strNewValue))))
                .WriteLine(String.Format("<tr><td><strong>{0}:</strong></td><td>{1}</td></tr>", "10032 #", intDVOVehicleID))
                .WriteLine("</table><p>")
                .WriteLine("The full record can be accessed directly by clicking on the VIN above or pointing your internet browser to www.finishedvehicles.example and selecting Finished Vehicles on the login page.")
                .WriteLine("</p>")
            End With

            ' The subject names the VIN and location but not the amounts, which appear only in the
            ' body.
            SendNotification(String.Format("Notification: The Supplemental Estimate has changed for {0} at {1}.", strVIN, strLocationName), _
                            objStringWriter, _
                            intDVOVehicleID, _
                            intVehicleID, _
                            intLocationID, _
                            intCustomerID, _
                            "ITR-SupEst", _
                            intUserID, _
                            intEventSourceID)

        End Using

    End Sub

    ''' <summary>
    ''' Shared delivery step for all three notification builders. Recipients come from the location
    ''' alert distribution list for the location, customer and alert code, and the sender and
    ''' reply-to addresses from the customer's alert options for the same code. When the list is
    ''' Nothing or empty, nothing is mailed or logged. For example, code ITR-SupEst gives message id
    ''' ATC ITR-SupEst and the event comment ITR-SupEst Recipient(s): followed by the list.
    ''' </summary>
    Public Sub SendNotification(ByVal strSubject As String, _
                                    ByVal objMessage As StringWriter, _
                                    ByVal intDVOVehicleID As Integer, _
                                    ByVal intVehicleID As Integer, _
                                    ByVal intLocationID As Integer, _
                                    ByVal intCustomerID As Integer, _
                                    ByVal strAlertTypeCode As String, _
                                    ByVal intUserID As Integer, _
                                    ByVal intEventSourceID As Integer)
        '   Get Distribution List.
        Dim strEmailTargets As String = DA.LocationAlert.FetchDistributionList(intLocationID, _
                                                                               intCustomerID, _
                                                                               strAlertTypeCode)

        '   This method actually returns a dataset to the caller.
        Dim objAlertNotificationDS As DataSet = CType(DA.AlertNotificationOptions.Fetch(intCustomerID, _
                                                                                strAlertTypeCode, _
                                                                                ResultSetType.DataSet), DataSet)

        Dim strFromAddress As String
        Dim strReplyToAddress As String

        ' Only the first row of the first table is read. With no table or no rows, both addresses
        ' fall back to empty strings, which are passed to Common.Email as they are.
        If objAlertNotificationDS.Tables.Count > 0 AndAlso objAlertNotificationDS.Tables(0).Rows.Count > 0 Then

            ' ToString turns a DBNull column into an empty string, so a null address and a missing
            ' row end up the same.
            strFromAddress = objAlertNotificationDS.Tables(0).Rows(0)("fdEmailFromAddress").ToString
            strReplyToAddress = objAlertNotificationDS.Tables(0).Rows(0)("fdEmailReplyToAddress").ToString

        Else

            strFromAddress = ""
            strReplyToAddress = ""

        End If

        ' The distribution list is passed to SendMail as one string, in whatever form the data
        ' layer returns.
        If Not String.IsNullOrEmpty(strEmailTargets) Then
            ' The email goes out before the notification event is logged, so a failed send throws
            ' before any notification event is written.
            SendMail(strSubject, _
                     objMessage, _
                     strEmailTargets, _
                     intEventSourceID, _
                     String.Format("ATC {0}", strAlertTypeCode), _
                     strFromAddress, _
                     strReplyToAddress)

            '   Log Event
            LogEvent(EnumEvent.DVONotification, _
                     intVehicleID, _
                     intUserID, _
                     1, _
                     CStr(DateTime.Now), _
                     "", _
                     "", _
                     String.Format("{0} Recipient(s): {1}.", strAlertTypeCode, strEmailTargets), _
                     intLocationID, _
                     intEventSourceID, _
                     intDVOVehicleID, _
                     CStr(DateTime.Now))
        End If

    End Sub

    ''' <summary>
    ''' Builds an anchor to the VIN detail page on the configured server, with Mode=2 and a PageURL
    ''' pointing back to the DVO maintenance page for the vehicle. The VIN is URL-encoded inside the
    ''' query, and the server, path and VIN part is attribute-encoded. The rest is appended with
    ''' &amp; already written as &amp;amp; so the href stays valid HTML. Example: server value S,
    ''' VIN AB 12 and vehicle 7 give href
    ''' S/VINDetail/VINDetail.aspx?VIN=AB+12&amp;amp;Mode=2&amp;amp;PageURL=../DVO/DVOMaintenance.aspx?VehicleID=7
    ''' and link text AB 12.
    ''' </summary>
    Public Function GetDVOVehicleDetailUrlLinkHtml(ByVal strVIN As String, ByVal intVehicleID As Integer) As String

        ' The configuration value is used as the start of the href without further checks, so it
        ' must hold the scheme and host with no trailing slash.
        Dim strFVSCMSHTTPServer As String = Melsabex.Library.Config.GetConfig("MELSABEX/Melsabex.RALDERIA", "HTTPServer", False)

        Return "<a href=""" & System.Web.HttpUtility.HtmlAttributeEncode(strFVSCMSHTTPServer & "/VINDetail/VINDetail.aspx?VIN=" & System.Web.HttpUtility.UrlEncode(strVIN)) _
        & "&amp;Mode=2&amp;PageURL=../DVO/DVOMaintenance.aspx?VehicleID=" & intVehicleID.ToString _
        & """ title=""Open RALDERIA VIN Detail page for this vehicle's DVO record."">" & System.Web.HttpUtility.HtmlEncode(strVIN) & "</a>"

    End Function

    ''' <summary>
    ''' Reads one DVO record and writes its EDI staging rows in one scope: the Invoice240 row first,
    ''' then the Trailer80 row built from the auction site fields. A missing record or an auction
    ''' site id of 0 throws ValidationException, and the throw skips Complete for the scope that
    ''' also wraps the earlier insert.
    ''' </summary>
    Public Sub StageEDI(ByVal intDVOVehicleID As Integer)

        Dim strWholeVIN As String = Nothing

        Using objTX As New Melsabex.Transactions.TxScope(System.Transactions.TransactionScopeOption.Required)

            ' The reader stays open while the inserts run, since the trailer fields are read from
            ' it after the invoice insert.
            Using drd As SqlClient.SqlDataReader = CType(DA.DVOVehicle.Fetch(intDVOVehicleID, ResultSetType.DataReader), SqlClient.SqlDataReader)

                If drd.HasRows AndAlso drd.Read Then
                    strWholeVIN = drd.ReplaceNull(Of String)("fdWholeVIN")

                    ' Inserted before the auction site check; if that check throws, this insert
                    ' belongs to the uncompleted scope.
                    DA.DVOEDI.Invoice240Insert(intDVOVehicleID, strWholeVIN)

                    ' Only an auction site id of 0, as returned by ReplaceNull, is rejected.
                    If drd.ReplaceNull(Of Integer)("fdAuctionSiteID") = 0 Then
                        Throw New ValidationException(String.Format("No Auction Site has been saved for {0}, DVOVehicleID {1}.", _
                                                                    strWholeVIN, _
                                                                    intDVOVehicleID))
                    Else
                        ' The site name, code, city and state come from the same row and pass
                        ' through without checks for empty values.
                        DA.DVOEDI.Trailer80Insert(intDVOVehicleID, _
                                               strWholeVIN, _
                                               drd.ReplaceNull(Of String)("fdAuctionSite"), _
                                               drd.ReplaceNull(Of String)("fdAuctionSiteCode"), _
                                               drd.ReplaceNull(Of String)("fdAuctionCity"), _
                                               drd.ReplaceNull(Of String)("fdAuctionState"))
                    End If

                Else
                    ' Reached when the fetch returns no row, so an unknown id never writes any
                    ' staging row.
                    Throw New ValidationException(String.Format("No record could be retrieved for DVOVehicleID {0}", intDVOVehicleID))
                End If

                drd.Close()

            End Using

            objTX.Complete()

        End Using

    End Sub

End Class
