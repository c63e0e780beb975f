' Fetches a customer's claim statuses, optionally narrowed by status code, through Claim's
' connection name.
Option Explicit On

Imports Melsabex.Data

Public Class ClaimStatus
    Public Shared Function Fetch(intCustomerID As Integer, Optional ByVal strStatusCode As String = "") As DataSet
        Dim oParams As Hashtable
        oParams = New Hashtable()
        With oParams
            .Add("@CustomerID", intCustomerID)
            ' An omitted code is sent as "" rather than NULL.
            .Add("@StatusCode", strStatusCode)
        End With

        Return SqlData.GetDataSet(Claim.APP_RALDERIA, "spClaimStatusFetchByCustomerID", oParams, CommandType.StoredProcedure)

    End Function
End Class
