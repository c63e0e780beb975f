Imports System.Data.SqlClient
Imports System.Transactions
Imports Melsabex.Data
Imports Melsabex.RALDERIA.DA
Imports Melsabex.Library
Imports Melsabex.Library.Extensions
Imports Melsabex.Library.Utility
Imports Melsabex.Transactions

''' <summary>
''' Business rules for registering, moving, holding and allocating vehicles. Each change is written
''' through the data-access layer with a vehicle event for the audit trail.
''' </summary>
Public Class Vehicle

#Region "Declarations"

    ''' <summary>
    ''' The application name passed to SqlData.RunSql and to error logging.
    ''' </summary>
    Protected Const APP_RALDERIA As String = "RALDERIA"

#End Region

#Region "Constructor"

    Sub New()

    End Sub

#End Region

#Region "Properties"

    Dim m_intStatusID As Integer
    ''' <summary>
    ''' A non-zero value replaces the "010" default status when Arrive writes the arrival status.
    ''' </summary>
    Public Property intStatusID As Integer
        Get
            Return m_intStatusID
        End Get
        Set(ByVal Value As Integer)
            m_intStatusID = Value
        End Set
    End Property
#End Region


#Region "VehicleHoldAction"

    ''' <summary>
    ''' An empty table returns before any event is logged. Otherwise one VHoldCode event covers
    ''' every row, and its ID is passed to ApplyHolds. No TxScope is opened here, so the event and
    ''' the holds share a scope only when the caller provides one.
    ''' </summary>
    Public Overridable Sub PutVehicleOnHold(ByVal dtbHoldCodes As DataTable, ByVal intVehicleID As Integer, ByVal intUserID As Integer, Optional ByVal intEventSourceID As Integer = 0, Optional ByVal intEventSourceRecordID As Integer = 0)

        Dim oBulletin As New Bulletin

        If Not dtbHoldCodes.Rows.Count > 0 Then Return

        'Add hold records into tbVehicleHoldCode
        'Create VHoldcode audit event

        Dim VehicleEventID As Integer = LogEvent(EnumEvent.VHoldCode, intVehicleID, intUserID, 0, "", "", "", "", 0, intEventSourceID, intEventSourceRecordID)

        oBulletin.ApplyHolds(intVehicleID, dtbHoldCodes, intUserID, VehicleEventID)

    End Sub
    Public Sub PutVehicleOnOneHold(ByVal intHoldCodeID As Integer, ByVal dtmScheduledStart As Date, ByVal dtmScheduledEnd As Date, ByVal intLockdownCustomerRequestID As Integer, ByVal intVehicleID As Integer, ByVal intUserID As Integer, Optional ByVal intEventSourceID As Integer = 0, Optional ByVal intEventSourceRecordID As Integer = 0)

        Dim tblHoldCodes As New DataTable("HoldCodes")
        With tblHoldCodes.Columns
            .Add(New DataColumn("fdHoldCodeID", GetType(Integer)))
            .Add(New DataColumn("fdScheduledStartDate", GetType(Date)))
            .Add(New DataColumn("fdScheduledEndDate", GetType(Date)))
            .Add(New DataColumn("fdLockdownCustomerRequestID", GetType(Integer)))
        End With

        Dim drHold As DataRow = tblHoldCodes.NewRow()
        drHold("fdHoldCodeID") = intHoldCodeID
        drHold("fdScheduledStartDate") = dtmScheduledStart
        drHold("fdScheduledEndDate") = dtmScheduledEnd
        drHold("fdLockdownCustomerRequestID") = intLockdownCustomerRequestID

        tblHoldCodes.Rows.Add(drHold)

        PutVehicleOnHold(tblHoldCodes, intVehicleID, intUserID, intEventSourceID, intEventSourceRecordID)

    End Sub
    ''' <summary>
    ''' The VIN is checked first. The hold-code lookup then takes both the VIN and the code, and
    ''' throws when it finds nothing.
    ''' </summary>
    Public Sub PutVehicleOnOneHold(ByVal strHoldCode As String, ByVal dtmScheduledStart As Date, ByVal dtmScheduledEnd As Date, ByVal intLockdownCustomerRequestID As Integer, ByVal strVIN As String, ByVal intUserID As Integer, Optional ByVal intEventSourceID As Integer = 0, Optional ByVal intEventSourceRecordID As Integer = 0)
        Dim intVehicleID As Integer = FetchVehicleID(strVIN)
        If intVehicleID <= 0 Then Throw New Exception("VIN does not exist: " & strVIN)
        PutVehicleOnOneHold(FetchHoldCodeIDFromCode(strHoldCode, strVIN), dtmScheduledStart, dtmScheduledEnd, intLockdownCustomerRequestID, intVehicleID, intUserID, intEventSourceID, intEventSourceRecordID)

    End Sub
    Protected Function FetchHoldCodeIDFromCode(ByVal strHoldCode As String, ByVal strVIN As String) As Integer
        Dim intHoldCodeID As Integer = RALDERIA.DA.HoldCode.FetchID(strVIN, strHoldCode)
        If intHoldCodeID <= 0 Then Throw New Exception("HoldCodeID not found for [VIN = " & strVIN & ", HoldCode = " & strHoldCode & "]")
        Return intHoldCodeID
    End Function

#End Region

#Region "VehicleHoldRelease"

    ''' <summary>
    ''' Rows given by vehicle hold code are released as they are, and zero rows are expanded to all
    ''' current holds of their hold code. Each record is then released on its own under its own
    ''' VHoldRls event. No TxScope is opened here.
    ''' </summary>
    Public Overridable Sub ReleaseVehicleFromHold(ByVal dtbHoldCodes As DataTable, ByVal intVehicleID As Integer, ByVal intUserID As Integer)

        Dim oBulletin As New Bulletin

        'Update Vehicleholdcode Releasedate, Releasecustomerid fields (check if its a scheduled hold, releasedate should be less than current date) 
        'Delete hold from rule table if scheduled hold

        'Non-Reversing
        Dim dtbToReverse As DataTable
        Dim drToReverse As DataRow
        Dim drFromHoldCodes As DataRow
        Dim dcHoldCodes As DataColumn

        If dtbHoldCodes.Rows.Count > 0 Then
            dtbToReverse = New DataTable
            With dtbToReverse.Columns
                .Add("fdHoldCodeID", GetType(System.Int32))
                ' Scheduled dates are held as strings here. A Date from the caller is converted
                ' with the current culture when it is copied in.
                .Add("fdScheduledStartDate", GetType(System.String))
                .Add("fdScheduledEndDate", GetType(System.String))
                .Add("fdLockdownCustomerRequestID", GetType(System.Int32))
                .Add("fdReleaseCustomerRequestID", GetType(System.Int32))
                .Add("fdVehicleHoldCodeID", GetType(System.Int32))
            End With
            dtbToReverse.Rows.Clear()

            For Each drFromHoldCodes In dtbHoldCodes.Rows

                ' A zero fdVehicleHoldCodeID stands for every current hold of that hold code. It
                ' is expanded below into one row per current record. When none is current, nothing
                ' is released and no event is logged for that row.
                If drFromHoldCodes.Item("fdVehicleHoldCodeID") = 0 Then
                    ' if it is a conglomerated hold then we need to go through each hold code and add them indivdually
                    Using reader As SqlDataReader = VehicleHoldCode.SelectCurrentHolds(intVehicleID, CInt(drFromHoldCodes("fdHoldCodeID")), ResultSetType.DataReader)

                        While reader.Read()
                            drToReverse = dtbToReverse.NewRow
                            ' The copy goes by column name. Every column of the incoming table
                            ' must therefore exist among the six declared above, or setting the
                            ' value throws ArgumentException.
                            For Each dcHoldCodes In drFromHoldCodes.Table.Columns
                                drToReverse(dcHoldCodes.ColumnName) = drFromHoldCodes(dcHoldCodes.ColumnName)
                            Next
                            drToReverse.Item("fdVehicleHoldCodeID") = reader.Item("fdVehicleHoldCodeID")


                            dtbToReverse.Rows.Add(drToReverse)

                        End While
                    End Using

                Else

                    drToReverse = dtbToReverse.NewRow
                    For Each dcHoldCodes In drFromHoldCodes.Table.Columns
                        drToReverse(dcHoldCodes.ColumnName) = drFromHoldCodes(dcHoldCodes.ColumnName)
                    Next


                    dtbToReverse.Rows.Add(drToReverse)

                End If

            Next

            Dim intVehicleEventID As Integer
            For Each drToReverse In dtbToReverse.Rows
                ' The caller's table is emptied and refilled with one row on each pass, so
                ' ReleaseHolds always receives a single row. On return the caller's table holds
                ' only the last row released.
                dtbHoldCodes.Rows.Clear()
                drFromHoldCodes = dtbHoldCodes.NewRow
                For Each dcHoldCodes In drFromHoldCodes.Table.Columns
                    drFromHoldCodes(dcHoldCodes.ColumnName) = drToReverse(dcHoldCodes.ColumnName)
                Next

                dtbHoldCodes.Rows.Add(drFromHoldCodes)

                ' Each released record gets its own VHoldRls event. PutVehicleOnHold, by contrast,
                ' logs one event for the whole table.
                intVehicleEventID = LogEvent(EnumEvent.VHoldRls, intVehicleID, intUserID, 0, "", "", "", "")

                oBulletin.ReleaseHolds(intVehicleID, dtbHoldCodes, intUserID, intVehicleEventID)

            Next
        End If

    End Sub
    ''' <summary>
    ''' This uses the same expansion as ReleaseVehicleFromHold. Each resulting row is logged as
    ''' VHoldUpdate and passed alone to UpdateScheduledHolds, and the caller's table ends up holding
    ''' only the last row.
    ''' </summary>
    Public Sub UpdateVehicleScheduledHolds(ByVal dtbHoldCodes As DataTable, ByVal intVehicleID As Integer, ByVal intUserID As Integer)

        Dim oBulletin As New Bulletin

        Dim intVehicleEventID As Integer

        'Update Vehicleholdcode Releasedate, Releasecustomerid fields (check if its a scheduled hold, releasedate should be less than current date) 
        'Delete hold from rule table if scheduled hold

        'Non-Reversing
        Dim dtbToReverse As DataTable
        Dim drToReverse As DataRow
        Dim drFromHoldCodes As DataRow
        Dim dcHoldCodes As DataColumn
        Dim reader As SqlDataReader

        If dtbHoldCodes.Rows.Count > 0 Then
            dtbToReverse = New DataTable
            With dtbToReverse.Columns
                .Add("fdHoldCodeID", GetType(System.Int32))
                .Add("fdScheduledStartDate", GetType(System.String))
                .Add("fdScheduledEndDate", GetType(System.String))
                .Add("fdLockdownCustomerRequestID", GetType(System.Int32))
                .Add("fdReleaseCustomerRequestID", GetType(System.Int32))
                .Add("fdVehicleHoldCodeID", GetType(System.Int32))
            End With
            dtbToReverse.Rows.Clear()

            For Each drFromHoldCodes In dtbHoldCodes.Rows
                If drFromHoldCodes.Item("fdVehicleHoldCodeID") = 0 Then
                    ' if it is a conglomerated hold then we need to go through each hold code and add them indivdually
                    reader = VehicleHoldCode.SelectCurrentHolds(intVehicleID, CInt(drFromHoldCodes("fdHoldCodeID")), ResultSetType.DataReader)

                    While reader.Read()
                        drToReverse = dtbToReverse.NewRow
                        For Each dcHoldCodes In drFromHoldCodes.Table.Columns
                            drToReverse(dcHoldCodes.ColumnName) = drFromHoldCodes(dcHoldCodes.ColumnName)
                        Next
                        drToReverse.Item("fdVehicleHoldCodeID") = reader.Item("fdVehicleHoldCodeID")

                        dtbToReverse.Rows.Add(drToReverse)

                    End While
                Else
                    drToReverse = dtbToReverse.NewRow
                    For Each dcHoldCodes In drFromHoldCodes.Table.Columns
                        drToReverse(dcHoldCodes.ColumnName) = drFromHoldCodes(dcHoldCodes.ColumnName)
                    Next
                    dtbToReverse.Rows.Add(drToReverse)
                End If

            Next

            ' If this isn't checked it causes an error complaining that the data reader is still open.
            Try
                ' The reader from the expansion has to be closed before the update calls below
                ' run.
                If reader IsNot Nothing AndAlso Not reader.IsClosed Then
                    reader.Close()
                End If
            Catch
                ' Nothing more we can do
            End Try


            For Each drToReverse In dtbToReverse.Rows
                dtbHoldCodes.Rows.Clear()
                drFromHoldCodes = dtbHoldCodes.NewRow
                For Each dcHoldCodes In drFromHoldCodes.Table.Columns
                    drFromHoldCodes(dcHoldCodes.ColumnName) = drToReverse(dcHoldCodes.ColumnName)
                Next

                dtbHoldCodes.Rows.Add(drFromHoldCodes)

                intVehicleEventID = LogEvent(EnumEvent.VHoldUpdate, intVehicleID, intUserID, 0, "", "", "", "")

                oBulletin.UpdateScheduledHolds(dtbHoldCodes, intUserID, intVehicleEventID)


            Next
        End If

    End Sub
    ''' <summary>
    ''' The VHoldRls event is logged before the release, and its ID is recorded with the release. No
    ''' TxScope is opened here.
    ''' </summary>
    Public Overridable Sub ReleaseIndividualHoldFromVehicle(ByVal intVehicleID As Integer, ByVal intUserID As Integer, _
                                                ByVal intHoldCodeID As String, ByVal intReleaseCustomerRequestID As Integer, _
                                                ByVal strScheduledEndDate As String, Optional ByVal intVehicleHoldCodeID As Integer = 0)

        Dim oBulletin As New Bulletin
        Dim intVehicleEventID As Integer = LogEvent(EnumEvent.VHoldRls, intVehicleID, intUserID, 0, "", "", "", "")

        VehicleHoldDetails.Release(intVehicleID, intVehicleEventID, intReleaseCustomerRequestID, strScheduledEndDate, intHoldCodeID, intVehicleHoldCodeID)

    End Sub

#End Region

#Region "VehicleHoldReleaseAll"


    ''' <summary>
    ''' Table 0 holds holds to release, table 1 holds holds to apply, and an optional table 2 holds
    ''' scheduled holds to update. Two tables are required. One customer request is stamped on every
    ''' row, and all of the work runs in one TxScope.
    ''' </summary>
    Public Sub VehicleHoldRelease(ByVal dstHoldCodes As DataSet, ByVal intUserID As Integer, ByVal intVehicleID As Integer, ByVal strRequestor As String, ByVal strRequestDate As String, ByVal intCustomerID As Integer, Optional ByVal strRequestCode As String = "", Optional ByVal strDescription As String = "")

        Using scope As New TxScope(TransactionScopeOption.Required)

            ' The calls go to a new Vehicle, so overrides on a derived instance that calls this
            ' method are not used.
            Dim objVehicle As New Vehicle
            Dim intCustomerRequestID As Integer = DA.CustomerRequest.Insert(intCustomerID, strRequestDate, strRequestor, intUserID, strRequestCode, strDescription, "", "")

            If dstHoldCodes.Tables(0).Rows.Count > 0 Then
                For Each dr As DataRow In dstHoldCodes.Tables(0).Rows
                    dr.BeginEdit()
                    dr("fdReleaseCustomerRequestID") = intCustomerRequestID
                    dr.EndEdit()
                Next
                ' Releases run before new holds are applied.
                objVehicle.ReleaseVehicleFromHold(dstHoldCodes.Tables(0), intVehicleID, intUserID)
            End If

            If dstHoldCodes.Tables(1).Rows.Count > 0 Then
                For Each dr As DataRow In dstHoldCodes.Tables(1).Rows
                    dr.BeginEdit()
                    dr("fdLockdownCustomerRequestID") = intCustomerRequestID
                    dr.EndEdit()
                Next
            End If

            ' This is called even when table 1 is empty; PutVehicleOnHold then returns without
            ' logging an event.
            objVehicle.PutVehicleOnHold(dstHoldCodes.Tables(1), intVehicleID, intUserID, 0, 0)

            ' The third table is optional. When it exists it is processed even if empty, and
            ' UpdateVehicleScheduledHolds then does nothing.
            If dstHoldCodes.Tables.Count > 2 Then
                If dstHoldCodes.Tables(2).Rows.Count > 0 Then
                    For Each dr As DataRow In dstHoldCodes.Tables(2).Rows
                        dr.BeginEdit()
                        dr("fdReleaseCustomerRequestID") = intCustomerRequestID
                        dr.EndEdit()
                    Next
                End If

                objVehicle.UpdateVehicleScheduledHolds(dstHoldCodes.Tables(2), intVehicleID, intUserID)
            End If
            scope.Complete()

        End Using

    End Sub

    Public Sub VehicleHoldCancelScheduled(ByVal dtbScheduled As DataTable, ByVal intUserID As Integer, ByVal intVehicleID As Integer, ByVal strRequestor As String, ByVal strRequestDate As String, ByVal intCustomerID As Integer, ByVal strRequestCode As String, ByVal strDescription As String)

        Using scope As New TxScope(TransactionScopeOption.Required)
            Dim objVehicle As New Vehicle
            Dim drScheduled As DataRow
            Dim intCustomerRequestID As Integer = DA.CustomerRequest.Insert(intCustomerID, strRequestDate, strRequestor, intUserID, strRequestCode, strDescription, "", "")
            ' One VHoldRls event and one customer request cover all rows. Both are written even
            ' when the table is empty.
            Dim intEventID As Integer = LogEvent(EnumEvent.VHoldRls, intVehicleID, intUserID)

            If dtbScheduled.Rows.Count > 0 Then
                For Each drScheduled In dtbScheduled.Rows
                    drScheduled.BeginEdit()
                    ' The caller's rows are stamped with the new request ID.
                    drScheduled("fdReleaseCustomerRequestID") = intCustomerRequestID
                    drScheduled.EndEdit()

                    VehicleHoldDetails.CancelScheduledHold(intEventID, intCustomerRequestID, drScheduled.ReplaceNull(Of Integer)("fdVehicleHoldCodeID"), intUserID)
                Next
            End If

            scope.Complete()

        End Using

    End Sub

#End Region

#Region "VehicleEvent"

    Public Shared Function LogEvent(ByVal intEventID As EnumEvent, ByVal intVehicleID As Integer, ByVal intUserID As Integer, Optional ByVal intShift As Integer = 0, Optional ByVal strWorkDate As String = "", Optional ByVal strOperator As String = "", Optional ByVal strDriver As String = "", Optional ByVal strComment As String = "", Optional ByVal intLocationID As Integer = 0, Optional ByVal intEventSourceID As Integer = 0, Optional ByVal intEventSourceRecordID As Integer = 0, Optional ByVal strEventDate As String = "") As Long

        ' A blank work date becomes Now, formatted as a string in the current culture. The result
        ' is a Long, and callers here store it in an Integer.
        Return VehicleEvent.Insert(intVehicleID, intEventID, _
                        CStr(IIf(Len(strWorkDate) = 0, Now, strWorkDate)), intShift, intUserID, _
                    strOperator, strDriver, intEventSourceRecordID, strEventDate, _
                    intEventSourceID, strComment, intLocationID)

    End Function

