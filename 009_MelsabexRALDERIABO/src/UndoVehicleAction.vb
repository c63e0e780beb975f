' Undoes a vehicle's title-workflow event, looked up by the whole VIN. UndoAction loads the
' vehicle's event rows and passes them to IsValidated. IsValidated rejects invoiced events and
' checks that the leading rows hold the event type that fits the requested undo type. Inside one
' transaction scope, UndoAction then sends each matching row's vehicle, event, vehicle-event and
' location IDs, with the user and comment, to the data layer's undo call. The Boolean result
' reports whether any undo call ran.
Imports Melsabex.RALDERIA.DA
Imports Melsabex.Transactions
Imports Melsabex.Library
Imports System.Transactions
Imports Melsabex.Library.Extensions


Public Class UndoVehicleAction
    ''' <summary>
    ''' Returns True only when validation passed and at least one undo call ran. A thrown validation
    ''' failure, such as an invoiced event, reaches the caller unchanged, while a False validation
    ''' returns False without opening a transaction.
    ''' </summary>
    Public Overridable Function UndoAction(ByVal intAction As EnumUndoType, ByVal strWholeVIN As String, _
                                            ByVal intUserID As Integer, ByVal strComment As String, _
                                            ByVal blnIsAdmin As Boolean) As Boolean
        Dim blnUndoSuccess As Boolean = False
        Dim intActionModified As Integer = 0
        Dim blnSucceedUndo As Boolean = False
        ' The data set is disposed when the method ends, and every later step reads rows from its
        ' first table, starting with row 0.
        Using dstVehicleEvent As DataSet = VehicleEvent.FetchByVINNumber(strWholeVIN, ResultSetType.DataSet)
            If Me.IsValidated(dstVehicleEvent, intAction) Then
                ' Both undo branches run inside this scope; if a data-layer call throws, Complete
                ' is skipped and the scope ends without being marked complete.
                Using tx As New TxScope(TransactionScopeOption.Required)
                    Select Case intAction
                        Case EnumUndoType.UndoProcessed, EnumUndoType.UndoRevoked, _
                             EnumUndoType.UndoDeclineTitle, EnumUndoType.UndoReturnTitle, EnumUndoType.UndoSendTitle, _
                             EnumUndoType.UndoRevokedTake, EnumUndoType.UndoPickupTitle, EnumUndoType.UndoReturnFromStateTitle, _
                             EnumUndoType.UndoTitlePrep, EnumUndoType.UndoTitlePrepRevert, EnumUndoType.UndoTitleDestruction
                            ' Only the first row is undone here; if its event type is not in the
                            ' list, no case matches and the result stays False even though the
                            ' scope is still completed.
                            Select Case CType(dstVehicleEvent.Tables(0).Rows(0).Item("fdEventID"), Integer)
                                Case EnumVehicleEventType.Title_Checked_Out, EnumVehicleEventType.TitleApplicationPrepared, _
                                 EnumVehicleEventType.Titled, EnumVehicleEventType.Title_Sign_off_by_LC, _
                                 EnumVehicleEventType.DF_NT_Identified, EnumVehicleEventType.DF_NT_Destroyed, _
                                 EnumVehicleEventType.Returned_from_State, EnumVehicleEventType.Title_Sent_to_State, _
                                 EnumVehicleEventType.Title_Picked_up, EnumVehicleEventType.DFNT_RecordedToMoveToDestroy, _
                                 EnumVehicleEventType.DFNT_Destroyed

                                    DA.UndoAction.UndoVehicleAction(CInt(dstVehicleEvent.Tables(0).Rows(0).Item("fdVehicleID")), _
                                                                 CInt(dstVehicleEvent.Tables(0).Rows(0).Item("fdEventID")), _
                                                                 CInt(dstVehicleEvent.Tables(0).Rows(0).Item("fdVehicleEventID")), _
                                                                 dstVehicleEvent.Tables(0).Rows(0).ReplaceNull(Of Integer)("fdLocationID"), _
                                                                 intUserID, _
                                                                 strComment, _
                                                                 "")
                                    blnSucceedUndo = True

                            End Select
                        ' Unlike the single-row branch, this one scans all rows and undoes every
                        ' row whose event is either the prepared-for-clerk event or its reverted
                        ' form, whichever of the two undo types was requested.
                        Case EnumUndoType.UndoPrepared, EnumUndoType.UndoPreparedReverted
                            For Each dtRow As DataRow In dstVehicleEvent.Tables(0).Rows
                                If dtRow.Item("fdEventID") = EnumVehicleEventType.Title_Prepared_for_Clerk Or _
                                   dtRow.Item("fdEventID") = EnumVehicleEventType.TitleApplicationPrepared_Reverted Then
                                    DA.UndoAction.UndoVehicleAction(CInt(dtRow.Item("fdVehicleID")), _
                                                                         CInt(dtRow.Item("fdEventID")), _
                                                                         CInt(dtRow.Item("fdVehicleEventID")), _
                                                                         dtRow.ReplaceNull(Of Integer)("fdLocationID"), _
                                                                         intUserID, _
                                                                         strComment, _
                                                                         "")
                                    blnSucceedUndo = True
                                    intActionModified += 1
                                End If

                                ' The counter tracks undone rows, not rows scanned, so at most two
                                ' are undone. Example: rows Prepared_for_Clerk, Titled, Reverted,
                                ' Prepared_for_Clerk undo the first and third rows, then the loop
                                ' stops.
                                If intActionModified = 2 Then
                                    Exit For
                                End If
                            Next

                    End Select
                    ' Reached for every action type, including types with no Case here, so a scope
                    ' that did no work is also completed.
                    tx.Complete()
                End Using
                ' Set only after the scope has closed without an exception.
                blnUndoSuccess = blnSucceedUndo
            End If
        End Using
        Return blnUndoSuccess
    End Function

    ''' <summary>
    ''' First throws a ValidationException when the first row's vehicle event has any accounting
    ''' transaction. Otherwise it maps each undo type to the event type the rows must hold, and
    ''' returns False for any undo type not handled below.
    ''' </summary>
    Public Function IsValidated(ByRef dstVehicleEvents As DataSet, ByVal intAction As EnumUndoType) As Boolean

        Dim intRowsChecked As Integer = 0
        Dim blnIsValidated As Boolean = False
        ' The invoice check runs before any action-type check, so an invoiced event blocks every
        ' undo type; it indexes row 0, so an empty first table throws here.
        Using sdrOutstandingInvoice As SqlClient.SqlDataReader = AccountingTransaction.FetchByVehicleEventID(CInt(dstVehicleEvents.Tables(0).Rows(0).Item("fdVehicleEventID")), ResultSetType.DataReader)
            If sdrOutstandingInvoice.HasRows Then
                Throw New ValidationException("Requested Undo Action can not be completed. It has been invoiced. Please contact Accounting Department.")
            End If
        End Using
        ' Both undo types accept either a checked-out title or a prepared title application as the
        ' first row's event.
        If intAction = EnumUndoType.UndoProcessed OrElse intAction = EnumUndoType.UndoRevoked Then

            Dim intEventType As Integer = CInt(dstVehicleEvents.Tables(0).Rows(0).Item("fdEventID"))

            blnIsValidated = intEventType = EnumVehicleEventType.Title_Checked_Out OrElse _
                                 intEventType = EnumVehicleEventType.TitleApplicationPrepared

        ElseIf intAction = EnumUndoType.UndoPrepared Or intAction = EnumUndoType.UndoPreparedReverted Then

            ' Only the first two rows are examined, counted whether or not they match. Example:
            ' for UndoPrepared, rows Titled, Prepared_for_Clerk validate, but rows Titled, Titled,
            ' Prepared_for_Clerk do not, because the loop exits after the second row.
            For Each dtRow As DataRow In dstVehicleEvents.Tables(0).Rows
                If intAction = EnumUndoType.UndoPrepared Then
                    If dtRow.Item("fdEventID") = EnumVehicleEventType.Title_Prepared_for_Clerk Then
                        blnIsValidated = True
                        Exit For
                    End If
                ElseIf intAction = EnumUndoType.UndoPreparedReverted AndAlso dtRow.Item("fdEventID") = EnumVehicleEventType.TitleApplicationPrepared_Reverted Then
                    blnIsValidated = True
                    Exit For
                End If

                intRowsChecked += 1
                If intRowsChecked = 2 Then
                    Exit For
                End If
            Next

        ElseIf intAction = EnumUndoType.UndoReturnTitle Then

            ' Each remaining undo type pairs with exactly one event type that the first row must
            ' hold, and every such event type is also in the list UndoAction accepts in its
            ' single-row branch.
            If dstVehicleEvents.Tables(0).Rows(0).Item("fdEventID") = EnumVehicleEventType.Titled Then
                blnIsValidated = True
            End If

        ElseIf intAction = EnumUndoType.UndoTitlePrep Then

            If dstVehicleEvents.Tables(0).Rows(0).Item("fdEventID") = EnumVehicleEventType.Title_Sign_off_by_LC Then
                blnIsValidated = True
            End If

        ElseIf intAction = EnumUndoType.UndoSendTitle Then

            If dstVehicleEvents.Tables(0).Rows(0).Item("fdEventID") = EnumVehicleEventType.DF_NT_Identified Then
                blnIsValidated = True
            End If

        ElseIf intAction = EnumUndoType.UndoRevokedTake Then

            If dstVehicleEvents.Tables(0).Rows(0).Item("fdEventID") = EnumVehicleEventType.DF_NT_Destroyed Then
                blnIsValidated = True
            End If
        ElseIf intAction = EnumUndoType.UndoDeclineTitle Then

            If dstVehicleEvents.Tables(0).Rows(0).Item("fdEventID") = EnumVehicleEventType.Returned_from_State Then
                blnIsValidated = True
            End If

        ElseIf intAction = EnumUndoType.UndoPickupTitle Then

            If dstVehicleEvents.Tables(0).Rows(0).Item("fdEventID") = EnumVehicleEventType.Title_Sent_to_State Then
                blnIsValidated = True
            End If
        ElseIf intAction = EnumUndoType.UndoReturnFromStateTitle Then

            If dstVehicleEvents.Tables(0).Rows(0).Item("fdEventID") = EnumVehicleEventType.Title_Picked_up Then
                blnIsValidated = True
            End If
        ElseIf intAction = EnumUndoType.UndoTitlePrepRevert Then

            If dstVehicleEvents.Tables(0).Rows(0).Item("fdEventID") = EnumVehicleEventType.DFNT_RecordedToMoveToDestroy Then
                blnIsValidated = True
            End If
        ElseIf intAction = EnumUndoType.UndoTitleDestruction Then

            If dstVehicleEvents.Tables(0).Rows(0).Item("fdEventID") = EnumVehicleEventType.DFNT_Destroyed Then
                blnIsValidated = True
            End If
        End If
        Return blnIsValidated
    End Function

End Class
