' Business-layer entry point for claim data. Each public method takes plain values, forwards them
' unchanged to the matching static method in the Melsabex.RALDERIA.DA classes (Claim,
' ClaimLineItem, ClaimSubrogation, ClaimPartNumber, ClaimLabor) and hands back what that call
' returns. ClaimsEDI creates instances of this class to insert imported claims, line items, part
' numbers and labor codes, and to save edited claims. Of the two batch methods that walk a
' Hashtable of claims, AssignCheckNumber runs its calls inside one TxScope and completes it after
' every entry is handled. AccountingReject opens no scope of its own.
Imports System
Imports System.Collections
Imports System.Data.OleDb
Imports Melsabex.RALDERIA.DA
Imports Melsabex.Library
Imports Melsabex.Security.DA
Imports System.Transactions

Public Class Claims

    Private Const APP_RALDERIA As String = "RALDERIA"

    ''' <summary>
    ''' Returns whatever ClaimSubrogation.Insert returns for the new subrogation party record; no
    ''' field is checked or trimmed here.
    ''' </summary>
    Public Function ClaimSubrogationInsert(ByVal intCustomerID As Integer, ByVal strName As String, ByVal strAddress1 As String, ByVal strAddress2 As String, ByVal strCity As String, ByVal strState As String, ByVal strZip As String) As Integer

        Return ClaimSubrogation.Insert(intCustomerID, strName, strAddress1, strAddress2, strCity, strState, strZip)

    End Function

    ''' <summary>
    ''' Takes the same fields as ClaimSubrogationInsert plus the ID of the row to overwrite, and
    ''' passes the result of ClaimSubrogation.Update straight back.
    ''' </summary>
    Public Function ClaimSubrogationUpdate(ByVal intClaimSubrogationID As Integer, ByVal intCustomerID As Integer, ByVal strName As String, ByVal strAddress1 As String, ByVal strAddress2 As String, ByVal strCity As String, ByVal strState As String, ByVal strZip As String) As Integer

        Return ClaimSubrogation.Update(intClaimSubrogationID, intCustomerID, strName, strAddress1, strAddress2, strCity, strState, strZip)

    End Function

    ''' <summary>
    ''' Saves the review state of one claim, with dates passed on as the strings given. Callers that
    ''' omit the last three arguments send an empty processed date and an empty subrogated invoice
    ''' number. They also send Nothing for the inspection date, which Visual Basic turns into
    ''' DateTime's default value of 1/1/0001, so the data layer receives that value rather than a
    ''' null.
    ''' </summary>
    Public Function ClaimUpdate(ByVal intClaimID As Integer, ByVal intClaimStatusID As Integer, _
                            ByVal intClaimPaymentStatusID As Integer, _
                            ByVal intClaimServiceProviderID As Integer, ByVal strApprovalDate As String, _
                            ByVal strPaidDate As String, ByVal strDeniedDate As String, ByVal strDeniedReason As String, ByVal intLocationID As Integer, ByVal blnSubmitClaim As Boolean, _
                            ByVal intCustomerStatus As Integer, ByVal sngTotalPaid As Single, ByVal strCheckNumber As String, ByVal intClaimReasonIDDenied As Integer, ByVal intClaimReasonIDPaid As Integer, _
                            ByVal strComment As String, _
                            Optional ByVal strProcessedDate As String = "", _
                            Optional ByVal dtmInspectionDate As DateTime = Nothing, Optional ByVal strSubrogatedInvoiceNumber As String = "") As Integer

        Return Claim.Update(intClaimID, intClaimStatusID, intClaimPaymentStatusID, _
                            intClaimServiceProviderID, strApprovalDate, _
                            strPaidDate, strDeniedDate, strDeniedReason, intLocationID, blnSubmitClaim, _
                            intCustomerStatus, sngTotalPaid, strCheckNumber, intClaimReasonIDDenied, intClaimReasonIDPaid, _
                            strComment, strProcessedDate, dtmInspectionDate, strSubrogatedInvoiceNumber)
    End Function

    ''' <summary>
    ''' Updates the review fields of one line item; SaveClaimRecord calls this once per row of its
    ''' details table, after the claim itself is updated.
    ''' </summary>
    Public Function ClaimLineItemUpdate(ByVal intClaimLineItemID As Integer, ByVal intAccept As Integer, _
                                        ByVal intDamageReport As Integer, ByVal intClaimSubrogationID As Integer, ByVal intClaimDeclinationID As Integer) As Integer

        Return ClaimLineItem.Update(intClaimLineItemID, intAccept, _
                                    intDamageReport, intClaimSubrogationID, intClaimDeclinationID)
    End Function

    ''' <summary>
    ''' ClaimsEDI.GetPartNumberID calls this only after a lookup by customer and part number found
    ''' no row; its return value becomes the line item's part number ID.
    ''' </summary>
    Public Function PartNumberInsert(ByVal intCustomerID As Integer, ByVal strPartNumber As String, ByVal strPartDescription As String) As Integer

        Return ClaimPartNumber.Insert(intCustomerID, strPartNumber, strPartDescription)

    End Function

    ''' <summary>
    ''' ClaimsEDI.GetLaborID calls this only after a lookup by customer and labor code found no row;
    ''' its return value becomes the line item's labor ID.
    ''' </summary>
    Public Function LaborInsert(ByVal intCustomerID As Integer, ByVal strLaborCode As String, ByVal strLaborDescription As String) As Integer

        Return ClaimLabor.Insert(intCustomerID, strLaborCode, strLaborDescription)

    End Function

    ''' <summary>
    ''' Creates the claim header. ClaimsEDI.Process924 calls it once per EDI 924 header row and uses
    ''' the returned value as the claim ID for all of that header's line items.
    ''' </summary>
    Public Function ClaimInsert(ByVal intVehicleID As Integer, ByVal intCustomerID As Integer, ByVal strClaimNumber As String, ByVal sngClaimAmount As Single, ByVal strDateOfClaim As String, ByVal strRepairOrderDate As String, _
                                ByVal strCurrencyCode As String, ByVal sngExchangeRate As Single, ByVal strEndOfShipmentDate As String, ByVal intEDI924HeaderID As Integer, ByVal intClaimStatusID As Integer, _
                                ByVal intClaimPaymentStatusID As Integer, ByVal strReasonDenied As String, ByVal strDateDenied As String, ByVal intClaimSubmitted As Integer, ByVal intCustomerStatus As Integer, ByVal sngTotalPaid As Single) As Integer

        Return Claim.Insert(intVehicleID, intCustomerID, strClaimNumber, sngClaimAmount, strDateOfClaim, strRepairOrderDate, _
                            strCurrencyCode, sngExchangeRate, strEndOfShipmentDate, intEDI924HeaderID, intClaimStatusID, _
                            intClaimPaymentStatusID, strReasonDenied, strDateDenied, intClaimSubmitted, intCustomerStatus, sngTotalPaid)

    End Function

    ''' <summary>
    ''' Takes the same seventeen fields as ClaimInsert, in the same order, plus the ID of the claim
    ''' to overwrite. Keeping that order aligned matters because every argument is positional and
    ''' many share a type.
    ''' </summary>
    Public Function ClaimUpdateEDI(ByVal intClaimID As Integer, ByVal intVehicleID As Integer, ByVal intCustomerID As Integer, ByVal strClaimNumber As String, ByVal sngClaimAmount As Single, ByVal strDateOfClaim As String, ByVal strRepairOrderDate As String, _
                                   ByVal strCurrencyCode As String, ByVal sngExchangeRate As Single, ByVal strEndOfShipmentDate As String, ByVal intEDI924HeaderID As Integer, ByVal intClaimStatusID As Integer, _
                                   ByVal intClaimPaymentStatusID As Integer, ByVal strReasonDenied As String, ByVal strDateDenied As String, ByVal intClaimSubmitted As Integer, ByVal intCustomerStatus As Integer, ByVal sngTotalPaid As Single) As Integer

        Return Claim.UpdateEDI(intClaimID, intVehicleID, intCustomerID, strClaimNumber, sngClaimAmount, strDateOfClaim, strRepairOrderDate, _
                            strCurrencyCode, sngExchangeRate, strEndOfShipmentDate, intEDI924HeaderID, intClaimStatusID, _
                            intClaimPaymentStatusID, strReasonDenied, strDateDenied, intClaimSubmitted, intCustomerStatus, sngTotalPaid)

    End Function

    ''' <summary>
    ''' Inserts one damage line under intClaimID. Process924 divides the monetary values by 100
    ''' before they reach this method, while quantity and labor hours stay strings. A part or labor
    ''' ID of 0 is what the EDI import passes when the line had no code.
    ''' </summary>
    Public Function ClaimLineItemInsert(ByVal intClaimID As Integer, ByVal strLineOrderNumber As String, ByVal strDmgAreaCode As String, ByVal strDmgType As String, ByVal strDmgSeverity As String, ByVal intClaimPartNumberID As Integer, ByVal strQuantity As String, ByVal sngAmount As Single, ByVal intClaimLaborID As Integer, _
                                        ByVal strLaborHours As String, ByVal sngTotalLaborCost As Single, ByVal strInspectDamage As String, ByVal sngMiscellaneousAmount As Single, ByVal strSurveyType As String, ByVal sngTotalRepairCost As Single, ByVal intClaimDeclinationID As Integer) As Integer

        Return ClaimLineItem.Insert(intClaimID, strLineOrderNumber, strDmgAreaCode, strDmgType, strDmgSeverity, intClaimPartNumberID, strQuantity, sngAmount, intClaimLaborID, _
                                    strLaborHours, sngTotalLaborCost, strInspectDamage, sngMiscellaneousAmount, strSurveyType, sngTotalRepairCost, intClaimDeclinationID)
    End Function

    ''' <summary>
    ''' Overwrites an existing line item with the same fields ClaimLineItemInsert takes, with the
    ''' line item ID in place of the claim ID.
    ''' </summary>
    Public Function ClaimLineItemUpdateEDI(ByVal intClaimLineItemID As Integer, ByVal strLineOrderNumber As String, ByVal strDmgAreaCode As String, ByVal strDmgType As String, ByVal strDmgSeverity As String, ByVal intClaimPartNumberID As Integer, ByVal strQuantity As String, ByVal sngAmount As Single, ByVal intClaimLaborID As Integer, _
                                        ByVal strLaborHours As String, ByVal sngTotalLaborCost As Single, ByVal strInspectDamage As String, ByVal sngMiscellaneousAmount As Single, ByVal strSurveyType As String, ByVal sngTotalRepairCost As Single, ByVal intClaimDeclinationID As Integer) As Integer

        Return ClaimLineItem.UpdateEDI(intClaimLineItemID, strLineOrderNumber, strDmgAreaCode, strDmgType, strDmgSeverity, intClaimPartNumberID, strQuantity, sngAmount, intClaimLaborID, _
                                    strLaborHours, sngTotalLaborCost, strInspectDamage, sngMiscellaneousAmount, strSurveyType, sngTotalRepairCost, intClaimDeclinationID)
    End Function

    ''' <summary>
    ''' Stamps one check number and paid date on every claim held in htbClaims. Only the values are
    ''' used: keys are ignored, and each value is handed to the data layer as the claim. Hashtable
    ''' enumeration order is unspecified, so the calls must not depend on sequence.
    ''' </summary>
    Public Function AssignCheckNumber(ByVal strCheckNumber As String, ByVal strPaidDate As String, ByVal htbClaims As Hashtable) As Integer

        Dim dnrClaim As DictionaryEntry

        ' All assignments in the batch run while this one scope is open, so they are completed or
        ' abandoned as a group.
        Using scopeTransaction As New Melsabex.Transactions.TxScope(TransactionScopeOption.Required)

            For Each dnrClaim In htbClaims

                Melsabex.RALDERIA.DA.Claim.AssignCheckNumber(dnrClaim.Value, strCheckNumber, strPaidDate)

            Next

            ' Reached only when every assignment returned without an exception; an exception
            ' leaves the Using block without Complete.
            scopeTransaction.Complete()

        End Using

    End Function

    ''' <summary>
    ''' Passes each Hashtable value, keys ignored, to Claim.AccountingReject one at a time. No
    ''' TxScope is opened here, so any grouping of these calls is left to the caller.
    ''' </summary>
    Public Function AccountingReject(ByVal htbClaims As Hashtable) As Integer

        Dim dnrClaim As DictionaryEntry

        For Each dnrClaim In htbClaims

            Melsabex.RALDERIA.DA.Claim.AccountingReject(dnrClaim.Value)

        Next

    End Function


End Class