#End Region

#Region "Update"
    ''' <summary>
    ''' This is an optimistic concurrency check. Null and empty string compare as equal on both
    ''' sides, so null against "" is not reported as a change.
    ''' </summary>
    Public Overridable Function VINDetailUpdateValidation(ByVal dstOrgVINDetail As DataSet) As String

        Dim dstNewVINDetail As DataSet
        Dim drOrg, drNew As DataRow
        Dim blnExists As Boolean
        Dim strReturn As String

        Try

            dstNewVINDetail = New DataSet
            ' Both the snapshot the user saw and this fresh read must have a row 0 in tbVINDetail.
            ' The fields are compared one by one, and the first difference found is returned as
            ' the message.
            dstNewVINDetail = RALDERIA.DA.Vehicle.VinDetailSelectByVINNumber(dstOrgVINDetail.Tables("tbVINDetail").Rows(0).Item("fdWholeVIN"))

            'Validate Sold Indicator
            If IIf(IsDBNull(dstOrgVINDetail.Tables("tbVINDetail").Rows(0).Item("fdSold")), "", dstOrgVINDetail.Tables("tbVINDetail").Rows(0).Item("fdSold")) <> IIf(IsDBNull(dstNewVINDetail.Tables("tbVINDetail").Rows(0).Item("fdSold")), "", dstNewVINDetail.Tables("tbVINDetail").Rows(0).Item("fdSold")) Then
                strReturn = "Sold Indicator has been modified since the data was last displayed"
                Return strReturn
            End If

            'Validate Active Status
            If IIf(IsDBNull(dstOrgVINDetail.Tables("tbVINDetail").Rows(0).Item("fdActive")), "", dstOrgVINDetail.Tables("tbVINDetail").Rows(0).Item("fdActive")) <> IIf(IsDBNull(dstNewVINDetail.Tables("tbVINDetail").Rows(0).Item("fdActive")), "", dstNewVINDetail.Tables("tbVINDetail").Rows(0).Item("fdActive")) Then
                strReturn = "Active status has been modified since the data was last displayed"
                Return strReturn
            End If

            'Validate Vehicle Comment
            If IIf(IsDBNull(dstOrgVINDetail.Tables("tbVINDetail").Rows(0).Item("fdComment")), "", dstOrgVINDetail.Tables("tbVINDetail").Rows(0).Item("fdComment")) <> IIf(IsDBNull(dstNewVINDetail.Tables("tbVINDetail").Rows(0).Item("fdComment")), "", dstNewVINDetail.Tables("tbVINDetail").Rows(0).Item("fdComment")) Then
                strReturn = "Comment has been modified since the data was last displayed"
                Return strReturn
            End If

            'Validate Dealer Notes
            If IIf(IsDBNull(dstOrgVINDetail.Tables("tbVINDetail").Rows(0).Item("fdDealerNotes")), "", dstOrgVINDetail.Tables("tbVINDetail").Rows(0).Item("fdDealerNotes")) <> IIf(IsDBNull(dstNewVINDetail.Tables("tbVINDetail").Rows(0).Item("fdDealerNotes")), "", dstNewVINDetail.Tables("tbVINDetail").Rows(0).Item("fdDealerNotes")) Then
                strReturn = "Dealer Notes has been modified since the data was last displayed"
                Return strReturn
            End If


            'Validate Production Status
            If dstOrgVINDetail.Tables("tbProductionStatus").Rows.Count > 0 Then
                ' Every original production status, matched on ID and date, must still exist. Rows
                ' added since the snapshot are not detected. A snapshot with no production status
                ' passes.
                For Each drOrg In dstOrgVINDetail.Tables("tbProductionStatus").Rows
                    blnExists = False
                    For Each drNew In dstNewVINDetail.Tables("tbProductionStatus").Rows
                        If drOrg("fdProductionStatusID") = drNew("fdProductionStatusID") And _
                           drOrg("fdProductionStatusDate") = drNew("fdProductionStatusDate") Then
                            blnExists = True
                            Exit For
                        End If
                    Next
                    If blnExists = False Then
                        strReturn = "Production Status has been modified since the data was last displayed"
                        Return strReturn
                    End If
                Next
            Else
                blnExists = True
            End If

        Finally
            Try
                If dstNewVINDetail IsNot Nothing Then
                    dstNewVINDetail.Dispose()
                End If
            Catch
                'Nothing more we can do.
            End Try

        End Try

        ' An empty string means no watched field changed since the data was displayed.
        Return ""

    End Function

    ''' <summary>
    ''' Only the events listed below are accepted, and any other event ID throws. Transfer, Load97s,
    ''' ReturnToYardReCon and VMove need a zone and a status. The yard-stabilization events need a
    ''' zone. ChangeStatus needs a status.
    ''' </summary>
    Public Overridable Sub VINActionUpdateValidation(ByVal strWholeVIN As String, _
                        ByVal intEventID As Integer, ByVal strEventDate As String, _
                        ByVal strWorkDate As String, ByVal intLocationID As Integer, _
                        Optional ByVal intDestinationID As Integer = 0, _
                        Optional ByVal intParkZoneID As Integer = 0, _
                        Optional ByVal strBayLocation As String = "", _
                        Optional ByVal intStatusID As Integer = 0, _
                        Optional ByVal strOperator As String = "", _
                        Optional ByVal strDriver As String = "", _
                        Optional ByVal strComment As String = "")


        Dim intLocationCurrent, intStatusCurrent As Integer
        Dim strStatusCurrent As String

        'Data validation

        '************************************************
        'Special Validation for a specific list of actions
        '************************************************
        Select Case intEventID

            Case EnumEvent.Transfer, EnumEvent.Load97s, EnumEvent.ReturnToYardReCon, EnumEvent.VMove
                If intParkZoneID = 0 Then
                    Throw New Library.ValidationException("Invalid Zone")
                End If

                If intStatusID = 0 Then
                    Throw New Library.ValidationException("Invalid Status Code")
                End If

            Case EnumEvent.MoveToYardStablization, EnumEvent.Load97YYardStablization, EnumEvent.Load97sYardStablization

                If intParkZoneID = 0 Then
                    Throw New Library.ValidationException("Missing Park Zone")
                End If

            Case EnumEvent.ChangeStatus

                If intStatusID = 0 Then
                    Throw New Library.ValidationException("Invalid Status Code")
                End If

            Case EnumEvent.YardTransferIN

                Throw New Library.ValidationException("Yard Transfer In/Out is no longer supported")

            Case Else

                Throw New Library.ValidationException("Action not supported")

        End Select

        '*********************************************************
        'Determine if this appears to be a duplicate entry.
        '*********************************************************
        Using reader As SqlDataReader = VehicleEvent.CheckDuplicates( _
            strWholeVIN, intEventID, strEventDate, _
            intLocationID, intParkZoneID, strBayLocation, intStatusID)

            ' The result of Read is not checked, so CheckDuplicates must always return a row. A
            ' non-empty fdWarning rejects the action.
            reader.Read()

            If Len(reader.Item("fdWarning")) > 0 Then
                Throw New Library.ValidationException(reader.Item("fdWarning"))
            End If

        End Using

        intLocationCurrent = RALDERIA.DA.VehicleLocation.GetCurrentLocationID(strWholeVIN)

        Select Case intEventID
            Case EnumEvent.Transfer, EnumEvent.Load97s, EnumEvent.ChangeStatus, EnumEvent.ReturnToYardReCon, EnumEvent.MoveToYardStablization, EnumEvent.Load97YYardStablization, EnumEvent.Load97sYardStablization, EnumEvent.VMove
                ' Every event that gets past the first Select is listed here, so the vehicle must
                ' always be at intLocationID.
                If intLocationCurrent <> intLocationID Then Throw New Library.ValidationException("Move failed. Vehicle is currently not in the yard.")
        End Select

        'Get current status
        Using ds As DataSet = RALDERIA.DA.VehicleStatus.GetCurrentStatus(0, strWholeVIN)

            If ds.Tables(0).Rows.Count > 0 Then
                intStatusCurrent = ds.Tables(0).Rows(0).Item("fdStatusID")
                strStatusCurrent = ds.Tables(0).Rows(0).Item("fdStatusName")
            End If

        End Using
        ' Status 8 is rejected. When no status row exists the current status stays 0 and the check
        ' passes.
        If intStatusCurrent = 8 Then Throw New Library.ValidationException("VIN has already departed the yard")

    End Sub

    ''' <summary>
    ''' The VIN comes from the original snapshot and the values from the new one. Route codes, order
    ''' and sequence numbers go as empty, planned production as Now and market as 0. This method
    ''' does not call VINDetailUpdateValidation itself.
    ''' </summary>
    Public Overridable Function UpdateVINDetail(ByRef dstNewVINDetail As DataSet, ByRef dstOrgVINDetail As DataSet, ByVal intUserID As Integer) As Integer

        Dim strWholeVIN As String = dstOrgVINDetail.Tables("tbVINDetail").Rows(0).Item("fdWholeVIN")
        Dim intVehicleEventID As Integer

        Using scope As New TxScope(TransactionScopeOption.Required)
            With dstNewVINDetail.Tables("tbVINDetail")
                'This will update new VIN in tbvehiclehistory

                Update(intUserID, strWholeVIN, .Rows(0).Item("fdSold"), .Rows(0).Item("fdActive"), _
                         .Rows(0).Item("fdComment"), .Rows(0).Item("fdHologramNumber"), .Rows(0).Item("fdDealerID"), _
                          "", "", "", "", Date.Now, 0, _
                           intVehicleEventID, .Rows(0).Item("fdFleetID"), _
                           If(IsDBNull(.Rows(0).Item("fdDealerNotes")), Nothing, .Rows(0).Item("fdDealerNotes")))
            End With

            scope.Complete()

        End Using

        ' The VOpSt event ID comes back through the ByRef argument of Update.
        Return intVehicleEventID

    End Function
    ''' <summary>
    ''' Returns the vehicle ID. The VOpSt event ID comes back through out_intVehicleEventID.
    ''' </summary>
    Public Function Update(ByVal intUserID As Integer, ByVal strVIN As String, _
                        ByVal blnSold As Boolean, ByVal blnActive As Boolean, _
                        ByVal strComment As String, ByVal strHologramNumber As String, _
                        ByVal intDealerID As Integer, ByVal strManufacturerRouteCode As String, _
                        ByVal strManufacturerRouteCode2 As String, ByVal strOrderNumber As String, _
                         ByVal strSequenceNumber As String, ByVal dtmPlannedProduction As Date, _
                        ByVal intMarketID As Integer, ByRef out_intVehicleEventID As Integer, ByVal intFleetID As Integer, Optional ByVal dealerNotes As String = Nothing) As Integer


        'Add the vehicle detail to the VIN master table  
        'Get intVehicleID       
        Dim intVehicleID As Integer

        Using scope As New TxScope(TransactionScopeOption.Required)

            intVehicleID = RALDERIA.DA.Vehicle.Update(strVIN, blnSold, blnActive, _
                         strComment, strHologramNumber, "", "", "", strManufacturerRouteCode, intDealerID, _
                         strManufacturerRouteCode2, strOrderNumber, strSequenceNumber, dtmPlannedProduction, intMarketID, intFleetID, dealerNotes)

            'Add the ID into event table
            out_intVehicleEventID = LogEvent(EnumEvent.VOpSt, intVehicleID, intUserID)
            scope.Complete()

        End Using

        Return intVehicleID

    End Function
    ''' <summary>
    ''' Unlike the overload above, this one returns the VOpSt event ID, and the event carries
    ''' location, operator, driver and source values.
    ''' </summary>
    Public Function Update( _
    ByVal intVehicleID As Integer, _
    ByVal strDealerCode As String, _
    ByVal strRouteCode As String, _
    ByVal dtmProductionDate As Date, _
    ByVal intUserID As Integer, _
    ByVal intDealerID As Integer, _
    ByVal strManufacturerRouteCode2 As String, _
    ByVal strComment As String, _
    ByVal strHologram As String, _
    ByVal strEngineNumber As String, _
    ByVal strKeyNumber As String, _
    ByVal strAxleNumber As String, _
    ByVal strOrderNumber As String, _
    ByVal strSequenceNumber As String, _
    ByVal intManufacturerModelID As Integer, _
    ByVal intMarketID As Integer, _
    ByVal intFleetID As Integer, _
    ByVal intLocationID As Integer, _
    ByVal intEventSourceID As Integer, _
    ByVal intEventSourceRecordID As Integer, _
    ByVal strOperator As String, _
    ByVal strDriver As String, _
    Optional ByVal blnActive As Boolean = True, _
    Optional ByVal blnSold As Boolean? = Nothing) As Integer

        'Add the vehicle detail to the VIN master table
        'Get intVehicleID

        Using scope = New TxScope(TransactionScopeOption.Required)

            'Update current dealer 
            RALDERIA.DA.Vehicle.Update(intVehicleID, intDealerID, _
                strDealerCode, strRouteCode, strManufacturerRouteCode2, _
                dtmProductionDate, blnActive, blnSold, strComment, strHologram, _
                strEngineNumber, strKeyNumber, strAxleNumber, strOrderNumber, _
                strSequenceNumber, intManufacturerModelID, intMarketID, intFleetID)


            'Add record in audit table
            Dim intVehicleEventID As Integer = LogEvent(EnumEvent.VOpSt, intVehicleID, intUserID, _
                0, String.Empty, strOperator, strDriver, strComment, intLocationID, _
                intEventSourceID, intEventSourceRecordID)


            scope.Complete()
            Return intVehicleEventID

        End Using

    End Function

    Public Overridable Function UpdateVINAction(ByVal intUserID As Integer, ByVal strWholeVIN As String, _
                        ByVal intEventID As Integer, ByVal strEventDate As String, _
                        ByVal strWorkDate As String, ByVal strShift As String, ByVal intLocationID As Integer, _
                        Optional ByVal intDestinationID As Integer = 0, _
                               Optional ByVal intParkZoneID As Integer = 0, _
                                Optional ByVal strBayLocation As String = "", _
                                Optional ByVal intStatusID As Integer = 0, _
                                Optional ByVal strOperator As String = "", _
                                Optional ByVal strDriver As String = "", _
                                Optional ByVal strComment As String = "", _
                                Optional ByVal intEventSourceID As Integer = 0, _
                                Optional ByVal intEventSourceRecordID As Integer = 0, _
                                Optional ByVal blnPDT97YMoveVehicleToLoadZone As Boolean = False) As Integer


        'Add the vehicle action to the HISTORY table
        Dim intVehicleEventID As Integer


        Select Case intEventID

            ' ReCon writes two actions. The first is a YardTransferIN at the origin, with zone 0
            ' and no bay. The second is the main action, written as VMv at intDestinationID. The
            ' caller's comment is replaced by the fixed text for both.
            Case EnumEvent.ReturnToYardReCon

                'Write "drive to swap" events for a ReCon
                strComment = "Spawned by XFR surveytype"
                RALDERIA.DA.Vehicle.VehicleAction(intUserID, strWholeVIN, EnumEvent.YardTransferIN, _
                    strEventDate, strWorkDate, strShift, intLocationID, intDestinationID, _
                    0, "", intStatusID, strOperator, strDriver, _
                    strComment, intEventSourceID, intEventSourceRecordID)

                'Write the VMv event (do this one every time either type VDInc is processed)
                intEventID = EnumEvent.VMv
                ' From here on the location is the destination, so both the VMv action and the
                ' default options below use it.
                intLocationID = intDestinationID

            ' With the flag set, the load-zone move is written first. The normal action below is
            ' still written with the same arguments.
            Case EnumEvent.Load97YYardStablization
                'If PDT97Y use the old system of populating the vehicles into the main zone for JIT
                If blnPDT97YMoveVehicleToLoadZone Then
                    RALDERIA.DA.Vehicle.MoveVehicleToLoadZoneNotPrevious(intUserID, strWholeVIN, intEventID, _
                          strEventDate, strWorkDate, strShift, intLocationID, intParkZoneID, _
                           strBayLocation, intStatusID, strOperator, strDriver, _
                           strComment, intEventSourceID, intEventSourceRecordID)
                End If

        End Select


        ' The returned ID is the main action's, never the one for the YardTransferIN above.
        ' UpdateVINAction opens no TxScope, so these actions are separate calls unless the caller
        ' wraps them.
        intVehicleEventID = RALDERIA.DA.Vehicle.VehicleAction(intUserID, strWholeVIN, intEventID, _
                           strEventDate, strWorkDate, strShift, intLocationID, intDestinationID, _
                           intParkZoneID, strBayLocation, intStatusID, strOperator, strDriver, _
                           strComment, intEventSourceID, intEventSourceRecordID)


        ' Only VMv gets default options, including the VMv that ReCon becomes; VMove does not.
        If intEventID = EnumEvent.VMv Then
            RALDERIA.DA.VehicleWorkOrderItem.InsertDefaultOptions(RALDERIA.DA.Vehicle.VehicleIDSelectByWholeVIN(strWholeVIN), intLocationID)
        End If

        Return intVehicleEventID

    End Function
#End Region

#Region "Insert"

    Public Overridable Function Insert(ByRef dstVINDetail As DataSet, ByVal lngUserID As Long) As Integer

        Dim strVIN As String = dstVINDetail.Tables("tbVINDetail").Rows(0).Item("fdWholeVIN")
        Dim intVehicleID As Integer = RALDERIA.DA.Vehicle.VehicleIDSelectByWholeVIN(strVIN)

        'check if VIN exists
        If intVehicleID > 0 Then

            ' An existing VIN is left unchanged. Only its ID is written back into the caller's row
            ' and returned, and no event is logged.
            dstVINDetail.Tables("tbVINDetail").Rows(0).Item("fdVehicleID") = intVehicleID

        Else

            ' A VINCheck result of 0 is taken as a passing check digit. Any other result returns
            ' -1 without looking up the model.
            If RALDERIA.DA.Vehicle.VINCheck(strVIN) = 0 Then
                ' VINModelValidate returns an Integer that is used here as a Boolean. An unknown
                ' model gives -2, which is True, and -2 is returned. A known model gives 0, which
                ' is False, and the insert goes ahead.
                If VINModelValidate(strVIN) Then
                    Return ErrorCode.VINModelInvalid
                End If
            Else
                Return ErrorCode.VINInvalid
            End If

            'Start Transaction scope
            Using scope As New TxScope(TransactionScopeOption.Required)

                'Add the vehicle detail to the VIN master table
                Dim oHash As New Hashtable
                '@WholeVIN
                oHash.Add("@WholeVIN", strVIN)
                '@DealerID
                oHash.Add("@DealerID", DBNull.Value)
                '@Active
                oHash.Add("@Active", dstVINDetail.Tables("tbVINDetail").Rows(0).Item("fdActive"))
                '@Sold
                oHash.Add("@Sold", dstVINDetail.Tables("tbVINDetail").Rows(0).Item("fdSold"))
                '@Comment
                oHash.Add("@Comment", IIf(Len(dstVINDetail.Tables("tbVINDetail").Rows(0).Item("fdComment")) = 0, DBNull.Value, dstVINDetail.Tables("tbVINDetail").Rows(0).Item("fdComment")))


                '@DealerCode
                oHash.Add("@DealerCode", IIf(dstVINDetail.Tables("tbVINDetail").Rows(0).Item("fdDealerCode").Trim.Length = 0, DBNull.Value, dstVINDetail.Tables("tbVINDetail").Rows(0).Item("fdDealerCode")))

                '@HologramNumber
                oHash.Add("@HologramNumber", IIf((dstVINDetail.Tables("tbVINDetail").Rows(0).Item("fdHologramNumber") Is Nothing OrElse dstVINDetail.Tables("tbVINDetail").Rows(0).Item("fdHologramNumber").Trim.Length = 0), DBNull.Value, dstVINDetail.Tables("tbVINDetail").Rows(0).Item("fdHologramNumber").Trim))

                '@EngineNumber
                oHash.Add("@EngineNumber", DBNull.Value)
                '@KeyNumber
                oHash.Add("@KeyNumber", DBNull.Value)
                '@AxleNumber
                oHash.Add("@AxleNumber", DBNull.Value)
                '@ManufacturerRoutecode
                oHash.Add("@ManufacturerRoutecode", DBNull.Value)
                '@ManufacturerRouteCode2
                oHash.Add("@ManufacturerRouteCode2", DBNull.Value)
                '@OrderNumber
                oHash.Add("@OrderNumber", DBNull.Value)
                '@SequenceNumber
                oHash.Add("@SequenceNumber", DBNull.Value)
                '@PlannedProductionDate
                oHash.Add("@PlannedProductionDate", DBNull.Value)
                '@MarketID
                oHash.Add("@MarketID", DBNull.Value)
                '@FleetID
                '2008 Modifed to allow non pdt175 fleets to be added to the system
                oHash.Add("@FleetID", IIf((dstVINDetail.Tables("tbVINDetail").Rows(0).Item("fdFleetID") = 0), DBNull.Value, dstVINDetail.Tables("tbVINDetail").Rows(0).Item("fdFleetID")))

                ' The new ID comes back as @RETURN_VALUE. Dealer ID and the engine, key, axle,
                ' route, order and sequence values are always sent as null. A blank dealer code, a
                ' blank hologram and fleet 0 are also sent as null.
                intVehicleID = SqlData.RunSql(APP_RALDERIA, "spVehicleInsert", oHash, CommandType.StoredProcedure).Item("@RETURN_VALUE")

                'Clear Hash out
                oHash.Clear()

                'Add the record in event table
                'Pass by value intVehicleID; assign value to intVehicleEventID
                '@VehicleID
                Dim intVehicleEventID As Integer
                If intVehicleID > 0 Then

                    '@VehicleID
                    oHash.Add("@VehicleID", intVehicleID)
                    '@EventID
                    oHash.Add("@EventID", EnumEvent.VAdd)
                    '@WorkDate
                    oHash.Add("@WorkDate", DBNull.Value)
                    '@Shift
                    oHash.Add("@Shift", DBNull.Value)
                    '@UserID
                    oHash.Add("@UserID", lngUserID)
                    '@Operator
                    oHash.Add("@Operator", DBNull.Value)
                    '@Driver
                    oHash.Add("@Driver", DBNull.Value)
                    '@EventSourceRecordID
                    oHash.Add("@EventSourceRecordID", dstVINDetail.Tables("tbVINDetail").Rows(0).Item("fdEventSourceRecordID"))
                    '@EventDate
                    oHash.Add("@EventDate", DBNull.Value)
                    '@EventSourceID
                    oHash.Add("@EventSourceID", dstVINDetail.Tables("tbVINDetail").Rows(0).Item("fdEventSourceID"))
                    '@Comment
                    oHash.Add("@Comment", DBNull.Value)
                    '@LocationID
                    oHash.Add("@LocationID", DBNull.Value)
                    '@EDIDateSent
                    oHash.Add("@EDIDateSent", DBNull.Value)

                    intVehicleEventID = SqlData.RunSql(APP_RALDERIA, "spVehicleEventInsert", oHash, CommandType.StoredProcedure).Item("@RETURN_VALUE")

                    'Clear Hash out
                    oHash.Clear()

                Else
                    'Return error message
                    Throw New Exception("Error inserting new vehicle detail")
                End If

                If Not IsNothing(dstVINDetail.Tables("tbProductionStatus")) Then

                    Dim drProductionStatus As DataRow
                    ' The same Hashtable is reused for every procedure call. Hashtable.Add throws
                    ' on a key that is already present, so the table is cleared after each call,
                    ' including after each production-status row.
                    For Each drProductionStatus In dstVINDetail.Tables("tbProductionStatus").Rows

                        '@VehicleID
                        oHash.Add("@VehicleID", intVehicleID)
                        '@VINNUmber
                        oHash.Add("@VINNUmber", strVIN)
                        '@VehicleEventID
                        oHash.Add("@VehicleEventID", intVehicleEventID)
                        '@ProductionStatusID
                        oHash.Add("@ProductionStatusID", drProductionStatus("fdProductionStatusID"))
                        '@ProductionStatusDate
                        oHash.Add("@ProductionStatusDate", IIf(drProductionStatus("fdProductionStatusDate").Trim.Length = 0, DBNull.Value, drProductionStatus("fdProductionStatusDate")))

                        ' A negative result for any production-status row throws before
                        ' scope.Complete is reached, after the vehicle row and the VAdd event have
                        ' already been written in this scope.
                        If SqlData.RunSql(APP_RALDERIA, "spVehicleProductionStatusAction", oHash, CommandType.StoredProcedure).Item("@RETURN_VALUE") < 0 Then Throw New Exception("Failed to insert new Production Status.")

                        'Clear Hash out
                        oHash.Clear()
                    Next
                End If
                scope.Complete()

            End Using
        End If

        Return intVehicleID

    End Function
    Public Function Insert(ByVal strWholeVIN As String, ByVal intUserID As Integer, Optional ByVal blnActive As Boolean = True, Optional ByVal blnSold As Boolean = True, Optional ByVal strComments As String = "", Optional ByVal intDealerID As Integer = 0, Optional ByVal strDealerCode As String = "", Optional ByVal strHologram As String = "", Optional ByVal strEngineNumber As String = "", Optional ByVal strKeyNumber As String = "", Optional ByVal strAxleNumber As String = "", Optional ByVal strManufacturerRouteCode As String = "", Optional ByVal intEventSourceID As Integer = 0, Optional ByVal intEventSourceRecordID As Integer = 0, Optional ByVal strManufacturerRouteCode2 As String = "", Optional ByVal strOrderNumber As String = "", Optional ByVal strSequenceNumber As String = "", Optional ByVal dtmPlannedProduction As Date = Nothing, Optional ByVal intMarketID As Integer = 0, Optional ByVal intFleetID As Integer = 0) As Integer

        Dim intVehicleID As Integer = Melsabex.RALDERIA.DA.Vehicle.VehicleIDSelectByWholeVIN(strWholeVIN)

        If intVehicleID = 0 Then
            'Validate VIN
            Dim intValidationResult As Integer = RALDERIA.DA.Vehicle.VINValidate(strWholeVIN)
            If intValidationResult < 1 Then
                Return intValidationResult
            End If
        End If

        'Add the vehicle detail to the VIN master table
        'Get intVehicleID       

        intVehicleID = RALDERIA.DA.Vehicle.Insert(strWholeVIN, blnActive, _
                               blnSold, strComments, intDealerID, strDealerCode, _
                               strHologram, strEngineNumber, strKeyNumber, _
                               strAxleNumber, strManufacturerRouteCode, strManufacturerRouteCode2, _
                               strOrderNumber, strSequenceNumber, dtmPlannedProduction, intMarketID, intFleetID)


        If intVehicleID > 0 Then

            'Add the ID into event table
            Dim intVehicleEventID As Integer = LogEvent(EnumEvent.VAdd, intVehicleID, intUserID, 0, "", "", "", "", 0, intEventSourceID, intEventSourceRecordID)
        Else
            Throw New Exception(String.Format("Error inserting new vehicle detail for {0}.", strWholeVIN))
        End If

        Return intVehicleID

    End Function

#End Region

    ''' <summary>
    ''' NOTE: This logic is hard-coded; only validates against 8-digit "manufacturing parts" of the VIN. Not for validating whole VIN.
    ''' </summary>
    Public Overridable Function VINModelValidate(ByVal strVINNumber As String, Optional ByVal intManufacturerID As Integer = 0) As Integer

        ' Only the first 8 characters are looked up. Left returns a shorter VIN whole. The result
        ' is -2 for an unknown model and 0 otherwise.
        Dim intVINModelID As Integer = RALDERIA.DA.VINModel.VINModelIDSelectByVINModel(Left(strVINNumber, 8))
        If intVINModelID = 0 Then
            Return ErrorCode.VINModelInvalid
        Else
            Return 0
        End If

    End Function

    Public Function FetchVehicleID(ByVal strVINNumber As String) As Integer
        Return RALDERIA.DA.Vehicle.VehicleIDSelectByWholeVIN(strVINNumber)
    End Function

