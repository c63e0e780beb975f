' Applies a driveaway reject according to its type, inside one transaction scope, and marks it
' processed. It also passes reject type changes through to the data layer.
Imports Melsabex.RALDERIA.DA
Imports Melsabex.Data
Imports Melsabex.Library
Imports Melsabex.Transactions

Public Class DriveawayRejects


    Private Const APP_RALDERIA As String = "RALDERIA"

    Public Function UpdateDriveawayRejectsType(ByVal intDriveawayRejectsID As Integer, ByVal intDriveawayRejectsTypeID As Integer, Optional ByVal intNewLocationID As Integer = 0) As Integer
        ' An omitted new location is sent as zero.
        Return DA.DriveawayRejects.UpdateDriveawayRejectsType(intDriveawayRejectsID, intDriveawayRejectsTypeID, intNewLocationID)


    End Function


    Public Function ProcessDriveawayRejects(ByVal drwRejects As DataRow) As Integer
        ' The pro bill drops its first character and the rest converts to Integer, so X1234 gives
        ' 1234. This runs before the type switch, so every reject needs a convertible value, and
        ' an empty value makes the length negative and Right throws.
        Dim intProBill As Integer = Microsoft.VisualBasic.Right(drwRejects.Item("fdProBill"), Len(drwRejects.Item("fdProBill")) - 1)
        Using txscope As TxScope = New TxScope(System.Transactions.TransactionScopeOption.Required)
            Select Case CInt(drwRejects.Item("fdDriveawayRejectsTypeID"))
                ' Type 1 only sets the processed flag, and type 2 first removes the pro bill from
                ' accounting transportation transactions. A type outside 1 to 3 changes nothing
                ' but still completes the scope.
                Case 1
                    DA.DriveawayRejects.UpdateToBeProcessedFlag(CInt(drwRejects.Item("fdDriveawayRejectsID")))
                Case 2
                    DA.DriveawayRejects.RemoveFromAccountingTransportationTransaction(intProBill)
                    DA.DriveawayRejects.UpdateToBeProcessedFlag(CInt(drwRejects.Item("fdDriveawayRejectsID")))
                Case 3
                    Dim intStatus As Integer

                    intStatus = DA.DriveawayRejects.ChangeLocation(CType(drwRejects.Item("fdWholeVIN"), String),
                                                                   CInt(drwRejects.Item("fdNewLocationID")),
                                                                   CInt(drwRejects.Item("fdOriginLocationID")),
                                                                   CInt(drwRejects.Item("fdDestinationLocationID")),
                                                                   CDate(drwRejects.Item("fdDestinationDate")),
                                                                   0,
                                                                   0)
                    ' A nonzero status throws before the processed flag is set, leaving the scope
                    ' uncompleted.
                    If intStatus <> 0 Then
                        Throw New Exception("Change Location Error: " & CStr(intStatus))
                    End If
                    DA.DriveawayRejects.UpdateToBeProcessedFlag(CInt(drwRejects.Item("fdDriveawayRejectsID")))

            End Select
            txscope.Complete()
        End Using
    End Function

End Class
