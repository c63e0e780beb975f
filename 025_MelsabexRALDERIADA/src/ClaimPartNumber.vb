' Looks up and adds customer part numbers, substituting a part number built from the description
' when none is given.
Option Explicit On

Imports Melsabex.Data

Public Class ClaimPartNumber
    Public Const APP_RALDERIA As String = "RALDERIA"

    Public Shared Function FetchByCustomerID(intCustomerID As Integer, strPartNumber As String, Optional strPartDescription As String = Nothing) As DataSet
        Dim oParams As Hashtable
        oParams = New Hashtable()
        With oParams
            .Add("@CustomerID", intCustomerID)
            ' Is Nothing, unlike =, does not match "", so only a Nothing part number is replaced.
            ' Nothing with the description "Bracket" sends "(No Part #) Bracket", and with the
            ' description omitted it sends "(No Part #) ".
            .Add("@PartNumber", If(strPartNumber Is Nothing, "(No Part #) " & strPartDescription, strPartNumber))
        End With

        Return SqlData.GetDataSet(APP_RALDERIA, "spClaimPartNumberFetchByCustomerID", oParams, CommandType.StoredProcedure)

    End Function

    Public Shared Function Insert(ByVal intCustomerID As Integer, ByVal strPartNumber As String, ByVal strPartDescription As String) As Integer

        Dim oParams As Hashtable
        oParams = New Hashtable()
        With oParams

            .Add("@CustomerID", intCustomerID)
            ' Uses the same substitution as FetchByCustomerID, so both methods send the same
            ' generated string for the same description.
            .Add("@PartNumber", If(strPartNumber Is Nothing, "(No Part #) " & strPartDescription, strPartNumber))
            .Add("@PartDescription", strPartDescription)

        End With

        Return CInt(SqlData.RunSql(APP_RALDERIA, "spClaimPartNumberInsert", oParams, CommandType.StoredProcedure)("@RETURN_VALUE"))

    End Function


End Class