#Region "ArriveVehicle"

    Public Overridable Function ArriveVehicle(ByVal intVehicleID As Integer, ByVal intUserID As Integer, _
                        ByVal intLocationID As Integer, _
                        ByVal strWorkDate As String, ByVal intParkZoneID As Integer, _
                        Optional ByVal intLoadID As Integer = 0, _
                        Optional ByVal intEventSourceID As Integer = 0, Optional ByVal intEventSourceRecordID As Integer = 0, _
                        Optional ByVal strEventDate As String = "", _
                        Optional ByVal strOperator As String = "", _
                        Optional ByVal strDriver As String = "", _
                        Optional ByVal strComment As String = "", _
                        Optional ByVal strBayLocation As String = "") As Boolean

        ' Returns True when the location layer returns an ID above 0. strWorkDate fills two
        ' arguments of that call.
        Return (VehicleLocation.ArriveVehicle(intVehicleID, intLocationID, strWorkDate, intParkZoneID, strBayLocation, strComment, strWorkDate, intLoadID, intEventSourceRecordID, intEventSourceID, strEventDate, "", 0, intUserID, True, strOperator, strDriver) > 0)
    End Function

    ''' <param name="intVehicleID">The value of the Vehicle's ID in the vehicle table</param>
    ''' <param name="intLoadID">The value of the Load ID on the Vehicle event</param>
    ''' <param name="intEventSourceID">The value of the Event Source ID on the Vehicle event</param>
    ''' <param name="dtmEventDate">The value of the event date on the Vehicle event</param>
    ''' <param name="strOperator">The value of the Operator on the Vehicle event</param>
    ''' <param name="strDriver">The value of the Driver on the Vehicle event</param>
    ''' <param name="intCarrierID">The value of the Carrier ID on the Vehicle event</param>
    ''' <param name="intLocationID">The value of the Location ID on the Vehicle event</param>
    ''' <param name="objParkZoneRowBay">The value of the destination Row-Bay for the arrival</param>
    ''' <param name="strComments">The value of the Comment on the Vehicle event</param>
    ''' <param name="intUserID">The value of the User ID on the Vehicle event</param>
    ''' <returns>The results of the location change</returns>
    Public Function ArriveVehicle(ByVal intVehicleID As Integer, _
        ByVal intLoadID As Integer, _
        ByVal intEventSourceID As Integer, _
        ByVal dtmEventDate As Date, _
        ByVal strOperator As String, _
        ByVal strDriver As String, _
        ByVal intCarrierID As Integer, _
        ByVal intLocationID As Integer, _
        ByVal objParkZoneRowBay As ParkZoneRowBay, _
        ByVal strComments As String, _
        ByVal intUserID As Integer) As LocationChangedEventResults

        Dim oVehLocEvent As New LocationChangedEventResults

        ' The Row-Bay must pass IsValidMinimum before any work starts. The whole result is then
        ' replaced by the one the full overload returns.
        If Not IsNothing(objParkZoneRowBay) AndAlso objParkZoneRowBay.IsValidMinimum = True Then
            oVehLocEvent.VehicleParkZoneRowBay = objParkZoneRowBay
        Else
            Throw New ValidationException(String.Format("A valid destination Row-Bay at Location ID {1} was not provided for Vehicle ID {0}.", intVehicleID, intLocationID))
        End If

        ' No VIN or dealer details are passed on, so intVehicleID must be above 0 for the full
        ' overload to update rather than insert. The empty production status skips that save.
        oVehLocEvent = ArriveVehicle(Nothing, Nothing, Nothing, Nothing, Date.MinValue, intEventSourceID, 0, dtmEventDate, strOperator, strDriver, intCarrierID, intLocationID, objParkZoneRowBay, intUserID, strComments, intVehicleID, 0, True, Nothing, 0, "", "", "", "", "", "", "", 0, 0, 0, Date.MinValue, dtmEventDate, Date.MinValue, intLoadID, 0)

        Return oVehLocEvent

    End Function

    Public Function ArriveVehicle(ByVal strVIN As String, _
    ByVal strProductionStatus As String, _
    ByVal strDealerCode As String, _
    ByVal strRouteCode As String, _
    ByVal dtmProductionDate As Date, _
    ByVal intEventSourceID As Integer, _
    ByVal dtmEventDate As Date, _
    ByVal strOperator As String, _
    ByVal strDriver As String, _
    ByVal intCarrierID As Integer, _
    ByVal intLocationID As Integer, _
    ByVal objParkZoneRowBay As ParkZoneRowBay, _
    ByVal intUserID As Integer, _
    ByVal strComments As String, _
    ByVal intVehicleID As Integer, _
    ByVal strRouteCode2 As String) As LocationChangedEventResults

        Dim oVehLocEvent As New LocationChangedEventResults

        If Not IsNothing(objParkZoneRowBay) AndAlso objParkZoneRowBay.IsValidMinimum = True Then
            oVehLocEvent.VehicleParkZoneRowBay = objParkZoneRowBay
        Else
            Throw New ValidationException(String.Format("A valid destination Row-Bay at Location ID {1} was not provided for VIN {0}.", strVIN, intLocationID))
        End If

        ' The event source record ID, manufacturer and load IDs are passed as 0 and the work date
        ' as MinValue. The event date also fills the begin-date argument.
        oVehLocEvent = ArriveVehicle(strVIN, strProductionStatus, strDealerCode, strRouteCode, dtmProductionDate, intEventSourceID, 0, dtmEventDate, strOperator, strDriver, intCarrierID, intLocationID, objParkZoneRowBay, intUserID, strComments, intVehicleID, 0, True, Nothing, 0, "", "", "", "", strRouteCode2, "", "", 0, 0, 0, Date.MinValue, dtmEventDate, Date.MinValue, 0, 0)

        Return oVehLocEvent

    End Function

    Public Function ArriveVehicle(ByVal strVIN As String, _
    ByVal strProductionStatus As String, _
    ByVal strDealerCode As String, _
    ByVal strRouteCode As String, _
    ByVal dtmProductionDate As Date, _
    ByVal intEventSourceID As Integer, _
    ByVal dtmEventDate As Date, _
    ByVal strOperator As String, _
    ByVal strDriver As String, _
    ByVal intCarrierID As Integer, _
    ByVal intLocationID As Integer, _
    ByVal objParkZoneRowBay As ParkZoneRowBay, _
    ByVal intUserID As Integer, _
    ByVal strComments As String, _
    ByVal intVehicleID As Integer, _
    ByVal intManufacturerID As Integer, _
    ByVal dtmWorkDate As Date, _
    ByVal dtmBeginDate As Date, _
    ByVal dtmEndDate As Date, _
    ByVal intBeginLoadID As Integer, _
    ByVal intEndLoadID As Integer, _
    ByVal strRouteCode2 As String) As LocationChangedEventResults

        Dim oVehLocEvent As New LocationChangedEventResults

        If Not IsNothing(objParkZoneRowBay) AndAlso objParkZoneRowBay.IsValidMinimum = True Then
            oVehLocEvent.VehicleParkZoneRowBay = objParkZoneRowBay
        Else
            Throw New ValidationException(String.Format("A valid destination Row-Bay at Location ID {1} was not provided for VIN {0}.", strVIN, intLocationID))
        End If

        oVehLocEvent = ArriveVehicle(strVIN, strProductionStatus, strDealerCode, strRouteCode, dtmProductionDate, intEventSourceID, 0, dtmEventDate, strOperator, strDriver, intCarrierID, intLocationID, objParkZoneRowBay, intUserID, strComments, intVehicleID, intManufacturerID, True, Nothing, 0, "", "", "", "", strRouteCode2, "", "", 0, 0, 0, dtmWorkDate, dtmEventDate, dtmEndDate, intBeginLoadID, intEndLoadID)

        Return oVehLocEvent

    End Function
    Public Function ArriveVehicle(ByVal strVIN As String, _
    ByVal strProductionStatus As String, _
    ByVal strDealerCode As String, _
    ByVal strRouteCode As String, _
    ByVal dtmProductionDate As Date, _
    ByVal intEventSourceID As Integer, _
    ByVal intEventSourceRecordID As Integer, _
    ByVal dtmEventDate As Date, _
    ByVal strOperator As String, _
    ByVal strDriver As String, _
    ByVal intCarrierID As Integer, _
    ByVal intLocationID As Integer, _
    ByVal objParkZoneRowBay As ParkZoneRowBay, _
    ByVal intUserID As Integer, _
    ByVal strComments As String, _
    ByVal intVehicleID As Integer, _
    ByVal intManufacturerID As Integer, _
    ByVal blnActive As Boolean, _
    ByVal blnSold As Boolean?, _
    ByVal intDealerID As Integer, _
    ByVal strHologram As String, _
    ByVal strEngineNumber As String, _
    ByVal strKeyNumber As String, _
    ByVal strAxleNumber As String, _
    ByVal strManufacturerRouteCode2 As String, _
    ByVal strOrderNumber As String, _
    ByVal strSequenceNumber As String, _
    ByVal intMarketID As Integer, _
    ByVal intFleetID As Integer, _
    ByVal intShift As Integer, _
    ByVal dtmWorkDate As Date, _
    ByVal dtmBeginDate As Date, _
    ByVal dtmEndDate As Date, _
    ByVal intBeginLoadID As Integer, _
    ByVal intEndLoadID As Integer) As LocationChangedEventResults

        'This overload needs ProductionStatus, DealerCode, and RouteCode - if anyone wants to arrive
        'a VIN in addition to processing those details (most of the time, really) - then use this

        'Init the returnable object.
        Dim oVehLocEvent As New LocationChangedEventResults
        ' The event type is set to arrival here because DataAuthority below is looked up by it.
        oVehLocEvent.VehicleEvent = EnumEvent.VArav 'initialize the working variable to an arrival
        oVehLocEvent.LoadID = intBeginLoadID
        Try

            'Assume success
            Using scope As New TxScope(TransactionScopeOption.Required)

                ' The wrapper overloads reject Nothing before calling in. A direct call with
                ' Nothing gets an empty ParkZoneRowBay, which takes intLocationID below.
                If IsNothing(objParkZoneRowBay) Then
                    objParkZoneRowBay = New ParkZoneRowBay
                End If

                ' A zero location ID on the bay is filled from intLocationID. Arrive uses this
                ' location for the event, the location row and the default work-order options.
                If objParkZoneRowBay.ParkZoneRow.ParkZone.Location.ID = 0 Then
                    objParkZoneRowBay.ParkZoneRow.ParkZone.Location.ID = intLocationID
                End If

                'Enter the vehicle into the system if intVehicleID not passed
                If intVehicleID = 0 Then


                    ' A Nothing value for blnSold is sent as True. Insert returns a negative code
                    ' for a VIN that fails validation, and that code is raised below as a
                    ' ValidationException naming the ErrorCode value.
                    oVehLocEvent.VehicleID = Me.Insert(strVIN, intUserID, blnActive, _
                        IIf(IsNothing(blnSold), True, blnSold), strComments, intDealerID, strDealerCode, _
                        strHologram, strEngineNumber, strKeyNumber, strAxleNumber, strRouteCode, intEventSourceID, _
                        intEventSourceRecordID, strManufacturerRouteCode2, strOrderNumber, strSequenceNumber, dtmProductionDate, _
                         intMarketID, intFleetID)
                    'Error code is less than zero
                    If oVehLocEvent.VehicleID < 0 Then
                        Throw New ValidationException(String.Format("VIN {0} failed validation ({1}) and was not added to the system.", strVIN, CType(oVehLocEvent.VehicleID, ErrorCode)))
                    End If
                Else

                    oVehLocEvent.VehicleID = intVehicleID

                    'Update current dealer
                    'If the caller has the authority to do so -
                    ' only if this arrival IS the dealerupdate record that caused this update
                    ' Security check... only allow this to happen if the Event Source ID and
                    ' the Authority source is 61.
                    Using da As New DataAuthority(oVehLocEvent.VehicleEvent, intEventSourceID, intLocationID, intCarrierID)
                        ' DataAuthority decides which fields this event source may write for this
                        ' event, location and carrier. Unauthorized fields are passed as Nothing,
                        ' 0, Date.MinValue or False, while comments, user, location, operator,
                        ' driver and source values are always passed. Active goes as False and
                        ' Sold as Nothing when they are not authorized.
                        If da.IsAnyWritable Then

                            oVehLocEvent.UpdateVehicleEventID = Me.Update(oVehLocEvent.VehicleID, _
                                                    If(da.IsAuth("fdDealerCode"), strDealerCode, Nothing), _
                                                    If(da.IsAuth("fdRouteCode"), strRouteCode, Nothing), _
                                                    If(da.IsAuth("fdProductionDate"), dtmProductionDate, Date.MinValue), _
                                                    intUserID, _
                                                    If(da.IsAuth("fdDealerID"), intDealerID, 0), _
                                                    If(da.IsAuth("fdManufacturerRouteCode2"), strManufacturerRouteCode2, Nothing), _
                                                    strComments, _
                                                    If(da.IsAuth("fdHologram"), strHologram, Nothing), _
                                                    If(da.IsAuth("fdEngineNumber"), strEngineNumber, Nothing), _
                                                    If(da.IsAuth("fdKeyNumber"), strKeyNumber, Nothing), _
                                                    If(da.IsAuth("fdAxleNumber"), strAxleNumber, Nothing), _
                                                    If(da.IsAuth("fdOrderNumber"), strOrderNumber, Nothing), _
                                                    If(da.IsAuth("fdSequenceNumber"), strSequenceNumber, Nothing), _
                                                     0, _
                                                     If(da.IsAuth("fdMarketID"), intMarketID, 0), _
                                                    If(da.IsAuth("fdFleetID"), intFleetID, 0), _
                                                    intLocationID, intEventSourceID, intEventSourceRecordID, _
                                                    strOperator, strDriver, _
                                                    If(da.IsAuth("fdActive"), blnActive, False), _
                                                    If(da.IsAuth("fdSold"), blnSold, Nothing))
                        End If
                    End Using
                End If

                ' The Load is built from intBeginLoadID and takes the caller's driver, which
                ' Arrive writes on the arrival event.
                Dim objLoad As New Load(oVehLocEvent.LoadID)
                objLoad.Driver = strDriver

                'Execute location change state logic
                Dim oArrivalEventResults As LocationChangedEventResults = Me.Arrive(oVehLocEvent.VehicleID, objLoad, objParkZoneRowBay, dtmEventDate, strComments, strOperator, intShift, dtmWorkDate, intEventSourceID, intEventSourceRecordID, intUserID)

                oVehLocEvent.VehicleParkZoneRowBay = objParkZoneRowBay
                oVehLocEvent.VehicleEventID = oArrivalEventResults.VehicleEventID
                oVehLocEvent.VehicleLocationID = oArrivalEventResults.VehicleLocationID
                oVehLocEvent.VehicleStatusID = oArrivalEventResults.VehicleStatusID
                oArrivalEventResults = Nothing


                'Now insert the production status if the value is non-blank
                'NOTE: This is done in a block by itself since some things 
                ' insert with no status value provided; whereas other things 
                ' (IngateMobile - overload -1-) does not have to insert 
                ' Production Status because it already does it
                If Not String.IsNullOrEmpty(strProductionStatus) Then

                    ' The production status is saved only when one is given. A MinValue event date
                    ' is replaced by Now. The date round-trips through a culture string, so
                    ' fractions of a second are dropped.
                    oVehLocEvent.ProductionStatusVehicleEventID = VehicleProductionStatus.Save(oVehLocEvent.VehicleID, strProductionStatus, _
                            intManufacturerID, CDate(If(dtmEventDate = Date.MinValue, Now.ToString, dtmEventDate.ToString)), _
                            intUserID, intEventSourceID, oVehLocEvent.VehicleProductionStatusID)
                End If

                scope.Complete()
            End Using
            Return oVehLocEvent
        Catch ex As Exception
            'Assume Vehicle insertion failed
            Dim errorDetail As String = "Vehicle Arrival failed"
            ' The first zero ID, in the order the steps run, names the failing step. These IDs
            ' come from work done in the scope that was not completed, so they only locate the
            ' failure.
            If oVehLocEvent.VehicleID <= 0 Then
                errorDetail = "Vehicle failed to insert"
            ElseIf oVehLocEvent.VehicleEventID <= 0 Then
                errorDetail = "Vehicle Event failed to insert"
            ElseIf oVehLocEvent.VehicleLocationID <= 0 Then
                errorDetail = "Vehicle Location failed to insert"
            ElseIf oVehLocEvent.VehicleStatusID <= 0 Then
                errorDetail = "Vehicle Status failed to insert"
            ElseIf oVehLocEvent.ProductionStatusVehicleEventID <= 0 OrElse oVehLocEvent.VehicleProductionStatusID <= 0 Then
                errorDetail = "Vehicle Production Status failed to insert or update"
            End If
            'Reset the error using this class's information
            ex.Data("LocationChangedEvent") = String.Format(" {0} for VIN {1}. VehicleID={2}.", errorDetail, strVIN, oVehLocEvent.VehicleID)
            ' The detail text is stored in the Data of the original exception, which becomes
            ' InnerException of the one thrown here. Handlers read it from
            ' InnerException.Data("LocationChangedEvent").
            Throw New Exception(ex.Message, ex)
        End Try

    End Function

