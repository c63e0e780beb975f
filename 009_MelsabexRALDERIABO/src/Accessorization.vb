' Records accessorization work for vehicles, meaning option installs or removals tracked as work
' order items. It also keeps related bill options and an "AH" vehicle hold in step with that work.
' Manual entry, single-item creation and EDI import all resolve a vehicle and option and then
' insert or update a VehicleWorkOrderItem row. Each completed, non-cancelled item gets one
' completion vehicle event through LogWOCompletedVehicleEvent. Multi-row saves run inside one
' TxScope and call Complete only after every step succeeds, so an exception leaves the scope
' uncompleted. Completion is judged per row by IsWorkOrderIndividualItemCompleted, and
' IsWorkOrderCompleted applies that test to the whole work order.
Imports System.Transactions

Imports Melsabex.RALDERIA.DA
Imports Melsabex.Transactions

Public Class Accessorization

    ''' <summary>
    ''' Outcome codes reported through the ByRef argument of NewWorkOrderItem. A nonzero return
    ''' value only ever comes with SUCCESS.
    ''' </summary>
    Public Enum NewWorkOrderItemResult

        SUCCESS
        VIN_DOES_NOT_EXIST
        VIN_NOT_AT_LOCATION
        DUPLICATE

    End Enum

    ''' <summary>
    ''' Creates one blank work order item after three checks, in this order: the VIN resolves to a
    ''' vehicle, the vehicle is not outgated from the location, and no matching item already exists.
    ''' The first failing check sets its result code and returns 0. Otherwise the new item ID from
    ''' Insert is returned.
    ''' </summary>
    Public Function NewWorkOrderItem(ByVal strVIN As String, _
                                     ByVal intLocationID As Integer, _
                                     ByVal intCustomerOptionID As Integer, _
                                     ByVal intCustomerOptionActionID As Integer, _
                                     ByVal strWorkSite As String, _
                                     ByRef out_enmResult As NewWorkOrderItemResult, _
                         Optional ByVal intEDIBatchID As Integer = 0) As Integer


        ' SUCCESS is set up front, so each failure branch only has to overwrite it.
        out_enmResult = NewWorkOrderItemResult.SUCCESS

        Dim objVehicle As New BO.Vehicle
        Dim intVehicleID As Integer = objVehicle.FetchVehicleID(strVIN)

        ' FetchVehicleID reports an unknown VIN as 0.
        If intVehicleID = 0 Then
            out_enmResult = NewWorkOrderItemResult.VIN_DOES_NOT_EXIST
            NewWorkOrderItem = 0
        Else

            If VehicleLocation.VehicleOutgatedFromLocation(intVehicleID, intLocationID) = True Then
                out_enmResult = NewWorkOrderItemResult.VIN_NOT_AT_LOCATION
                NewWorkOrderItem = 0
            Else
                ' The duplicate test keys on vehicle, option, action, location and work site
                ' together. The same option at a different work site is therefore not a duplicate.
                If VehicleWorkOrderItem.Exists _
               (intVehicleID, _
                intCustomerOptionID, _
                intCustomerOptionActionID, intLocationID, strWorkSite) > 0 Then
                    out_enmResult = NewWorkOrderItemResult.DUPLICATE
                    NewWorkOrderItem = 0
                Else
                    ' The item starts uncancelled and not completed, with empty dates, names and
                    ' comments, zero hours and zero reading. Only the caller's EDI batch ID, which
                    ' defaults to 0, is carried through.
                    NewWorkOrderItem = VehicleWorkOrderItem.Insert _
                                                 (intVehicleID, _
                                                  intEDIBatchID, _
                                                  intCustomerOptionID, _
                                                  intCustomerOptionActionID, _
                                                  intLocationID, _
                                                  False, _
                                                  "", _
                                                  "", _
                                                  "", _
                                                  "", _
                                                  "", _
                                                  strWorkSite, _
                                                  0, _
                                                  "", _
                                                  False, _
                                                  0)
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Thin pass-through. The option lookup needs the VIN as well as the code, so the same code can
    ''' resolve to different IDs per vehicle.
    ''' </summary>
    Public Function TranslateOptionCode(ByVal strCustomerOptionCode As String, ByVal strVIN As String) As Integer

        Return CustomerOption.FetchID(strCustomerOptionCode, strVIN)

    End Function

    Public Function TranslateOptionActionCode(ByVal strActionCode As String) As Integer

        Return CustomerOptionAction.FetchID(strActionCode)

    End Function

    ''' <summary>
    ''' Persists every row of the first table in dstWorkOrderItems and logs completion events. It
    ''' then adjusts the "AH" hold for intVehicleID, all inside one transaction scope. The dataset
    ''' is passed ByRef, and newly inserted rows get their generated IDs written back into
    ''' fdVehicleWorkOrderItemID. A second save of the same dataset therefore updates those rows
    ''' instead of inserting duplicates.
    ''' </summary>
    Public Overridable Sub AccessorizationMaintenanceSave(ByRef dstWorkOrderItems As DataSet, ByVal intVehicleID As Integer, _
                                       ByVal intUserID As Integer, ByVal intLocationID As Integer, ByVal intManufacturerID As Integer)

        Dim intEventSourceID As Integer = 1 'User Event
        Dim intEventSourceRecordID As Integer = 0

        Dim objVehicle As Vehicle
        Dim dstVehicleHoldDetails As DataSet = Nothing
        Dim dtbWorkOrderOptions As DataTable = Nothing
        Dim drwWorkOrderItems As DataRow
        Dim intVehicleWorkOrderItemID As Integer
        Dim drwVehicleHoldDetails As DataRow
        Dim blnIsCompleted As Boolean

        Try
            objVehicle = New Vehicle
            dstVehicleHoldDetails = New DataSet
            dtbWorkOrderOptions = New DataTable

            Using objScope As New TxScope(TransactionScopeOption.Required)
                'now check whether each work order option is completed
                For Each drwWorkOrderItems In dstWorkOrderItems.Tables(0).Rows
                    ' Completion is computed before the insert/update so the stored completed flag
                    ' and the event logging below agree.
                    blnIsCompleted = IsWorkOrderIndividualItemCompleted(drwWorkOrderItems)
                    ' An ID of 0 marks a row not yet in the database. Any other value is updated
                    ' in place.
                    If drwWorkOrderItems("fdVehicleWorkOrderItemID") = 0 Then
                        'insert into table
                        intVehicleWorkOrderItemID = VehicleWorkOrderItem.Insert(CInt(drwWorkOrderItems("fdVehicleID")), _
                                      0, _
                                      CInt(drwWorkOrderItems("fdOptionID")), _
                                      CInt(drwWorkOrderItems("fdAddRemoveActionID")), _
                                      CInt(drwWorkOrderItems("fdLocationID")), _
                                      CBool(drwWorkOrderItems("fdCancelled")), _
                                      CStr(drwWorkOrderItems("fdBeginWorkDate")), _
                                      CStr(drwWorkOrderItems("fdEndWorkDate")), _
                                      CStr(drwWorkOrderItems("fdInstallerName")), _
                                      CStr(drwWorkOrderItems("fdQCName")), _
                                      CStr(drwWorkOrderItems("fdQCDate")), _
                                      CStr(drwWorkOrderItems("fdWorkSite")), _
                                      CInt(IIf(IsDBNull(drwWorkOrderItems("fdActualWorkHours")), 0, drwWorkOrderItems("fdActualWorkHours"))), _
                                      CStr(drwWorkOrderItems("fdComments")), _
                                      blnIsCompleted, _
                                      CDec(IIf(String.IsNullOrEmpty(drwWorkOrderItems("fdReading").ToString), 0, drwWorkOrderItems("fdReading"))))
                        ' Writing the new ID back lets the completion event below reference the
                        ' real item.
                        drwWorkOrderItems("fdVehicleWorkOrderItemID") = intVehicleWorkOrderItemID
                    Else
                        intVehicleWorkOrderItemID = CInt(drwWorkOrderItems("fdVehicleWorkOrderItemID"))
                        'update table
                        VehicleWorkOrderItem.Update(CInt(drwWorkOrderItems("fdVehicleWorkOrderItemID")), _
                                   CInt(drwWorkOrderItems("fdAddRemoveActionID")), _
                                    CBool(drwWorkOrderItems("fdCancelled")), _
                                    CStr(drwWorkOrderItems("fdBeginWorkDate")), _
                                    CStr(drwWorkOrderItems("fdEndWorkDate")), _
                                    CStr(drwWorkOrderItems("fdInstallerName")), _
                                    CStr(drwWorkOrderItems("fdQCName")), _
                                    CStr(drwWorkOrderItems("fdQCDate")), _
                                    CInt(IIf(IsDBNull(drwWorkOrderItems("fdActualWorkHours")), 0, drwWorkOrderItems("fdActualWorkHours"))), _
                                    CStr(drwWorkOrderItems("fdComments")), _
                                    CInt(drwWorkOrderItems("fdLocationID")), _
                                    blnIsCompleted, _
                                    CStr(drwWorkOrderItems("fdWorkSite")), _
                                    CDec(IIf(String.IsNullOrEmpty(drwWorkOrderItems("fdReading").ToString), 0, drwWorkOrderItems("fdReading"))))
                    End If
                    'log vehicle completion events
                    If blnIsCompleted Then
                        LogWOCompletedVehicleEvent(CInt(drwWorkOrderItems("fdVehicleID")), _
                                                   intUserID, _
                                                   intVehicleWorkOrderItemID, _
                                                   IsWorkOrderIndividualItemCompleted(drwWorkOrderItems), _
                                                   CBool(drwWorkOrderItems("fdCancelled")), _
                                                   CStr(drwWorkOrderItems("fdOptionDescription")), _
                                                   intEventSourceID, intEventSourceRecordID)
                    End If
                Next
                'check the vehicle for AH
                dstVehicleHoldDetails = VehicleHoldDetails.GetVehicleHolds(intVehicleID, intManufacturerID, ResultSetType.MULTIPLE_RESULT_SETS)

                'find out whether the vehicle was completed in its entirety, not option by option
                'the option above may handle the release of AH if necessary
                If Me.IsWorkOrderCompleted(dstWorkOrderItems) Then
                    'log complete vehicle event
                    BO.Vehicle.LogEvent(EnumEvent.ACCESSORIZATION_COMPLETED, intVehicleID, intUserID, 0, Now, "", "", "Vehicle Accessorization Completed", intLocationID)

                    ' completed and still has AH hold
                    If dstVehicleHoldDetails.Tables(0).Rows.Count > 0 Then
                        ' Only the first "AH" row is released; Exit For stops after it.
                        For Each drwVehicleHoldDetails In dstVehicleHoldDetails.Tables(0).Rows
                            If drwVehicleHoldDetails("fdHoldCode") = "AH" Then
                                objVehicle.ReleaseIndividualHoldFromVehicle(intVehicleID, intUserID, CStr(drwVehicleHoldDetails("fdHoldCodeID")), 0, Now, 0)
                                Exit For
                            End If
                        Next
                    End If
                Else
                    'not completed
                    If dstVehicleHoldDetails.Tables(0).Select("fdHoldCode='AH'").Length = 0 _
                     AndAlso dstVehicleHoldDetails.Tables(1).Rows.Count > 0 Then

                        For Each drwVehicleHoldDetails In dstVehicleHoldDetails.Tables(1).Rows
                            If drwVehicleHoldDetails("fdHoldCode") = "AH" Then
                                objVehicle.PutVehicleOnOneHold(CInt(drwVehicleHoldDetails("fdHoldCodeID")), Now, #1/1/2010#, 0, intVehicleID, intUserID, 0, 0)
                                Exit For
                            End If
                        Next
                    End If
                End If

                ' Reached only if no step above threw. Any exception skips Complete, so none of
                ' the item writes, events or hold changes are committed as a unit.
                objScope.Complete()
            End Using

        Finally
            ' Disposal errors are swallowed so they cannot hide an exception already propagating
            ' from the Try block.
            Try
                If dstVehicleHoldDetails IsNot Nothing Then
                    dstVehicleHoldDetails.Dispose()
                End If
                If dtbWorkOrderOptions IsNot Nothing Then
                    dtbWorkOrderOptions.Dispose()
                End If
            Catch ex As Exception
            End Try
        End Try

    End Sub

    ''' <summary>
    ''' Logs the item-level completion vehicle event at most once per work order item. Nothing
    ''' happens for cancelled or incomplete items. The event is logged only when
    ''' FetchWorkItemCompletionVehicleEvent returns 0. The event ID returned by LogEvent is then
    ''' stored against the item through UpdateCompletionVehicleEvent, so a later call for the same
    ''' item finds it nonzero and does nothing.
    ''' </summary>
    Public Sub LogWOCompletedVehicleEvent(ByVal intVehicleID As Integer, _
                                    ByVal intUserID As Integer, _
                                    ByVal intWorkOrderItemID As Integer, _
                                    ByVal blnIsCompleted As Boolean, _
                                    ByVal blnCancelled As Boolean, _
                                    ByVal strDescription As String, _
                                    ByVal intEventSourceID As Integer, _
                                    ByVal intEventSourceRecordID As Integer, _
                         Optional ByVal strOperator As String = Nothing)

        If blnCancelled = False Then
            If blnIsCompleted = True Then
                If VehicleWorkOrderItem.FetchWorkItemCompletionVehicleEvent(intWorkOrderItemID) = 0 Then
                    'insert item completion event
                    VehicleWorkOrderItem.UpdateCompletionVehicleEvent(CInt(BO.Vehicle.LogEvent(EnumEvent.VEHICLE_ACCESSORIZATION_WO_ITEM_COMPLETE, _
                                                                          intVehicleID, _
                                                                          intUserID, 0, _
                                                                          Now, _
                                                                          strOperator, "", _
                                                                          strDescription & "-WorkOrderID: " & intWorkOrderItemID & " Completed", _
                                                                            0, _
                                                                          intEventSourceID, _
                                                                          intEventSourceRecordID, Now)), _
                                                                          intWorkOrderItemID)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Short-circuits on the first incomplete row. For rows [complete, cancelled, missing QC date]
    ''' it returns False at the third row.
    ''' </summary>
    Public Overridable Function IsWorkOrderCompleted(ByVal dstWorkOrderItems As DataSet) As Boolean

        Dim drwWorkOrderItems As DataRow

        For Each drwWorkOrderItems In dstWorkOrderItems.Tables(0).Rows
            If IsWorkOrderIndividualItemCompleted(drwWorkOrderItems) = False Then
                Return False
            End If
        Next

        Return True


    End Function

    ''' <summary>
    ''' Visual Basic binds And tighter than Or, so the test reads as (all five fields non-blank) Or
    ''' cancelled. A cancelled row is complete whatever its other fields hold. Otherwise option
    ''' description, location name, action, QC name and QC date must all be non-blank after
    ''' trimming. DBNull location, QC name and QC date are treated as blank.
    ''' </summary>
    Public Function IsWorkOrderIndividualItemCompleted(ByVal drwWorkOrderItem As DataRow) As Boolean
        'check whether each work order option is completed
        If CStr(drwWorkOrderItem("fdOptionDescription")).Trim.Length > 0 And _
            CStr(IIf(IsDBNull(drwWorkOrderItem("fdLocationName")), "", drwWorkOrderItem("fdLocationName"))).Trim.Length > 0 And _
            CStr(drwWorkOrderItem("fdAddRemoveAction")).Trim.Length > 0 And _
            CStr(IIf(IsDBNull(drwWorkOrderItem("fdQCName")), "", drwWorkOrderItem("fdQCName"))).Trim.Length > 0 And _
            CStr(IIf(IsDBNull(drwWorkOrderItem("fdQCDate")), "", drwWorkOrderItem("fdQCDate"))).Trim.Length > 0 Or _
            CBool(drwWorkOrderItem("fdCancelled")) = True Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Saves option rows through CustomerOption.InsertUpdate in one transaction scope and writes
    ''' the returned ID back into each saved row's fdCustomerOptionID. Without an fdChanged column
    ''' every row is saved. With it, only rows whose flag is True are saved.
    ''' </summary>
    Public Sub SaveOptions(ByVal dtbOptions As DataTable)

        Using objScope As New TxScope(TransactionScopeOption.Required)
            For I As Integer = 0 To dtbOptions.Rows.Count - 1
                Dim drwOption As DataRow = dtbOptions.Rows(I)

                Dim blnChanged As Boolean = True
                If dtbOptions.Columns.Contains("fdChanged") Then
                    blnChanged = CBool(drwOption("fdChanged"))
                End If
                If blnChanged Then
                    drwOption("fdCustomerOptionID") = CustomerOption.InsertUpdate(CInt(drwOption("fdCustomerOptionID")), _
                                                                CInt(drwOption("fdManufacturerID")), _
                                                                CStr(drwOption("fdOptionCode")), _
                                                                CStr(drwOption("fdPartNumber")), _
                                                                CStr(drwOption("fdDescription")), _
                                                                CBool(drwOption("fdActive")), _
                                                                CStr(drwOption("fdModelYear")), _
                                                                CStr(drwOption("fdModelCode")), _
                                                                CInt(IIf(String.IsNullOrEmpty(drwOption("fdRepeatDays").ToString), 0, drwOption("fdRepeatDays"))), _
                                                                CInt(IIf(String.IsNullOrEmpty(drwOption("fdUnitOfMeasureID").ToString), 0, drwOption("fdUnitOfMeasureID"))), _
                                                                CInt(IIf(String.IsNullOrEmpty(drwOption("fdAdvanceWorkOrderCreateDays").ToString), 0, drwOption("fdAdvanceWorkOrderCreateDays"))))
                End If
            Next

            objScope.Complete()
        End Using

    End Sub

    ''' <summary>
    ''' Single-option overload for callers without repeat, unit-of-measure or advance-days values.
    ''' Those three are passed as 0.
    ''' </summary>
    Public Function SaveOptions(ByVal intCustomerOptionID As Integer, _
                                            ByVal intManufacturerID As Integer, _
                                            ByVal strOptionCode As String, _
                                            ByVal strPartNumber As String, _
                                            ByVal strDescription As String, _
                                            ByVal blnActive As Boolean, _
                                            ByVal strModelYear As String, _
                                            ByVal strModelCode As String) As Integer

        Return CustomerOption.InsertUpdate(intCustomerOptionID, _
                                                 intManufacturerID, _
                                                 strOptionCode, _
                                                 strPartNumber, _
                                                 strDescription, _
                                                 blnActive, _
                                                 strModelYear, _
                                                 strModelCode, _
                                                 0, 0, 0)
    End Function

    ''' <summary>
    ''' Applies one staged EDI accessorization record and returns the work order item ID. It creates
    ''' the vehicle if the VIN or token is unknown, resolves the option code for that vehicle, and
    ''' inserts or updates the matching item marked completed and uncancelled. Both dates and both
    ''' names are set from the event date and inspector, and the completion event is logged with the
    ''' stage ID as its source record. Any ValidationException leaves the scope uncompleted.
    ''' </summary>
    Public Function ProcessAccessorization( _
                    ByVal intEDIImportAccessorizationStageID As Integer, _
                    ByVal intEventID As Integer, _
                    ByVal strVIN As String, _
                    ByVal strInspector As String, _
                    ByVal strCustomerOptionCode As String, _
                    ByVal dtmEventDate As Date, _
                    ByVal intCustomerOptionActionID As Integer, _
                    ByVal intLocationID As Integer, _
           Optional ByVal decReading As Decimal = 0) As Integer


        Dim objVehicle As New Vehicle
        Dim intVehicleID As Integer
        Dim intCustomerOptionID As Integer
        Dim intWorkOrderItemID As Integer
        Dim intEventSourceID As Integer = EnumEventSource.EDI_ACCESSORIZATION_IMPORTER
        Dim intEventSourceRecordID As Integer = intEDIImportAccessorizationStageID
        Using objScope As New TxScope(TransactionScopeOption.Required)
            ' A result of 0 or less means the VIN or token was not found, and the vehicle is then
            ' inserted from the VIN alone.
            intVehicleID = Vehicle.GetVehicleIDFromVINorToken(strVIN)
            If intVehicleID <= 0 Then
                intVehicleID = objVehicle.Insert(strVIN, 0, True, True, "", 0, "", "", "", "" _
                                                       , "", "", 0, 0, "", "", "", Nothing, 0, 0)
            End If

            If intVehicleID <= 0 Then
                Throw New Melsabex.Library.ValidationException("VIN (" & strVIN & ") cannot be added to the tbVehicle table.")
            End If

            ' The option ID is resolved against the vehicle ID, which may have just been created
            ' above. An unknown code returns 0.
            intCustomerOptionID = CustomerOption.FetchIDByVehicleIDOptionCode(strCustomerOptionCode, intVehicleID)

            If intCustomerOptionID = 0 Then
                Throw New Melsabex.Library.ValidationException("Customer Option Code (" & strCustomerOptionCode.Trim() & ") not found.")
            End If

            'insert the work order item if it does not exist yet

            intWorkOrderItemID = VehicleWorkOrderItem.Exists(intVehicleID, _
                                                             intCustomerOptionID, _
                                                             intCustomerOptionActionID, intLocationID, "")

            If intWorkOrderItemID = 0 Then
                'insert a new work order item
                intWorkOrderItemID = VehicleWorkOrderItem.Insert( _
                    intVehicleID, _
                    0, _
                    intCustomerOptionID, _
                    intCustomerOptionActionID, _
                    intLocationID, _
                    False, _
                    dtmEventDate, _
                    dtmEventDate, _
                    strInspector, _
                    strInspector, _
                    dtmEventDate, "", 0, _
                    "Added by Casper 3 Accessorization Importer.", _
                    True, decReading)
                If intWorkOrderItemID = 0 Then
                    Throw New Melsabex.Library.ValidationException("Vehicle Work Order Item could not be inserted.")
                End If
            Else
                'just update the work order item
                VehicleWorkOrderItem.Update( _
                    intWorkOrderItemID, _
                        intCustomerOptionActionID, False, _
                        dtmEventDate, _
                        dtmEventDate, _
                        strInspector, strInspector, _
                        dtmEventDate, 0, _
                        "Updated by Casper 3 Accessorization importer.", _
                        intLocationID, True, "", decReading)
            End If
            ' log complete
            LogWOCompletedVehicleEvent(intVehicleID, 0, intWorkOrderItemID, True, False, strCustomerOptionCode, intEventSourceID, intEventSourceRecordID, strInspector)


            objScope.Complete()
        End Using
        Return intWorkOrderItemID

    End Function

    ''' <summary>
    ''' Shared pass-through to the data layer. The result type selects a single or multiple result
    ''' set, and the return is typed Object to cover both.
    ''' </summary>
    Public Shared Function PendingCreationSelectByLocationID(ByVal intLocationID As Integer, _
                                 Optional ByVal ResultSetType As ResultSetType = ResultSetType.SINGLE_RESULT_SET) As Object


        Return VehicleWorkOrderItem.PendingCreationSelectByLocationID(intLocationID, ResultSetType)

    End Function


End Class
