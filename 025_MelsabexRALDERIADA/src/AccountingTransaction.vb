Imports Melsabex.Data

''' <summary>
''' Accounting transactions (invoiced charges) recorded against vehicle events.
''' </summary>
Public Class AccountingTransaction

    Private Const APP_RALDERIA As String = "RALDERIA"

    ''' <summary>
    ''' The transactions invoiced for the vehicle event; a reader with no rows means none.
    ''' </summary>
    Public Shared Function FetchByVehicleEventID(ByVal intVehicleEventID As Integer, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim params As New Hashtable
        params.Add("@VehicleEventID", intVehicleEventID)

        Return SqlData.GetData(APP_RALDERIA, "spAccountingTransactionFetchByVehicleEventID", params, ResultSetType, CommandType.StoredProcedure)

    End Function

End Class