#End Region

#Region "MoveVehicle"

    ''' <summary>
    ''' No TxScope is opened here. The status lookup, validation, VMove action, dealer update and
    ''' production-status save are separate calls unless the caller wraps them.
    ''' </summary>
    <Obsolete("This method is deprecated. Use ELTAVIK Vehicle.Move() instead. The new method will only perform the move, it will not update vehicle properties.")> Public Function MoveVehicle(ByVal strVIN As String, _
        ByVal intVehicleID As Integer, _
        ByVal intManufacturerID As Integer, _
        ByVal strProductionStatus As String, _
        ByVal strDealerCode As String, _
        ByVal strRouteCode As String, _
        ByVal dtmProductionDate As Date, _
        ByVal intCarrierID As Integer, _
        ByVal intEventSourceID As Integer, _
        ByVal intEventSourceRecordID As Integer, _
        ByVal dtmEventDate As Date, _
        ByVal dtmWorkDate As Date, _
        ByVal intLocationID As Integer, _
        ByVal intDestinationLocationID As Integer, _
        ByVal objParkZoneRowBay As ParkZoneRowBay, _
        ByVal intUserID As Integer, _
        ByVal intStatusID As Integer, _
        ByVal strOperator As String, _
        ByVal strDriver As String, _
        ByVal strShift As String, _
        ByVal strComments As String, _
        ByVal strManufacturerRouteCode2 As String) As LocationChangedEventResults


        Dim oVehLocEvent As New LocationChangedEventResults

        oVehLocEvent.VehicleEvent = EnumEvent.VMove 'initialize the working variable to a Vehicle Move
        ' dtmAudit is the event date, or Now when none was given. It feeds the duplicate check and
        ' the production-status date.
        Dim dtmAudit As Date = If(dtmEventDate = Date.MinValue, Now, dtmEventDate)

        oVehLocEvent.VehicleID = intVehicleID

        'None was provided; retreive the default 
        If intStatusID = 0 Then
            ' Status 0 means keep the current status. If no status is on file, StatusID stays 0
            ' and ValidateVehicleForMove looks it up again.
            Using ds As DataSet = VehicleStatus.GetCurrentStatus(oVehLocEvent.VehicleID, strVIN)

                If ds.Tables(0).Rows.Count > 0 Then
                    oVehLocEvent.StatusID = ds.Tables(0).Rows(0).Item("fdStatusID")
                End If

            End Using
        Else
            'Use setting that was passed
            oVehLocEvent.StatusID = intStatusID
        End If


        'Will throw exception if validation fails
        Dim blnValidMove As Boolean = Vehicle.ValidateVehicleForMove(strVIN, dtmAudit, intLocationID, objParkZoneRowBay, oVehLocEvent.StatusID)


        'NOTE: Use of this general-purpose (UpdateVINAction) method to process this 
        ' action code is obsolete.  There are other methods that include complex validations 
        ' that should be used instead.

        'Update the event history and locations tables
        oVehLocEvent.VehicleEventID = UpdateVINAction(intUserID, strVIN, EnumEvent.VMove, _
                        If(dtmEventDate = Date.MinValue, dtmAudit.ToString, dtmEventDate.ToString), _
                        If(dtmWorkDate = Date.MinValue, Now.ToString, dtmWorkDate.ToString), strShift, intLocationID, intDestinationLocationID, _
                           objParkZoneRowBay.ParkZoneRow.ParkZone.ID, objParkZoneRowBay.BayLocation, oVehLocEvent.StatusID, strOperator, strDriver, _
                           strComments, intEventSourceID, intEventSourceRecordID, False)

        'Retrieve the newly-inserted location record - this is not the same as what is passed in when swapping tires... the location record IS updated
        oVehLocEvent.VehicleLocationID = VehicleLocation.FetchID(oVehLocEvent.VehicleID, oVehLocEvent.VehicleEventID, intLocationID)

        'Update current dealer 
        'If the caller has the authority to do so -
        ' only if this arrival IS the dealerupdate record that caused this update
        ' Security check... Updates - changes - are only allowed if the Event Source ID
        ' is the Authority source.
        Using ds As DataSet = VehicleDataAuthority.Fetch(intLocationID, intCarrierID, oVehLocEvent.VehicleEvent, intEventSourceID, ResultSetType.DataSet)
            If ds.Tables.Count > 0 Then
                Dim da As New DataAuthority(ds)
                Using da.DataAuthorityTable
                    If da.IsAnyWritable Then
                        Dim objVehicle As New Vehicle

                        ' Route code 2 follows the fdRouteCode permission here. Dealer ID,
                        ' hologram, engine, key, axle, order, sequence, market and fleet are
                        ' always passed as Nothing or 0, and Active as False.
                        oVehLocEvent.UpdateVehicleEventID = objVehicle.Update(oVehLocEvent.VehicleID, _
                                                  If(da.IsAuth("fdDealerCode"), strDealerCode, Nothing), _
                                                 If(da.IsAuth("fdRouteCode"), strRouteCode, Nothing), _
                                                 If(da.IsAuth("fdProductionDate"), dtmProductionDate, Date.MinValue), _
                                                 intUserID, _
                                                 0, If(da.IsAuth("fdRouteCode"), strManufacturerRouteCode2, Nothing), strComments, Nothing, Nothing, Nothing, _
                                                 Nothing, Nothing, Nothing, 0, 0, 0, _
                                                 intLocationID, intEventSourceID, intEventSourceRecordID, strOperator, strDriver, False, Nothing)

                        'Now insert the production status if the value is non-blank
                        If da.IsAuth("fdProductionStatus") Then

                            ' The production status is saved whenever fdProductionStatus is
                            ' authorized, dated with dtmAudit.
                            oVehLocEvent.ProductionStatusVehicleEventID = VehicleProductionStatus.Save(oVehLocEvent.VehicleID, strProductionStatus, _
                             intManufacturerID, If(dtmEventDate = Date.MinValue, dtmAudit, dtmEventDate), _
                             intUserID, intEventSourceID, oVehLocEvent.VehicleProductionStatusID)

                        End If

                    End If
                End Using
            End If
        End Using

        Return oVehLocEvent

    End Function

    Public Function MoveVehicle(ByVal strVIN As String, _
    ByVal intVehicleID As Integer, _
    ByVal intManufacturerID As Integer, _
    ByVal strProductionStatus As String, _
    ByVal strDealerCode As String, _
    ByVal strRouteCode As String, _
    ByVal dtmProductionDate As Date, _
    ByVal intCarrierID As Integer, _
    ByVal intEventSourceID As Integer, _
    ByVal intEventSourceRecordID As Integer, _
    ByVal dtmEventDate As Date, _
    ByVal dtmWorkDate As Date, _
    ByVal intLocationID As Integer, _
    ByVal intDestinationLocationID As Integer, _
    ByVal objParkZoneRowBay As ParkZoneRowBay, _
    ByVal intUserID As Integer, _
    ByVal intStatusID As Integer, _
    ByVal strOperator As String, _
    ByVal strDriver As String, _
    ByVal strShift As String, _
    ByVal strComments As String) As LocationChangedEventResults

        ' Forwards with an empty route code 2.
        Return MoveVehicle(strVIN, intVehicleID, intManufacturerID, strProductionStatus, _
    strDealerCode, strRouteCode, _
    dtmProductionDate, intCarrierID, intEventSourceID, _
    intEventSourceRecordID, dtmEventDate, dtmWorkDate, _
    intLocationID, intDestinationLocationID, objParkZoneRowBay, _
    intUserID, intStatusID, strOperator, strDriver, strShift, strComments, "")

    End Function

#End Region

#Region "Depart Vehicle"

    ''' <param name="intVehicleID"></param>
    ''' <param name="intUserID"></param>
    ''' <param name="intLocationID"></param>
    ''' <param name="strWorkDate"></param>
    ''' <param name="intLoadID"></param>
    ''' <param name="intEventSourceID"></param>
    ''' <param name="intEventSourceRecordID"></param>
    ''' <param name="strEventDate"></param>
    ''' <param name="strShift"></param>
    ''' <param name="strOperator"></param>
    ''' <param name="strDriver"></param>
    ''' <param name="strComment"></param>
    Public Overridable Function DepartVehicle(ByVal intVehicleID As Integer, ByVal intUserID As Integer, _
                        ByVal intLocationID As Integer, _
                        ByVal strWorkDate As String, Optional ByVal intLoadID As Integer = 0, _
                        Optional ByVal intEventSourceID As Integer = 0, Optional ByVal intEventSourceRecordID As Integer = 0, Optional ByVal strEventDate As String = "", _
                        Optional ByVal strShift As String = "", _
                        Optional ByVal strOperator As String = "", _
                        Optional ByVal strDriver As String = "", _
                        Optional ByVal strComment As String = "" _
                        ) As Boolean

        ' Returns True when the location layer returns an ID above 0.
        Return (VehicleLocation.DepartVehicle(intVehicleID, intUserID, intLocationID, strWorkDate, intLoadID, intEventSourceID, intEventSourceRecordID, strEventDate, strShift, strOperator, strDriver, strComment, "", False, True) > 0)
    End Function

