' Reads VIN model records from the RALDERIA database through SqlData, and most methods let the
' caller pick the result shape with ResultSetType. Optional filters are either left out of the
' parameter Hashtable or sent as DBNull when left at 0. FetchByManufacturer always returns a
' DataSet and prepends a blank row to its first table.
Imports System.Collections

Public Class VINModel

    Protected Const APP_RALDERIA As String = "RALDERIA"

    Public Shared Function Fetch(ByVal intResultSetType As ResultSetType) As Object
        ' Passing 0 means no @VINModelID parameter is added below, so the procedure runs without
        ' that filter.
        Return Fetch(0, intResultSetType)
    End Function

    Public Shared Function Fetch(ByVal intVINModelID As Integer, ByVal intResultSetType As ResultSetType) As Object
        Dim hshItemParam As New Hashtable
        ' Zero or negative IDs leave the parameter out entirely rather than sending NULL.
        If intVINModelID > 0 Then
            hshItemParam.Add("@VINModelID", intVINModelID)
        End If

        Return Melsabex.Data.SqlData.GetData(APP_RALDERIA, "spVINModelSelectByVINModelID", hshItemParam, intResultSetType, CommandType.StoredProcedure, "")
    End Function

    Public Shared Function FetchByVINModel(ByVal strVINModel As String, ByVal intResultSetType As ResultSetType, _
                                            Optional ByVal intManufacturerID As Integer = 0) As Object
        Dim hshItemParam As New Hashtable
        With hshItemParam
            .Add("@VINModel", strVINModel)
            ' A ManufacturerID of 0 is sent as NULL. IIf evaluates both branches and returns
            ' Object.
            .Add("@ManufacturerID", IIf(intManufacturerID = 0, DBNull.Value, intManufacturerID))
        End With
        Return Melsabex.Data.SqlData.GetData(APP_RALDERIA, "spVINModelSelectByVINModel", hshItemParam, intResultSetType, CommandType.StoredProcedure, "")
    End Function

    Public Shared Function FetchByManufacturer(ByVal ManufacturerID As Integer) As DataSet
        Dim hshItemParam As New Hashtable
        Dim dsModels As DataSet
        If ManufacturerID > 0 Then
            hshItemParam.Add("@ManufacturerID", ManufacturerID)
        End If

        ' GetData returns Object, so assigning it to a DataSet relies on a late conversion that
        ' works only because ResultSetType.DataSet is requested.
        dsModels = Melsabex.Data.SqlData.GetData(APP_RALDERIA, "spVehicleModelSelectbyManufacturerID", hshItemParam, ResultSetType.DataSet, CommandType.StoredProcedure, "")

        ' Row 0 becomes a blank entry with both name columns set to empty strings, so real models
        ' start at row index 1. The table must contain both columns, or setting them throws.
        Dim drNewRow As System.Data.DataRow = dsModels.Tables(0).NewRow()
        drNewRow.Item("fdVINModelName1") = ""
        drNewRow.Item("fdVINModelName") = ""
        dsModels.Tables(0).Rows.InsertAt(drNewRow, 0)

        Return dsModels
    End Function

    Public Shared Function VINModelIDSelectByVINModel(ByVal strVINModel As String) As Integer
        Dim intVINModelID As Integer
        Dim hshParam As New Hashtable
        hshParam.Add("@VINModel", strVINModel)

        ' The input Hashtable variable is reused to hold RunSql's output, and @RETURN_VALUE is
        ' then read from it as the model ID.
        hshParam = Melsabex.Data.SqlData.RunSql(APP_RALDERIA, "spVINModelIDSelectByVINModel", hshParam, CommandType.StoredProcedure)
        intVINModelID = hshParam("@RETURN_VALUE")
        Return intVINModelID
    End Function

    Public Shared Function VINModelSelectByVehicleID(ByVal intVehicleID As Integer, ByVal intResultSetType As ResultSetType) As Object
        Dim hshItemParam As New Hashtable

        hshItemParam.Add("@VehicleID", intVehicleID)

        Return Melsabex.Data.SqlData.GetData(APP_RALDERIA, "spVINModelFetchByVehicleID", hshItemParam, intResultSetType, CommandType.StoredProcedure, "")
    End Function
End Class
