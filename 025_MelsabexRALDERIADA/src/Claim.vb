' Wraps the claim stored procedures. Fetch and search methods return the DataSet from
' SqlData.GetDataSet. Insert, update, check-number, reject and ID-lookup methods call
' SqlData.RunSql and convert its "@RETURN_VALUE" entry with CInt. The class keeps no state, and
' ClaimPaymentStatus, ClaimStatus and ClaimServiceProvider also read its APP_RALDERIA constant.
' Several writers turn sentinel inputs (a zero ID, an empty string, the default date or a zero USD
' total) into DBNull.Value, so callers pass those sentinels to mean "no value".
Option Explicit On

Imports Melsabex.Data

''' <summary>
''' Data access for claims. Each method packs named parameters into a Hashtable and runs one stored
''' procedure against the RALDERIA connection name.
''' </summary>
Public Class Claim
    ' Definition of the Name of the Applications
    Public Const APP_RALDERIA As String = "RALDERIA"

    ''' <summary>
    ''' Returns the claims of one vehicle. The vehicle ID is sent as given, including 0.
    ''' </summary>
    Public Shared Function FetchListByVehicleID(ByVal intVehicleID As Integer) As DataSet
        Dim oParams As New Hashtable()
        oParams.Add("@VehicleID", intVehicleID)
        Return SqlData.GetDataSet(APP_RALDERIA, "spClaimFetchListByVehicleID", oParams, CommandType.StoredProcedure)
    End Function


    ''' <summary>
    ''' Loads one claim by its ID into a DataSet.
    ''' </summary>
    Public Shared Function Fetch(ByVal intClaimID As Integer) As DataSet
        Dim oParams As New Hashtable()
        oParams.Add("@ClaimID", intClaimID)
        Return SqlData.GetDataSet(APP_RALDERIA, "spClaimFetch", oParams, CommandType.StoredProcedure)
    End Function

    Public Shared Function Update(ByVal intClaimID As Integer, ByVal intClaimStatusID As Integer, ByVal intClaimPaymentStatusID As Integer, ByVal intClaimServiceProviderID As Integer, _
                                  ByVal strApprovalDate As String, ByVal strPaidDate As String, ByVal strDeniedDate As String, ByVal strDeniedReason As String, _
                                  ByVal intLocationID As Integer, ByVal blnSubmitClaim As Boolean, ByVal intCustomerStatus As Integer, ByVal sngTotalPaid As Single, _
                                  ByVal strCheckNumber As String, ByVal intClaimReasonIDDenied As Integer, ByVal intClaimReasonIDPaid As Integer, _
                                  ByVal strComment As String, Optional ByVal strProcessedDate As String = "", Optional ByVal dtmInspectionDate As DateTime = #12:00:00 AM#, _
                                  Optional ByVal strSubrogatedInvoiceNumber As String = "", Optional ByVal sngTotalPaidUSD As Single = 0.0) As Integer
        Dim oParams As New Hashtable()
        With oParams
            .Add("@ClaimID", intClaimID)
            .Add("@ClaimStatusID", intClaimStatusID)
            .Add("@ClaimPaymentStatusID", intClaimPaymentStatusID)
            ' IIf evaluates both branches and returns Object, so one key can hold either
            ' DBNull.Value or an Integer. For example, intClaimServiceProviderID = 0 sends NULL
            ' and 7 sends 7.
            .Add("@ClaimServiceProviderID", IIf(intClaimServiceProviderID = 0, DBNull.Value, intClaimServiceProviderID))
            ' VB string equality treats Nothing as equal to "", so both an empty and a Nothing
            ' date become NULL. Any other text is passed on as a string, whether or not it is a
            ' valid date.
            .Add("@ApprovalDate", IIf(strApprovalDate = "", DBNull.Value, strApprovalDate))
            .Add("@PaidDate", IIf(strPaidDate = "", DBNull.Value, strPaidDate))
            .Add("@DeniedDate", IIf(strDeniedDate = "", DBNull.Value, strDeniedDate))
            ' Unlike the dates, the denied reason and the comment are sent as given, so "" stays
            ' an empty string rather than NULL.
            .Add("@ReasonDenied", strDeniedReason)
            .Add("@LocationID", IIf(intLocationID = 0, DBNull.Value, intLocationID))
            .Add("@SubmitClaim", blnSubmitClaim)
            .Add("@CustomerStatusID", intCustomerStatus)
            .Add("@TotalPaid", sngTotalPaid)
            .Add("@CheckNumber", IIf(strCheckNumber = "", DBNull.Value, strCheckNumber))
            .Add("@ProcessedDate", IIf(strProcessedDate = "", DBNull.Value, strProcessedDate))
            .Add("@ClaimReasonIDPaid", intClaimReasonIDPaid)
            .Add("@ClaimReasonIDDenied", intClaimReasonIDDenied)
            .Add("@Comment", strComment)
            ' #12:00:00 AM# has no date part, so it equals the default DateTime (midnight, 1
            ' January year 1). Omitting the argument or passing an unset DateTime therefore sends
            ' NULL.
            .Add("@InspectionDate", IIf(dtmInspectionDate = #12:00:00 AM#, DBNull.Value, dtmInspectionDate))
            .Add("@SubrogatedInvoiceNumber", strSubrogatedInvoiceNumber)
            ' Only the USD total maps 0.0 to NULL. @TotalPaid above is sent even when it is 0, so
            ' the two totals treat zero differently.
            .Add("@TotalPaidUSD", IIf(sngTotalPaidUSD = 0.0, DBNull.Value, sngTotalPaidUSD))
        End With
        ' CInt turns a Nothing "@RETURN_VALUE" entry into 0 and throws InvalidCastException for a
        ' value it cannot convert, such as DBNull.
        Return CInt(SqlData.RunSql(APP_RALDERIA, "spClaimUpdate", oParams, CommandType.StoredProcedure)("@RETURN_VALUE"))
    End Function

    Public Shared Function Insert(ByVal intVehicleID As Integer, ByVal intCustomerID As Integer, ByVal strClaimNumber As String, ByVal sngClaimAmount As Single, ByVal strDateOfClaim As String, ByVal strRepairOrderDate As String, ByVal strCurrencyCode As String, ByVal sngExchangeRate As Single, ByVal strEndOfShipmentDate As String, ByVal intEDI924HeaderID As Integer, ByVal intClaimStatusID As Integer, ByVal intClaimPaymentStatusID As Integer, ByVal strReasonDenied As String, ByVal strDateDenied As String, ByVal intSubmittedClaim As Integer, ByVal intCustomerStatus As Integer, ByVal sngTotalPaid As Single) As Integer
        Dim oParams As New Hashtable()
        With oParams
            .Add("@VehicleID", intVehicleID)
            .Add("@CustomerID", intCustomerID)
            .Add("@ClaimNumber", strClaimNumber)
            .Add("@ClaimAmount", sngClaimAmount)
            .Add("@DateOfClaim", strDateOfClaim)
            .Add("@RepairOrderDate", strRepairOrderDate)
            .Add("@CurrencyCode", strCurrencyCode)
            .Add("@ExchangeRate", sngExchangeRate)
            .Add("@EndOfShipmentDate", strEndOfShipmentDate)
            .Add("@EDIImport924HeaderID", intEDI924HeaderID)
            .Add("@ClaimStatusID", intClaimStatusID)
            .Add("@ClaimPaymentStatusID", intClaimPaymentStatusID)
            .Add("@ReasonDenied", IIf(strReasonDenied = "", DBNull.Value, strReasonDenied))
            .Add("@DateDenied", IIf(strDateDenied = "", DBNull.Value, strDateDenied))
            .Add("@ReadyToExport", intSubmittedClaim)
            .Add("@CustomerStatusID", intCustomerStatus)
            .Add("@TotalPaid", sngTotalPaid)

        End With
        Return CInt(SqlData.RunSql(APP_RALDERIA, "spClaimInsert", oParams, CommandType.StoredProcedure)("@RETURN_VALUE"))
    End Function

    Public Shared Function UpdateEDI(ByVal intClaimID As Integer, ByVal intVehicleID As Integer, ByVal intCustomerID As Integer, ByVal strClaimNumber As String, ByVal sngClaimAmount As Single, ByVal strDateOfClaim As String, ByVal strRepairOrderDate As String, ByVal strCurrencyCode As String, ByVal sngExchangeRate As Single, ByVal strEndOfShipmentDate As String, ByVal intEDIImport924HeaderID As Integer, ByVal intClaimStatusID As Integer, ByVal intClaimPaymentStatusID As Integer, ByVal strReasonDenied As String, ByVal strDateDenied As String, ByVal intSubmittedClaim As Integer, ByVal intCustomerStatus As Integer, ByVal sngTotalPaid As Single) As Integer
        Dim oParams As New Hashtable()
        With oParams
            .Add("@ClaimID", intClaimID)
            .Add("@VehicleID", intVehicleID)
            .Add("@CustomerID", intCustomerID)
            .Add("@ClaimNumber", strClaimNumber)
            .Add("@ClaimAmount", sngClaimAmount)
            .Add("@DateOfClaim", strDateOfClaim)
            .Add("@RepairOrderDate", strRepairOrderDate)
            .Add("@CurrencyCode", strCurrencyCode)
            .Add("@ExchangeRate", sngExchangeRate)
            .Add("@EndOfShipmentDate", strEndOfShipmentDate)
            .Add("@EDIImport924HeaderID", intEDIImport924HeaderID)
            .Add("@ClaimStatusID", intClaimStatusID)
            .Add("@ClaimPaymentStatusID", intClaimPaymentStatusID)
            .Add("@ReasonDenied", IIf(strReasonDenied = "", DBNull.Value, strReasonDenied))
            .Add("@DateDenied", IIf(strDateDenied = "", DBNull.Value, strDateDenied))
            .Add("@ReadyToExport", intSubmittedClaim)
            .Add("@CustomerStatusID", intCustomerStatus)
            .Add("@TotalPaid", sngTotalPaid)
        End With
        Return CInt(SqlData.RunSql(APP_RALDERIA, "spClaimUpdateEDI", oParams, CommandType.StoredProcedure)("@RETURN_VALUE"))
    End Function

    ''' <summary>
    ''' Returns a claim's ID taken from the procedure's return value rather than from a result set.
    ''' A missing entry becomes 0 through CInt.
    ''' </summary>
    Public Shared Function FetchClaimIDbyClaimNumber(ByVal strClaimNumber As String) As Integer

        Dim oParams As New Hashtable()

        oParams.Add("@ClaimNumber", strClaimNumber)

        ' oParams now refers to whatever table RunSql returns, and the return value is read from
        ' that table.
        oParams = SqlData.RunSql(APP_RALDERIA, "spClaimIDbyClaimNumber", oParams, CommandType.StoredProcedure)

        Return CInt(oParams("@RETURN_VALUE"))
    End Function

    '
    '   Accounting DataEntry
    '
    Public Shared Function FetchForAccounting() As DataSet
        ' Passes Nothing as the parameter table, so no parameters are sent. The overload below
        ' narrows the listing to one customer through a separate procedure.
        Return SqlData.GetDataSet(APP_RALDERIA, "spClaimFetchForAccounting", Nothing, CommandType.StoredProcedure)
    End Function

    Public Shared Function FetchForAccounting(ByVal customerID As Integer) As DataSet
        Dim oParams As New Hashtable()
        oParams.Add("@CustomerID", customerID)
        Return SqlData.GetDataSet(APP_RALDERIA, "spClaimFetchForAccountingByCustomerID", oParams, CommandType.StoredProcedure)
    End Function

    ''' <summary>
    ''' Both strings are sent as given, so, unlike in Update, an empty check number arrives as ""
    ''' rather than NULL.
    ''' </summary>
    Public Shared Function AssignCheckNumber(ByVal intClaimID As Integer, ByVal strCheckNumber As String, ByVal strPaidDate As String) As Integer
        Dim oparams As New Hashtable

        With oparams
            .Add("@ClaimID", intClaimID)
            .Add("@CheckNumber", strCheckNumber)
            .Add("@PaidDate", strPaidDate)
        End With

        Return CInt(SqlData.RunSql(APP_RALDERIA, "spClaimAssignCheckNumber", oparams, CommandType.StoredProcedure)("@RETURN_VALUE"))
    End Function

    Public Shared Function AccountingReject(ByVal intClaimID As Integer) As Integer
        Dim oParams As New Hashtable()
        With oParams
            .Add("@ClaimID", intClaimID)
        End With
        Return CInt(SqlData.RunSql(APP_RALDERIA, "spClaimAccountingReject", oParams, CommandType.StoredProcedure)("@RETURN_VALUE"))
    End Function

    Public Shared Function ClaimSearchByClaimNumbers(intCustomerID As Integer, strClaimNumbers As String) As DataSet
        Dim oParams As New Hashtable()
        With oParams
            .Add("@CustomerID", intCustomerID)
            .Add("@ClaimNumberList", strClaimNumbers)
        End With
        Return SqlData.GetDataSet(APP_RALDERIA, "spClaimSearchByCustomerIDClaimNumbers", oParams, CommandType.StoredProcedure)
    End Function
End Class



'Namespace Melsabex.RALDERIA.DA


'Melsabex.RALDERIA.DA