#End Region

    ''' <summary>
    ''' Action 1 places the hold on every VIN in the "VINs" table, and any other value releases it.
    ''' One customer request covers all VINs. No TxScope is opened, so VINs processed before a
    ''' failure keep their changes unless the caller wraps the call.
    ''' </summary>
    Public Sub VehicleHoldActionTemp(ByVal dstVINList As DataSet, ByVal intManufacturerID As Integer, ByVal intCustomerID As Integer, ByVal intHoldCodeID As Integer, ByVal strRequestCode As String, ByVal strRequestor As String, ByVal strRequestDate As String, ByVal strScheduledStartDate As String, ByVal strScheduledEndDate As String, ByVal strDescription As String, ByVal intUserID As Integer, ByVal intActionID As Integer)

        Dim dtbHoldCodes As New DataTable
        Dim drEachVIN, drHoldCodes As DataRow
        Dim intVehicleID, intVINModelID, intCustomerRequestID As Integer
        Dim rdrVINModel As SqlDataReader
        Dim dstNew As New DataSet
        With dtbHoldCodes.Columns
            .Add("fdHoldCodeID", GetType(Integer))
            .Add("fdScheduledStartDate", GetType(String))
            .Add("fdScheduledEndDate", GetType(String))
            .Add("fdLockdownCustomerRequestID", GetType(Integer))
            .Add("fdReleaseCustomerRequestID", GetType(Integer))
        End With

        dstNew.Tables.Add("tbVINDetail")
        With dstNew.Tables("tbVINDetail").Columns
            .Add("fdWholeVIN", GetType(System.String))
            .Add("fdVehicleID", GetType(System.Int32))
            .Add("fdVINModelID", GetType(System.Int32))
            .Add("fdManufacturerID")
            .Add("fdActive", GetType(System.Int32))
            .Add("fdSold", GetType(System.Int32))
            .Add("fdComment", GetType(System.String))
            .Add("fdDealerID", GetType(System.Int32))
            .Add("fdDealerCode", GetType(System.String))
            .Add("fdHologramNumber", GetType(System.Int32))
            .Add("fdEventSourceID", GetType(System.Int32))
            .Add("fdEventSourceRecordID", GetType(System.Int32))
        End With

        ' The request is written before the loop, so it exists even when the VIN table is empty.
        intCustomerRequestID = DA.CustomerRequest.Insert(intCustomerID, strRequestDate, strRequestor, intUserID, strRequestCode, strDescription, "", "")

        If intActionID = 1 Then        ' Hold VIN 

            For Each drEachVIN In dstVINList.Tables("VINs").Rows

                rdrVINModel = VINModel.FetchByVINModel(Left(CStr(drEachVIN("fdWholeVIN")), 8), ResultSetType.DataReader, 0)

                If rdrVINModel.Read Then
                    intVINModelID = rdrVINModel("fdVINModelID")
                End If

                Dim drNew As DataRow = dstNew.Tables("tbVINDetail").NewRow
                drNew("fdWholeVIN") = drEachVIN("fdWholeVIN")
                drNew("fdVehicleID") = 0
                drNew("fdVINModelID") = intVINModelID
                drNew("fdManufacturerID") = intManufacturerID
                drNew("fdActive") = True
                drNew("fdSold") = False
                drNew("fdComment") = ""
                drNew("fdDealerID") = 0
                drNew("fdDealerCode") = ""
                drNew("fdHologramNumber") = 0
                drNew("fdEventSourceID") = 1
                drNew("fdEventSourceRecordID") = 0
                dstNew.Tables("tbVINDetail").Rows.Add(drNew)

                ' Insert registers a VIN not yet on file and returns the ID of a known one.
                ' Unknown VINs are therefore added before they are held. -1 is a failed check
                ' digit and -2 an unknown model.
                intVehicleID = Insert(dstNew, intUserID)

                If intVehicleID = ErrorCode.VINInvalid Then
                    Throw New Library.ValidationException("Unable to process:Invalid VIN")
                End If
                If intVehicleID = ErrorCode.VINModelInvalid Then
                    Throw New Library.ValidationException("Unable to process:Invalid VIN Model or VIN Model not found in our system")
                End If


                drHoldCodes = dtbHoldCodes.NewRow
                drHoldCodes("fdHoldCodeID") = intHoldCodeID
                drHoldCodes("fdScheduledStartDate") = strScheduledStartDate
                drHoldCodes("fdScheduledEndDate") = strScheduledEndDate
                drHoldCodes("fdLockdownCustomerRequestID") = intCustomerRequestID
                dtbHoldCodes.Rows.Add(drHoldCodes)

                PutVehicleOnHold(dtbHoldCodes, intVehicleID, intUserID, 0, 0)
                dstNew.Tables("tbVINDetail").Rows.Clear()
                rdrVINModel.Close()

            Next

        Else                          ' Release Vehicle 

            For Each drEachVIN In dstVINList.Tables("VINs").Rows

                rdrVINModel = VINModel.FetchByVINModel(Left(CStr(drEachVIN("fdWholeVIN")), 8), ResultSetType.DataReader, 0)

                If rdrVINModel.Read Then
                    intVINModelID = rdrVINModel("fdVINModelID")
                End If

                Dim drNew As DataRow = dstNew.Tables("tbVINDetail").NewRow
                drNew("fdWholeVIN") = drEachVIN("fdWholeVIN")
                drNew("fdVehicleID") = intVehicleID
                drNew("fdVINModelID") = intVINModelID
                drNew("fdManufacturerID") = intManufacturerID
                drNew("fdActive") = True
                drNew("fdSold") = False
                drNew("fdComment") = ""
                drNew("fdDealerID") = 0
                drNew("fdDealerCode") = ""
                drNew("fdEventSourceID") = 1
                drNew("fdEventSourceRecordID") = 0
                dstNew.Tables("tbVINDetail").Rows.Add(drNew)

                intVehicleID = Insert(dstNew, intUserID)

                If intVehicleID = ErrorCode.VINInvalid Then
                    Throw New Library.ValidationException("Invalid VIN")
                End If
                If intVehicleID = ErrorCode.VINModelInvalid Then
                    Throw New Library.ValidationException("Invalid VIN Model")
                End If


                drHoldCodes = dtbHoldCodes.NewRow
                drHoldCodes("fdHoldCodeID") = intHoldCodeID
                drHoldCodes("fdScheduledStartDate") = strScheduledStartDate
                drHoldCodes("fdScheduledEndDate") = strScheduledEndDate
                drHoldCodes("fdReleaseCustomerRequestID") = intCustomerRequestID
                dtbHoldCodes.Rows.Add(drHoldCodes)

                ReleaseVehicleFromHold(dtbHoldCodes, intVehicleID, intUserID)
                dstNew.Tables("tbVINDetail").Rows.Clear()
                rdrVINModel.Close()

            Next

        End If

    End Sub


#Region "Allocation"


    Public Enum AllocateResult
        SUCCESS
        VIN_DOES_NOT_EXIST
        BAD_LOCATION_NAME
        BAD_DEALER_CODE
    End Enum

    Public Enum DeallocateResult
        SUCCESS
        VIN_DOES_NOT_EXIST
        VIN_NOT_AT_LOCATION
        VIN_NOT_ASSIGNED_TO_DEALER
    End Enum

    ''' <summary>
    ''' Input problems return an AllocateResult code. When no ship-to location can be found, an
    ''' exception is thrown instead. The dealer code is checked before any database read.
    ''' </summary>
    Public Overloads Function Allocate(ByVal strVIN As String, ByVal strPriority As String, _
                                       ByVal strDealerCode As String, ByVal blnUseAlternateDeliveryAddress As Boolean, _
                                       ByVal strLocationName As String, ByVal strAddress As String, _
                                       ByVal strCity As String, ByVal strState As String, ByVal strZipCode As String, _
                                       ByVal strAlternateDealerCode As String, _
                                       ByVal intUserID As Integer, ByVal intEventSourceID As Integer) As AllocateResult

        Dim blnValid As Boolean = True

        Dim rdrVehicle As SqlDataReader
        Dim objLocation As Location

        Dim intVehicleID As Integer
        Dim intManufacturerID As Integer
        Dim intCurrentDealerID As Integer
        Dim intDealerID As Integer = 0

        Try
            If strDealerCode Is Nothing OrElse strDealerCode.Length = 0 Then
                Return AllocateResult.BAD_DEALER_CODE
            End If

            rdrVehicle = RALDERIA.DA.Vehicle.FetchAllocation(strVIN, ResultSetType.DataReader)
            If Not rdrVehicle.Read Then
                Return AllocateResult.VIN_DOES_NOT_EXIST
            End If
            ' Returning True/False significantly
            ' masks the true nature of failure but that may be
            ' all right wrt this situation; also using the BACKDOOR
            ' to just get the needed data outside the scope of the Location Class
            ' as a whole is a bit of a coding sin but time is short and focus is wide,
            ' that's what we get after all...
            objLocation = New Location
            intVehicleID = rdrVehicle.Item("fdVehicleID")
            intManufacturerID = rdrVehicle.Item("fdManufacturerID")
            intCurrentDealerID = DeNullLong(rdrVehicle.Item("fdDealerID"), 0)

            'Get the delivery address
            intDealerID = objLocation.TranslateDealerCode(intManufacturerID, strDealerCode)

            Dim intShipToLocationID As Integer = 0

            ' A known dealer without the alternate flag ships to the dealer itself. Every other
            ' case needs a location name, even when the alternate dealer code resolves.
            If intDealerID > 0 And blnUseAlternateDeliveryAddress = False Then
                intShipToLocationID = intDealerID
            Else

                If strLocationName Is Nothing Then
                    Return AllocateResult.BAD_LOCATION_NAME
                End If
                If strLocationName.Length = 0 Then
                    Return AllocateResult.BAD_LOCATION_NAME
                End If

                Dim blnValidLocationDealerManufacturer As Boolean = False
                If blnUseAlternateDeliveryAddress Then
                    If strAlternateDealerCode Is Nothing OrElse strAlternateDealerCode.Length = 0 Then
                        Return AllocateResult.BAD_DEALER_CODE
                    End If
                    intShipToLocationID = objLocation.TranslateDealerCode(intManufacturerID, strAlternateDealerCode)
                    blnValidLocationDealerManufacturer = intShipToLocationID <> 0
                End If

                Try
                    If intShipToLocationID = 0 Then
                        ' Falls back to a location found by name. When none exists, the exception
                        ' below is logged and rethrown.
                        intShipToLocationID = objLocation.IsLocationExisted(strLocationName)
                        If intShipToLocationID = 0 Then
                            Throw New Exception("Location does not exist. Location: " & strLocationName & " City: " & strCity & " State: " & strState)
                        End If
                    End If
                    If blnUseAlternateDeliveryAddress Then
                        ' An alternate dealer code that did not resolve is only logged. Allocation
                        ' continues to the location found by name.
                        If Not blnValidLocationDealerManufacturer And intShipToLocationID > 0 Then
                            Melsabex.Library.Logging.Log.Error("The Dealer Code " & strAlternateDealerCode & " does not have a record in tbLocationDealerManufacturer table.  " & vbCrLf & "Location Name: " & strLocationName & vbCrLf & "Address: " & strAddress & vbCrLf & " City: " & strCity & vbCrLf & " State: " & strState, APP_RALDERIA, "TBLocationDealerManufacturerError")
                        End If
                    Else
                        ' Reaching here without the alternate flag means the dealer code gave no
                        ' ID above 0. The location found by name becomes the dealer, and the
                        ' dealer code is mapped to it for this manufacturer. Example: an unknown
                        ' code with a location named "X" whose ID is 40 gives dealer 40 and
                        ' ship-to 40.
                        intDealerID = intShipToLocationID
                        objLocation.InsertUpdateDealerManufacturer(intDealerID, intManufacturerID, strDealerCode)
                    End If
                Catch ex As Exception
                    ' Duplicate-key and duplicate work order item failures skip the error log.
                    ' Every failure is rethrown either way.
                    If InStr(ex.ToString, "Cannot insert duplicate key row in object") Or InStr(ex.ToString, "Duplicate work order item") Then
                        blnValid = False
                    End If

                    If blnValid Then
                        Melsabex.Library.Logging.Log.Error(ex.ToString, APP_RALDERIA, "TBLocationDealerManufacturerError")
                    End If
                    Throw ex
                End Try
            End If

            ' Writes dealer and ship-to through UpdateAllocation with no shipping instructions. An
            ' empty priority keeps the stored one.
            If Not Me.UpdateAllocation(strVIN, intUserID, intEventSourceID, strPriority, intDealerID, intShipToLocationID, "") Then
                Return AllocateResult.VIN_DOES_NOT_EXIST
            End If

        Finally
            If Not rdrVehicle Is Nothing Then
                Try
                    rdrVehicle.Close()
                Catch
                    'Nothing more we can do
                End Try
            End If
        End Try

        Return AllocateResult.SUCCESS

    End Function
    ''' <param name="strVIN"></param>
    ''' <param name="strPriority"></param>
    ''' <param name="strDealerCode"></param>
    ''' <param name="strUseAlternateDeliveryAddress">Set to length 1 to skip, y- alternate, N- dealer</param>
    ''' <param name="strLocationName"></param>
    ''' <param name="strAddress"></param>
    ''' <param name="strCity"></param>
    ''' <param name="strState"></param>
    ''' <param name="strZipCode"></param>
    ''' <param name="strAlternateDealerCode"></param>
    ''' <param name="intUserID"></param>
    ''' <param name="intEventSourceID"></param>
    ''' <param name="ContactName"></param>
    ''' <param name="PhoneNumber"></param>
    ''' <param name="ShippingInstructions"></param>
    ''' <param name="ShipToName"></param>
    Public Overloads Function Allocate1(ByVal strVIN As String, ByVal strPriority As String, _
                                      ByVal strDealerCode As String, _
                                      ByVal strUseAlternateDeliveryAddress As String, _
                                      ByVal strLocationName As String, ByVal strAddress As String, _
                                      ByVal strCity As String, ByVal strState As String, ByVal strZipCode As String, _
                                      ByVal strAlternateDealerCode As String, _
                                      ByVal intUserID As Integer, ByVal intEventSourceID As Integer, _
                                      ByVal ContactName As String, ByVal PhoneNumber As String, _
                                      ByVal ShippingInstructions As String, _
                                      ByVal ShipToName As String) As AllocateResult

        ' The alternate flag decides the path. "N" or blank ships to the dealer when its code
        ' gives an ID above 0. "Y" uses an alternate destination and "B" a custom trail delivery
        ' address. Any other value, or an unknown dealer, creates or maps a named DESTINATION
        ' location.
        Dim rdrVehicle As SqlDataReader
        Dim objLocation As Location

        Dim intVehicleID As Integer
        Dim intManufacturerID As Integer
        Dim intCurrentDealerID As Integer
        Dim intDealerID As Integer = 0

        Try
            If strDealerCode Is Nothing OrElse strDealerCode.Length = 0 Then
                Return AllocateResult.BAD_DEALER_CODE
            End If

            rdrVehicle = RALDERIA.DA.Vehicle.FetchAllocation(strVIN, ResultSetType.DataReader)
            If Not rdrVehicle.Read Then
                Return AllocateResult.VIN_DOES_NOT_EXIST
            End If
            ' Returning True/False significantly
            ' masks the true nature of failure but that may be
            ' all right wrt this situation; also using the BACKDOOR
            ' to just get the needed data outside the scope of the Location Class
            ' as a whole is a bit of a coding sin but time is short and focus is wide,
            ' that's what we get after all...
            objLocation = New Location
            intVehicleID = rdrVehicle.Item("fdVehicleID")
            intManufacturerID = rdrVehicle.Item("fdManufacturerID")
            intCurrentDealerID = DeNullLong(rdrVehicle.Item("fdDealerID"), 0)

            'Get the delivery address

            intDealerID = objLocation.TranslateDealerCode(intManufacturerID, strDealerCode)

            Dim enmLocationType As EnumLocationType
            Dim intShipToLocationID As Integer = 0

            ' strUseAlternateDeliveryAddress must not be Nothing. Or evaluates both sides, so Trim
            ' is called on it even when it equals "N".
            If intDealerID > 0 And (strUseAlternateDeliveryAddress = "N" Or strUseAlternateDeliveryAddress.Trim = "") Then
                intShipToLocationID = intDealerID
            Else

                enmLocationType = EnumLocationType.DESTINATION 'CA_ALT LOCATION TYPE

                If strLocationName Is Nothing OrElse strLocationName.Length = 0 Then
                    Return AllocateResult.BAD_LOCATION_NAME
                End If

                Dim blnValidLocationDealerManufacturer As Boolean = False
                If strUseAlternateDeliveryAddress = "Y" Or strUseAlternateDeliveryAddress = "B" Then
                    Select Case strUseAlternateDeliveryAddress
                        Case "B"
                            enmLocationType = EnumLocationType.CUSTOM_TRAIL_DELIVERY_ADDRESS 'CA_ALT LOCATION TYPE
                        Case "Y"
                            enmLocationType = EnumLocationType.DESTINATION
                    End Select
                    If strAlternateDealerCode Is Nothing OrElse strAlternateDealerCode.Length = 0 Then
                        Return AllocateResult.BAD_DEALER_CODE
                    End If
                    ' The alternate dealer code is tried first. Failing that, the lookup uses
                    ' ShipToName and the address, and the alternate code is mapped to any location
                    ' found that way.
                    intShipToLocationID = objLocation.TranslateDealerCode(intManufacturerID, strAlternateDealerCode)
                    'if Alternat Location or Vehicle Location does not exist then add a record
                    If intShipToLocationID = 0 Then
                        intShipToLocationID = RALDERIA.DA.Vehicle.LocationIDFetchByLocationNameAddress(ShipToName, strAddress, strCity, strState)
                        If intShipToLocationID > 0 Then objLocation.InsertUpdateDealerManufacturer(intShipToLocationID, intManufacturerID, strAlternateDealerCode)
                    End If

                    blnValidLocationDealerManufacturer = intShipToLocationID <> 0
                End If

                Try
                    If intShipToLocationID = 0 Then
                        ' The new location takes strLocationName, while the lookup above searched
                        ' by ShipToName and address.
                        intShipToLocationID = objLocation.NewLocation(strLocationName, String.Empty, Nothing, String.Empty, String.Empty, String.Empty, String.Empty, String.Empty, strAddress, strCity, strState, strZipCode, String.Empty, enmLocationType, True, False, False, PhoneNumber, String.Empty, ContactName, False, False, 0, 0, "", 0, True, 0, 0)
                    Else
                        'added 2/28/2010 when using alternate location to updated the address
                        If strUseAlternateDeliveryAddress = "Y" Then
                            ' Only "Y" refreshes the address of a location that already exists;
                            ' "B" leaves it as it is.
                            objLocation.UpdateAddress(strAddress, strCity, strState, strZipCode, intShipToLocationID)
                        End If

                    End If
                    ' After a create, the alternate code is mapped to the new location. A location
                    ' found by address above has already been mapped.
                    If strUseAlternateDeliveryAddress = "B" Or strUseAlternateDeliveryAddress = "Y" Then
                        If Not blnValidLocationDealerManufacturer And intShipToLocationID > 0 Then
                            objLocation.InsertUpdateDealerManufacturer(intShipToLocationID, intManufacturerID, strAlternateDealerCode)
                        End If
                    Else
                        ' This path maps the main dealer code to the ship-to location, but
                        ' intDealerID keeps its translated value. An unknown dealer code is
                        ' therefore still allocated with dealer 0, unlike Allocate.
                        objLocation.InsertUpdateDealerManufacturer(intShipToLocationID, intManufacturerID, strDealerCode)
                    End If
                Catch ex As Exception
                    Melsabex.Library.Logging.Log.Error(ex.ToString, APP_RALDERIA, "TBLocationDealerManufacturerError")
                    Throw ex
                End Try
            End If

            ' Same as Allocate, but the caller's shipping instructions are passed on.
            If Not Me.UpdateAllocation(strVIN, intUserID, intEventSourceID, strPriority, intDealerID, intShipToLocationID, ShippingInstructions) Then
                Return AllocateResult.VIN_DOES_NOT_EXIST
            End If

        Finally
            If Not rdrVehicle Is Nothing Then
                Try
                    rdrVehicle.Close()
                Catch ex As Exception
                    'Nothing more we can do
                End Try
            End If
        End Try

        Return AllocateResult.SUCCESS

    End Function


    Public Function UpdateAllocation(ByVal strVIN As String, ByVal intUserID As Integer, ByVal intEventSourceID As Integer, ByVal strPriority As String, _
                                     ByVal intDealerID As Integer, ByVal intShipToLocationID As Integer, Optional ByVal strShippingInstructions As String = "") As Boolean
        ' shortcut to call the whole monty with no carrier/transport mode info
        Dim intVehicleID As Integer = RALDERIA.DA.Vehicle.VehicleIDSelectByWholeVIN(strVIN)

        ' Carrier 0 with transportation mode 1 matches neither carrier branch of the full
        ' overload, so this shortcut never assigns or clears a carrier. A False result for a
        ' missing allocation row is not passed on; this overload always returns True.
        UpdateAllocation(intVehicleID, intUserID, _
                         intEventSourceID, strPriority, _
                         intDealerID, intShipToLocationID, _
                         0, Date.Now.ToString, 0, 1, "", 0, strShippingInstructions)

        Return True
    End Function

    ''' <summary>
    ''' Updates the delivery point, priority and carrier allocation information.
    ''' Carrier logic ONLY updates when a carrier has NOT been previously allocated
    ''' (essentially - only assign a carrier once... no yo-yoing
    ''' </summary>
    ''' <param name="intVehicleID">value of vehicle id</param>
    ''' <param name="intUserID">user id in the ralderia.user table</param>
    ''' <param name="intEventSourceID">event source id for tracking</param>
    ''' <param name="strPriority">priority code</param>
    ''' <param name="intDealerID">dealer id (location type 1)</param>
    ''' <param name="intShipToLocationID">ship to location id (location type 3)</param>
    ''' <param name="intCarrierID">carrier id value</param>
    ''' <param name="strEventDate">event date on the activity</param>
    ''' <param name="intEventSourceRecordID">event source record id - default zero</param>
    Public Function UpdateAllocation(ByVal intVehicleID As Integer, ByVal intUserID As Integer, ByVal intEventSourceID As Integer, ByVal strPriority As String, _
                                     ByVal intDealerID As Integer, _
                                     ByVal intShipToLocationID As Integer, _
                                     ByVal intCarrierID As Integer, ByVal strEventDate As String, _
                                     Optional ByVal intEventSourceRecordID As Integer = 0, Optional ByVal intTransportationModeID As Integer = EnumTransportationMode.Rail_Van, Optional ByVal strCarrierAllocationDate As String = "", _
                                     Optional ByVal intLocationID As Integer = 0, Optional ByVal strShippingInstructions As String = "") As Boolean

        'This function has to work properly when given as input several combinations
        'of new and previously done carrier, priority, and dealer info
        '
        'VSP Actions             Original reason
        '                        To be reviewed:  Is this one real?
        'QuickAllocate           Enter a VIN and its dealer/delivery point
        '                        Missing columns: priority, 
        'Update Allocation       Change min available date
        '                        Change priority
        '                        New carrier info (sent to EDI, transportation mode 1: train)
        'Allocate Carriers       New carrier info (sent to EDI, transportation mode 1: train)

        'This function has to forward the following data updates to the proper tables for
        'the vehicle event history/audit function service
        '
        '        Information                     Audit Event
        'Min avail date                           VAcot
        'priority                                 VPrCh
        '                                           also, if 3 or 5 then put the vehicle on hold under "Test"
        'dealer/ship to location info             VShLCh
        'carrier info                             VAcot
        '  also, carrier info is sent to EDI (VAcot sent to EDI)

        'Sequence of Operations:
        '1. Fetch the current carrier and shipto location and dealer information (necessary to determine 
        'whether to update, what is being changed). 
        'Object 1: Do not update VEHICLEDETAIL. Use existing dealer update routine for that.
        'If Not primary chain events and the dealerupdate event are properly linked then this doesn't work.
        'So emply a onehour-rule in the selectdealer query and just ignore partial keys in the vehicledealer table.

        '2. If the dealer, shipplant, or priority info changed then put a record in the VPrCh audit table
        'and apply the change to the dealer, priority, and shipplant tables.

        '3. If the carrier info or transportation mode has changed, there is no previous carrier info in the vehiclecarrier table,
        'and a carrier has been provided then insert a "carrier change" audit event and
        'enter the carrier info in the "current info" tables.


        Dim rdrVehicle As SqlDataReader
        Dim strWholeVIN As String
        Dim intManufacturerID As Integer
        Dim strPriorityCode As String
        Dim intCurrentDealerID As Integer
        Dim intCurrentShipToLocationID As Integer
        Dim intCurrentCarrierID As Integer
        Dim strCurrentDateTime As String
        Dim intTransportModeCode As Integer

        Dim strChangeString As String
        Dim intAuditVehicleEventId As Integer

        Dim intCarrierEventID As Integer

        Try
            'Priority 	Drop Dead Allocated: strDmCurrentDrop Date != empty && dmid != currentdmid
            'Priority      Final Marketing NonAllocated strDmCurrentDrop Date empty
            'Priority      Normal Marketing Allocated Destination updated
            'Virtually all other information entry events: UpdateDestination


            'fetch the current allocation info.
            'Input vehicleid.
            'Or whole vin.
            'GetAllocation
            'Get back: whole vin, manufacturer id, dealer id, carrier id, shiptolocationid, priority, min avail date.
            'If one and only one record exists then return that information. Otherwise error.
            '
            rdrVehicle = RALDERIA.DA.Vehicle.FetchAllocation(intVehicleID, ResultSetType.DataReader)
            ' With no allocation row, False is returned before anything is written.
            If Not rdrVehicle.Read Then
                Return False
            End If
            'get the current values out of the database
            strWholeVIN = rdrVehicle("fdWholeVIN")
            intManufacturerID = rdrVehicle("fdManufacturerID")
            strPriorityCode = DeNullString(rdrVehicle("fdPriority"), "")
            intCurrentDealerID = DeNullLong(rdrVehicle("fdDealerID"), 0)
            intCurrentShipToLocationID = DeNullLong(rdrVehicle("fdShipToLocationID"), 0)
            intCurrentCarrierID = DeNullLong(rdrVehicle("fdCarrierID"), 0)
            strCurrentDateTime = rdrVehicle("fdEventDate")
            intTransportModeCode = rdrVehicle("fdTransportationModeID")

            'translate incoming data to consistent values (nothing missing)
            'Replace missing allocation date with current date and time
            If strEventDate = "1/1/1900" Then
                ' Only the exact text "1/1/1900" counts as a missing date. Other spellings of that
                ' date are kept as given.
                strEventDate = Date.Now.ToString
            End If

            If strCarrierAllocationDate = "" Then
                ' An empty carrier allocation date becomes Now.
                strCarrierAllocationDate = Date.Now.ToString
            End If

            'Replace missing priority code with current priority code
            If strPriority = "" Then
                ' An empty priority keeps the stored one, so the text built next shows no priority
                ' change. Example: priority 2 to 3, dealer 0 to 15, ship-to and carrier unchanged
                ' give "Priority changed from 2 to 3 ; DealerID changed from <null> to 15 ;  ;  ;
                ' EventDate", then the stored date, " : " and the new date.
                strPriority = strPriorityCode
            End If

            'assume all objects are current - processwithdestination does not update carrier info
            'so this only grabs history for dealer, priority, and shiptolocation changes
            'then the rest of the method updates dealer, priority, shiptolocation 

            'Re-process results
            strChangeString = GetIntValueChangedString("Priority", strPriorityCode, strPriority) & _
                              " ; " & GetIntValueChangedString("DealerID", intCurrentDealerID, intDealerID) & _
                              " ; " & GetIntValueChangedString("ShipToLocationID", intCurrentShipToLocationID, intShipToLocationID) & _
                              " ; " & GetIntValueChangedString("CarrierID", intCurrentCarrierID, intCarrierID) & _
                              " ; EventDate" & strCurrentDateTime & " : " & strEventDate

            'Check whether priority change or any other info was changed
            If intShipToLocationID <> intCurrentShipToLocationID OrElse intDealerID <> intCurrentDealerID OrElse strPriority <> strPriorityCode Then

                'insert master audit record

                intAuditVehicleEventId = RALDERIA.DA.VehicleEvent.Insert(intVehicleID, EnumEvent.VShLCh, Date.Now.ToString, 0, intUserID, "", "", intEventSourceRecordID, strEventDate, intEventSourceID, strChangeString, 0, "")

                ' This is reached only when ship-to, dealer or priority differs. One
                ' VHoldCode-style master event, VShLCh, links the priority, dealer and ship-to
                ' detail rows below. None of these writes opens a TxScope of its own.
                RALDERIA.DA.Vehicle.UpdateAllocation(intVehicleID, strPriority, intDealerID, intShipToLocationID, 0, strShippingInstructions)

                'VPrCh priority change audit details
                'audit details go into the detail table
                If strPriority <> strPriorityCode Then
                    ' Stores the new and old priority under the master event.
                    RALDERIA.DA.VehiclePriority.Insert(intVehicleID, intAuditVehicleEventId, strPriority, strPriorityCode)
                    'KLUDGE 2/1/2010 Per request put vehicle on test hold if the priority is change to 3 or 5
                    If intManufacturerID = EnumManufacturer.Belviria Then
                        ' This hold rule applies only to manufacturer 50. Priority "3" or "5" puts
                        ' the vehicle on hold code "HH" from now, with Date.MaxValue as the end.
                        If strPriority = "3" Or strPriority = "5" Then
                            PutVehicleOnOneHold("HH", Date.Now, Date.MaxValue, 0, strWholeVIN, intUserID, intEventSourceID, 0)
                        Else
                            ' This runs on every priority change to a value other than 3 or 5,
                            ' whether or not an HH hold is in place. The release event is logged
                            ' with user 0. FetchHoldCodeIDFromCode throws when no "HH" hold code
                            ' resolves for the VIN, and that exception leaves this method.
                            ReleaseIndividualHoldFromVehicle(intVehicleID, 0, FetchHoldCodeIDFromCode("HH", strWholeVIN), 0, Date.Now, 0)
                        End If
                    End If

                End If

                ' A dealer detail row is written only when the dealer changed, holding the new and
                ' old values.
                If intDealerID <> intCurrentDealerID Then
                    RALDERIA.DA.VehicleDealer.Insert(intVehicleID, intAuditVehicleEventId, intDealerID, intCurrentDealerID)
                End If

                If intShipToLocationID <> intCurrentShipToLocationID Then
                    RALDERIA.DA.VehicleShipTo.Insert(intVehicleID, intAuditVehicleEventId, intShipToLocationID, intCurrentShipToLocationID)
                End If

            End If

            ' A carrier change is written only when a carrier above zero is given and either the
            ' carrier or the transportation mode differs from the stored one. Example: stored
            ' carrier 12 on mode 1, called with carrier 12 and mode 2, writes a VCaCh event.
            ' Carrier 0 never does.
            If (intCarrierID <> intCurrentCarrierID AndAlso intCarrierID > 0) Or (intTransportModeCode <> intTransportationModeID AndAlso intCarrierID > 0) Then
                'Add the vehicle action to the ALLOCATION HISTORY table

                intCarrierEventID = RALDERIA.DA.VehicleEvent.Insert(intVehicleID, EnumEvent.VCaCh, Date.Now.ToString, 0, intUserID, "", "" _
                    , intEventSourceRecordID, strCarrierAllocationDate, intEventSourceID, strChangeString, intLocationID, "")


                'Add the carrier info into current carrier table

                RALDERIA.DA.VehicleCarrier.Insert(intVehicleID, intCarrierEventID, _
                    intCarrierID, intCurrentCarrierID, intTransportationModeID)

            Else
                ' Clearing the carrier needs both carrier 0 and transportation mode 0. Carrier 0
                ' with any other mode falls through both branches and leaves the stored carrier as
                ' it is.
                If intCurrentCarrierID <> intCarrierID AndAlso intCarrierID = 0 And intTransportationModeID = 0 Then
                    ' The deallocation is dated Now, not with strEventDate.
                    Call DeallocateCarrier(intVehicleID, intUserID, intEventSourceID, Date.Now.ToString)
                End If
            End If

        Finally
            If Not rdrVehicle Is Nothing Then
                Try
                    rdrVehicle.Close()
                Catch
                    'Nothing more we can do
                End Try
            End If
        End Try
        Return True

    End Function

    ''' <summary>
    ''' Vehicle Deallocate method moves information from the VehicleAllocation
    ''' to the VehicleHistory.  This is essentially an "unallocate" but is too long
    ''' a term for use within code
    ''' </summary>
    ''' <param name="strVIN">Any incoming string VIN</param>
    ''' <param name="intLocationID">The current location the vehicle resides at - i.e. 'loadlocationid'; this is 'locationid', not 'shiptolocationid'</param>
    ''' <param name="strDealerCode">THIS dealercode returns this VIN to... YTI vs. IXMEFEN dealercode allocation...</param>
    ''' <param name="intEventSourceID">Event Source</param>
    ''' <param name="intUserID">-Optional- Default = Zero (0) = 'Deallocate'</param>
    ''' <returns>Integer</returns>
    ''' <remarks>'KEY' value = 'Priority' - For both the Allocation History add and Update</remarks>
    Public Function Deallocate(ByVal strVIN As String, ByVal intLocationID As Integer, ByVal strDealerCode As String, ByVal intEventSourceID As Integer, Optional ByVal intUserID As Integer = 0) As DeallocateResult

        ' The checks run in order: VIN on file, current location equal to intLocationID, and
        ' dealer code translating to the stored dealer. Only after all three pass are dealer and
        ' ship-to cleared.
        Dim rdrVehicle As SqlDataReader
        Dim objLocation As Location

        Dim intManufacturerID As Integer
        Dim intCurrentLocationID As Integer
        Try
            rdrVehicle = RALDERIA.DA.Vehicle.FetchAllocation(strVIN, ResultSetType.DataReader)
            If Not rdrVehicle.Read Then
                Return DeallocateResult.VIN_DOES_NOT_EXIST
            End If

            intCurrentLocationID = VehicleLocation.GetCurrentLocationID(strVIN)

            If intLocationID <> intCurrentLocationID Then
                Return DeallocateResult.VIN_NOT_AT_LOCATION
            End If

            objLocation = New Location
            intManufacturerID = rdrVehicle.Item("fdManufacturerID")
            If objLocation.TranslateDealerCode(intManufacturerID, strDealerCode) <> DeNullLong(rdrVehicle.Item("fdDealerID"), 0) Then
                Return DeallocateResult.VIN_NOT_ASSIGNED_TO_DEALER
            End If
            Dim strPriority As String = DeNullString(rdrVehicle.Item("fdPriority"), CStr(0))
            ' Dealer and ship-to are cleared by passing 0 for both. The stored priority is passed
            ' back so that only dealer and ship-to change. The carrier is kept because the
            ' VIN-based UpdateAllocation sends carrier 0 with mode 1.
            If Not UpdateAllocation(strVIN, intUserID, intEventSourceID, strPriority, 0, 0, "") Then
                Return DeallocateResult.VIN_DOES_NOT_EXIST
            End If

        Finally
            If Not rdrVehicle Is Nothing Then
                Try
                    rdrVehicle.Close()
                Catch
                    'Nothing more we can do
                End Try
            End If
        End Try

        Return DeallocateResult.SUCCESS

    End Function

#End Region

#Region "Production Status"
    ''' <summary>
    ''' Calls VehicleProductionStatus.UpdateProductionStatus().
    ''' General Production Status adds or updates use InsertProductionStatus()
    ''' 2011-02-28 this is used only to update by date shipped. no more add.
    ''' date/status add is now unused.
    ''' </summary>
    ''' <param name="intUserID">User added</param>
    ''' <param name="intEventSourceID">Event source ID /w intEventSourceRecordID = 61 to return - else 0</param>
    ''' <param name="intVehicleID">vehicle added to</param>
    ''' <param name="intProductionStatusID">Production status being added.</param>
    ''' <param name="dtmProductionStatus">Production status date.</param>
    Public Sub UpdateProductionStatus(ByVal intUserID As Integer, ByVal intEventSourceID As Integer, ByVal intVehicleID As Integer, ByVal intProductionStatusID As Integer, ByVal dtmProductionStatus As Date)
        VehicleProductionStatus.UpdateProductionStatus(intUserID, intEventSourceID, intVehicleID, intProductionStatusID, dtmProductionStatus)
    End Sub

