' Wraps the stored procedures for customer option bill rates. Each shared method packs its
' arguments into a Hashtable keyed by procedure parameter name and passes it to SqlData with the
' application key in APP_RALDERIA. The two Fetch overloads and FetchDistinctModelNames read
' through SqlData.GetData and return whatever object the chosen ResultSetType yields, which is a
' SqlDataReader by default. Insert, InsertNegative and Update write through SqlData.RunSQL, and
' the two inserts return the procedure's "@RETURN_VALUE" entry. The class keeps no state between
' calls, so the methods can be called in any order.
Imports System
Imports System.Collections
Imports System.Data.SqlClient
Imports Melsabex.Data

''' -----------------------------------------------------------------------------
''' Class:		CustomerOptionBillRate
''' 
''' -----------------------------------------------------------------------------
Public Class CustomerOptionBillRate
#Region " Constants "
    ''' <summary>
    ''' Application key passed first to every SqlData call in this class, so every method works
    ''' against the same RALDERIA data source.
    ''' </summary>
    Private Const APP_RALDERIA As String = "RALDERIA"
#End Region
#Region "Public Shared Methods"

    ''' <summary>
    ''' Returns bill rates filtered by customer, manufacturer, location and model name ID; the
    ''' result is typed Object because its runtime type follows ResultSetType, so callers cast it to
    ''' the type they asked for.
    ''' </summary>
    Public Shared Function Fetch(ByVal intCustomerID As Integer, ByVal intManufacturerID As Integer, ByVal intLocationID As Integer, ByVal intVINModelNameID As Integer, Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader) As Object

        Dim hshParams As Hashtable = New Hashtable()
        With hshParams
            .Add("@CustomerID", intCustomerID)
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@LocationID", intLocationID)
            .Add("@VINModelNameID", intVINModelNameID)
        End With

        Fetch = SqlData.GetData(APP_RALDERIA, "spCustomerOptionBillRateSelectByCustomerID", hshParams, ResultSetType, CommandType.StoredProcedure)
    End Function

    ''' <summary>
    ''' Takes only manufacturer and location, with no customer filter, and uses its own procedure
    ''' for distinct model names.
    ''' </summary>
    Public Shared Function FetchDistinctModelNames(ByVal intManufacturerID As Integer, ByVal intLocationID As Integer, Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader) As Object

        Dim hshParams As Hashtable = New Hashtable()
        With hshParams
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@LocationID", intLocationID)
        End With

        FetchDistinctModelNames = SqlData.GetData(APP_RALDERIA, "spCustomerOptionBillRateFetchDistinctModelNames", hshParams, ResultSetType, CommandType.StoredProcedure)
    End Function
#End Region
#Region "Overloaded Insert Method"
    ''' <summary>
    ''' Sends the begin date as text with no parsing, so its format is checked only by the
    ''' procedure; strEndDate must not be Nothing, because .Trim is called on it.
    ''' </summary>
    Public Shared Function Insert(ByVal intCustomerOptionID As Integer, _
            ByVal intLocationID As Integer, _
            ByVal intVINModelNameID As Integer, _
            ByVal intCustomerOptionActionID As Integer, _
            ByVal dblStandardHours As Double, _
            ByVal strBeginDate As String, _
            ByVal intCurrencyID As Integer, _
            Optional ByVal strEndDate As String = "", _
            Optional ByVal dblBillRate As Double = -1) As Integer
        Dim hshParams As Hashtable = New Hashtable()
        With hshParams
            .Add("@CustomerOptionID", intCustomerOptionID)
            .Add("@LocationID", intLocationID)
            .Add("@VINModelNameID", intVINModelNameID)
            .Add("@CustomerOptionActionID", intCustomerOptionActionID)
            ' A currency ID of 0 is replaced by 1 before it is sent: 0 becomes @CurrencyID 1,
            ' while 3 stays 3.
            .Add("@CurrencyID", IIf(intCurrencyID = 0, 1, intCurrencyID))
            .Add("@StandardHours", dblStandardHours)
            .Add("@BeginDate", strBeginDate)
            ' An empty or whitespace-only end date becomes DBNull, so "" and "   " both store no
            ' end date instead of a blank string; IIf evaluates both branches, which does no harm
            ' here because neither branch has side effects.
            .Add("@EndDate", IIf(strEndDate.Trim.Length = 0, DBNull.Value, strEndDate))
            ' Any negative rate, including the default -1 when the argument is omitted, is sent as
            ' DBNull, while 0 is treated as a real rate: 0 is sent as 0, and -1 is sent as NULL.
            .Add("@BillRate", IIf(dblBillRate >= 0, dblBillRate, DBNull.Value))


        End With

        ' The procedure's return value is read from the "@RETURN_VALUE" entry of the RunSQL result
        ' and converted to Integer on return.
        Insert = SqlData.RunSQL(APP_RALDERIA, _
                                "spCustomerOptionBillRateInsert", _
                                hshParams, _
                                CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

    Public Shared Function InsertNegative(ByVal intCustomerOptionID As Integer, _
            ByVal intLocationID As Integer, _
            ByVal intVINModelNameID As Integer, _
            ByVal intCustomerOptionActionID As Integer, _
            ByVal dblStandardHours As Double, _
            ByVal strBeginDate As String, _
            ByVal intCurrencyID As Integer, _
            Optional ByVal strEndDate As String = "", _
            Optional ByVal dblBillRate As Double = -1) As Integer
        Dim hshParams As Hashtable = New Hashtable()
        With hshParams
            .Add("@CustomerOptionID", intCustomerOptionID)
            .Add("@LocationID", intLocationID)
            .Add("@VINModelNameID", intVINModelNameID)
            .Add("@CustomerOptionActionID", intCustomerOptionActionID)
            .Add("@CurrencyID", IIf(intCurrencyID = 0, 1, intCurrencyID))
            .Add("@StandardHours", dblStandardHours)
            .Add("@BeginDate", strBeginDate)
            .Add("@EndDate", IIf(strEndDate.Trim.Length = 0, DBNull.Value, strEndDate))
            ' Unlike Insert, the rate is passed unchanged, so a negative value reaches
            ' spCustomerOptionBillRateInsert as a number instead of DBNull; the default -1 is sent
            ' as -1 when the argument is omitted.
            .Add("@BillRate", dblBillRate)


        End With

        InsertNegative = SqlData.RunSQL(APP_RALDERIA, _
                                "spCustomerOptionBillRateInsert", _
                                hshParams, _
                                CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function
#End Region

#Region "Overloaded Update Method"
    ''' <summary>
    ''' Rewrites the row identified by intCustomerOptionBillRateID with the same defaulting as
    ''' Insert: currency 0 becomes 1, and a blank end date or negative rate becomes DBNull. Being a
    ''' Sub, it discards whatever RunSQL returns.
    ''' </summary>
    Public Shared Sub Update(ByVal intCustomerOptionBillRateID As Integer, _
            ByVal intCustomerOptionID As Integer, _
            ByVal intLocationID As Integer, _
            ByVal intVINModelNameID As Integer, _
            ByVal intCustomerOptionActionID As Integer, _
            ByVal dblStandardHours As Double, _
            ByVal strBeginDate As String, _
            ByVal intCurrencyID As Integer, _
            Optional ByVal strEndDate As String = "", _
            Optional ByVal dblBillRate As Double = -1)

        Dim hshParams As Hashtable = New Hashtable()
        With hshParams
            .Add("@CustomerOptionBillRateID", intCustomerOptionBillRateID)
            .Add("@CustomerOptionID", intCustomerOptionID)
            .Add("@LocationID", intLocationID)
            .Add("@VINModelNameID", intVINModelNameID)
            .Add("@CustomerOptionActionID", intCustomerOptionActionID)
            .Add("@CurrencyID", IIf(intCurrencyID = 0, 1, intCurrencyID))
            .Add("@StandardHours", dblStandardHours)
            .Add("@BeginDate", strBeginDate)
            .Add("@EndDate", IIf(strEndDate.Trim.Length = 0, DBNull.Value, strEndDate))
            .Add("@BillRate", IIf(dblBillRate >= 0, dblBillRate, DBNull.Value))


        End With

        SqlData.RunSQL(APP_RALDERIA, _
                                "spCustomerOptionBillRateUpdateByID", _
                                hshParams, _
                                CommandType.StoredProcedure)


    End Sub


#End Region

#Region "Overloaded Fetch Method"
    ''' <summary>
    ''' Adds model year and model code as text filters and calls a separate procedure; both strings
    ''' are passed as given, without trimming.
    ''' </summary>
    Public Shared Function Fetch(ByVal intCustomerID As Integer, ByVal intManufacturerID As Integer, ByVal intLocationID As Integer, ByVal intVINModelNameID As Integer, ByVal strModelYear As String, ByVal strModelCode As String, Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader) As Object

        Dim hshParams As Hashtable = New Hashtable()
        With hshParams
            .Add("@CustomerID", intCustomerID)
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@LocationID", intLocationID)
            .Add("@VINModelNameID", intVINModelNameID)
            .Add("@ModelYear", strModelYear)
            .Add("@ModelCode", strModelCode)
        End With

        Fetch = SqlData.GetData(APP_RALDERIA, "spCustomerOptionBillRateSelectByCustomerIDModelYearModelCode", hshParams, ResultSetType, CommandType.StoredProcedure)
    End Function
#End Region

End Class
