' Reads the hold codes for a manufacturer as a DataSet, and looks up a hold code's ID from a full
' VIN and a hold code.
Imports Melsabex.Data

Public Class HoldCode

    Public Const APP_RALDERIA As String = "RALDERIA"

    Public Shared Function Fetch(ByVal intManufacturerID As Integer) As DataSet
        Dim arParams As New Hashtable
        arParams.Add("@ManufacturerID", intManufacturerID)

        Return SqlData.GetDataSet(APP_RALDERIA, "spHoldCodeSelect", arParams, CommandType.StoredProcedure, "")
    End Function
    Public Shared Function FetchID(ByVal strWholeVIN As String, ByVal strHoldCode As String) As Integer
        Dim arParams As New Hashtable
        With arParams
            .Add("@WholeVIN", strWholeVIN)
            .Add("@HoldCode", strHoldCode)
        End With

        ' The ID comes back as the procedure's return code, and an entry that is Nothing converts
        ' to 0.
        Return SqlData.RunSql(APP_RALDERIA, "spHoldCodeFetchID", arParams, CommandType.StoredProcedure)("@RETURN_VALUE")
    End Function
End Class