#End Region


#Region "UpdateIXMEFEN"
    ''' <param name="intVehicleID">VehicleId</param>
    ''' <param name="strOriginSPLC">OriginSplc</param>
    ''' <param name="strDestinationSPLC">DestinationSplc</param>
    ''' <param name="strSalesColorCode">SalesColorCode</param>
    ''' <param name="strRouteCode">RouteCode</param>
    ''' <param name="strOriginRouteCode">OriginRouteCode</param>
    ''' <remarks>Inserts or updates IXMEFEN data on the specified vehicle.</remarks> 
    Public Sub UpdateIXMEFEN(ByVal intVehicleID As Integer, _
        ByVal strOriginSPLC As String, _
        ByVal strDestinationSPLC As String,
        ByVal strSalesColorCode As String,
        Optional ByVal strRouteCode As String = Nothing,
        Optional ByVal strOriginRouteCode As String = Nothing)

        VehicleIXMEFEN.InsertUpdate(intVehicleID, strOriginSPLC, strDestinationSPLC, strSalesColorCode)
        ' The update is skipped only when both route codes are Nothing; an empty string counts as
        ' given. Example: route "R1" with origin Nothing still calls the update, passing Nothing
        ' for the origin.
        If Not (strRouteCode Is Nothing And strOriginRouteCode Is Nothing) Then
            RALDERIA.DA.Vehicle.UpdateManufacturerRouteCodes(intVehicleID, strRouteCode, strOriginRouteCode)
        End If
    End Sub

#End Region


#Region "shared functions"

    ''' <summary>
    ''' Returns "" when the values are equal, and the null value prints as "&lt;null&gt;". Example:
    ''' ("CarrierID", 0, 12) gives "CarrierID changed from &lt;null&gt; to 12".
    ''' </summary>
    Public Shared Function GetIntValueChangedString(ByVal strName As String, ByVal intOldValue As Integer, ByVal intNewValue As Integer, Optional ByVal intNullValue As Integer = 0) As String

        If intOldValue = intNewValue Then Return ""

        Dim strReturn As String = strName & " changed from "
        If intOldValue = intNullValue Then
            strReturn += "<null>"
        Else
            strReturn += CStr(intOldValue)
        End If
        strReturn += " to "
        If intNewValue = intNullValue Then
            strReturn += "<null>"
        Else
            strReturn += CStr(intNewValue)
        End If

        Return strReturn

    End Function

    ''' <summary>
    ''' This is the string form. VB string comparison treats Nothing as equal to "", so both print
    ''' as "&lt;null&gt;".
    ''' </summary>
    Private Function GetIntValueChangedString(ByVal strName As String, ByVal strOldValue As String, ByVal strNewValue As String, Optional ByVal strNullValue As String = "") As String

        If strOldValue = strNewValue Then Return ""

        Dim strReturn As String = strName & " changed from "
        If strOldValue = strNullValue Then
            strReturn += "<null>"
        Else
            strReturn += strOldValue
        End If
        strReturn += " to "
        If strNewValue = strNullValue Then
            strReturn += "<null>"
        Else
            strReturn += strNewValue
        End If

        Return strReturn

    End Function

#End Region

    ''' <summary>
    ''' The purpose of this method is to modify an existing Car Hold that exists in the rule table. 
    ''' This is required to correct incorrect release date or incorrect valid thru dates. 
    ''' which is not supported in the current Vehicle hold action functions.
    ''' </summary>
    ''' <param name="strVIN"></param>
    ''' <param name="intManufacturerID"></param>
    ''' <param name="intCustomerID"></param>
    ''' <param name="intHoldCodeID"></param>
    ''' <param name="strScheduledStartDate"></param>
    ''' <param name="strScheduledEndDate"></param>
    ''' <param name="intUserID"></param>
    ''' <param name="strAction">Entry: Hold VIN 
    ''' Release: Release Vehicle</param>
    ''' <param name="intCustomerRequestID"></param>
    ''' <remarks>
    ''' Not usable in current form until both - CD account &amp; hold type specified 
    ''' are added to the incoming parameters. Also will need the instigator or 
    ''' user's ID to add to the vehicletrackinghistory event that occurs 
    ''' during this modification process.
    ''' </remarks>
    Public Sub VehicleHoldAction(ByVal strVIN As String, ByVal intManufacturerID As Integer, ByVal intCustomerID As Integer, ByVal intHoldCodeID As Integer, ByVal strScheduledStartDate As String, ByVal strScheduledEndDate As String, ByVal intUserID As Integer, ByVal strAction As String, ByVal intCustomerRequestID As Integer)

        Dim dtbHoldCodes As New DataTable
        Dim drHoldCodes As DataRow
        Dim intVehicleID, intVINModelID As Integer
        Dim rdrVINModel As SqlDataReader
        Dim dstNew As New DataSet
        With dtbHoldCodes.Columns
            .Add("fdHoldCodeID", GetType(Integer))
            .Add("fdScheduledStartDate", GetType(String))
            .Add("fdScheduledEndDate", GetType(String))
            .Add("fdLockdownCustomerRequestID", GetType(Integer))
            .Add("fdReleaseCustomerRequestID", GetType(Integer))
            .Add("fdVehicleHoldCodeID", GetType(Integer))
        End With

        dstNew.Tables.Add("tbVINDetail")
        With dstNew.Tables("tbVINDetail").Columns
            .Add("fdWholeVIN", GetType(System.String))
            .Add("fdVehicleID", GetType(System.Int32))
            .Add("fdVINModelID", GetType(System.Int32))
            .Add("fdManufacturerID")
            .Add("fdActive", GetType(System.Int32))
            .Add("fdSold", GetType(System.Int32))
            .Add("fdComment", GetType(System.String))
            .Add("fdDealerID", GetType(System.Int32))
            .Add("fdDealerCode", GetType(System.String))
            .Add("fdHologramNumber", GetType(System.Int32))
            .Add("fdEventSourceID", GetType(System.Int32))
            .Add("fdEventSourceRecordID", GetType(System.Int32))
            .Add("fdFleetID", GetType(System.Int32))
        End With

        rdrVINModel = VINModel.FetchByVINModel(Left(strVIN, 8), ResultSetType.DataReader, 0)

        If rdrVINModel.Read Then
            intVINModelID = rdrVINModel("fdVINModelID")
        End If

        ' The reader is closed before the scope opens and before Insert runs its own database
        ' calls.
        If Not rdrVINModel.IsClosed Then
            Call rdrVINModel.Close()
        End If

        ' Registration of an unknown VIN and the hold change are written in one TxScope.
        Using scope As New TxScope(TransactionScopeOption.Required)

            ' "E" enters the hold; any other value releases it.
            If strAction = "E" Then

                Dim drNew As DataRow = dstNew.Tables("tbVINDetail").NewRow
                drNew("fdWholeVIN") = strVIN
                drNew("fdVehicleID") = 0
                drNew("fdVINModelID") = intVINModelID
                drNew("fdManufacturerID") = intManufacturerID
                drNew("fdActive") = True
                drNew("fdSold") = False
                drNew("fdComment") = ""
                drNew("fdDealerID") = 0
                drNew("fdDealerCode") = ""
                drNew("fdHologramNumber") = 0
                drNew("fdEventSourceID") = 1
                drNew("fdEventSourceRecordID") = 0
                drNew("fdFleetID") = 0 ' not available in vehicle events at present
                dstNew.Tables("tbVINDetail").Rows.Add(drNew)

                intVehicleID = Insert(dstNew, intUserID)

                If intVehicleID = ErrorCode.VINInvalid Then
                    Throw New Library.ValidationException("Unable to process:Invalid VIN")
                End If
                If intVehicleID = ErrorCode.VINModelInvalid Then
                    Throw New Library.ValidationException("Unable to process:Invalid VIN Model or VIN Model not found in our system")
                End If


                drHoldCodes = dtbHoldCodes.NewRow
                drHoldCodes("fdHoldCodeID") = intHoldCodeID
                drHoldCodes("fdScheduledStartDate") = strScheduledStartDate
                drHoldCodes("fdScheduledEndDate") = strScheduledEndDate
                drHoldCodes("fdLockdownCustomerRequestID") = intCustomerRequestID
                drHoldCodes("fdVehicleHoldCodeID") = 0
                dtbHoldCodes.Rows.Add(drHoldCodes)

                PutVehicleOnHold(dtbHoldCodes, intVehicleID, intUserID, 0, 0)
                dstNew.Tables("tbVINDetail").Rows.Clear()

            Else
                Dim drNew As DataRow = dstNew.Tables("tbVINDetail").NewRow
                drNew("fdWholeVIN") = strVIN
                drNew("fdVehicleID") = intVehicleID
                drNew("fdVINModelID") = intVINModelID
                drNew("fdManufacturerID") = intManufacturerID
                drNew("fdActive") = True
                drNew("fdSold") = False
                drNew("fdComment") = ""
                drNew("fdDealerID") = 0
                drNew("fdDealerCode") = ""
                drNew("fdHologramNumber") = 0
                drNew("fdEventSourceID") = 1
                drNew("fdEventSourceRecordID") = 0
                drNew("fdFleetID") = 0 ' not available in vehicle events at present
                dstNew.Tables("tbVINDetail").Rows.Add(drNew)

                intVehicleID = Insert(dstNew, intUserID)

                If intVehicleID = ErrorCode.VINInvalid Then
                    Throw New Library.ValidationException("Invalid VIN")
                End If
                If intVehicleID = ErrorCode.VINModelInvalid Then
                    Throw New Library.ValidationException("Unable to process:Invalid VIN Model or VIN Model not found in our system")
                End If


                drHoldCodes = dtbHoldCodes.NewRow
                drHoldCodes("fdHoldCodeID") = intHoldCodeID
                drHoldCodes("fdScheduledStartDate") = strScheduledStartDate
                drHoldCodes("fdScheduledEndDate") = strScheduledEndDate
                drHoldCodes("fdReleaseCustomerRequestID") = intCustomerRequestID
                ' A zero vehicle hold code ID makes ReleaseVehicleFromHold release every current
                ' hold of this hold code.
                drHoldCodes("fdVehicleHoldCodeID") = 0
                dtbHoldCodes.Rows.Add(drHoldCodes)

                ReleaseVehicleFromHold(dtbHoldCodes, intVehicleID, intUserID)
                dstNew.Tables("tbVINDetail").Rows.Clear()

            End If

            scope.Complete()

        End Using

    End Sub

    ''' <summary>
    ''' Set Vehicle priority in the database to the provided value.
    ''' </summary>
    ''' <param name="intVehicleID">ID of the vehicle to change</param>
    ''' <param name="strPriority">Value to apply</param>
    Public Sub SetPriority(ByVal intVehicleID As Integer, ByVal strPriority As String)
        ' Writes the priority directly. No VPrCh event is logged and the manufacturer 50 hold rule
        ' is not applied.
        RALDERIA.DA.Vehicle.VehiclePriorityUpdate(intVehicleID, strPriority)
    End Sub


#Region "Update Transmission Code"

    ''' <summary>
    ''' Set a Vehicle Transmission Code in the database to the provided value.
    ''' </summary>
    ''' <param name="strTransmissionCode">Value to apply - DEFAULT invalid value = NULL or empty</param>
    ''' <param name="intVehicleID">ID of the vehicle to change</param>
    Public Sub UpdateTransmissionCode(ByVal strTransmissionCode As String, ByVal intVehicleID As Integer)
        RALDERIA.DA.Vehicle.UpdateTransmissionCode(strTransmissionCode, intVehicleID)
    End Sub

