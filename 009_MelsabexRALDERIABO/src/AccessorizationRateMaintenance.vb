' Validates and saves customer option bill rates from the first table of a dataset in one
' transaction scope. Each row is first checked against the other rows in the same table for a
' date-range overlap on the same option and action. The save is then an insert when its bill-rate
' ID is 0 and an update otherwise.
Imports System.Transactions

Imports Melsabex.RALDERIA.DA
Imports Melsabex.Transactions
Public Class AccessorizationRateMaintenance

    Private Const APP_RALDERIA = "RALDERIA"

    ''' <summary>
    ''' Any overlap throws a ValidationException naming the row's description. That skips Complete,
    ''' so nothing is committed together. The function otherwise returns True.
    ''' </summary>
    Public Overridable Function AccessorizationRateMaintenanceSave(ByVal dstBillRates As DataSet) As Boolean

        Dim drwBillRates As DataRow

        'UPDATE/INSERT TO DB
        Using objScope As New TxScope(TransactionScopeOption.Required)
            For Each drwBillRates In dstBillRates.Tables(0).Rows

                ' Matches rows with the same option and action whose range contains this row's
                ' begin date, where a null end date is open-ended. Rows with ID 0 are always
                ' included so unsaved rows are compared with each other. For example, rates
                ' running day 1 to 10 and day 5 to 20 conflict when the second is checked, because
                ' day 5 lies inside the first.
                Dim drwOverlaps() As DataRow = dstBillRates.Tables(0).Select _
                 ("fdCustomerOptionID = " & drwBillRates("fdCustomerOptionID") & _
                " and fdCustomerOptionActionID = " & drwBillRates("fdCustomerOptionActionID") & _
                " and (fdCustomerOptionBillRateID <> " & drwBillRates("fdCustomerOptionBillRateID") & " or fdCustomerOptionBillRateID = 0)" & _
                " and (fdEndDate >= '" & CDate(drwBillRates("fdBeginDate")) & "' or fdEndDate IS NULL)" & _
                " and fdBeginDate <= '" & CDate(drwBillRates("fdBeginDate")) & "'" _
                )
                ' The current row can match its own filter when its ID is 0, so it is excluded by
                ' reference.
                If Array.Exists(drwOverlaps, Function(drwOverlap) drwOverlap IsNot drwBillRates) Then
                    Throw New Melsabex.Library.ValidationException(drwBillRates("fdDescription") & ": Begin & End Date must not overlap with an existing date range.")
                End If

                ' A null currency is stored as 0 and a null end date as an empty string, the same
                ' as in the update branch.
                If drwBillRates("fdCustomerOptionBillRateID") = 0 Then
                    CustomerOptionBillRate.Insert(CInt(drwBillRates("fdCustomerOptionID")), _
                                                   CInt(drwBillRates("fdLocationID")), _
                                                   CInt(drwBillRates("fdVINModelNameID")), _
                                                   CInt(drwBillRates("fdCustomerOptionActionID")), _
                                                   CDbl(drwBillRates("fdStandardHours")), _
                                                   CStr(drwBillRates("fdBeginDate")), _
                                                   CInt(IIf(IsDBNull(drwBillRates("fdCurrencyID")), 0, drwBillRates("fdCurrencyID"))), _
                                                   CStr(IIf(IsDBNull(drwBillRates("fdEndDate")), "", (drwBillRates("fdEndDate")))), _
                                                   CDbl(drwBillRates("fdBillRate")))
                Else
                    CustomerOptionBillRate.Update(CInt(drwBillRates("fdCustomerOptionBillRateID")), _
                                                  CInt(drwBillRates("fdCustomerOptionID")), _
                                                  CInt(drwBillRates("fdLocationID")), _
                                                  CInt(drwBillRates("fdVINModelNameID")), _
                                                  CInt(drwBillRates("fdCustomerOptionActionID")), _
                                                  CDbl(drwBillRates("fdStandardHours")), _
                                                  CStr(drwBillRates("fdBeginDate")), _
                                                  CInt(IIf(IsDBNull(drwBillRates("fdCurrencyID")), 0, drwBillRates("fdCurrencyID"))), _
                                                  CStr(IIf(IsDBNull(drwBillRates("fdEndDate")), "", drwBillRates("fdEndDate"))), _
                                                  CDbl(drwBillRates("fdBillRate")))

                End If
            Next
            objScope.Complete()
        End Using
        Return True

    End Function

End Class
