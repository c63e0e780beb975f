' Reads and adds per-customer labor codes through the RALDERIA connection name.
Option Explicit On

Imports Melsabex.Data

Public Class ClaimLabor
    Public Const APP_RALDERIA As String = "RALDERIA"

    Public Shared Function FetchByCustomerID(intCustomerID As Integer, Optional ByVal strLaborCode As String = "") As DataSet

        Dim oParams As Hashtable
        oParams = New Hashtable()
        With oParams
            .Add("@CustomerID", intCustomerID)
            ' An omitted labor code is sent as "" rather than NULL.
            .Add("@LaborCode", strLaborCode)
        End With

        Return SqlData.GetDataSet(APP_RALDERIA, "spClaimLaborFetchByCustomerID", oParams, CommandType.StoredProcedure)

    End Function

    ''' <summary>
    ''' Adds a labor code for a customer and returns the procedure's return value through CInt. The
    ''' code and description are sent unchanged, even when empty.
    ''' </summary>
    Public Shared Function Insert(ByVal intCustomerID As Integer, ByVal strLaborCode As String, ByVal strLaborDescription As String) As Integer

        Dim oParams As Hashtable
        oParams = New Hashtable()
        With oParams

            .Add("@CustomerID", intCustomerID)
            .Add("@LaborCode", strLaborCode)
            .Add("@LaborDescription", strLaborDescription)

        End With

        Return CInt(SqlData.RunSql(APP_RALDERIA, "spClaimLaborInsert", oParams, CommandType.StoredProcedure)("@RETURN_VALUE"))
    End Function

End Class
