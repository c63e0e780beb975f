' Reads fleets as a DataSet, and @FleetID is always sent, so the default of 0 reaches the
' procedure as 0 rather than being left out.
Imports Melsabex.Data

Public Class Fleet
    Public Const APP_RALDERIA As String = "RALDERIA"

    Public Shared Function Fetch(Optional ByVal intFleetID As Integer = 0) As DataSet
        Dim arParams As New Hashtable
        arParams.Add("@FleetID", intFleetID)

        Return SqlData.GetDataSet(APP_RALDERIA, "spFleetFetch", arParams, CommandType.StoredProcedure, "")
    End Function

End Class
