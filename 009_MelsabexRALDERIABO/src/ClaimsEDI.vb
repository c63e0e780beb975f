' Turns one imported EDI 924 record set into claims. ImportIXMEFEN924ToRALDERIA fetches the header
' rows, and Process924 inserts a claim for each header followed by that header's line items, all
' through a Claims instance; the header is then marked imported. Each claim and its lines are
' written inside one TxScope per header, and part numbers and labor codes are looked up, or
' created the first time they appear, while that scope is open. EDI amounts are converted by
' PrepareSingle and divided by 100. SaveClaimRecord is a separate save path for an edited claim
' and its line items.
Imports System.Data
Imports System.Data.OleDb
Imports Melsabex.RALDERIA.DA
Imports Melsabex.Library
Imports Melsabex.Security.DA
Imports System.Transactions

Public Class ClaimsEDI

    Private Const APP_RALDERIA As String = "RALDERIA"

    ''' <summary>
    ''' Always imports for EnumCustomer.LANRERIA. The imported date is set only after Process924
    ''' returns, so an exception during processing leaves the header unmarked; True is the only
    ''' value ever returned.
    ''' </summary>
    Public Function ImportIXMEFEN924ToRALDERIA(ByVal intEDI924HeaderID As Integer) As Boolean

        'This method takes an instance of the Claim object, fills the object with information,
        'then saves it to the claim table in the RALDERIA database.

        'Fill dataset with header info then Send dataset to be processed into claim
        'the process returns the claim id and is used to find detail info

        Dim dstHeaders As DataSet = ClaimEDI.FetchHeaders(intEDI924HeaderID)

        Process924(dstHeaders, EnumCustomer.LANRERIA)

        UpdateImportedDate(intEDI924HeaderID)

        Return True

    End Function

    ''' <summary>
    ''' Walks the header rows in order. For each row it resolves the vehicle by full VIN and builds
    ''' the status values, then inserts the claim and every detail row for that header under the new
    ''' claim ID.
    ''' </summary>
    Private Function Process924(ByVal dstHeaders As DataSet, ByVal intCustomerID As Integer) As Integer


        Dim sngClaimAmount As Single
        Dim sngExchangeRate As Single
        Dim sngAmount As Single
        Dim sngTotalLaborCost As Single
        Dim sngTotalMisc As Single
        Dim sngTotalRepairCost As Single

        Dim intClaimID As Integer
        Dim intVehicleID As Integer

        Dim clsClaims As New Claims()

        For Each drHeaderRow As DataRow In dstHeaders.Tables(0).Rows

            ' DBNull becomes an empty string, which PrepareSingle turns into 0. Example: a stored
            ' claim amount of 12345 gives 123.45, and a non-numeric value gives 0.
            sngClaimAmount = Me.PrepareSingle(IIf(IsDBNull(drHeaderRow("fdClaimAmount")), "", drHeaderRow("fdClaimAmount"))) / 100
            sngExchangeRate = Me.PrepareSingle(IIf(IsDBNull(drHeaderRow("fdExchangeRate")), "", drHeaderRow("fdExchangeRate"))) / 100
            ' The code treats a result of 0 as no matching vehicle and switches the claim into the
            ' declined branch below.
            intVehicleID = DA.Vehicle.VehicleIDSelectByWholeVIN(drHeaderRow("fdVIN"))

            ' Defaults for a claim whose VIN was found: no declination, status 1, customer status
            ' 0, no denial reason or date, not submitted, scan status 4.
            Dim intClaimDeclinationID As Integer = 0
            Dim intStatus As Integer = 1
            Dim intCustomerStatusID As Integer = 0
            Dim strReasonDenied As String = ""
            Dim strDateDenied As String = ""
            Dim intSubmitClaim As Integer = 0
            Dim intScanStatus As Integer = 4

            ' An unknown VIN still gets a claim inserted, with status 2, customer status 8, submit
            ' flag 1, scan status 1 and today's short date as the denial date. It also gets the
            ' declination whose code is CDI for EnumCustomer.LANRERIA. That Fetch must return at
            ' least one row, or Rows(0) throws before anything is inserted.
            If intVehicleID = 0 Then

                intCustomerStatusID = 8
                intStatus = 2
                intSubmitClaim = 1
                strReasonDenied = "VIN Not in System"
                intClaimDeclinationID = ClaimDeclination.Fetch(EnumCustomer.LANRERIA, "CDI").Tables(0).Rows(0).Item("fdClaimDeclinationID")
                strDateDenied = Now().ToShortDateString()
                intScanStatus = 1

            End If
            ' One scope per header: Complete is called for a header only after its claim and all
            ' of its line items are inserted.
            Using scopeTransaction As New Melsabex.Transactions.TxScope(TransactionScopeOption.Required)

                ' Arguments are positional. intCustomerStatusID fills ClaimInsert's payment-status
                ' parameter, intSubmitClaim fills its submitted flag and intScanStatus fills its
                ' customer-status parameter, while total paid starts at 0. Header fields other
                ' than the two amounts pass through unconverted.
                intClaimID = clsClaims.ClaimInsert(intVehicleID, _
                                                    intCustomerID, _
                                                    drHeaderRow("fdClaimNumber"), _
                                                    sngClaimAmount, _
                                                    drHeaderRow("fdDateOfClaim"), _
                                                    drHeaderRow("fdRepairOrderDate"), _
                                                    drHeaderRow("fdCurrencyCode"), _
                                                    sngExchangeRate, _
                                                    drHeaderRow("fdEndOfShipmentDate"), _
                                                    drHeaderRow("fdEDIImport924HeaderID"), _
                                                    intStatus, _
                                                    intCustomerStatusID, strReasonDenied, strDateDenied, intSubmitClaim, intScanStatus, 0.0F)


                ' Details are fetched by the row's own fdEDIImport924HeaderID column, so each
                ' header row gets only its own lines.
                For Each drDetailRow As DataRow In Get924Details(drHeaderRow("fdEDIImport924HeaderID")).Tables(0).Rows

                    ' Same null-to-empty, PrepareSingle and divide-by-100 scaling as the header
                    ' amounts; for example, 4050 becomes 40.5.
                    sngAmount = Me.PrepareSingle(IIf(IsDBNull(drDetailRow("fdAmount")), "", drDetailRow("fdAmount"))) / 100
                    sngTotalLaborCost = Me.PrepareSingle(IIf(IsDBNull(drDetailRow("fdTotalLaborCost")), "", drDetailRow("fdTotalLaborCost"))) / 100
                    sngTotalMisc = Me.PrepareSingle(IIf(IsDBNull(drDetailRow("fdTotalMisc")), "", drDetailRow("fdTotalMisc"))) / 100
                    sngTotalRepairCost = Me.PrepareSingle(IIf(IsDBNull(drDetailRow("fdTotalRepairCost")), "", drDetailRow("fdTotalRepairCost"))) / 100

                    ' Every line under a declined claim carries that claim's declination ID, while
                    ' found claims pass 0. Carriage returns are stripped from part and labor
                    ' descriptions before they can be stored as new codes, and the inspect-damage
                    ' field is always empty on import.
                    clsClaims.ClaimLineItemInsert(intClaimID, _
                                                      drDetailRow("fdLineItemNumber"), _
                                                      drDetailRow("fdDmgAreaCode"), _
                                                      drDetailRow("fdDmgType"), _
                                                      drDetailRow("fdDmgSeverity"), _
                                                      GetPartNumberID(intCustomerID, IIf(IsDBNull(drDetailRow("fdPartNumber")), "", drDetailRow("fdPartNumber")), Replace(IIf(IsDBNull(drDetailRow("fdPartName")), "", drDetailRow("fdPartName")), vbCr, "")), _
                                                      IIf(IsDBNull(drDetailRow("fdQuantity")), "", drDetailRow("fdQuantity")), _
                                                      sngAmount, _
                                                      GetLaborID(intCustomerID, IIf(IsDBNull(drDetailRow("fdLaborOperationID")), "", drDetailRow("fdLaborOperationID")), Replace(IIf(IsDBNull(drDetailRow("fdDescription")), "", drDetailRow("fdDescription")), vbCr, "")), _
                                                      IIf(IsDBNull(drDetailRow("fdLaborHours")), "", drDetailRow("fdLaborHours")), _
                                                      sngTotalLaborCost, _
                                                      "", _
                                                      sngTotalMisc, _
                                                      drDetailRow("fdSurveyType"), _
                                                      sngTotalRepairCost, intClaimDeclinationID)
                Next
                ' Reached only when the claim and every line item were inserted without an
                ' exception.
                scopeTransaction.Complete()
            End Using

        Next

    End Function

    Private Function AutoDeclineByDate(ByVal strDate As String, ByVal strClaimNumber As String) As Boolean

        If IsDate(strDate) = False Then Return False

        Dim dtmDate As DateTime = New DateTime()
        dtmDate = CDate(strDate)

        If DateAdd(DateInterval.Month, 9, dtmDate) < Now() AndAlso Right(strClaimNumber, 1) = "0" Then

            Return True

        Else

            Return False

        End If

    End Function

    Private Function Get924Details(ByVal intEDI924HeaderID As Integer) As DataSet

        Return ClaimEDI.FetchDetails(intEDI924HeaderID)

    End Function

    ''' <summary>
    ''' Returns 0 for an empty part number. When the customer already has this part number, it
    ''' returns the first column of the first matching row; otherwise it returns the result of
    ''' inserting the part number. A Nothing DataSet is handled like an empty one and leads to an
    ''' insert.
    ''' </summary>
    Private Function GetPartNumberID(ByVal intCustomerID As Integer, ByVal strPartNumber As String, ByVal strPartDescription As String) As Integer

        Dim dstPartNumber As DataSet

        If strPartNumber = "" Then

            Return 0

        End If

        dstPartNumber = ClaimPartNumber.FetchByCustomerID(intCustomerID, strPartNumber)

        If Not dstPartNumber Is Nothing Then

            If dstPartNumber.Tables(0).Rows.Count > 0 Then

                Return dstPartNumber.Tables(0).Rows(0).Item(0)

            End If

        End If

        Dim clsClaims As New Claims()

        Return clsClaims.PartNumberInsert(intCustomerID, strPartNumber, strPartDescription)

    End Function

    ''' <summary>
    ''' Follows the same lookup-or-insert pattern as GetPartNumberID, keyed by customer and labor
    ''' code. An empty code gives 0, an existing row gives its first column, and otherwise a new
    ''' labor code is inserted.
    ''' </summary>
    Private Function GetLaborID(ByVal intCustomerID As Integer, ByVal strLaborCode As String, ByVal strLaborDescription As String) As Integer

        Dim dstLabor As DataSet

        If strLaborCode = "" Then

            Return 0

        End If

        dstLabor = ClaimLabor.FetchByCustomerID(intCustomerID, strLaborCode)

        If Not dstLabor Is Nothing Then

            If dstLabor.Tables(0).Rows.Count > 0 Then

                Return dstLabor.Tables(0).Rows(0).Item(0)

            End If

        End If

        Dim clsClaims As New Claims()

        Return clsClaims.LaborInsert(intCustomerID, strLaborCode, strLaborDescription)

    End Function

    ''' <summary>
    ''' Converts an EDI amount string to Single, returning 0 for an empty or non-numeric value
    ''' instead of throwing. Example: "250" gives 250, and "abc" gives 0.
    ''' </summary>
    Private Function PrepareSingle(ByVal strStringVal As String) As Single

        If IsDBNull(strStringVal) OrElse strStringVal = "" Then

            Return 0

        ElseIf Not IsNumeric(strStringVal) Then

            Return 0

        End If

        Return CSng(strStringVal)

    End Function

    ''' <summary>
    ''' Marks the header as imported through ClaimEDI; it runs only after Process924 has handled
    ''' every header row.
    ''' </summary>
    Private Sub UpdateImportedDate(ByVal intEDI924HeaderID As Integer)

        ClaimEDI.UpdateImportedDate(intEDI924HeaderID)

    End Sub

    ''' <summary>
    ''' Saves a reviewer's edits by updating the claim, then each line item from dstDetails, all
    ''' inside one TxScope opened with RequiresNew. The first table of dstDetails must have the
    ''' columns fdClaimLineItemID, fdAccept, fdDamageReport, fdSubrogateID and fdDeclinationID.
    ''' Returns True whenever nothing threw.
    ''' </summary>
    Public Function SaveClaimRecord(ByVal intClaimID As Integer, ByVal intClaimStatusID As Integer, _
                       ByVal intClaimPaymentStatusID As Integer, ByVal intClaimServiceProviderID As Integer, ByVal strApprovalDate As String, ByVal strPaidDate As String, ByVal strDeniedDate As String, ByVal strDeniedReason As String, ByVal intLocationID As Integer, _
                       ByVal dstDetails As DataSet, ByVal blnSubmitClaim As Boolean, ByVal intCustomerStatus As Integer, ByVal sngTotalPaid As Single, ByVal strCheckNumber As String, _
                       ByVal intClaimReasonIDDenied As Integer, ByVal intClaimReasonIDPaid As Integer, ByVal strComment As String, _
                       Optional ByVal strProcessDate As String = "", _
                       Optional ByVal dtmInspectionDate As DateTime = Nothing, Optional ByVal strSubrogatedInvoiceNumber As String = "") As Boolean


        Using scopeTransaction As New Melsabex.Transactions.TxScope(TransactionScopeOption.RequiresNew)

            Dim objClaim As New Claims
            objClaim.ClaimUpdate(intClaimID, intClaimStatusID, intClaimPaymentStatusID, intClaimServiceProviderID, strApprovalDate,
                                      strPaidDate, strDeniedDate, strDeniedReason, intLocationID, blnSubmitClaim, intCustomerStatus, sngTotalPaid, _
                                      strCheckNumber, intClaimReasonIDDenied, intClaimReasonIDPaid, strComment, strProcessDate, dtmInspectionDate, strSubrogatedInvoiceNumber)

            For Each drClaimLineItem As DataRow In dstDetails.Tables(0).Rows
                objClaim.ClaimLineItemUpdate(drClaimLineItem("fdClaimLineItemID"), drClaimLineItem("fdAccept"), drClaimLineItem("fdDamageReport"), drClaimLineItem("fdSubrogateID"), drClaimLineItem("fdDeclinationID"))
            Next

            ' Called only after the claim and all of its line items were updated without an
            ' exception.
            scopeTransaction.Complete()

        End Using

        Return True

    End Function

End Class
