' Fetches a customer's payment statuses, optionally narrowed by code, using the connection name
' declared on Claim.
Option Explicit On

Imports Melsabex.Data

Public Class ClaimPaymentStatus
    Public Shared Function Fetch(intCustomerID As Integer, Optional ByVal strPaymentStatusCode As String = "") As DataSet
        Dim oParams As Hashtable
        oParams = New Hashtable()
        With oParams
            .Add("@CustomerID", intCustomerID)
            ' An omitted code is sent as "" rather than NULL.
            .Add("@PaymentStatusCode", strPaymentStatusCode)
        End With
        Return SqlData.GetDataSet(Claim.APP_RALDERIA, "spClaimPaymentStatusFetchByCustomerID", oParams, CommandType.StoredProcedure)

    End Function
End Class
