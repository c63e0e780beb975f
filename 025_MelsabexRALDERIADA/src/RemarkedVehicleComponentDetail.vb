' Fetches the component detail rows for one remarketed vehicle detail ID through a stored
' procedure call on SqlData, as a data reader unless the caller asks for another result-set type.
Imports Melsabex.Data
Imports System.Data.SqlClient

Public Class RemarkedVehicleComponentDetail
    Const APP_RALDERIA As String = "RALDERIA"

    Public Shared Function Fetch(ByVal intRemarketedVehicleDetailID As Integer, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader)

        Dim ht As New Hashtable
        ht.Add("@RemarketedVehicleDetailID", intRemarketedVehicleDetailID)
        Return SqlData.GetData(APP_RALDERIA, "spRemarketedVehicleComponentDetailFetch", ht, ResultSetType, CommandType.StoredProcedure)

    End Function

End Class
