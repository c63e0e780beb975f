Imports System
Imports System.Data
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports Melsabex.Data

''' <summary>
''' History reads go to RALDERIA. Header, inspection and damage writes, and both inspection checks, go
''' to IDM.
''' </summary>
Public Class Inspection
    '<summary>
    '</summary>
    '<param name='intVehicleID'></param>
    '<returns></returns>
    '<remarks></remarks>
    '   Created		7/13/2009 "Initial release."
    'End Comments
    Public Shared Function Fetch(ByVal intVehicleID As Integer, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Const APP As String = "RALDERIA"
        Dim hshSql As New Hashtable

        ' Ids of zero or below leave @VehicleID out, so the call then depends on the procedure's
        ' own default for that parameter.
        If intVehicleID > 0 Then
            hshSql.Add("@VehicleID", intVehicleID)
        End If

        ' The name carries no schema, so SQL Server resolves it through the login's default
        ' schema. The SelectHistory overloads name [idm] explicitly.
        Return (Melsabex.Data.SqlData.GetData(APP, "spInspectionHistorySelectByVehicleID", hshSql, ResultSetType))

    End Function

    '<summary>
    '</summary>
    '<param name='intVehicleID'></param>
    '<param name='intInspectionID'></param>
    '<returns></returns>
    '<remarks></remarks>
    '   Created		8/17/2011 "Initial release."
    'End Comments
    Public Shared Function Fetch(ByVal intVehicleID As Integer, ByVal intInspectionID As Integer, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Const APP As String = "RALDERIA"
        Dim hshSql As New Hashtable

        If intVehicleID > 0 Then
            hshSql.Add("@VehicleID", intVehicleID)
        End If

        ' @InspectionID is always sent, even when the vehicle filter is dropped.
        hshSql.Add("@InspectionID", intInspectionID)
        Return (Melsabex.Data.SqlData.GetData(APP, "[idm].spInspectionHistorySelectByInspectionID", hshSql, ResultSetType))

    End Function

    Public Shared Function SelectHistory(ByVal intVehicleID As Integer, ByVal ResultSetType As ResultSetType) As Object
        Const APP As String = "RALDERIA"
        Dim hshSql As New Hashtable

        If intVehicleID > 0 Then
            hshSql.Add("@VehicleID", intVehicleID)
        End If

        ' The list names the two result sets, inspections first and damages second, so the
        ' procedure has to return them in that order.
        Return (Melsabex.Data.SqlData.GetData(APP, "[idm].[spInspectionHistorySelectByVehicleID]", hshSql, ResultSetType, , "Inspections,Damages"))

    End Function
    Public Shared Function SelectHistoryFromIDM(ByVal VIN As String, ByVal intUserID As Integer, ByVal ResultSetType As ResultSetType) As Object
        Const APP As String = "IDM"
        Dim hshSql As New Hashtable
        ' VIN and user id are always sent; there is no guard like the one on the VehicleID
        ' overloads.
        hshSql.Add("@VIN", VIN)
        hshSql.Add("@UserID", intUserID)
        Return (Melsabex.Data.SqlData.GetData(APP, "[spInspectionHistorySelectByVINUserID]", hshSql, ResultSetType, , "Inspections,Damages"))
    End Function

    Public Shared Function SelectHistory(ByVal intVehicleID As Integer, ByVal intUserID As Integer, ByVal ResultSetType As ResultSetType) As Object
        Const APP As String = "RALDERIA"
        Dim hshSql As New Hashtable

        If intVehicleID > 0 Then
            hshSql.Add("@VehicleID", intVehicleID)
        End If

        ' @UserID is sent even when the vehicle filter is dropped.
        hshSql.Add("@UserID", intUserID)
        Return (Melsabex.Data.SqlData.GetData(APP, "[idm].[spInspectionHistorySelectByVehicleIDUserID]", hshSql, ResultSetType, , "Inspections,Damages"))

    End Function

    ' Procedure Name:		VINHeaderAdd
    ' Description:  	    Adds VIN Header Record if it does not exist
    ' Procedures referenced:   spVINHeaderAdd
    ' Tables referenced:	VINHeader
    ' Parameters:	     @VIN varchar(17), @CompanyID int
    ' Created:  8/5/2013 
    Public Overloads Shared Function VINHeaderAdd(ByVal strVIN As String, ByVal intCompanyID As Integer) As Integer

        Dim hshSql As New Hashtable
        With hshSql
            .Add("@VIN", strVIN)
            .Add("@CompanyID", intCompanyID)
        End With

        ' Returns the procedure's RETURN value converted to Integer.
        Return SqlData.RunSql("IDM", "spVINHeaderAdd", hshSql)("@RETURN_VALUE")

    End Function

    '<summary>
    ' Creates an Inspection in IDM
    ' Calls spInsertInspection
    '</summary>
    '<param name='intCarrierID'></param>
    '<param name='intSurveyTypeID'></param>
    '<param name='intLocationID'></param>
    '<param name='dtEntryDate'></param>
    '<param name='dtWorkDate'></param>
    '<param name='strInspector1'></param>
    '<param name='strComments'></param>
    '<param name='intShift'></param>
    '<param name='strBayLocation'></param>
    '<param name='strVIN'></param>
    '<param name='strPDTSerial'></param>
    '<returns>InspectionID if inspection is added to IDM, otherwise the result of the duplicate inspection check</returns>
    '<remarks></remarks>
    '   Created		7/28/2009 "Initial release."
    '   Modified:   8/6/2013    "Removed strVIN param, added intVINHeaderID param."
    '               10/15/13    "Added DupInspection check."
    '               4/20/2015   "Added separate call to CheckForDuplicateInspection" 
    'End Comments
    Public Shared Function InspectionAdd(ByVal intCompanyID As Integer, ByVal intLocationID As Integer, ByVal intCarrierID As Integer, ByVal intSurveyTypeID As Integer _
                                         , ByVal dtEntryDate As Date, ByVal dtWorkDate As Date, ByVal strInspector1 As String, ByVal strComments As String _
                                         , ByVal intShift As Integer, ByVal strBayLocation As String, ByVal strVIN As String _
                                         , ByVal strPDTSerial As String, ByVal intVINHeaderID As Integer) As Integer

        Dim intInspectionID As Integer = 0
        Dim strInspType As String

        ' This first check passes dtEntryDate as @InspectionDate. Zero means no earlier inspection
        ' matched, which makes this an "OR" insert. Any nonzero value makes it "RP" and triggers
        ' the duplicate check.
        intInspectionID = CheckForPreviousInspections(intLocationID, intVINHeaderID, intSurveyTypeID, dtEntryDate)

        If intInspectionID = 0 Then
            'Insert a new inspection
            strInspType = "OR"
        Else
            'Inspection for current day. Need to perform duplicate inspection check.
            strInspType = "RP"
            ' Overwrites the previous-check result. Zero here still leads to an "RP" insert. A
            ' nonzero value is returned as is and nothing is inserted, so callers get either a new
            ' InspectionID or this check's value.
            intInspectionID = CheckForDuplicateInspection(intLocationID, intVINHeaderID, intSurveyTypeID, dtWorkDate, dtEntryDate, intShift)
        End If

        If intInspectionID = 0 Then
            'No duplicate found, so insert a new inspection.
            intInspectionID = InsertInspection(intLocationID, intVINHeaderID, 0, intCarrierID, intSurveyTypeID, strInspType, strInspector1, dtWorkDate, dtEntryDate, intShift, strBayLocation, strComments, False, 0, strPDTSerial, "")
        End If

        Return intInspectionID

    End Function

    'Wrapper for InspectionAdd. Use when the PDA needs to know whether a Vehicle event log
    'entry was created (which only occurs when a new inspection is inserted into IDM.)
    '<summary>
    ' Same logic as InspectionAdd and returns whether a Vehicle event was created.
    '</summary>
    '<param name='intCarrierID'></param>
    '<param name='intSurveyTypeID'></param>
    '<param name='intLocationID'></param>
    '<param name='dtEntryDate'></param>
    '<param name='dtWorkDate'></param>
    '<param name='strInspector1'></param>
    '<param name='strComments'></param>
    '<param name='intShift'></param>
    '<param name='strBayLocation'></param>
    '<param name='strVIN'></param>
    '<param name='strPDTSerial'></param>
    '<param name='blnVehicleEventLogOn'></param>
    '<returns>InspectionID if inspection is added to IDM, otherwise the result of the duplicate inspection check</returns>
    '<remarks></remarks>
    '   Created		7/28/2009 "Wrapper for base InspectionAdd method"
    '   Modified:   9/9/2013 Added param for vehicle event logging.
    'End Comments
    Public Shared Function InspectionAddWithEventLogFlag(ByVal intCompanyID As Integer, ByVal intLocationID As Integer, ByVal intCarrierID As Integer, ByVal intSurveyTypeID As Integer _
                                                         , ByVal dtEntryDate As Date, ByVal dtWorkDate As Date, ByVal strInspector1 As String, ByVal strComments As String _
                                                         , ByVal intShift As Integer, ByVal strBayLocation As String, ByVal strVIN As String _
                                                         , ByVal strPDTSerial As String, ByVal intVINHeaderID As Integer, ByRef blnVehicleEventLogOn As Boolean) As Integer

        ' Repeats InspectionAdd's steps rather than calling it, so any change to the check order
        ' or insert values must be made in both.
        Dim intInspectionID As Integer = 0
        Dim strInspType As String

        intInspectionID = CheckForPreviousInspections(intLocationID, intVINHeaderID, intSurveyTypeID, dtEntryDate)

        If intInspectionID = 0 Then
            'Insert a new inspection
            strInspType = "OR"
        Else
            'Inspection for current day. Need to perform duplicate inspection check.
            strInspType = "RP"
            intInspectionID = CheckForDuplicateInspection(intLocationID, intVINHeaderID, intSurveyTypeID, dtWorkDate, dtEntryDate, intShift)
        End If

        If intInspectionID = 0 Then
            'No duplicate found, so insert a new inspection.
            intInspectionID = InsertInspection(intLocationID, intVINHeaderID, 0, intCarrierID, intSurveyTypeID, strInspType, strInspector1, dtWorkDate, dtEntryDate, intShift, strBayLocation, strComments, False, 0, strPDTSerial, "")
            ' The flag is only ever set to True and never reset. The caller must pass False in to
            ' learn whether an insert happened.
            blnVehicleEventLogOn = True
        End If

        Return intInspectionID

    End Function

    '<summary>
    ' Description:  	Counts the number of records that match a given LocationID, VINHeaderID, SurveyTypeID and InspectionDate.
    ' Created:          10/14/2013
    '</summary>
    Public Shared Function CheckForPreviousInspections(ByVal intLocationID As Integer, ByVal intVINHeader As Integer, ByVal intSurveyTypeID As Integer, ByVal dtInspectionDate As Date) As Integer

        Dim htbSql As New Hashtable
        With htbSql
            .Add("@LocationID", intLocationID)
            .Add("@VINHeaderID", intVINHeader)
            .Add("@SurveyTypeID", intSurveyTypeID)
            .Add("@InspectionDate", dtInspectionDate)
        End With

        ' Returns the RETURN value. The callers treat only zero as "none found".
        CheckForPreviousInspections = SqlData.RunSql("IDM", "spCheckForExistingInspection", htbSql)("@RETURN_VALUE")
        Return CheckForPreviousInspections


    End Function

    '<summary>
    ' Description:  	Counts the number of records that match a given LocationID, SurveyTypeID and WorkDate.
    '                   Checks only the date portion of the dates, ignoring the time portion of the date.
    ' Created:          10/14/2013
    ' Last Modified     4/7/2015 added param and logic to compare Shift
    '</summary>

    Public Shared Function CheckForDuplicateInspection(ByVal intLocationID As Integer, ByVal intVINHeader As Integer, ByVal intSurveyTypeID As Integer, ByVal dtWorkDate As Date, ByVal dtInspectionDate As Date, ByVal intShift As Integer) As Integer

        Dim htbSql As New Hashtable
        With htbSql
            .Add("@LocationID", intLocationID)
            .Add("@VINHeaderID", intVINHeader)
            .Add("@SurveyTypeID", intSurveyTypeID)
            .Add("@InspectionDate", dtInspectionDate)
            .Add("@WorkDate", dtWorkDate)
            .Add("@Shift", intShift)
        End With

        ' Both dates are Date, so swapping dtWorkDate and dtInspectionDate in a positional call
        ' still compiles and checks the wrong day. The work date comes first here, as it does in
        ' InsertInspection.
        CheckForDuplicateInspection = SqlData.RunSql("IDM", "spCheckForDuplicateInspection", htbSql)("@RETURN_VALUE")
        Return CheckForDuplicateInspection


    End Function


    '<summary>
    ' Description:  	Inserts a row into IDMInspection table
    '                   Calls spInsertInspection 
    ' Created:          7/26/2013
    ' Last Modified     1/29/2014
    '</summary>
    Public Shared Function InsertInspection(ByVal intLocationID As Integer, ByVal intVINHeaderID As Integer, ByVal intPossessorID As Integer, ByVal intCarrierID As Integer, ByVal intSurveyTypeID As Integer, ByVal strInspectionType As String,
                                             ByVal strInspector1 As String, ByVal dtWorkdate As Date, ByVal dtInspectionDate As Date, ByVal intShift As Integer, ByVal strBayLocation As String, ByVal strComments As String, ByVal blnBillable As Boolean,
                                             ByVal intTotalDamageCost As Integer, ByVal strPDTSerial As String, ByVal strPDTFileName As String) As Integer

        Dim htbSql As New Hashtable
        With htbSql
            .Add("@LocationID", intLocationID)
            .Add("@VINHeaderID", intVINHeaderID)
            .Add("@PossessorID", intPossessorID)
            .Add("@CarrierID", intCarrierID)
            .Add("@SurveyTypeID", intSurveyTypeID)
            ' @AgencyID and @CustomerGroupID are always 1, and Inspector2 and Inspector3 are sent
            ' as empty strings rather than NULL.
            .Add("@AgencyID", 1)
            .Add("@InspectionType", strInspectionType)
            .Add("@Inspector1", strInspector1)
            .Add("@Inspector2", "")
            .Add("@Inspector3", "")
            .Add("@WorkDate", dtWorkdate)
            .Add("@InspectionDate", dtInspectionDate)
            .Add("@Shift", intShift)
            .Add("@BayLocation", strBayLocation)
            .Add("@Comments", strComments)
            .Add("@Billable", blnBillable)
            ' TotalDamageCost is an Integer, so fractional costs cannot be passed.
            .Add("@TotalDamageCost", intTotalDamageCost)
            .Add("@PDTSerial", strPDTSerial)
            .Add("@PDTFileName", strPDTFileName)
            .Add("@CustomerGroupID", 1)
        End With
        InsertInspection = SqlData.RunSql("IDM", "spInsertInspection", htbSql)("@RETURN_VALUE")
        Return InsertInspection

    End Function

    Public Shared Function InsertDamage(ByVal intInspectionID As Integer, ByVal intDmgAreaID As Integer, ByVal intDmgAreaSubId As Integer, ByVal intDmgTypeID As Integer,
         ByVal intDmgTypeSubID As Integer, ByVal intDmgSeverityID As Integer, ByVal intDmgSeveritySubID As Integer, ByVal intDmgCauseID As Integer, ByVal intDmgClaimTypeID As Integer,
         ByVal dtEntryDate As Date, ByVal strCustom As String, ByVal strComments As String, ByVal intVINHeaderID As Integer,
         ByVal strPDTSerial As String, ByVal strPDTFileName As String, ByVal blnFlagEDISent As Boolean) As Integer
        ' The damage carries its VINHeaderID as well as its InspectionID. Both are sent as given,
        ' so the caller has to keep them consistent.
        Dim htbSql As New Hashtable
        With htbSql
            .Add("@InspectionID", intInspectionID)
            .Add("@DmgAreaID", intDmgAreaID)
            .Add("@DmgAreaSubID", intDmgAreaSubId)
            .Add("@DmgTypeID", intDmgTypeID)
            .Add("@DmgTypeSubID", intDmgTypeSubID)
            .Add("@DmgSeverityID", intDmgSeverityID)
            .Add("@DmgSeveritySubID", intDmgSeveritySubID)
            .Add("@DmgCauseID", intDmgCauseID)
            .Add("@DmgClaimTypeID", intDmgClaimTypeID)
            .Add("@EntryDate", dtEntryDate)
            .Add("@Custom", strCustom)
            .Add("@Comments", strComments)


            .Add("@VINHeaderID", intVINHeaderID)
            .Add("@PDTSerial", strPDTSerial)
            .Add("@PDTFileName", strPDTFileName)
            .Add("@FlagEDISent", blnFlagEDISent)
        End With
        ' The result is spDamageAdd's RETURN value converted to Integer.
        InsertDamage = SqlData.RunSql("IDM", "spDamageAdd", htbSql)("@RETURN_VALUE")
        Return InsertDamage

    End Function

    'Procedure Name:		Inspection_Stage21ReportCreate
    'Description:  	        Creates the data set for the stage 21 report of an inspection.
    'Procedures referenced:   spTALLERIX21SurveyStage
    'Parameters:			@InspectionID
    'Revision History
    '----------------------------------------------------------------------------------
    'Date	    Reason
    ' 04/07/15  Initial Coding
    '-----------------------------------------------------------------------------------
    Public Shared Function Stage21ReportCreate(ByVal intInspectionID As Integer, ByVal ResultSetType As ResultSetType) As Object
        Dim hshSql As New Hashtable
        With hshSql
            .Add("@InspectionID", intInspectionID)
        End With
        ' Reads from IDM, while the inspection history reads above use RALDERIA.
        Return SqlData.GetData("IDM", "spTALLERIX21SurveyStage", hshSql, ResultSetType)
    End Function


End Class