#End Region

    Public Overloads Function UpdateCarrierAllocation(ByVal intVehicleID As Integer, ByVal intUserID As Integer, ByVal intEventSourceID As Integer, _
                                                      ByVal intCarrierID As Integer, _
                                                      ByVal strEventDate As String, _
                                                      Optional ByVal intTransportationModeID As Integer = EnumTransportationMode.Rail_Van) As Boolean

        Dim rdrVehicle As SqlDataReader
        Dim strWholeVIN As String
        Dim intCurrentCarrierID As Integer
        Dim strCurrentDateTime As String
        Dim strChangeString As String
        Dim intCarrierEventID As Integer

        Try

            ' Unlike UpdateAllocation, a change of transportation mode alone writes nothing, and
            ' carrier 0 never clears the stored carrier. False is returned only when no allocation
            ' row exists.
            rdrVehicle = RALDERIA.DA.Vehicle.FetchAllocation(intVehicleID, ResultSetType.DataReader)
            If Not rdrVehicle.Read Then
                Return False
            End If

            strWholeVIN = rdrVehicle("fdWholeVIN")
            intCurrentCarrierID = DeNullLong(rdrVehicle("fdCarrierID"), 0)
            strCurrentDateTime = rdrVehicle("fdEventDate")

            'translate incoming data to consistent values (nothing missing)
            'Replace missing allocation date with current date and time
            If strEventDate = "1/1/1900" Then
                strEventDate = Date.Now.ToString
            End If

            'Re-process results
            strChangeString = GetIntValueChangedString("CarrierID", intCurrentCarrierID, intCarrierID) & " ; EventDate" & strCurrentDateTime & " : " & strEventDate

            'Store carrier info in audit table and return event id
            If intCarrierID <> intCurrentCarrierID AndAlso intCarrierID > 0 Then

                'Add the carrier info into current carrier table


                Using scope As New TxScope(TransactionScopeOption.Required)

                    ' The VCaCh event and the carrier row are written in one TxScope, with event
                    ' source record ID 0.
                    intCarrierEventID = RALDERIA.DA.VehicleEvent.Insert(intVehicleID, EnumEvent.VCaCh, Date.Now.ToString, 0, intUserID, "", "", _
                        0, strEventDate, intEventSourceID, strChangeString, 0, "")
                    ' future enhancement would allow pass in dealerupdate source id and record id of 61


                    RALDERIA.DA.VehicleCarrier.Insert(intVehicleID, intCarrierEventID, _
                        intCarrierID, intCurrentCarrierID, intTransportationModeID)

                    scope.Complete()

                End Using

            End If


        Finally
            If Not rdrVehicle Is Nothing Then
                Try
                    rdrVehicle.Close()
                Catch
                    'Nothing more we can do
                End Try
            End If
        End Try

        ' Pointless to return True; only returns if it doesn't hit the RETURN statement in the TRY block.

        Return True

    End Function

#Region "DeallocateCarrier"
    ''' <param name="intVehicleID"></param>
    ''' <param name="intUserID"></param>
    ''' <param name="intEventSourceID"></param>
    ''' <param name="strEventDate"></param>
    Public Function DeallocateCarrier(ByVal intVehicleID As Integer, _
        ByVal intUserID As Integer, _
        ByVal intEventSourceID As Integer, _
        ByVal strEventDate As String) As Boolean

        ' Returns True without writing when no carrier is stored. Otherwise a VCaDa event at the
        ' vehicle's current location and an empty carrier row are written in one TxScope.
        Dim rdrVehicle As SqlDataReader
        Dim strWholeVIN As String
        Dim intCurrentCarrierID As Integer
        Dim strCurrentDateTime As String
        Dim strChangeString As String
        Dim intCarrierEventID As Integer
        Dim intLocationID As Integer

        Try

            rdrVehicle = RALDERIA.DA.Vehicle.FetchAllocation(intVehicleID, ResultSetType.DataReader)
            If Not rdrVehicle.Read Then
                Return False
            End If

            strWholeVIN = rdrVehicle("fdWholeVIN")
            intCurrentCarrierID = DeNullLong(rdrVehicle("fdCarrierID"), 0)
            strCurrentDateTime = rdrVehicle("fdEventDate")

            'translate incoming data to consistent values (nothing missing)
            'Replace missing allocation date with current date and time
            If strEventDate = "1/1/1900" Then
                strEventDate = Date.Now.ToString
            End If

            'Re-process results
            strChangeString = GetIntValueChangedString("CarrierID", intCurrentCarrierID, 0) & " ; EventDate" & strCurrentDateTime & " : " & strEventDate

            intLocationID = VehicleLocation.GetCurrentLocationIDByVehicleID(intVehicleID)

            'Store carrier info in audit table and return event id
            If intCurrentCarrierID <> 0 Then

                'Add the carrier info into current carrier table

                Using scope As New TxScope(TransactionScopeOption.Required)

                    intCarrierEventID = RALDERIA.DA.VehicleEvent.Insert(intVehicleID, EnumEvent.VCaDa, Date.Now.ToString, 0, intUserID, "", "", _
                        0, strEventDate, intEventSourceID, strChangeString, intLocationID, "")

                    ' future enhancement would allow pass in dealerupdate source id and record id of 61

                    RALDERIA.DA.VehicleCarrier.Insert(intVehicleID, intCarrierEventID)

                    scope.Complete()

                End Using

            End If


        Finally
            If Not rdrVehicle Is Nothing Then
                Try
                    rdrVehicle.Close()
                Catch
                    'Nothing more we can do
                End Try
            End If
        End Try

        ' Pointless to return True; only returns if it doesn't hit the RETURN statement in the TRY block.

        Return True

    End Function
#End Region


#Region "Put vehicle in process and remove from process functions"
    ''' <summary>
    ''' Attach vehicle "in process" status to the vehicle event timeline
    ''' Used by functions that allow any VI status to be subsequently reported.
    ''' </summary>
    ''' <param name="intVehicleID"></param>
    ''' <param name="intUserID"></param>
    ''' <param name="intEventSourceID"></param>
    ''' <param name="strEventDate"></param>
    Public Function PutVehicleInProcess(ByVal intVehicleID As Integer, _
        ByVal intUserID As Integer, _
        ByVal intEventSourceID As Integer, _
        ByVal strEventDate As String) As Integer

        Dim dtmLastInProcessDate As Date
        Dim dtmLastRemoveFromProcessDate As Date
        Dim intVehicleEventID As Integer

        Dim rdrLastEvent As SqlDataReader
        Dim rdrRemoveFromProcess As SqlDataReader

        Try
            rdrLastEvent = VehicleEvent.FetchLastEventDateByEventID(intVehicleID, EnumEvent.VIP)
            If rdrLastEvent.Read Then
                dtmLastInProcessDate = rdrLastEvent("fdEventDate")
            Else
                ' The literal #00:00:00# is Date.MinValue, so a vehicle with neither event counts
                ' as not in process.
                dtmLastInProcessDate = #00:00:00#
            End If

            rdrRemoveFromProcess = VehicleEvent.FetchLastEventDateByEventID(intVehicleID, EnumEvent.VIOp)
            If rdrRemoveFromProcess.Read Then
                dtmLastRemoveFromProcessDate = rdrRemoveFromProcess("fdEventDate")
            Else
                dtmLastRemoveFromProcessDate = #00:00:00#
            End If

            ' Equal dates count as not in process, so a VIP dated the same as the last VIOp still
            ' allows a new VIP. -1 means the vehicle is already in process.
            If dtmLastInProcessDate <= dtmLastRemoveFromProcessDate Then
                ' not already in process, do the insertion
                Dim intLocationID As Integer = VehicleLocation.GetCurrentLocationIDByVehicleID(intVehicleID)

                intVehicleEventID = VehicleEvent.Insert(intVehicleID, EnumEvent.VIP, Date.Now.ToString, 0, intUserID, "", "", _
                    0, strEventDate, intEventSourceID, "", intLocationID, "")
            Else
                intVehicleEventID = -1
            End If

        Finally
            Try
                If Not rdrLastEvent Is Nothing Then
                    rdrLastEvent.Close()
                End If
                If Not rdrRemoveFromProcess Is Nothing Then
                    rdrRemoveFromProcess.Close()
                End If
            Catch
                ' dead in the water anyway; do nothing
            End Try
        End Try
        Return intVehicleEventID

    End Function

    ''' <summary>
    ''' Remove vehicle "in process" status from the vehicle event timeline
    ''' Used by other functions that allow any VI status to be subsequently reported.
    ''' </summary>
    Public Function RemoveVehicleFromInProcess(ByVal intVehicleID As Integer, _
        ByVal intUserID As Integer, _
        ByVal intEventSourceID As Integer, _
        ByVal strEventDate As String) As Integer

        Dim dtmLastInProcessDate As Date
        Dim dtmLastRemoveFromProcessDate As Date
        Dim intVehicleEventID As Integer

        Dim rdrLastEvent As SqlDataReader
        Dim rdrRemoveFromProcess As SqlDataReader

        Try
            rdrLastEvent = VehicleEvent.FetchLastEventDateByEventID(intVehicleID, EnumEvent.VIP)
            If rdrLastEvent.Read Then
                dtmLastInProcessDate = rdrLastEvent("fdEventDate")
            Else
                dtmLastInProcessDate = #00:00:00#
            End If

            rdrRemoveFromProcess = VehicleEvent.FetchLastEventDateByEventID(intVehicleID, EnumEvent.VIOp)
            If rdrRemoveFromProcess.Read Then
                dtmLastRemoveFromProcessDate = rdrRemoveFromProcess("fdEventDate")
            Else
                dtmLastRemoveFromProcessDate = #00:00:00#
            End If

            ' This uses >= where PutVehicleInProcess uses <=. With no history both dates are
            ' MinValue, so a VIOp is still written. -1 is returned only when the last VIOp is
            ' later than the last VIP. Location 0 is recorded on this event.
            If dtmLastInProcessDate >= dtmLastRemoveFromProcessDate Then
                ' currently in process, do the insertion
                intVehicleEventID = VehicleEvent.Insert(intVehicleID, EnumEvent.VIOp, Date.Now.ToString, 0, intUserID, "", "", _
                    0, strEventDate, intEventSourceID, "", 0, "")
            Else
                intVehicleEventID = -1
            End If

        Finally
            Try
                If Not rdrLastEvent Is Nothing Then
                    rdrLastEvent.Close()
                End If
                If Not rdrRemoveFromProcess Is Nothing Then
                    rdrRemoveFromProcess.Close()
                End If
            Catch
                ' dead in the water anyway; do nothing
            End Try
        End Try
        Return intVehicleEventID

    End Function

#End Region


#Region "Vehicle Alterative Identifiers"

    ''' <summary>
    ''' Validates a VIN.
    ''' </summary>
    ''' <param name="strWholeVIN">VIN to check.</param>
    Public Shared Function ValidateVIN(ByVal strWholeVIN As String) As Integer

        ' Insert(String) treats a result below 1 as failing and returns it in place of an ID.
        Return RALDERIA.DA.Vehicle.VINValidate(strWholeVIN)

    End Function

    ''' <summary>
    ''' Validates a VIN Check digit.
    ''' </summary>
    ''' <param name="strWholeVIN">VIN to check.</param>
    Public Shared Function ValidateVINCheckDigit(ByVal strWholeVIN As String) As Integer

        ' Insert(DataSet) treats 0 from this check as passing and any other value as failing.
        Return RALDERIA.DA.Vehicle.VINCheck(strWholeVIN)

    End Function

#End Region

