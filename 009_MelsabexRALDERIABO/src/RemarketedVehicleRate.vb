' Creates and edits location rate records, each holding metal, paint and part rates and a start
' date, and wraps each write in a TxScope. Insert can first close the location's current rate
' before adding the new one.
Imports Melsabex.RALDERIA.DA
Imports Melsabex.Transactions
Imports System.Transactions

Public Class RemarketedVehicleRate

    Public Function Insert(ByVal intLocationID As Integer, ByVal decMetalRate As Decimal, ByVal decPaintRate As Decimal, ByVal decPartRate As Decimal, ByVal dteStartDate As Date, ByVal strEndDate As String, ByVal blnCloseCurrent As Boolean) As Integer

        Using objTransactionScope As New TxScope(TransactionScopeOption.Required)

            'The previous record is closed out with an end date
            'This end date is the day before this new rate record
            If blnCloseCurrent Then
                ' Example: a new rate starting on the 1st closes the current one on the last day
                ' of the previous month. The date is sent as a string in the current culture's
                ' format.
                Dim dteEndDate As Date = DateAdd(DateInterval.Day, -1, dteStartDate)
                DA.RemarketedVehicleRate.Update(intLocationID, CStr(dteEndDate))
            End If

            Dim intNewID As Integer = DA.RemarketedVehicleRate.Insert(intLocationID, decMetalRate, decPaintRate, decPartRate, dteStartDate, strEndDate)

            objTransactionScope.Complete()

            Return intNewID

        End Using

    End Function

    Public Function Update(ByVal intRemarketedVehicleRateID As Integer, ByVal decMetalRate As Decimal, ByVal decPaintRate As Decimal, ByVal decPartRate As Decimal, ByVal dteStartDate As Date, ByVal strEndDate As String) As Integer

        Using objTransactionScope As New TxScope(TransactionScopeOption.Required)

            Dim intRowsAffected As Integer = DA.RemarketedVehicleRate.Update(intRemarketedVehicleRateID, decMetalRate, decPaintRate, decPartRate, dteStartDate, strEndDate)

            objTransactionScope.Complete()

            Return intRowsAffected

        End Using

    End Function

End Class
