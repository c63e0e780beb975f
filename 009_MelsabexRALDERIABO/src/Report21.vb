' Saves a 21 Report, made of a master record plus optional in-yard, on-board-rail and comment
' records, and carries it through sign-off and rejection with HTML e-mail alerts. Save inserts or
' updates the master and uses the resulting report ID to attach the child records. It sends the
' new-report alert only on first insert. MelsabexSignOff first stages the report with Send21EDI,
' then sends the pending-review alert and records the sign-off in a fresh scope, so a failed
' staging stops both. Every flow resolves the ramp through
' GetLocationIDforLocationOffloadCompanyID and reads the whole VIN from the vehicle record.
Imports System.Web.UI
Imports System.IO
Imports System.Data.SqlClient
Imports System.Transactions
Imports Melsabex.Data
Imports Melsabex.RALDERIA.DA
Imports Melsabex.Security.DA
Imports Melsabex.Library
Imports Melsabex.UI.Web.Library
Imports Melsabex.Transactions

Public Class Report21
    ''' <summary>
    ''' Application key passed to SqlData.GetData when the ramp location is looked up.
    ''' </summary>
    Protected Const APP_RALDERIA As String = "RALDERIA"

    ''' <summary>
    ''' Builds and sends the new-report alert for Save. The body goes through html_writer into
    ''' writer, and writer itself is handed to LocationAlert.SendNotification. The prepared-by name
    ''' in the body is looked up from the first and last name of the user record for intUserID.
    ''' </summary>
    Private Sub SendNewReport21Notification(ByVal intVehicleID As Integer, _
                                              ByVal strVIN As String, _
                                              ByVal intInspectionID As Integer, _
                                              ByVal intReport21ID As Integer, _
                                              ByVal intRampLocationID As Integer, _
                                              ByVal strFormPreparedBy As String, _
                                              ByVal dtmReportDate As Date, _
                                              ByVal intUserID As Integer, _
                                                ByVal intEventSourceID As Integer)
        Dim strLocation As String = ""
        Dim strEDIEmailAddress As String = ""
        Dim strOperatingCompany As String = ""
        Dim drsOperatingCompany() As DataRow


        ' StringWriter collects the HTML and HtmlTextWriter only formats into it. Both stay open
        ' until the alert call has returned.
        Using writer As New StringWriter
            Using html_writer As New HtmlTextWriter(writer)
                ' When the ramp ID finds no row, the location name stays empty, so the Ramp cell
                ' and the subject then carry an empty string.
                Using dtrLocation As SqlDataReader = DA.Location.FetchWithoutPrivilege(intRampLocationID, ResultSetType.SingleResult)
                    If dtrLocation.HasRows = True Then
                        If dtrLocation.Read Then
                            strLocation = dtrLocation.ReplaceNull("fdLocationName", "")
                        End If
                    End If
                    dtrLocation.Close()
                End Using

                Dim httpServer As String
                Dim strInspectorName As String
                Dim strSubject As String
                Dim intManufacturerID As Integer

                httpServer = Config.GetConfig("MELSABEX/Melsabex.RALDERIA", "HttpServer", False)
                strInspectorName = User.GetFieldValue(intUserID, "FirstName").ToString() + " " + User.GetFieldValue(intUserID, "LastName").ToString

                html_writer.WriteLine("<p>")

                html_writer.WriteLine("The following 21 Report was added to the MELSABEX system:")
                html_writer.WriteLine("</p><table>")
                ' The VIN cell holds the anchor from Get21URL rather than plain text, so the
                ' reader can open the report straight from the mail.
                html_writer.WriteLine(String.Format("<tr><td><strong>{0}:</strong></td><td>{1}</td></tr>", "VIN", Get21URL(strVIN, intVehicleID, intInspectionID)))
                html_writer.WriteLine(String.Format("<tr><td><strong>{0}:</strong></td><td>{1}</td></tr>", "Ramp", strLocation))
                html_writer.WriteLine(String.Format("<tr><td><strong>{0}:</strong></td><td>{1}</td></tr>", "Form Prepared By", strInspectorName))
                html_writer.WriteLine(String.Format("<tr><td><strong>{0}:</strong></td><td>{1}</td></tr>", "Report ID", intReport21ID))
                ' {1:g} prints the report date as short date plus short time in the current
                ' culture, without seconds.
                html_writer.WriteLine(String.Format("<tr><td><strong>{0}:</strong></td><td>{1:g}</td></tr>", "Initial Report Date", dtmReportDate))
                html_writer.WriteLine("</table><p>")
                html_writer.WriteLine("The full record can be accessed directly by clicking on the VIN above or pointing your internet browser to www.fleet-portal.example, sign in and select Finished Vehicles on the landing page.")
                html_writer.WriteLine("</p>")

                intManufacturerID = Manufacturer.ManufacturerIDByVehicleID(intVehicleID)
                ' The name is found by selecting from the full list of active manufacturers. An ID
                ' absent from that list leaves the name empty, and the subject then has two spaces
                ' in a row.
                drsOperatingCompany = Manufacturer.FetchAllActiveWithNoRestriction(ResultSetType.Complete).Tables(0).Select("fdManufacturerID=" + intManufacturerID.ToString)

                If drsOperatingCompany.Length > 0 Then
                    strOperatingCompany = drsOperatingCompany(0).Item("fdManufacturerName").ToString
                Else
                    strOperatingCompany = ""
                End If

                ' strVIN needs at least eight characters or Substring throws. For a 17-character
                ' VIN, Substring(9) keeps the last eight, so ramp "Ramp A" and maker "Maker B"
                ' give "21 Report Ramp A Maker B" followed by those eight characters.
                strSubject = String.Format("21 Report {0} {1} {2}", strLocation, strOperatingCompany, strVIN.Substring(strVIN.Length - 8)) 'the last eight digit of VIN


                ' The alert goes out under code TALLERIX-N with the TALLERIX21Created event.
                LocationAlert.SendNotification(strSubject, writer, intVehicleID, intRampLocationID, "TALLERIX-N", intUserID, 1, EnumEvent.TALLERIX21Created, "TALLERIX21 Created")
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Same body and subject layout as the new-report alert, but worded as ready for review and
    ''' sent with the pending event. MelsabexSignOff calls this inside its scope.
    ''' </summary>
    Public Shared Sub SendPendingReport21Notification(ByVal intVehicleID As Integer, _
                                             ByVal strVIN As String, _
                                             ByVal intInspectionID As Integer, _
                                             ByVal intReport21ID As Integer, _
                                             ByVal intRampLocationID As Integer, _
                                             ByVal strFormPreparedBy As String, _
                                             ByVal dtmReportDate As Date, _
                                             ByVal intUserID As Integer, _
                                             ByVal intEventSourceID As Integer)
        Dim strLocation As String = ""
        Dim strEDIEmailAddress As String = ""
        Dim strOperatingCompany As String = ""
        Dim drsOperatingCompany() As DataRow


        Using writer As New StringWriter
            Using html_writer As New HtmlTextWriter(writer)
                Using dtrLocation As SqlDataReader = DA.Location.FetchWithoutPrivilege(intRampLocationID, ResultSetType.SingleResult)
                    If dtrLocation.HasRows = True Then
                        If dtrLocation.Read Then
                            strLocation = dtrLocation.ReplaceNull("fdLocationName", "")
                        End If
                    End If
                    dtrLocation.Close()
                End Using

                Dim httpServer As String
                Dim strInspectorName As String
                Dim strSubject As String
                Dim intManufacturerID As Integer

                httpServer = Config.GetConfig("MELSABEX/Melsabex.RALDERIA", "HttpServer", False)
                strInspectorName = User.GetFieldValue(intUserID, "FirstName").ToString() + " " + User.GetFieldValue(intUserID, "LastName").ToString

                html_writer.WriteLine("<p>")

                html_writer.WriteLine("The following 21 Report was added to the MELSABEX system and is ready for your review:")
                html_writer.WriteLine("</p><table>")
                html_writer.WriteLine(String.Format("<tr><td><strong>{0}:</strong></td><td>{1}</td></tr>", "VIN", Get21URL(strVIN, intVehicleID, intInspectionID)))
                html_writer.WriteLine(String.Format("<tr><td><strong>{0}:</strong></td><td>{1}</td></tr>", "Ramp", strLocation))
                html_writer.WriteLine(String.Format("<tr><td><strong>{0}:</strong></td><td>{1}</td></tr>", "Form Prepared By", strInspectorName))
                html_writer.WriteLine(String.Format("<tr><td><strong>{0}:</strong></td><td>{1}</td></tr>", "Report ID", intReport21ID))
                html_writer.WriteLine(String.Format("<tr><td><strong>{0}:</strong></td><td>{1:g}</td></tr>", "Initial Report Date", dtmReportDate))
                html_writer.WriteLine("</table><p>")
                html_writer.WriteLine("The full record can be accessed directly by clicking on the VIN above or pointing your internet browser to www.fleet-portal.example, sign in and select Finished Vehicles on the landing page.")
                html_writer.WriteLine("</p>")

                intManufacturerID = Manufacturer.ManufacturerIDByVehicleID(intVehicleID)
                drsOperatingCompany = Manufacturer.FetchAllActiveWithNoRestriction(ResultSetType.Complete).Tables(0).Select("fdManufacturerID=" + intManufacturerID.ToString)

                If drsOperatingCompany.Length > 0 Then
                    strOperatingCompany = drsOperatingCompany(0).Item("fdManufacturerName").ToString
                Else
                    strOperatingCompany = ""
                End If

                ' The same eight-character minimum applies. MelsabexSignOff passes fdWholeVIN from
                ' the vehicle record, so that stored value must be at least eight long.
                strSubject = String.Format("21 Report {0} {1} {2}", strLocation, strOperatingCompany, strVIN.Substring(strVIN.Length - 8)) 'the last eight digit of VIN


                ' This differs from the new-report alert only in the TALLERIX-P code, the
                ' TALLERIX21Pending event and its label. An exception thrown here skips the
                ' data-layer sign-off that follows in MelsabexSignOff.
                LocationAlert.SendNotification(strSubject, writer, intVehicleID, intRampLocationID, "TALLERIX-P", intUserID, 1, EnumEvent.TALLERIX21Pending, "TALLERIX21 SignOff")
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Returns an anchor whose link text is the VIN and whose target is built by
    ''' URLBuilder.VINDetailGetURL around the report page path, which it carries URL-encoded. For
    ''' example, inspection 42 and vehicle 7 give a path ending in "InspectionID=42&amp;VehicleID=7".
    ''' </summary>
    Private Shared Function Get21URL(ByVal strVIN As String, ByVal intVehicleID As Integer, ByVal intInspectionID As Integer) As String
        Dim strURL As String

        ' The report page path is built relative to the site root from the two integer IDs, and
        ' the VIN is passed alongside it with PageMode.View.
        strURL = "/RALDERIA/TALLERIX/Report21.aspx?InspectionID=" + intInspectionID.ToString + "&VehicleID=" + intVehicleID.ToString

        Return String.Format("<A href={0}>{1} </A>", URLBuilder.VINDetailGetURL(strVIN, PageMode.View, strURL), strVIN)
    End Function

    ''' <summary>
    ''' Records a TDSI sign-off. It adds an RI21_TDSISignoff vehicle event stamped with the current
    ''' time, the comments and the ramp location, then returns the result of the data-layer
    ''' EVBERASignOff. Unlike the Melsabex sign-off and reject, it opens no TxScope of its own.
    ''' </summary>
    Public Shared Function TDSISignOff(ByVal strSignOffName As String, ByVal intReportID As Integer, ByVal strTDSIComments As String, ByVal intUserID As Integer, ByRef objReport21Master As Report21Master) As Integer
        Dim intLocationID As Integer
        Dim strWholeVIN As String
        Dim dstVehicle As DataSet

        intLocationID = GetLocationIDforLocationOffloadCompanyID(objReport21Master.intLocationOffLoadCompanyID)
        ' Rows(0) throws when the vehicle ID finds no row, so the vehicle must exist before any
        ' event is written.
        dstVehicle = DA.Vehicle.FetchByVehicleID(objReport21Master.intVehicleID, ResultSetType.Complete)
        strWholeVIN = dstVehicle.Tables(0).Rows(0).Item("fdWholeVIN").ToString

        VehicleEvent.Insert(objReport21Master.intVehicleID, EnumEvent.RI21_TDSISignoff, Now, 0, intUserID, "", "", 0, Now, 1, strTDSIComments, intLocationID, "")
        Return Melsabex.RALDERIA.DA.Report21.EVBERASignOff(strSignOffName, intReportID, strTDSIComments)

    End Function

    ''' <summary>
    ''' Order matters here. Send21EDI runs first and throws when staging fails, so no alert is sent
    ''' and no sign-off is recorded. The alert goes out before the data-layer sign-off, and
    ''' scope.Complete runs only after all three steps succeed. RequiresNew keeps this work apart
    ''' from any transaction the caller already holds.
    ''' </summary>
    Public Shared Function MelsabexSignOff(ByVal strSignOffName As String, ByVal intReportID As Integer, ByVal strComments As String, ByVal intUserID As Integer, ByRef objReport21Master As Report21Master) As Integer

        Dim intResult As Integer

        Using scope As New TxScope(TransactionScopeOption.RequiresNew)
            Send21EDI(objReport21Master.intInspectionID, objReport21Master.intVehicleID)

            Dim intLocationID As Integer
            Dim strWholeVIN As String
            Dim dstVehicle As DataSet

            intLocationID = GetLocationIDforLocationOffloadCompanyID(objReport21Master.intLocationOffLoadCompanyID)
            dstVehicle = DA.Vehicle.FetchByVehicleID(objReport21Master.intVehicleID, ResultSetType.Complete)
            strWholeVIN = dstVehicle.Tables(0).Rows(0).Item("fdWholeVIN").ToString

            ' strReportDate is passed where a Date is expected and is converted implicitly, so it
            ' must hold a parseable date; Save replaces an empty value with Date.Now, but this
            ' call does not. The user ID comes from the master record.
            SendPendingReport21Notification(objReport21Master.intVehicleID, strWholeVIN, objReport21Master.intInspectionID, objReport21Master.intReport21ID, intLocationID, _
                objReport21Master.strInspectorName, objReport21Master.strReportDate, objReport21Master.intUserID, 1)

            intResult = Melsabex.RALDERIA.DA.Report21.MelsabexSignOff(strSignOffName, intReportID, strComments)
            scope.Complete()

        End Using

        ' intResult is read after the scope is disposed, so it holds the data-layer result only
        ' when no exception left the block.
        Return intResult
    End Function

    ''' <summary>
    ''' Writes an RI21_MelsabexReject vehicle event with the comments and ramp location, then calls
    ''' the data-layer reject. Both run inside one RequiresNew scope that is completed only after
    ''' both return. This path does no staging and sends no alert.
    ''' </summary>
    Public Shared Function MelsabexReject(ByVal strSignOffName As String, ByVal intReportID As Integer, ByVal strComments As String, ByVal intUserID As Integer, ByRef objReport21Master As Report21Master) As Integer

        Dim intResult As Integer


        Using scope As New TxScope(TransactionScopeOption.RequiresNew)

            Dim intLocationID As Integer
            Dim strWholeVIN As String
            Dim dstVehicle As DataSet

            intLocationID = GetLocationIDforLocationOffloadCompanyID(objReport21Master.intLocationOffLoadCompanyID)
            dstVehicle = DA.Vehicle.FetchByVehicleID(objReport21Master.intVehicleID, ResultSetType.Complete)
            strWholeVIN = dstVehicle.Tables(0).Rows(0).Item("fdWholeVIN").ToString

            VehicleEvent.Insert(objReport21Master.intVehicleID, EnumEvent.RI21_MelsabexReject, Now, 0, intUserID, "", "", 0, Now, 1, strComments, intLocationID, "")

            intResult = Melsabex.RALDERIA.DA.Report21.MelsabexReject(strSignOffName, intReportID, strComments)
            scope.Complete()

        End Using

        Return intResult
    End Function

    ''' <summary>
    ''' Inserts the master when intReport21ID is zero or less and otherwise updates it. It then
    ''' writes each child object that is not Nothing. New IDs are written back into the ByRef
    ''' objects, so a second Save of the same objects updates them rather than inserting again.
    ''' Required lets the master and child writes join a scope the caller already has.
    ''' </summary>
    Public Function Save(ByRef objReport21Master As Report21Master, ByRef objInYard As InYard, ByRef objOnBoardRail As OnBoardRail, ByVal objComment As Comment) As Integer

        Using scope As New TxScope(TransactionScopeOption.Required)

            ' The new-report alert is sent only on this insert branch, never on update.
            If objReport21Master.intReport21ID <= 0 Then
                objReport21Master.intReport21ID = Melsabex.RALDERIA.DA.Report21.InsertReport21Master(objReport21Master.intVehicleID, _
                                                                                objReport21Master.intInspectionID, _
                                                                                objReport21Master.intLocationOffLoadCompanyID, _
                                                                                objReport21Master.strUnloadDate, _
                                                                                objReport21Master.strUnitPosition, _
                                                                                objReport21Master.strRailCar, _
                                                                                objReport21Master.strReportDate, _
                                                                                objReport21Master.strDamageReportLocation, _
                                                                                objReport21Master.strInspectorName, _
                                                                                objReport21Master.strLiabilityStatement, _
                                                                                objReport21Master.strPictureComments)
                Dim intLocationID As Integer
                Dim strWholeVIN As String
                Dim dstVehicle As DataSet

                intLocationID = GetLocationIDforLocationOffloadCompanyID(objReport21Master.intLocationOffLoadCompanyID)
                dstVehicle = DA.Vehicle.FetchByVehicleID(objReport21Master.intVehicleID, ResultSetType.Complete)
                strWholeVIN = dstVehicle.Tables(0).Rows(0).Item("fdWholeVIN").ToString

                ' IIf picks Date.Now when strReportDate is empty, so the alert always has a date.
                ' For example, an empty string yields the current time.
                SendNewReport21Notification(objReport21Master.intVehicleID, strWholeVIN, _
                                    objReport21Master.intInspectionID, objReport21Master.intReport21ID, intLocationID, _
                                    objReport21Master.strInspectorName, IIf(objReport21Master.strReportDate = "", Date.Now, objReport21Master.strReportDate), objReport21Master.intUserID, 1)
            Else
                Melsabex.RALDERIA.DA.Report21.UpdateReport21Master(objReport21Master.intReport21ID, _
                                              objReport21Master.intVehicleID, _
                                              objReport21Master.intInspectionID, _
                                              objReport21Master.intLocationOffLoadCompanyID, _
                                              objReport21Master.strUnloadDate, _
                                              objReport21Master.strUnitPosition, _
                                              objReport21Master.strRailCar, _
                                              objReport21Master.strReportDate, _
                                              objReport21Master.strDamageReportLocation, _
                                              objReport21Master.strInspectorName, _
                                              objReport21Master.strLiabilityStatement, _
                                              objReport21Master.strPictureComments)
            End If

            ' This is checked again because the insert can return an ID of zero or less. In that
            ' case no child record is written, yet the scope still completes.
            If objReport21Master.intReport21ID > 0 Then
                If Not objInYard Is Nothing Then
                    ' InYard rows are keyed by their own ID. The report ID is passed on both
                    ' insert and update to tie the row to the master.
                    If objInYard.intInYardID <= 0 Then
                        objInYard.intInYardID = Melsabex.RALDERIA.DA.Report21.InsertInYard(objReport21Master.intReport21ID, _
                                                                      objInYard.strBayNumber, _
                                                                      objInYard.strWeatherConditions, _
                                                                      objInYard.intInYardDays, _
                                                                      objInYard.strIsProperlyBayed, _
                                                                      objInYard.strIsTiresOnLine, _
                                                                      objInYard.strIsParkingBrake, _
                                                                      objInYard.strIsBayTag, _
                                                                      objInYard.intEndtoEndSpace, _
                                                                      objInYard.intSidetoSideSpace, _
                                                                      objInYard.strIsDamageEvidence, _
                                                                      objInYard.strIsRepNotified, _
                                                                      objInYard.strRepName, _
                                                                      objInYard.strRepNotificationDate, _
                                                                      objInYard.strIsDebrisMatch, _
                                                                      objInYard.strComments)
                    Else
                        Melsabex.RALDERIA.DA.Report21.UpdateInYard(objInYard.intInYardID, _
                                              objReport21Master.intReport21ID, _
                                              objInYard.strBayNumber, _
                                              objInYard.strWeatherConditions, _
                                              objInYard.intInYardDays, _
                                              objInYard.strIsProperlyBayed, _
                                              objInYard.strIsTiresOnLine, _
                                              objInYard.strIsParkingBrake, _
                                              objInYard.strIsBayTag, _
                                              objInYard.intEndtoEndSpace, _
                                              objInYard.intSidetoSideSpace, _
                                              objInYard.strIsDamageEvidence, _
                                              objInYard.strIsRepNotified, _
                                              objInYard.strRepName, _
                                              objInYard.strRepNotificationDate, _
                                              objInYard.strIsDebrisMatch, _
                                              objInYard.strComments)
                    End If
                End If

                If Not objOnBoardRail Is Nothing Then
                    If objOnBoardRail.intOnBoardRailID <= 0 Then
                        objOnBoardRail.intOnBoardRailID = Melsabex.RALDERIA.DA.Report21.InsertOnBoardRail(objReport21Master.intReport21ID, _
                                                                              objOnBoardRail.strOriginPlant, _
                                                                              objOnBoardRail.strTransportMode, _
                                                                              objOnBoardRail.intTransitTime, _
                                                                              objOnBoardRail.strIsSealsIntact, _
                                                                              objOnBoardRail.strKindofChocks, _
                                                                              objOnBoardRail.strIsChockJump, _
                                                                              objOnBoardRail.strChockDirection, _
                                                                              objOnBoardRail.strSecurement, _
                                                                              objOnBoardRail.strTransmissionPosition, _
                                                                              objOnBoardRail.strUndercarriageDamage, _
                                                                              objOnBoardRail.strIsParkingBrake, _
                                                                              objOnBoardRail.strIsVandalism, _
                                                                              objOnBoardRail.strKindofVandalism, _
                                                                              objOnBoardRail.strComments)
                    Else
                        Melsabex.RALDERIA.DA.Report21.UpdateOnBoardRail(objOnBoardRail.intOnBoardRailID, _
                                                   objReport21Master.intReport21ID, _
                                                   objOnBoardRail.strOriginPlant, _
                                                   objOnBoardRail.strTransportMode, _
                                                   objOnBoardRail.intTransitTime, _
                                                   objOnBoardRail.strIsSealsIntact, _
                                                   objOnBoardRail.strKindofChocks, _
                                                   objOnBoardRail.strIsChockJump, _
                                                   objOnBoardRail.strChockDirection, _
                                                   objOnBoardRail.strSecurement, _
                                                   objOnBoardRail.strTransmissionPosition, _
                                                   objOnBoardRail.strUndercarriageDamage, _
                                                   objOnBoardRail.strIsParkingBrake, _
                                                   objOnBoardRail.strIsVandalism, _
                                                   objOnBoardRail.strKindofVandalism, _
                                                   objOnBoardRail.strComments)
                    End If
                End If

                ' Comments have no ID check and are inserted on every Save, so saving twice with
                ' the same Comment object stores it twice. The comment's vehicle ID comes from the
                ' comment object, not from the master.
                If Not (objComment Is Nothing) Then
                    Melsabex.RALDERIA.DA.Report21.InsertComment(objReport21Master.intReport21ID, objComment.intVehicleID, objComment.strCommentType, objComment.strCommentPerson, _
                        objComment.strCommentDate, objComment.strComment)
                End If
            End If

            scope.Complete()
        End Using

        ' Returns the master ID, newly assigned on insert. A value of zero or less means no report
        ' exists and no children were written.
        Return objReport21Master.intReport21ID
    End Function

    ''' <summary>
    ''' Asks Inspection.Stage21ReportCreate to stage the inspection and treats the first row's
    ''' fdError as the outcome. No table, no row, or any value other than "0" throws.
    ''' MelsabexSignOff relies on that exception to stop before its alert and sign-off.
    ''' </summary>
    Public Shared Sub Send21EDI(ByVal intInspectionID As Integer, ByVal intVehicleID As Integer)
        Try
            Using ds As DataSet = Inspection.Stage21ReportCreate(intInspectionID, ResultSetType.Complete)
                If ds.Tables.Count = 0 OrElse _
                    ds.Tables(0).Rows.Count = 0 OrElse _
                    ds.Tables(0).Rows(0).Item("fdError") <> "0" Then
                    Throw New Exception("Error duplicating Inspection with survey type 21")
                End If
            End Using
        Catch excp As Exception
            ' The exception is passed to the caller; nothing is logged or swallowed here.
            Throw excp
        End Try

    End Sub

    ''' <summary>
    ''' Looks up the ramp location for an offload company through the stored procedure and uses only
    ''' the first row's fdLocationID. It returns 0 only when the result has no tables; an empty
    ''' first table makes Rows(0) throw. Save, both sign-offs and the reject call this before their
    ''' events or alerts.
    ''' </summary>
    Public Shared Function GetLocationIDforLocationOffloadCompanyID(ByVal intOffloadCompanyID As Integer) As Integer

        Dim htbParams As New Hashtable
        htbParams.Add("@fdLocationOffLoadCompanyID", intOffloadCompanyID)

        Using dtsResult As DataSet = SqlData.GetData(APP_RALDERIA, _
                                                     "[tallerix].[spLocationOffLoadCompanyFetchByOffLoadLocation]", _
                                                     htbParams, _
                                                     ResultSetType.Complete, _
                                                     CommandType.StoredProcedure, _
                                                     "")
            If dtsResult.Tables.Count > 0 Then
                ' fdLocationID is parsed from its string form, so a null value, which becomes an
                ' empty string, fails Integer.Parse.
                Return Integer.Parse(dtsResult.Tables(0).Rows(0).Item("fdLocationID").ToString)
            Else
                Return 0
            End If

        End Using

    End Function


End Class
