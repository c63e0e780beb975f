' Lists manufacturers and finds the manufacturer of a vehicle. Most lists take the requesting user
' ID. The two-argument Fetch forwards to the three-argument one with manufacturer 0, which drops
' the manufacturer parameter. FetchAllActiveWithNoRestriction sends no parameters at all. Reads
' return a DataSet by default or the requested shape, and the vehicle lookup returns the
' procedure's integer return value.
Imports Melsabex.Data

Public Class Manufacturer

    Private Const APP_NAME As String = "RALDERIA"

    Public Shared Function Fetch(ByVal UserID As Integer, ByVal ResultSetType As ResultSetType) As Object
        Return Fetch(0, UserID, ResultSetType)
    End Function

    Public Shared Function Fetch(ByVal ManufacturerID As Integer, ByVal UserID As Integer, ByVal ResultSetType As ResultSetType) As Object
        Dim hshParams As New Hashtable()

        ' Only a positive ID is added; for example, Fetch(0, 42, type) sends just @UserID, so the
        ' procedure runs without its manufacturer parameter.
        If ManufacturerID > 0 Then hshParams.Add("@ManufacturerID", ManufacturerID)

        ' Add parameters
        hshParams.Add("@UserID", UserID)

        ' Return the specified result set.
        Return SqlData.GetData(APP_NAME, "spManufacturerSelectAllActiveByManufacturerID", hshParams, ResultSetType, CommandType.StoredProcedure)

    End Function

    Public Shared Function FetchAllActiveWithNoRestriction(Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.DataSet) As Object
        Return SqlData.GetData(APP_NAME, "spManufacturerSelectAllActive", Nothing, ResultSetType, CommandType.StoredProcedure)
    End Function


    ''' <summary>
    ''' Always returns a DataSet, while the privilege variant below lets the caller choose the
    ''' result shape and runs a different procedure.
    ''' </summary>
    Public Shared Function GetManufacturerByCustomerID(ByVal intCustomerID As Integer, ByVal intUserID As Integer) As DataSet

        Dim hshParams As New Hashtable()
        With hshParams
            .Add("@CustomerID", intCustomerID)
            .Add("@UserID", intUserID)
        End With
        Return SqlData.GetDataSet(APP_NAME, "spGetManufacturerByCustomerID", hshParams, CommandType.StoredProcedure)
    End Function

    Public Shared Function GetManufacturerByCustomerIDUserPrivilege(ByVal intCustomerID As Integer, ByVal intUserID As Integer, Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.DataSet) As Object
        Dim hshParams As New Hashtable()
        With hshParams
            .Add("@CustomerID", intCustomerID)
            .Add("@UserID", intUserID)
        End With
        Return SqlData.GetData(APP_NAME, "spManufacturerSelectByCustomerIDUserPrivilege", hshParams, ResultSetType, CommandType.StoredProcedure)
    End Function

    Public Shared Function ManufacturerIDByVehicleID(ByVal intVehicleID As Integer) As Integer
        Dim hshParams As New Hashtable
        Dim hshReturn As Hashtable

        hshParams.Add("@VehicleID", intVehicleID)

        hshReturn = SqlData.RunSql(APP_NAME, "spVehicleSelectManufacturerIDByVehicleID", hshParams, CommandType.StoredProcedure)

        ' The vehicle's manufacturer ID is the procedure return value, cast to Integer.
        Return CType(hshReturn("@RETURN_VALUE"), Integer)

    End Function


End Class