#Region "Validation"

    ''' <summary>
    ''' Validate Vehicle Vin
    ''' </summary>
    ''' <param name="strVIN"></param>
    ''' <param name="dtmEventDate"></param>
    ''' <param name="intLocationID"></param>
    ''' <param name="objParkZoneRowBay"></param>
    ''' <param name="intStatusID"></param>
    Public Shared Function ValidateVehicleForMove(ByVal strVIN As String, _
                                                    ByVal dtmEventDate As Date, _
                                                    ByVal intLocationID As Integer, _
                                                    ByVal objParkZoneRowBay As ParkZoneRowBay, _
                                                    ByVal intStatusID As Integer) As Boolean
        'Validate Vehicle
        'Check for duplicates
        Using reader As SqlDataReader = VehicleEvent.CheckDuplicates(strVIN, _
                     EnumEvent.VMove, dtmEventDate, _
                     intLocationID, objParkZoneRowBay.ParkZoneRow.ParkZone.ID, objParkZoneRowBay.BayLocation, intStatusID)

            ' The result of Read is not checked, so CheckDuplicates must return a row.
            ' objParkZoneRowBay must not be Nothing, because its zone and bay are read here.
            reader.Read()

            If Len(reader.Item("fdWarning")) > 0 Then
                Throw New ValidationException(reader.Item("fdWarning"))
            End If
            reader.Close()
        End Using

        'Check whether the vehicle is in yard
        Dim intLocationCurrent As Integer = VehicleLocation.GetCurrentLocationID(strVIN)

        If intLocationCurrent <> intLocationID Then
            Throw New ValidationException("Move failed. Vehicle is currently not in the yard.")
        End If

        'Check status
        'Default to current status if none was submitted
        If intStatusID = 0 Then
            'Get current status
            Using ds As DataSet = VehicleStatus.GetCurrentStatus(0, strVIN)

                If ds.Tables(0).Rows.Count > 0 Then
                    intStatusID = ds.Tables(0).Rows(0).Item("fdStatusID")
                End If

            End Using
        End If

        ' Status 8 is the departed status that Depart writes. This method never returns False; any
        ' failed check throws.
        If intStatusID = 8 Then
            Throw New ValidationException("VIN has already departed the yard")
        End If

        Return True

    End Function

#End Region

    ''' <summary>
    ''' Gets a VehicleID based on the specified VIN or a GUID.
    ''' </summary>
    ''' <param name="strVINorToken">VIN or GUID</param>
    Public Shared Function GetVehicleIDFromVINorToken(ByVal strVINorToken As String) As Integer
        ' Anything shorter than 17 characters after trimming, including an empty string, is looked
        ' up as a token. 17 or more characters is looked up as a whole VIN. Nothing throws at
        ' Trim.
        If strVINorToken.Trim.Length < 17 Then
            Return RALDERIA.DA.Vehicle.FetchVehicleIDByToken(strVINorToken.Trim)
        ElseIf strVINorToken.Trim.Length > 0 Then
            Return RALDERIA.DA.Vehicle.VehicleIDSelectByWholeVIN(strVINorToken.Trim)
        Else
            Throw New NullReferenceException("No VIN or Token value was provided.")
        End If
    End Function

    Public Shared Function GetVINFromVINorToken(ByVal strVINorToken As String) As String

        Dim strVIN As String = ""

        ' An unknown token returns "".
        If strVINorToken.Trim.Length < 17 Then
            Using rdrVehicle As SqlDataReader = RALDERIA.DA.Vehicle.FetchByToken(strVINorToken.Trim)
                If rdrVehicle.Read Then
                    strVIN = rdrVehicle.Item("fdWholeVIN").ToString
                End If
            End Using
        ElseIf strVINorToken.Trim.Length > 0 Then
            ' The VIN branch returns the input untrimmed.
            strVIN = strVINorToken
        Else
            Throw New NullReferenceException("No VIN or Token value was provided.")
        End If

        Return strVIN

    End Function

    Public Shared Function DealerUpdate(ByVal intUserID As Integer, ByVal intDealerID As Integer, ByVal intVehicleID As Integer, ByVal strCallerComments As String, ByVal intEventSourceID As Integer, ByVal intEventSourceRecordID As Integer) As Integer


        Dim intVehicleEventID As Integer


        ' The dealer change and the VChDe event are written in one TxScope. No dealer detail row
        ' is written, unlike UpdateAllocation.
        Using scope As New TxScope(TransactionScopeOption.Required)

            'Update current dealer
            Call RALDERIA.DA.Vehicle.DealerUpdate(intVehicleID, intDealerID)

            'Add the ID into event table
            intVehicleEventID = LogEvent(EnumEvent.VChDe, intVehicleID, intUserID, 0, "", "", "", strCallerComments, 0, intEventSourceID, intEventSourceRecordID)

            scope.Complete()

        End Using

        Return intVehicleEventID


    End Function

    ''' <summary >Inserts the necessary records into the database for an arrival
    ''' with the nested objects that have been created and populated by the code
    ''' which scrapes the presentation layer or the web service input.</summary >
    ''' <param name="intVehicleID">The value of the Vehicle's ID in the vehicle table</param>
    ''' <param name="objLoad">An object which uses the Load object class</param>
    ''' <param name="objParkZoneRowBay">An object which uses the ParkZoneRowBay object class</param>
    ''' <param name="dtmEventDate">The value of the event date on the Vehicle event</param>
    ''' <param name="strComments">The value of the Comment on the Vehicle event</param>
    ''' <param name="strOperator">The value of the Operator on the Vehicle event</param>
    ''' <param name="intShift">The value of the Shift on the Vehicle event</param>
    ''' <param name="dtmWorkDate">The value of the WorkDate on the Vehicle event</param>
    ''' <param name="intEventSourceID">The value of the Event Source ID on the Vehicle event</param>
    ''' <param name="intEventSourceRecordID">The value of the Event Source Record ID on the Vehicle event</param>
    ''' <param name="intUserID">The value of the User ID on the Vehicle event</param>
    ''' <returns>The results of the location change</returns>
    Public Function Arrive(ByVal intVehicleID As Integer, _
        ByVal objLoad As Load, _
        ByVal objParkZoneRowBay As ParkZoneRowBay, _
        ByVal dtmEventDate As Date,
        ByVal strComments As String,
        ByVal strOperator As String, _
        ByVal intShift As Integer, _
        ByVal dtmWorkDate As Date,
        ByVal intEventSourceID As Integer, _
        ByVal intEventSourceRecordID As Integer, _
        ByVal intUserID As Integer) As LocationChangedEventResults

        ' The sequence check runs outside the scope. The event, a new location row, the status,
        ' the load arrival date and the default work-order options are then written in one
        ' TxScope.
        Dim oVehLocEvent As New LocationChangedEventResults
        oVehLocEvent.VehicleEvent = EnumEvent.VArav

        If Not intVehicleID > 0 Then
            Throw New ArgumentNullException("A Vehicle ID must be provided.")
        Else
            oVehLocEvent.VehicleID = intVehicleID
        End If

        If IsNothing(objParkZoneRowBay) Then
            Throw New ValidationException(String.Format("A Location must be provided to arrive Vehicle ID {0}.", intVehicleID))
        Else
            oVehLocEvent.VehicleParkZoneRowBay = objParkZoneRowBay
        End If

        ' Without a load, a new empty Load is used and LoadID in the result stays 0.
        If IsNothing(objLoad) Then
            objLoad = New Load
        Else
            oVehLocEvent.LoadID = objLoad.ID
        End If

        ' An empty comment falls back to the load's comments, for both the event and the location
        ' row.
        If String.IsNullOrEmpty(strComments) Then
            strComments = objLoad.Comments
        End If

        'Verify that the vehicle has not been arrived at the terminal previously and has not departed the terminal
        If Not RALDERIA.DA.Vehicle.VehicleActionValidateArrivalInSequence(intVehicleID, _
            If(dtmEventDate = Date.MinValue, Date.Now, dtmEventDate)) > 0 Then

            ' The event date, or Now when it is MinValue, must pass the sequence check before
            ' anything is written. The message shows the current time, not the event date.
            Throw New ValidationException(String.Format("Attempted Arrival for VehicleID {0} on {1} must not precede an existing outgate.", intVehicleID, Date.Now.ToString))

        End If

        Using scope As New TxScope(TransactionScopeOption.Required)

            ' A MinValue work date becomes "", which LogEvent replaces with Now. A MinValue event
            ' date is passed on as "".
            oVehLocEvent.VehicleEventID = LogEvent(EnumEvent.VArav, intVehicleID, intUserID, _
                                                    intShift, _
                                                    If(dtmWorkDate = Date.MinValue, "", dtmWorkDate.ToString), strOperator, objLoad.Driver, strComments, _
                                                    objParkZoneRowBay.ParkZoneRow.ParkZone.Location.ID, _
                                                    intEventSourceID, intEventSourceRecordID, _
                                                    If(dtmEventDate = Date.MinValue, "", dtmEventDate.ToString))

            'Add the ID into location table - Insert a record every time
            oVehLocEvent.VehicleLocationID = VehicleLocation.Insert(intVehicleID, oVehLocEvent.VehicleEventID, objParkZoneRowBay.ParkZoneRow.ParkZone.Location.ID, _
                                                  If(dtmEventDate = Date.MinValue, Now.ToString, dtmEventDate.ToString), _
                                                  objParkZoneRowBay.ParkZoneRow.ParkZone.ID, _
                                                  objParkZoneRowBay.BayLocation, _
                                                  strComments, _
                                                  "", objLoad.ID, 0)

            'Add status
            Dim intVehicleStatusID As Integer

            'Update/insert the status; default to parked if no status provided
            Using reader As SqlDataReader = Melsabex.RALDERIA.DA.Status.FetchByCode("010", ResultSetType.DataReader)
                ' The status with code "010" is the default. A non-zero intStatusID on this
                ' instance overrides it. If the code is not found and no override is set, status 0
                ' is written.
                If reader.HasRows Then
                    If reader.Read Then
                        intVehicleStatusID = reader.ReplaceNull(Of Integer)("fdStatusID")
                    End If
                End If
            End Using

            ' m_intStatusID is an instance field, so a value set for one arrival stays in force
            ' for later calls on the same instance.
            oVehLocEvent.VehicleStatusID = VehicleStatus.Insert(intVehicleID, oVehLocEvent.VehicleEventID, _
                                                 If(m_intStatusID <> 0, m_intStatusID, intVehicleStatusID))


            Melsabex.RALDERIA.DA.LoadVehicle.UpdateLoadVehicleArrivalDepartureDate(objLoad.ID, intVehicleID, If(dtmWorkDate = Date.MinValue, Now.ToString, dtmWorkDate.ToString), Nothing)

            ' Default options are added for the arrival location, as UpdateVINAction does for VMv.
            VehicleWorkOrderItem.InsertDefaultOptions(intVehicleID, objParkZoneRowBay.ParkZoneRow.ParkZone.Location.ID)

            scope.Complete()

        End Using

        Return oVehLocEvent

    End Function

    ''' <summary >Inserts the necessary records into the database for a departure
    ''' with the nested objects that have been created and populated by the code
    ''' which scrapes the presentation layer or the web service input.</summary >
    ''' <param name="intVehicleID">The value of the Vehicle's ID in the vehicle table</param>
    ''' <param name="objLoad">An object which uses the Load object class</param>
    ''' <param name="objParkZoneRowBay">An object which uses the ParkZoneRowBay object class</param>
    ''' <param name="dtmEventDate">The value of the event date on the Vehicle event</param>
    ''' <param name="strComments">The value of the Comment on the Vehicle event</param>
    ''' <param name="strOperator">The value of the Operator on the Vehicle event</param>
    ''' <param name="intShift">The value of the Shift on the Vehicle event</param>
    ''' <param name="dtmWorkDate">The value of the WorkDate on the Vehicle event</param>
    ''' <param name="intEventSourceID">The value of the Event Source ID on the Vehicle event</param>
    ''' <param name="intEventSourceRecordID">The value of the Event Source Record ID on the Vehicle event</param>
    ''' <param name="intUserID">The value of the User ID on the Vehicle event</param>
    ''' <returns>The results of the location change</returns>
    Public Function Depart(ByVal intVehicleID As Integer, _
        ByVal objLoad As Load, _
        ByVal objParkZoneRowBay As ParkZoneRowBay, _
        ByVal dtmEventDate As Date,
        ByVal strComments As String,
        ByVal strOperator As String, _
        ByVal intShift As Integer, _
        ByVal dtmWorkDate As Date,
        ByVal intEventSourceID As Integer, _
        ByVal intEventSourceRecordID As Integer, _
        ByVal intUserID As Integer) As LocationChangedEventResults

        Dim oVehLocEvent As New LocationChangedEventResults
        oVehLocEvent.VehicleEvent = EnumEvent.VMast

        If Not intVehicleID > 0 Then
            Throw New ArgumentNullException("A Vehicle ID must be provided.")
        Else
            oVehLocEvent.VehicleID = intVehicleID
        End If

        If IsNothing(objParkZoneRowBay) Then
            Throw New ValidationException(String.Format("A Location on the ParkZoneRowBay must be provided to depart Vehicle ID {0}.", intVehicleID))
        Else
            oVehLocEvent.VehicleParkZoneRowBay = objParkZoneRowBay
        End If

        If IsNothing(objLoad) Then
            objLoad = New Load
        Else
            oVehLocEvent.LoadID = objLoad.ID
        End If

        If String.IsNullOrEmpty(strComments) Then
            strComments = objLoad.Comments
        End If

        'Verify that the vehicle has been arrived at the terminal previously and has not already exited the terminal
        If Not RALDERIA.DA.Vehicle.VehicleActionValidateOutgateInSequence(intVehicleID, _
            If(dtmEventDate = Date.MinValue, Date.Now, dtmEventDate)) > 0 Then

            ' The outgate sequence check uses the event date, or Now when it is MinValue, and runs
            ' before the scope opens.
            Throw New ValidationException(String.Format("Attempted Departure for VehicleID {0} on {1} must not precede an existing ingate.", intVehicleID, Date.Now.ToString))

        End If

        ' The departure is written in one TxScope. Status 8 set below is the value that
        ' VINActionUpdateValidation and ValidateVehicleForMove reject as already departed.
        Using scope As New TxScope(TransactionScopeOption.Required)

            'Add the vehicle action to the HISTORY table
            oVehLocEvent.VehicleEventID = LogEvent(EnumEvent.VMast, intVehicleID, _
                intUserID, _
                intShift, _
                If(dtmWorkDate = Date.MinValue, "", dtmWorkDate.ToString), _
                strOperator, objLoad.Driver, strComments, _
                objParkZoneRowBay.ParkZoneRow.ParkZone.Location.ID, _
                intEventSourceID, intEventSourceRecordID, _
                        If(dtmEventDate = Date.MinValue, "", dtmEventDate.ToString))


            'Add the ID into location table
            'NOTE: moving this field to the actual status event completion is obsolete  ...
            ' this is declared obsolete by event 035 which is the new serialized version of 
            ' this event.
            oVehLocEvent.VehicleLocationID = VehicleLocation.Insert(intVehicleID, oVehLocEvent.VehicleEventID, _
                                                 objParkZoneRowBay.ParkZoneRow.ParkZone.Location.ID, _
                                                  If(dtmEventDate = Date.MinValue, Now.ToString, dtmEventDate.ToString), _
                                                  0, _
                                                  Nothing, _
                                                  strComments, _
                                                       If(dtmEventDate = Date.MinValue, Now.ToString, dtmEventDate.ToString), 0, objLoad.ID)

            'Add status
            oVehLocEvent.VehicleStatusID = VehicleStatus.Insert(intVehicleID, oVehLocEvent.VehicleEventID, 8) 'Departed Terminal

            ' Only the departure date is set on the load row; the arrival date is passed as
            ' Nothing.
            Melsabex.RALDERIA.DA.LoadVehicle.UpdateLoadVehicleArrivalDepartureDate(objLoad.ID, intVehicleID, Nothing, If(dtmWorkDate = Date.MinValue, Now.ToString, dtmWorkDate.ToString))

            'UPDATE LOCATION HISTORY
            Melsabex.RALDERIA.DA.ParkZoneRowBay.SyncVehicleLocationWithPrebay(intVehicleID, objParkZoneRowBay.ParkZoneRow.ParkZone.Location.ID, 8, Nothing, oVehLocEvent.VehicleLocationID, oVehLocEvent.VehicleEventID, intEventSourceID, intEventSourceRecordID)

            scope.Complete()

        End Using

        Return oVehLocEvent

    End Function


    ''' <summary>
    ''' When a location change event (arrive/depart/move) returns a result, this 
    ''' structure will contain everything that occured.
    ''' Dealer and Carrier are not allowed to be changed as a result of these actions, 
    ''' and so they do not have identity columns.
    ''' </summary>
    Public Structure LocationChangedEventResults
        ''' <summary>"Vehicle.ID"</summary>
        Public VehicleID As Integer
        ''' <summary>
        ''' LocationChangedEventResults is a Structure, so each assignment copies it. Changing a
        ''' field on a returned copy does not change the caller's value.
        ''' </summary>
        Public VehicleEvent As EnumEvent

        ''' <summary>"VehicleEvent.ID"</summary>
        Public VehicleEventID As Integer
        ''' <summary>"VehicleLocation.ID"</summary>
        Public VehicleLocationID As Integer
        ''' <summary>"VehicleStatus.ID"</summary>
        Public VehicleStatusID As Integer
        ''' <summary>"Vehicle.StatusID"</summary>
        Public StatusID As Integer
        ''' <summary>"VehicleProductionStatus.ID"</summary>
        Public VehicleProductionStatusID As Integer
        ''' <summary>"VehicleProductionStatus.ProductionStatusID"</summary>
        Public ProductionStatusID As Integer

        ''' <summary>"VehicleEvent.ID" - for the production status event</summary>
        Public ProductionStatusVehicleEventID As Integer

        ''' <summary>Value returned by ParkZoneRowBay.ParkZoneRowBay.Get() for the referred location</summary>
        Public VehicleParkZoneRowBay As ParkZoneRowBay

        ''' <summary>Returns the LoadID that was changed as well if it applied; othewise Zero</summary>
        Public LoadID As Integer

        ''' <summary>At this time, none of the arrive/depart/move or related events create anything which 
        ''' requires keeping a record of the LoadChangedVehicleEventID. However, the spVehicleEventInsert 
        ''' event requires this to be part of the equation.
        ''' As LoadChangedVehicleEventID was returned from the interfacedb via GetLoadRemovingVehicles, 
        ''' that is passed into the spVehicleEventInsert explicitly - thus this optional value therein.
        ''' </summary>
        Public LoadChangedVehicleEventID As Integer

        ''' <summary>If required, this value is assigned by the result of the Vehicle Update method which
        ''' is called. It is NOT assigned via the Vehicle Event Insert method - thus it is only populated
        ''' where that secondary method is called.
        ''' </summary>
        Public UpdateVehicleEventID As Integer

        ' Criteria -

        ' When adding or returning things from ONE of these 'big' functions, 
        ' ask this - Which aspnet module(s) use this function?
        ' When adding something to a lightweight we use that function and ask this
        ' question; Are we USING ONLY vehicles already identified? In such a case,
        ' who cares what comes back? The guts of the method are based on the single
        ' object inclusion and the call is most probably based on that vehicle being handled.


        ''' <summary>Returns the LocationCode value from the Arrival for information - required for 
        ''' other client-side processing.</summary>
        Public LocationCode As String
        ''' <summary>When provided, returns the PrebayRuleID that was changed by this location event.</summary>
        Public PrebayRuleID As Integer

    End Structure


End Class
