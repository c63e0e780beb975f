' Writes claim line items. Update sets a line's review outcome, Insert adds a damage line to a
' claim, and UpdateEDI rewrites the damage fields of an existing line. Each one converts the
' procedure's "@RETURN_VALUE" entry with CInt. Each one also maps at least the zero declination ID
' to DBNull, so 0 means "none".
Option Explicit On

Imports Melsabex.Data

Public Class ClaimLineItem
    Public Const APP_RALDERIA As String = "RALDERIA"

    ''' <summary>
    ''' Sets the accept, damage-report, subrogation and declination fields of one line. intAccept
    ''' and intDamageReport are sent as integers, including 0.
    ''' </summary>
    Public Shared Function Update(ByVal intClaimLineItemID As Integer, ByVal intAccept As Integer, ByVal intDamageReport As Integer, _
                                        ByVal intClaimSubrogationID As Integer, ByVal intClaimDeclinationID As Integer) As Integer


        Dim oParams As Hashtable
        oParams = New Hashtable()
        With oParams
        .Add("@ClaimLineItemID", intClaimLineItemID)
        .Add("@Accept", intAccept)
        .Add("@DamageReport", intDamageReport)
        ' A zero subrogation ID becomes NULL: 0 sends NULL and 12 sends 12.
        .Add("@ClaimSubrogationID", IIf(intClaimSubrogationID = 0, DBNull.Value, intClaimSubrogationID))
        ' This key is @DeclinationID, while Insert and UpdateEDI send the same kind of ID as
        ' @ClaimDeclinationID. Match each procedure's own name when editing.
        .Add("@DeclinationID", IIf(intClaimDeclinationID = 0, DBNull.Value, intClaimDeclinationID))
        End With


        Return CInt(SqlData.RunSql(APP_RALDERIA, "spClaimLineItemUpdate", oParams, CommandType.StoredProcedure)("@RETURN_VALUE"))


    End Function

    ''' <summary>
    ''' Adds one line to claim intClaimID. Line order number, quantity and labor hours travel as
    ''' unparsed strings, while amounts go as Single values.
    ''' </summary>
    Public Shared Function Insert(ByVal intClaimID As Integer, ByVal strLineOrderNumber As String, _
                                        ByVal strDmgAreaCode As String, ByVal strDmgType As String, _
                                        ByVal strDmgSeverity As String, ByVal intClaimPartNumberID As Integer, _
                                        ByVal strQuantity As String, ByVal sngAmount As Single, _
                                        ByVal intClaimLaborID As Integer, ByVal strLaborHours As String, _
                                        ByVal sngTotalLaborCost As Single, ByVal strInspectDamage As String, _
                                        ByVal sngMiscellaneousAmount As Single, ByVal strSurveyType As String, _
                                        ByVal sngTotalRepairCost As Single, ByVal intClaimDeclinationID As Integer) As Integer

        Dim oParams As Hashtable
        oParams = New Hashtable()
        ' Hashtable.Add throws ArgumentException on a repeated key, so adding a parameter twice
        ' fails before any database call.
        With oParams
            .Add("@ClaimID", intClaimID)
            .Add("@LineOrderNumber", strLineOrderNumber)
            .Add("@DmgAreaCode", strDmgAreaCode)
            .Add("@DmgType", strDmgType)
            .Add("@DmgSeverity", strDmgSeverity)
            ' Zero part-number and labor IDs become NULL, as does a zero declination ID below. A
            ' caller passes 0 for a line with no part or labor code.
            .Add("@ClaimPartNumberID", IIf(intClaimPartNumberID = 0, DBNull.Value, intClaimPartNumberID))
            .Add("@Quantity", strQuantity)
            .Add("@Amount", sngAmount)
            .Add("@ClaimLaborID", IIf(intClaimLaborID = 0, DBNull.Value, intClaimLaborID))
            .Add("@LaborHours", strLaborHours)
            .Add("@TotalLaborCost", sngTotalLaborCost)
            .Add("@InspectDamage", strInspectDamage)
            .Add("@MiscellaneousAmount", sngMiscellaneousAmount)
            .Add("@SurveyType", strSurveyType)
            .Add("@TotalRepairCost", sngTotalRepairCost)
            .Add("@ClaimDeclinationID", IIf(intClaimDeclinationID = 0, DBNull.Value, intClaimDeclinationID))


        End With

        Return CInt(SqlData.RunSql(APP_RALDERIA, "spClaimLineItemInsert", oParams, CommandType.StoredProcedure)("@RETURN_VALUE"))


    End Function

    ''' <summary>
    ''' Rewrites an existing line's damage fields, keyed by intClaimLineItemID rather than by a
    ''' claim ID.
    ''' </summary>
    Public Shared Function UpdateEDI(ByVal intClaimLineItemID As Integer, ByVal strLineOrderNumber As String, _
                                        ByVal strDmgAreaCode As String, ByVal strDmgType As String, _
                                        ByVal strDmgSeverity As String, ByVal intClaimPartNumberID As Integer, _
                                        ByVal strQuantity As String, ByVal sngAmount As Single, _
                                        ByVal intClaimLaborID As Integer, ByVal strLaborHours As String, _
                                        ByVal sngTotalLaborCost As Single, ByVal strInspectDamage As String, _
                                        ByVal sngMiscellaneousAmount As Single, ByVal strSurveyType As String, _
                                        ByVal sngTotalRepairCost As Single, ByVal intClaimDeclinationID As Integer) As Integer

        Dim oParams As Hashtable
        oParams = New Hashtable()
        With oParams
            .Add("@ClaimLineItemID", intClaimLineItemID)
            .Add("@LineOrderNumber", strLineOrderNumber)
            .Add("@DmgAreaCode", strDmgAreaCode)
            .Add("@DmgType", strDmgType)
            .Add("@DmgSeverity", strDmgSeverity)
            ' Unlike Insert, this sends zero part-number and labor IDs as 0 rather than NULL. Only
            ' the declination ID gets the zero-to-NULL mapping.
            .Add("@ClaimPartNumberID", intClaimPartNumberID)
            .Add("@Quantity", strQuantity)
            .Add("@Amount", sngAmount)
            .Add("@ClaimLaborID", intClaimLaborID)
            .Add("@LaborHours", strLaborHours)
            .Add("@TotalLaborCost", sngTotalLaborCost)
            .Add("@InspectDamage", strInspectDamage)
            .Add("@MiscellaneousAmount", sngMiscellaneousAmount)
            .Add("@SurveyType", strSurveyType)
            .Add("@TotalRepairCost", sngTotalRepairCost)
            .Add("@ClaimDeclinationID", IIf(intClaimDeclinationID = 0, DBNull.Value, intClaimDeclinationID))


        End With

        Return CInt(SqlData.RunSql(APP_RALDERIA, "spClaimLineItemUpdateEDI", oParams, CommandType.StoredProcedure)("@RETURN_VALUE"))


    End Function

End Class
