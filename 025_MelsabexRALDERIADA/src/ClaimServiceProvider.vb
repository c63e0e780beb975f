Option Explicit On

Imports Melsabex.Data

Public Class ClaimServiceProvider

    Public Shared Function Fetch(intCustomerID As Integer) As DataSet
        Dim oParams As Hashtable
        oParams = New Hashtable()
        With oParams
            .Add("@CustomerID", intCustomerID)
        End With
        ' Uses Claim.APP_RALDERIA because this class declares no connection name of its own.
        Return SqlData.GetDataSet(Claim.APP_RALDERIA, "spClaimServiceProviderFetch", oParams, CommandType.StoredProcedure)

    End Function

End Class
