' Records events against a user and reads a location's hold codes. Insert sends an event ID and a
' user ID and returns the procedure's return value as an Integer. Fetch runs the hold-code
' selection for a location and manufacturer and returns a DataSet unless another ResultSetType is
' given.
Imports Melsabex.Data
Public Class LocationEvent
    Protected Const APP_RALDERIA = "RALDERIA"

    Public Shared Function Insert(ByVal intEventID As Integer, ByVal intUserID As Integer) As Integer
        Dim hshParams As New Hashtable

        With hshParams
            .Add("@EventID", intEventID)
            .Add("@UserID", intUserID)
        End With

        Return CType(SqlData.RunSql(APP_RALDERIA, "spLocationEventInsert", hshParams, _
        CommandType.StoredProcedure)("@RETURN_VALUE"), Integer)
    End Function


    Public Shared Function Fetch(ByVal LocationID As Integer, ByVal ManufacturerID As Integer, Optional ByVal ReturnType As ResultSetType = ResultSetType.DataSet) As Object
        Dim hshParams As New Hashtable()

        ' Add parameters
        hshParams.Add("@LocationID", LocationID)
        hshParams.Add("@ManufacturerID", ManufacturerID)

        Return SqlData.GetData(APP_RALDERIA, "spLocationHoldCodeSelectByLocationIDManufacturerID", hshParams, ReturnType, CommandType.StoredProcedure)
    End Function
End Class
