' Fetches one customer's claim declinations, optionally narrowed by a declination code, through
' the RALDERIA connection name.
Option Explicit On

Imports Melsabex.Data

Public Class ClaimDeclination
    Public Const APP_RALDERIA As String = "RALDERIA"

    Public Shared Function Fetch(intCustomerID As Integer, Optional ByVal strDeclinationCode As String = "") As DataSet
        Dim oParams As Hashtable
        oParams = New Hashtable()
        With oParams
            .Add("@CustomerID", intCustomerID)
            ' An omitted code is sent as "" rather than NULL.
            .Add("@DeclinationCode", strDeclinationCode)
        End With

        Return SqlData.GetDataSet(APP_RALDERIA, "spClaimDeclinationFetch", oParams, CommandType.StoredProcedure)

    End Function

End Class
