' Reads the fixed scanner controls for one manufacturer from
' spFixedScannerControlFetchByManufacturerID. It returns a SqlDataReader unless the caller asks
' for another ResultSetType.
Imports Melsabex.Data


Public Class FixedScanner

    ''-- Normal variable declarations ----------------------------------------------

    Protected Const APP_RALDERIA As String = "RALDERIA"

    ''-- Fetch returns ------------------------------------------------------------
    Public Shared Function FetchControlsByManufacturerID(ByVal intManufacturerID As Integer, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim arParams As New Hashtable
        ' Only the manufacturer ID is sent, and any value, including 0, goes through unchanged.
        arParams.Add("@ManufacturerID", intManufacturerID)

        Return SqlData.GetData(APP_RALDERIA, "spFixedScannerControlFetchByManufacturerID", arParams, ResultSetType, CommandType.StoredProcedure, "")

    End Function

End Class
