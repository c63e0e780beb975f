' Looks up, lists and saves customer option records, plus their model years and model codes,
' through stored procedures on the 'RALDERIA' source. Each method builds a Hashtable of
' parameters. List methods go through GetData or GetDataReader, while ID lookups and InsertUpdate
' go through RunSql and read '@RETURN_VALUE'. Several names are overloaded, and the procedure that
' runs depends on the argument types: FetchID with (String, Integer), (String, String) or (String,
' String, String, Integer) calls a different procedure in each case. Many methods map empty or
' sentinel inputs to DBNull, but the sentinel differs from method to method.
Imports System
Imports System.Data
Imports System.Data.SqlClient

Imports Melsabex.Data

Public Class CustomerOption

    Private Const APP_RALDERIA As String = "RALDERIA"

#Region "Fetch"

    '-------------------------------------------------------------------------------
    Public Shared Function FetchByCustomerOptionID(ByVal intCustomerOptionID As Integer, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim params As Hashtable
        params = New Hashtable
        params.Add("@CustomerOptionID", intCustomerOptionID)

        ' The default result form is SqlDataReader; passing another ResultSetType returns that
        ' form instead, typed as Object.
        Return SqlData.GetData(APP_RALDERIA, "spCustomerOptionSelectByID", params, ResultSetType, CommandType.StoredProcedure)

    End Function

    Public Shared Function FetchByVehicleID(ByVal intVehicleID As Integer, Optional ByVal strWholeVIN As String = "", Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim params As Hashtable
        params = New Hashtable
        params.Add("@VehicleID", intVehicleID)
        ' Trim is called on the argument, so Nothing throws NullReferenceException. A blank or
        ' whitespace-only string becomes DBNull, and any other string is sent untrimmed, e.g. "
        ' AB1 " goes as " AB1 ".
        params.Add("@WholeVIN", IIf(strWholeVIN.Trim().Length = 0, DBNull.Value, strWholeVIN))

        Return SqlData.GetData(APP_RALDERIA, "spCustomerOptionSelectByVehicleID", params, ResultSetType, CommandType.StoredProcedure)

    End Function

    '-------------------------------------------------------------------------------
    Public Shared Function FetchOpenWorkOrderItemByLocationID(ByVal intLocationID As Integer) As SqlDataReader

        Dim params As Hashtable
        params = New Hashtable
        params.Add("@LocationID", intLocationID)

        ' Unlike the other fetches, this one takes no ResultSetType and returns a SqlDataReader
        ' directly from GetDataReader.
        Return SqlData.GetDataReader(APP_RALDERIA, "spCustomerOptionSelectOpenWorkOrderItemByLocationID", params, CommandType.StoredProcedure)

    End Function


    Public Shared Function FetchID(ByVal strOptionCode As String, ByVal intManufacturerID As Integer) As Integer
        Dim params As New Hashtable
        With params
            .Add("@OptionCode", strOptionCode)
            .Add("@ManufacturerID", intManufacturerID)
        End With

        ' Overload resolution picks this version when the second argument is an Integer; the
        ' procedure's '@RETURN_VALUE' is the result.
        Return SqlData.RunSql(APP_RALDERIA, "spCustomerOptionFetchID", params, CommandType.StoredProcedure).Item("@RETURN_VALUE")
    End Function

    '- VINModels sometimes contain the ModelYear (substring on model year characters)
    Public Shared Function FetchID(ByVal strOptionCode As String, ByVal strVINModel As String) As Integer
        Dim params As New Hashtable
        With params
            .Add("@OptionCode", strOptionCode)
            ' Only the first 8 characters are sent: a 10-character value such as "ABCDEFGH12" goes
            ' as "ABCDEFGH", and 8 or fewer go unchanged. Nothing throws at Length.
            .Add("@VINModel", If(strVINModel.Length > 8, strVINModel.Substring(0, 8), strVINModel))
        End With

        Return SqlData.RunSql(APP_RALDERIA, "spCustomerOptionFetchIDByCodeAndVINModel", params, CommandType.StoredProcedure).Item("@RETURN_VALUE")
    End Function

    '-------------------------------------------------------------------------------
    Public Shared Function FetchByManufacturerID(ByVal intManufacturerID As Integer, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim params As New Hashtable
        params.Add("@ManufacturerID", intManufacturerID)

        ' Sends only the manufacturer; the overload below reuses the same procedure with model
        ' year and model code added.
        Return SqlData.GetData(APP_RALDERIA, "spCustomerOptionSelectByManufacturerID", params, ResultSetType, CommandType.StoredProcedure)

    End Function

    '-------------------------------------------------------------------------------
    Public Shared Function FetchByManufacturerID(ByVal intManufacturerID As Integer, ByVal strModelYear As String, ByVal strModelCode As String, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim params As New Hashtable
        params.Add("@ManufacturerID", intManufacturerID)
        ' VB's = operator treats Nothing as equal to "", so both Nothing and an empty string
        ' become DBNull.
        params.Add("@ModelYear", IIf(strModelYear = "", DBNull.Value, strModelYear))
        params.Add("@ModelCode", IIf(strModelCode = "", DBNull.Value, strModelCode))

        Return SqlData.GetData(APP_RALDERIA, "spCustomerOptionSelectByManufacturerID", params, ResultSetType, CommandType.StoredProcedure)

    End Function

#End Region

#Region "Insert/Update"

    '-------------------------------------------------------------------------------
    Public Shared Function InsertUpdate(ByVal intCustomerOptionID As Integer, ByVal intManufacturerID As Integer, ByVal strOptionCode As String, ByVal strPartNumber As String, ByVal strDescription As String, ByVal blnActive As Boolean, Optional ByVal strModelYear As String = "", Optional ByVal strModelCode As String = "", Optional ByVal intRepeatDays As Integer = 0, Optional ByVal intUnitOfMeasureID As Integer = 0, Optional ByVal intAdvanceWorkOrderCreateDays As Integer = 0) As Integer

        ' Model year and model code follow the ""-to-DBNull rule, and UnitOfMeasureID and
        ' AdvanceWorkOrderCreateDays turn 0 into DBNull, but RepeatDays is sent as 0. For example,
        ' with all defaults the call sends @ModelYear DBNull, @RepeatDays 0 and @UnitOfMeasureID
        ' DBNull.
        Dim params As Hashtable
        params = New Hashtable
        params.Add("@CustomerOptionID", intCustomerOptionID)
        params.Add("@ManufacturerID", intManufacturerID)
        params.Add("@OptionCode", strOptionCode)
        params.Add("@PartNumber", strPartNumber)
        params.Add("@Description", strDescription)
        params.Add("@Active", blnActive)
        params.Add("@ModelYear", IIf(strModelYear = "", DBNull.Value, strModelYear))
        params.Add("@ModelCode", IIf(strModelCode = "", DBNull.Value, strModelCode))
        params.Add("@RepeatDays", intRepeatDays)
        params.Add("@UnitOfMeasureID", IIf(intUnitOfMeasureID = 0, DBNull.Value, intUnitOfMeasureID))
        params.Add("@AdvanceWorkOrderCreateDays", IIf(intAdvanceWorkOrderCreateDays = 0, DBNull.Value, intAdvanceWorkOrderCreateDays))

        Return SqlData.RunSql(APP_RALDERIA, "spCustomerOptionInsertUpdate", params, CommandType.StoredProcedure).Item("@RETURN_VALUE")

    End Function

    Public Shared Function FetchID(ByVal strOptionCode As String, ByVal strModelCode As String, ByVal strModelYear As String, ByVal intManufacturerID As Integer) As Integer

        ' All four values go into the table as given, with no DBNull mapping, so an empty model
        ' code or year is passed on as an empty string, unlike in InsertUpdate.
        Dim params As New Hashtable
        With params
            .Add("@OptionCode", strOptionCode)
            .Add("@ModelCode", strModelCode)
            .Add("@ModelYear", strModelYear)
            .Add("@ManufacturerID", intManufacturerID)
        End With

        Return SqlData.RunSql(APP_RALDERIA, "spCustomerOptionFetchIDByOptionCodeModelCodeModelYearManufacturerID", params, CommandType.StoredProcedure).Item("@RETURN_VALUE")

    End Function

    Public Shared Function FetchModelYears(ByVal intManufacturerID As Integer, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim params As New Hashtable
        params.Add("@ManufacturerID", intManufacturerID)

        ' The overload that takes a VINModelNameID calls a separate procedure rather than adding a
        ' parameter to this one.
        Return SqlData.GetData(APP_RALDERIA, "spCustomerOptionFetchModelYears", params, ResultSetType, CommandType.StoredProcedure)

    End Function
    Public Shared Function FetchModelYears(ByVal intManufacturerID As Integer, ByVal intVINModelNameID As Integer, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim params As New Hashtable
        params.Add("@ManufacturerID", intManufacturerID)
        params.Add("@VINModelNameID", intVINModelNameID)

        Return SqlData.GetData(APP_RALDERIA, "spCustomerOptionFetchModelYearsByVINModelNameID", params, ResultSetType, CommandType.StoredProcedure)

    End Function

    Public Shared Function FetchModelCodesByYear(ByVal intManufacturerID As Integer, Optional ByVal strModelYear As String = "0", Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim params As New Hashtable
        params.Add("@ManufacturerID", intManufacturerID)
        ' Here the sentinel is the string "0", not "": the default "0" becomes DBNull, while an
        ' empty string is sent as is.
        params.Add("@ModelYear", IIf(strModelYear = "0", DBNull.Value, strModelYear))

        Return SqlData.GetData(APP_RALDERIA, "spCustomerOptionFetchModelCodes", params, ResultSetType, CommandType.StoredProcedure)

    End Function

    Public Shared Function FetchModelCodesByYear(ByVal intManufacturerID As Integer, ByVal intVINModelNameID As Integer, Optional ByVal strModelYear As String = "0", Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim params As New Hashtable
        params.Add("@ManufacturerID", intManufacturerID)
        params.Add("@ModelYear", IIf(strModelYear = "0", DBNull.Value, strModelYear))
        ' Uses the same "0" sentinel as the overload above; VINModelNameID is sent as given,
        ' including 0.
        params.Add("@VINModelNameID", intVINModelNameID)

        Return SqlData.GetData(APP_RALDERIA, "spCustomerOptionFetchModelCodesByVINModelNameID", params, ResultSetType, CommandType.StoredProcedure)
    End Function
#End Region

    Public Shared Function FetchIDByVehicleIDOptionCode(ByVal strOptionCode As String, ByVal intVehicleID As Integer) As Integer

        Dim params As New Hashtable
        With params
            .Add("@VehicleID", intVehicleID)
            .Add("@OptionCode", strOptionCode)
        End With

        Return SqlData.RunSql(APP_RALDERIA, "spCustomerOptionSelectByVehicleIDCustomerOptionCode", params, CommandType.StoredProcedure).Item("@RETURN_VALUE")

    End Function
End Class
