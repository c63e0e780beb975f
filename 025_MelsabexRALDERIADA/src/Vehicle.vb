' Wraps the vehicle stored procedures of the RALDERIA database in shared functions. Each method
' fills a Hashtable with parameter names and values and hands it, with a procedure name, to
' SqlData. It then either returns the data object SqlData builds or reads an integer from the
' "@RETURN_VALUE" entry of the Hashtable that RunSql hands back. Blank optional inputs are mostly
' turned into DBNull or left out before the call, and Search picks its procedure from which
' filters are filled in. The class keeps no state between calls beyond the connection name
' constant, and the batch methods are tied together only by the batch string the caller passes to
' each of them.
Option Explicit On 

Imports Microsoft.VisualBasic
Imports System.Data
Imports System.Data.SqlClient
Imports Melsabex.Data
Imports Melsabex.Library

Public Class Vehicle

    ''' <summary>
    ''' Tells Search how to read its VIN argument: BeginsWith and CharacterPosition split it into
    ''' one parameter per character, Containing and OrderNumber send it whole, and LastEight cuts it
    ''' into three fixed pieces.
    ''' </summary>
    Public Enum VINSearchMode
        Containing = 1
        BeginsWith = 2
        CharacterPosition = 3
        LastEight = 4
        OrderNumber = 5
    End Enum

    Protected Const APP_RALDERIA As String = "RALDERIA" 'ApplicationName of connection string in web.config

    ''' <summary>
    ''' Looks up one vehicle by its full VIN; ResultSetType is passed straight through, so the
    ''' caller chooses the shape of the object SqlData returns.
    ''' </summary>
    Public Shared Function Fetch(ByVal strVINNumber As String, _
            ByVal ResultSetType As ResultSetType) _
            As Object

        Dim Parms As New Hashtable
        Parms.Add("@WholeVIN", strVINNumber)
        Return SqlData.GetData(APP_RALDERIA, "spVehicleSelectByWholeVIN", Parms, ResultSetType, CommandType.StoredProcedure, "")
    End Function
    ''' <summary>
    ''' Same lookup keyed by the numeric vehicle ID, through its own procedure.
    ''' </summary>
    Public Shared Function FetchByVehicleID(ByVal intVehicleID As Integer, _
            ByVal ResultSetType As ResultSetType) _
            As Object

        Dim Parms As New Hashtable
        Parms.Add("@VehicleID", intVehicleID)
        Return SqlData.GetData(APP_RALDERIA, "spVehicleSelectByVehicleID", Parms, ResultSetType, CommandType.StoredProcedure, "")
    End Function
    Public Shared Function Search(ByVal VIN As String, _
            ByVal SearchMode As VINSearchMode, _
            ByVal ResultSetType As ResultSetType) _
            As Object

        ' Shortest overload: manufacturer and location both go out as 0 and every optional filter
        ' is empty, so only the VIN and the mode steer the search.
        Return Search(VIN, SearchMode, ResultSetType, 0, 0, "", "", "", "", "")

    End Function
    Public Shared Function Search(ByVal VIN As String, _
            ByVal SearchMode As VINSearchMode, _
            ByVal ResultSetType As ResultSetType, _
            ByVal lngManufacturerID As Long) _
            As Object

        ' CInt raises OverflowException when the Long does not fit in an Integer; location is
        ' passed as 0, which the full overload treats as not set.
        Return Search(VIN, SearchMode, ResultSetType, CInt(lngManufacturerID), 0, "", "", "", "", "")

    End Function
    ''' <summary>
    ''' Builds one parameter table from whichever filters are filled in and picks the stored
    ''' procedure from them, later rules overriding earlier ones. It starts with
    ''' spVehicleSelectByModelName, switches to spVehicleSelectByHoldCode for a hold code, then to
    ''' spVehicleSearchDynamic for a route code, status, damage severity or per-position VIN. For
    ''' example, hold code "H" with status "2" ends on spVehicleSearchDynamic. The mode then decides
    ''' the call; only LastEight passes ResultSetType on, and the other modes return a DataSet or
    ''' Nothing.
    ''' </summary>
    Public Shared Function Search(ByVal strVIN As String, _
            ByVal SearchMode As VINSearchMode, _
            ByVal ResultSetType As ResultSetType, _
            ByVal intManufacturerID As Integer, _
            ByVal intLocationID As Integer, _
            Optional ByVal strManufacturerRouteCode As String = "", _
            Optional ByVal strHoldCode As String = "", _
            Optional ByVal strModel As String = "", _
            Optional ByVal strVehicleStatusID As String = "", _
            Optional ByVal strDamageSeverityID As String = "") _
            As Object

        Dim Parms As New Hashtable
        Dim strSP As String = "spVehicleSelectByModelName"

        ' Trim runs before any length test, so strVIN must not be Nothing; a VIN padded with
        ' spaces is measured and split without them.
        strVIN = strVIN.Trim

        ' @ManufacturerID is always sent, even as 0, while location, model and the codes below are
        ' only added when set and are left out of the table otherwise.
        Parms.Add("@ManufacturerID", intManufacturerID)
        If intLocationID <> 0 Then
            Parms.Add("@LocationID", intLocationID)
        End If

        If strModel <> "" Then
            Parms.Add("@VINModel", strModel)
        End If

        If strHoldCode <> "" Then
            Parms.Add("@HoldCode", strHoldCode)
            strSP = "spVehicleSelectByHoldCode"
        End If

        If strManufacturerRouteCode <> "" Then
            Parms.Add("@ManufacturerRouteCode", strManufacturerRouteCode)
            strSP = "spVehicleSearchDynamic"
        End If

        If strVehicleStatusID <> "" Then
            Parms.Add("@VehicleStatusID", strVehicleStatusID)
            strSP = "spVehicleSearchDynamic"
        End If

        If strDamageSeverityID <> "" Then
            Parms.Add("@DamageSeverityID", strDamageSeverityID)
            strSP = "spVehicleSearchDynamic"
        End If

        ' Only BeginsWith, CharacterPosition and values outside the enum reach the per-character
        ' split. The three skipped modes read strVIN whole or in their own pieces, which also
        ' keeps @Plant from being added twice under LastEight, since Hashtable.Add throws on a
        ' duplicate key.
        If Not SearchMode = VINSearchMode.Containing And Not SearchMode = VINSearchMode.LastEight _
            And Not SearchMode = VINSearchMode.OrderNumber Then

            ' Each character maps to its own parameter, and an underscore marks a position to
            ' leave unset, sent as DBNull. With "AB_D", @Position1 is "A", @Position2 "B",
            ' @Position3 DBNull and @Position4 "D", and nothing past the fourth is added. A
            ' non-empty VIN alone is enough to switch to spVehicleSearchDynamic.
            If Len(strVIN) > 0 Then
                Parms.Add("@Position1", IIf(strVIN.Substring(0, 1) = "_", DBNull.Value, strVIN.Substring(0, 1)))
                strSP = "spVehicleSearchDynamic"
            End If
            If Len(strVIN) > 1 Then
                Parms.Add("@Position2", IIf(strVIN.Substring(1, 1) = "_", DBNull.Value, strVIN.Substring(1, 1)))
            End If
            If Len(strVIN) > 2 Then
                Parms.Add("@Position3", IIf(strVIN.Substring(2, 1) = "_", DBNull.Value, strVIN.Substring(2, 1)))
            End If
            If Len(strVIN) > 3 Then
                Parms.Add("@Position4", IIf(strVIN.Substring(3, 1) = "_", DBNull.Value, strVIN.Substring(3, 1)))
            End If
            If Len(strVIN) > 4 Then
                Parms.Add("@Position5", IIf(strVIN.Substring(4, 1) = "_", DBNull.Value, strVIN.Substring(4, 1)))
            End If
            If Len(strVIN) > 5 Then
                Parms.Add("@Position6", IIf(strVIN.Substring(5, 1) = "_", DBNull.Value, strVIN.Substring(5, 1)))
            End If
            If Len(strVIN) > 6 Then
                Parms.Add("@Position7", IIf(strVIN.Substring(6, 1) = "_", DBNull.Value, strVIN.Substring(6, 1)))
            End If
            If Len(strVIN) > 7 Then
                Parms.Add("@Position8", IIf(strVIN.Substring(7, 1) = "_", DBNull.Value, strVIN.Substring(7, 1)))
            End If
            ' The ninth, tenth and eleventh characters go to @CheckDigit, @Year and @Plant, one
            ' each, under the same underscore rule as the first eight.
            If Len(strVIN) > 8 Then
                Parms.Add("@CheckDigit", IIf(strVIN.Substring(8, 1) = "_", DBNull.Value, strVIN.Substring(8, 1)))
            End If
            If Len(strVIN) > 9 Then
                Parms.Add("@Year", IIf(strVIN.Substring(9, 1) = "_", DBNull.Value, strVIN.Substring(9, 1)))
            End If
            If Len(strVIN) > 10 Then
                Parms.Add("@Plant", IIf(strVIN.Substring(10, 1) = "_", DBNull.Value, strVIN.Substring(10, 1)))
            End If
            If Len(strVIN) > 11 Then
                ' Everything from the twelfth character on becomes @Serial, and only a run of
                ' exactly six underscores is sent as DBNull. For a 17-character VIN that is the
                ' last six characters; for a 14-character one it is the last three, which are sent
                ' as typed even if they are underscores.
                Parms.Add("@Serial", IIf(strVIN.Substring(11, Len(strVIN) - 11) = "______", DBNull.Value, strVIN.Substring(11, Len(strVIN) - 11)))
            End If
            ' A partial VIN of 9 to 16 characters is also sent whole as @Token; a full
            ' 17-character VIN or one of 8 characters or fewer is not.
            If Len(strVIN) > 8 And Len(strVIN) < 17 Then
                Parms.Add("@Token", strVIN)
            End If
        End If

        ' @WholeVIN goes only to the dynamic procedure, and this test comes after every filter has
        ' had its chance to select it.
        If strSP = "spVehicleSearchDynamic" Then
            Parms.Add("@WholeVIN", strVIN)
        End If

        Select Case SearchMode
            ' Both positional modes call the procedure chosen above, which is still
            ' spVehicleSelectByModelName or spVehicleSelectByHoldCode when the VIN is empty and no
            ' dynamic filter is set.
            Case VINSearchMode.BeginsWith
                Return SqlData.GetDataSet(APP_RALDERIA, strSP, Parms, CommandType.StoredProcedure, "")
            Case VINSearchMode.CharacterPosition
                Return SqlData.GetDataSet(APP_RALDERIA, strSP, Parms, CommandType.StoredProcedure, "")
            ' Containing ignores the chosen procedure but still passes every filter collected
            ' above, plus the VIN wrapped in percent signs: "123" becomes "%123%".
            Case VINSearchMode.Containing
                Parms.Add("@VIN", "%" & strVIN & "%")
                Return SqlData.GetDataSet(APP_RALDERIA, "spVehicleSearchContaining", Parms, CommandType.StoredProcedure, "")
            ' LastEight needs exactly eight characters after trimming. The first is sent as
            ' @ModelYear, the second as @Plant and the last six as @SequenceNumber, so "A1234567"
            ' gives "A", "1" and "234567". Any other length returns Nothing without touching the
            ' database.
            Case VINSearchMode.LastEight
                If strVIN.Length = 8 Then
                    Parms.Add("@ModelYear", strVIN.Substring(0, 1))
                    Parms.Add("@Plant", strVIN.Substring(1, 1))
                    Parms.Add("@SequenceNumber", strVIN.Substring(2, 6))
                    Return SqlData.GetData(APP_RALDERIA, "spVINSearchByLastEight", Parms, ResultSetType, CommandType.StoredProcedure, "")
                Else
                    Return Nothing
                End If
            Case VINSearchMode.OrderNumber
                ' The whole trimmed input is sent as @OrderNumber to the dynamic procedure,
                ' together with the filters collected above; @WholeVIN is present only if one of
                ' those filters had already switched to that procedure.
                Parms.Add("@OrderNumber", strVIN)
                Return SqlData.GetDataSet(APP_RALDERIA, "spVehicleSearchDynamic", Parms, CommandType.StoredProcedure, "")
            ' A SearchMode outside the five enum values returns Nothing after the per-position
            ' parameters have been built.
            Case Else
                Return Nothing
        End Select
    End Function
    Public Shared Function Insert( _
                ByVal strVINNumber As String, _
                Optional ByVal blnActive As Boolean = True, _
                Optional ByVal blnSold As Boolean = False, _
                Optional ByVal strComment As String = "", _
                Optional ByVal intDealerID As Integer = 0, _
                Optional ByVal strDealerCode As String = "", _
                Optional ByVal strHologram As String = "", _
                Optional ByVal strEngineNumber As String = "", _
                Optional ByVal strKeyNumber As String = "", _
                Optional ByVal strAxleNumber As String = "", _
                Optional ByVal strManufacturerRouteCode As String = "", _
                Optional ByVal strManufacturerRouteCode2 As String = "", _
                Optional ByVal strOrderNumber As String = "", _
                Optional ByVal strSequenceNumber As String = "", _
                Optional ByVal dtmPlannedProduction As DateTime = #12:00:00 AM#, _
                Optional ByVal intMarketID As Integer = 0, _
                Optional ByVal intFleetID As Integer = 0 _
                ) _
            As Integer

        ' #12:00:00 AM# is a time-only literal, which Visual Basic places on 1 January of year 1,
        ' the same instant as Date.MinValue. The parameter default therefore means no planned date
        ' was given and ends up as DBNull below.
        dtmPlannedProduction = IIf(dtmPlannedProduction = #12:00:00 AM#, Date.MinValue, dtmPlannedProduction)

        Dim Parms As New Hashtable
        Dim lngReturnValue As Long

        With Parms

            .Add("@WholeVIN", strVINNumber)
            .Add("@DealerID", IIf(intDealerID = 0, DBNull.Value, intDealerID))
            .Add("@Active", blnActive)
            .Add("@Sold", blnSold)
            .Add("@Comment", IIf(Len(strComment) = 0, DBNull.Value, strComment))
            ' Unlike the fields below, the dealer code is not checked for Nothing, so Nothing here
            ' raises NullReferenceException; a blank code is sent as DBNull, but a non-blank one
            ' keeps any surrounding spaces.
            .Add("@DealerCode", IIf(strDealerCode.Trim.Length = 0, DBNull.Value, strDealerCode))
            ' Hologram, engine, key and axle numbers are trimmed when sent. Route codes, order and
            ' sequence numbers are trimmed only for the blank test and go out as passed.
            .Add("@HologramNumber", IIf(strHologram Is Nothing OrElse strHologram.Trim.Length = 0, DBNull.Value, strHologram.Trim))
            .Add("@EngineNumber", IIf(strEngineNumber Is Nothing OrElse strEngineNumber.Trim.Length = 0, DBNull.Value, strEngineNumber.Trim))
            .Add("@KeyNumber", IIf(strKeyNumber Is Nothing OrElse strKeyNumber.Trim.Length = 0, DBNull.Value, strKeyNumber.Trim))
            .Add("@AxleNumber", IIf(strAxleNumber Is Nothing OrElse strAxleNumber.Trim.Length = 0, DBNull.Value, strAxleNumber.Trim))
            .Add("@ManufacturerRoutecode", IIf(strManufacturerRouteCode Is Nothing OrElse strManufacturerRouteCode.Trim.Length = 0, DBNull.Value, strManufacturerRouteCode))
            .Add("@ManufacturerRouteCode2", IIf(strManufacturerRouteCode2 Is Nothing OrElse strManufacturerRouteCode2.Trim.Length = 0, DBNull.Value, strManufacturerRouteCode2))
            .Add("@OrderNumber", IIf(strOrderNumber Is Nothing OrElse strOrderNumber.Trim.Length = 0, DBNull.Value, strOrderNumber))
            .Add("@SequenceNumber", IIf(strSequenceNumber Is Nothing OrElse strSequenceNumber.Trim.Length = 0, DBNull.Value, strSequenceNumber))
            .Add("@PlannedProductionDate", IIf(dtmPlannedProduction = #12:00:00 AM#, DBNull.Value, dtmPlannedProduction))
            .Add("@MarketID", IIf(intMarketID = 0, DBNull.Value, intMarketID))
            .Add("@FleetID", IIf(intFleetID = 0, DBNull.Value, intFleetID))

        End With
        ' RunSql returns the parameter table with the procedure's return code under
        ' "@RETURN_VALUE"; a value outside Integer range makes the final CInt throw
        ' OverflowException.
        lngReturnValue = CLng(SqlData.RunSql(APP_RALDERIA, "spVehicleInsert", Parms, CommandType.StoredProcedure)("@RETURN_VALUE"))
        Return CInt(lngReturnValue)

    End Function
    Public Shared Function LocationIDFetchByLocationNameAddress( _
            ByVal locationName As String, _
            ByVal address As String, _
            ByVal city As String, _
            ByVal state As String _
            ) _
            As Integer

        Dim Parms As New Hashtable
        Dim lngLocationID As Long

        With Parms
            .Add("@LocationName", locationName)
            .Add("@Address", address)
            .Add("@City", city)
            .Add("@State", state)
        End With
        lngLocationID = CLng(SqlData.RunSql(APP_RALDERIA, "spLocationIDFetchByLocationNameAddress", Parms, CommandType.StoredProcedure)("@RETURN_VALUE"))

        Return CInt(lngLocationID)

    End Function
    ''' <summary>
    ''' Updates the vehicle matched by VIN with the same blank-to-DBNull rules as Insert. The
    ''' differences are that the comment is sent as given even when empty, there is no dealer code,
    ''' and dealer notes that are Nothing or empty become DBNull.
    ''' </summary>
    Public Shared Function Update( _
                ByVal strVinNumber As String, _
                ByVal bolSold As Boolean, _
                ByVal bolActive As Boolean, _
                ByVal strComment As String, _
                Optional ByVal strHologram As String = "", _
                Optional ByVal strEngineNumber As String = "", _
                Optional ByVal strKeyNumber As String = "", _
                Optional ByVal strAxleNumber As String = "", _
                Optional ByVal strManufacturerRouteCode As String = "", _
                Optional ByVal intDealerID As Integer = 0, _
                Optional ByVal strManufacturerRouteCode2 As String = "", _
                Optional ByVal strOrderNumber As String = "", _
                Optional ByVal strSequenceNumber As String = "", _
                Optional ByVal dtmPlannedProduction As DateTime = #12:00:00 AM#, _
                Optional ByVal intMarketID As Integer = 0, _
                Optional ByVal intFleetID As Integer = 0, _
                Optional ByVal dealerNotes As String = Nothing _
                ) _
            As Integer

        ' Same date handling as Insert: the default literal marks a missing planned date and is
        ' sent as DBNull below.
        dtmPlannedProduction = IIf(dtmPlannedProduction = #12:00:00 AM#, Date.MinValue, dtmPlannedProduction)

        Dim Parms As New Hashtable
        Dim intReturnValue As Integer

        With Parms
            .Add("@VINNumber", strVinNumber)
            .Add("@Sold", bolSold)
            .Add("@Active", bolActive)
            .Add("@DealerID", IIf(intDealerID = 0, DBNull.Value, intDealerID))
            .Add("@Comment", strComment)
            .Add("@HologramNumber", IIf(strHologram Is Nothing OrElse strHologram.Trim.Length = 0, DBNull.Value, strHologram.Trim))
            .Add("@EngineNumber", IIf(strEngineNumber Is Nothing OrElse strEngineNumber.Trim.Length = 0, DBNull.Value, strEngineNumber.Trim))
            .Add("@KeyNumber", IIf(strKeyNumber Is Nothing OrElse strKeyNumber.Trim.Length = 0, DBNull.Value, strKeyNumber.Trim))
            .Add("@AxleNumber", IIf(strAxleNumber Is Nothing OrElse strAxleNumber.Trim.Length = 0, DBNull.Value, strAxleNumber.Trim))
            .Add("@ManufacturerRoutecode", IIf(strManufacturerRouteCode Is Nothing OrElse strManufacturerRouteCode.Trim.Length = 0, DBNull.Value, strManufacturerRouteCode))
            .Add("@ManufacturerRouteCode2", IIf(strManufacturerRouteCode2 Is Nothing OrElse strManufacturerRouteCode2.Trim.Length = 0, DBNull.Value, strManufacturerRouteCode2))
            .Add("@OrderNumber", IIf(strOrderNumber Is Nothing OrElse strOrderNumber.Trim.Length = 0, DBNull.Value, strOrderNumber))
            .Add("@SequenceNumber", IIf(strSequenceNumber Is Nothing OrElse strSequenceNumber.Trim.Length = 0, DBNull.Value, strSequenceNumber))
            .Add("@PlannedProductionDate", IIf(dtmPlannedProduction = #12:00:00 AM#, DBNull.Value, dtmPlannedProduction))
            .Add("@MarketID", IIf(intMarketID = 0, DBNull.Value, intMarketID))
            .Add("@FleetID", IIf(intFleetID = 0, DBNull.Value, intFleetID))
            .Add("@DealerNotes", IIf(String.IsNullOrEmpty(dealerNotes), DBNull.Value, dealerNotes))
        End With
        intReturnValue = CInt(SqlData.RunSql(APP_RALDERIA, "spVehicleUpdateByVINNumber", Parms, CommandType.StoredProcedure)("@RETURN_VALUE"))
        Return intReturnValue

    End Function
    ''' <summary>
    ''' Updates by vehicle ID. Blank codes and numbers, and a Sold argument with no value, are left
    ''' out of the table entirely instead of being sent as DBNull, so spVehicleUpdateByVehicleID
    ''' receives only what the caller filled in. Zero IDs, the default date and an empty comment are
    ''' still sent as DBNull. Each optional code or number that is sent is trimmed; the comment is
    ''' not.
    ''' </summary>
    Public Shared Function Update( _
                ByVal intVehicleID As Integer, _
                Optional ByVal intDealerID As Integer = 0, _
                Optional ByVal strDealerCode As String = "", _
                Optional ByVal strManufacturerRouteCode As String = "", _
                Optional ByVal strManufacturerRouteCode2 As String = "", _
                Optional ByVal dtmPlannedProduction As DateTime = #12:00:00 AM#, _
                Optional ByVal blnActive As Boolean = True, _
                Optional ByVal blnSold As Boolean? = Nothing, _
                Optional ByVal strComment As String = "", _
                Optional ByVal strHologram As String = "", _
                Optional ByVal strEngineNumber As String = "", _
                Optional ByVal strKeyNumber As String = "", _
                Optional ByVal strAxleNumber As String = "", _
                Optional ByVal strOrderNumber As String = "", _
                Optional ByVal strSequenceNumber As String = "", _
                Optional ByVal intManufacturerModelID As Integer = 0, _
                Optional ByVal intMarketID As Integer = 0, _
                Optional ByVal intFleetID As Integer = 0 _
                ) _
            As Integer

        Dim Parms As New Hashtable
        Dim intReturnValue As Integer

        With Parms
            .Add("@VehicleID", intVehicleID)
            .Add("@DealerID", IIf(intDealerID = 0, DBNull.Value, intDealerID))
            ' IsNothing is tested first because Trim on Nothing would throw; a value made only of
            ' spaces is treated like Nothing and omitted.
            If Not IsNothing(strDealerCode) Then
                If strDealerCode.Trim.Length > 0 Then
                    .Add("@DealerCode", strDealerCode.Trim)
                End If
            End If
            If Not IsNothing(strManufacturerRouteCode) Then
                If strManufacturerRouteCode.Trim.Length > 0 Then
                    .Add("@ManufacturerRouteCode", strManufacturerRouteCode.Trim)
                End If
            End If
            If Not IsNothing(strManufacturerRouteCode2) Then
                If strManufacturerRouteCode2.Trim.Length > 0 Then
                    .Add("@ManufacturerRouteCode2", strManufacturerRouteCode2.Trim)
                End If
            End If
            ' This overload does not remap the date first; the default literal still compares
            ' equal here and becomes DBNull.
            .Add("@PlannedProductionDate", IIf(dtmPlannedProduction = #12:00:00 AM#, DBNull.Value, dtmPlannedProduction))
            ' @Active is always sent, so a caller that leaves it out sends True through the
            ' parameter default.
            .Add("@Active", blnActive)
            ' blnSold is a Boolean?; with no value IsNothing returns True and @Sold is left out,
            ' while an explicit True or False is sent.
            If Not IsNothing(blnSold) Then
                .Add("@Sold", blnSold)
            End If
            .Add("@Comment", IIf(Len(strComment) = 0, DBNull.Value, strComment))
            If Not IsNothing(strHologram) Then
                If strHologram.Trim.Length > 0 Then
                    .Add("@HologramNumber", strHologram.Trim)
                End If
            End If
            If Not IsNothing(strEngineNumber) Then
                If strEngineNumber.Trim.Length > 0 Then
                    .Add("@EngineNumber", strEngineNumber.Trim)
                End If
            End If
            If Not IsNothing(strKeyNumber) Then
                If strKeyNumber.Trim.Length > 0 Then
                    .Add("@KeyNumber", strKeyNumber.Trim)
                End If
            End If
            If Not IsNothing(strAxleNumber) Then
                If strAxleNumber.Trim.Length > 0 Then
                    .Add("@AxleNumber", strAxleNumber.Trim)
                End If
            End If
            If Not IsNothing(strOrderNumber) Then
                If strOrderNumber.Trim.Length > 0 Then
                    .Add("@OrderNumber", strOrderNumber.Trim)
                End If
            End If
            If Not IsNothing(strSequenceNumber) Then
                If strSequenceNumber.Trim.Length > 0 Then
                    .Add("@SequenceNumber", strSequenceNumber.Trim)
                End If
            End If
            ' Zero model, market and fleet IDs are sent as DBNull rather than omitted, unlike the
            ' blank text fields above.
            .Add("@ManufacturerModelID", IIf(intManufacturerModelID = 0, DBNull.Value, intManufacturerModelID))
            .Add("@MarketID", IIf(intMarketID = 0, DBNull.Value, intMarketID))
            .Add("@FleetID", IIf(intFleetID = 0, DBNull.Value, intFleetID))
        End With
        intReturnValue = CInt(SqlData.RunSql(APP_RALDERIA, "spVehicleUpdateByVehicleID", Parms, CommandType.StoredProcedure)("@RETURN_VALUE"))
        Return intReturnValue

    End Function
    Public Shared Function UpdateComment( _
                ByVal strVinNumber As String, _
                ByVal strComment As String _
                ) _
            As Integer

        Dim Parms As New Hashtable
        Dim intReturnValue As Integer

        With Parms
            .Add("@VINNumber", strVinNumber)
            ' A comment that is Nothing or empty is sent as DBNull, since Len returns 0 for both.
            .Add("@Comment", IIf(Len(strComment) = 0, DBNull.Value, strComment))
        End With
        intReturnValue = CInt(SqlData.RunSql(APP_RALDERIA, "spVehicleUpdateCommentByVINNumber", Parms, CommandType.StoredProcedure)("@RETURN_VALUE"))
        Return intReturnValue

    End Function
    Public Shared Function Delete(ByVal VehicleID As Integer) As Integer
        Dim parms As New Hashtable

        parms.Add("@VehicleID", VehicleID)
        ' Returns the delete procedure's return code.
        Return CInt(SqlData.RunSql(APP_RALDERIA, "spVehicleDelete", parms, CommandType.StoredProcedure)("@RETURN_VALUE"))
    End Function
    Public Shared Function VinDetailSelectByVINNumber(ByVal strVINNumber As String) As DataSet
        Dim Parms As New Hashtable
        Dim Result As New DataSet

        Parms.Add("@VINNumber", strVINNumber)
        ' The DataSet created above is replaced by the one GetDataSet returns.
        Result = SqlData.GetDataSet(APP_RALDERIA, "spVinDetailSelectByVINNumber", Parms, CommandType.StoredProcedure, "")

        ' Names the first three tables so callers can reach them by name; the procedure must
        ' return at least three result sets, or Tables(2) throws.
        With Result
            .Tables(0).TableName = "tbVinDetail"
            .Tables(1).TableName = "tbProductionStatus"
            .Tables(2).TableName = "tbEvents"
        End With

        Return Result

    End Function
    Public Shared Function VINCheck(ByVal strVINNumber As String) As Integer
        Dim Parms As New Hashtable
        Dim intReturnValue As Integer

        Parms.Add("@VIN", strVINNumber)
        ' Returns spVINCheck's return code unchanged.
        intReturnValue = CInt(SqlData.RunSql(APP_RALDERIA, "spVINCheck", Parms, CommandType.StoredProcedure)("@RETURN_VALUE"))
        Return intReturnValue

    End Function
    Public Shared Function Scan(ByVal VIN As String, ByVal BeginsWith As Boolean, _
                    intUserID As Integer, _
                    Optional ByVal ShowInactive As Boolean = True, _
                    Optional ByVal ManufacturerID As Integer = 0, _
                    Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim Parms As New Hashtable
        If VIN.Length > 0 Then
            Parms.Add("@VIN", VIN)
            Parms.Add("@RowCount", 26)
            Parms.Add("@ShowInactive", ShowInactive)
            Parms.Add("@UserID", intUserID)
            If ManufacturerID > 0 Then Parms.Add("@ManufacturerID", ManufacturerID)
        Else
            Return Nothing
        End If
        If BeginsWith Then
            Return SqlData.GetData(APP_RALDERIA, "spVehicleScan", Parms, ResultSetType, CommandType.StoredProcedure, "")
        Else
            Return SqlData.GetData(APP_RALDERIA, "spVehicleScanLastEight", Parms, ResultSetType, CommandType.StoredProcedure, "")
        End If

    End Function
    ''' <summary>
    ''' Page-up counterpart of Scan, with the same parameters minus the manufacturer filter;
    ''' BeginsWith again chooses between the begins-with and last-eight procedures.
    ''' </summary>
    Public Shared Function ScanUp(ByVal VIN As String, ByVal BeginsWith As Boolean, _
                    intUserID As Integer, _
                    Optional ByVal ShowInactive As Boolean = True, _
                    Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim Parms As New Hashtable
        If VIN.Length > 0 Then
            Parms.Add("@VIN", VIN)
            Parms.Add("@RowCount", 26)
            Parms.Add("@ShowInactive", ShowInactive)
            Parms.Add("@UserID", intUserID)
        Else
            Return Nothing
        End If
        If BeginsWith Then
            Return SqlData.GetData(APP_RALDERIA, "spVehicleScanPageUp", Parms, ResultSetType, CommandType.StoredProcedure, "")
        Else
            Return SqlData.GetData(APP_RALDERIA, "spVehicleScanLastEightPageUp", Parms, ResultSetType, CommandType.StoredProcedure, "")
        End If

    End Function
    ''' <summary>
    ''' Page-down counterpart, built exactly like ScanUp but calling the page-down procedures.
    ''' </summary>
    Public Shared Function ScanDown(ByVal VIN As String, ByVal BeginsWith As Boolean, _
                    intUserID As Integer, _
                    Optional ByVal ShowInactive As Boolean = True, _
                    Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim Parms As New Hashtable
        If VIN.Length > 0 Then
            Parms.Add("@VIN", VIN)
            Parms.Add("@RowCount", 26)
            Parms.Add("@ShowInactive", ShowInactive)
            Parms.Add("@UserID", intUserID)
        Else
            Return Nothing
        End If
        If BeginsWith Then
            Return SqlData.GetData(APP_RALDERIA, "spVehicleScanPageDown", Parms, ResultSetType, CommandType.StoredProcedure, "")
        Else
            Return SqlData.GetData(APP_RALDERIA, "spVehicleScanLastEightPageDown", Parms, ResultSetType, CommandType.StoredProcedure, "")
        End If

    End Function
    Public Shared Function VehicleIDSelectByWholeVIN(ByVal strWholeVIN As String) As Integer

        Dim paramHT As New Hashtable
        Dim intId As Integer

        paramHT.Add("@WholeVIN", strWholeVIN)
        ' The same Hashtable variable is reused for the table RunSql returns, and the vehicle ID
        ' is read from its "@RETURN_VALUE" entry.
        paramHT = SqlData.RunSql(APP_RALDERIA, "spVehicleIDSelectByWholeVIN", paramHT, CommandType.StoredProcedure)
        intId = CInt(paramHT("@RETURN_VALUE"))

        Return intId

    End Function
    Public Shared Function FetchVehicleIDByToken(ByVal strToken As String) As Integer

        Dim paramHT As New Hashtable
        Dim intId As Integer

        paramHT.Add("@Token", strToken)
        ' Resolves a token to a vehicle ID the same way, through the return code rather than a
        ' result set.
        paramHT = SqlData.RunSql(APP_RALDERIA, "spVehicleIDByToken", paramHT, CommandType.StoredProcedure)
        intId = CInt(paramHT("@RETURN_VALUE"))

        Return intId

    End Function
    ''' <summary>
    ''' Returns an open SqlDataReader straight from SqlData, so the caller owns it and has to close
    ''' it; all four IDs are sent as given, 0 included.
    ''' </summary>
    Public Shared Function StagedForShipmentAgingCount( _
            ByVal intManufacturerID As Integer _
            , ByVal intCustomerID As Integer _
            , ByVal intLocationID As Integer _
            , ByVal intUserID As Integer _
            ) _
        As SqlDataReader

        Dim Parms As New Hashtable

        With Parms
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@CustomerID", intCustomerID)
            .Add("@LocationID", intLocationID)
            .Add("@UserID", intUserID)
        End With
        Return SqlData.GetDataReader(APP_RALDERIA, "spStagedForShipmentAgingCount", Parms, CommandType.StoredProcedure)

    End Function
    ''' <summary>
    ''' Detail rows for one model name and the day range from intMinDays to intMaxDays, with the
    ''' same reader ownership as the count query.
    ''' </summary>
    Public Shared Function StagedForShipmentAgingDetail( _
            ByVal intManufacturerID As Integer _
            , ByVal intCustomerID As Integer _
            , ByVal intLocationID As Integer _
            , ByVal intUserID As Integer _
            , ByVal strVINModelName As String _
            , ByVal intMinDays As Integer _
            , ByVal intMaxDays As Integer _
            ) _
        As SqlDataReader

        Dim Parms As New Hashtable

        With Parms
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@CustomerID", intCustomerID)
            .Add("@LocationID", intLocationID)
            .Add("@UserID", intUserID)
            .Add("@VINModelName", strVINModelName)
            .Add("@MinDays", intMinDays)
            .Add("@MaxDays", intMaxDays)
        End With
        Return SqlData.GetDataReader(APP_RALDERIA, "spStagedForShipmentAgingDetail", Parms, CommandType.StoredProcedure)

    End Function
    Public Shared Function VINValidate(ByVal strWholeVIN As String) As Integer

        Dim paramHT As New Hashtable
        Dim intReturnValue As Integer

        paramHT.Add("@WholeVIN", strWholeVIN)
        paramHT = SqlData.RunSql(APP_RALDERIA, "spVINValidate", paramHT, CommandType.StoredProcedure)
        intReturnValue = CInt(paramHT("@RETURN_VALUE"))

        ' Folds the procedure's codes into three results: 0 and -1 both come back as -1, while -2
        ' and 1 are returned as they are.
        Select Case intReturnValue
            Case 0, -1
                Return -1
            Case -2
                Return -2
            Case 1
                Return 1
        End Select

    End Function
    Public Shared Function VehicleAction( _
            ByVal intUserID As Integer, _
            ByVal strWholeVIN As String, _
            ByVal intEventID As Integer, _
            ByVal strEventDate As String, _
            ByVal strWorkDate As String, _
            ByVal strShift As String, _
            ByVal intLocationID As Integer, _
            Optional ByVal intDestinationID As Integer = 0, _
            Optional ByVal intParkZoneID As Integer = 0, _
            Optional ByVal strBayLocation As String = "", _
            Optional ByVal intStatusID As Integer = 0, _
            Optional ByVal strOperator As String = "", _
            Optional ByVal strDriver As String = "", _
            Optional ByVal strComment As String = "", _
            Optional ByVal intEventSourceID As Integer = 0, _
            Optional ByVal intEventSourceRecordID As Integer = 0) _
        As Integer

        Dim intReturn As Integer = 0
        Dim Parms As New Hashtable

        Parms.Add("@WholeVIN", strWholeVIN)
        Parms.Add("@EventID", intEventID)
        Parms.Add("@EventDate", strEventDate)
        Parms.Add("@WorkDate", strWorkDate)
        Parms.Add("@Shift", strShift)
        Parms.Add("@LocationID", intLocationID)
        Parms.Add("@DestinationID", intDestinationID)
        Parms.Add("@ParkZoneID", intParkZoneID)
        Parms.Add("@BayLocation", strBayLocation)
        Parms.Add("@StatusID", intStatusID)
        Parms.Add("@Operator", strOperator)
        Parms.Add("@Driver", strDriver)
        Parms.Add("@Comment", strComment)
        Parms.Add("@EventSourceID", intEventSourceID)
        Parms.Add("@EventSourceRecordID", intEventSourceRecordID)
        Parms.Add("@ErrorMsg", "")
        Parms.Add("@UserID", intUserID)
        ' Parms is replaced by the table RunSql returns, which is where the filled-in "@ErrorMsg"
        ' and the return code are read from.
        Parms = SqlData.RunSql(APP_RALDERIA, "spVehicleAction", Parms, CommandType.StoredProcedure)
        Select Case CInt(Parms("@RETURN_VALUE"))
            Case -2, -1
                Throw New ValidationException(CStr(Parms("@ErrorMsg")))
            Case 0
                Throw New Exception(CStr(Parms("@ErrorMsg")))
        End Select

        intReturn = CInt(Parms("@RETURN_VALUE"))

        Return intReturn

    End Function
    ''' <summary>
    ''' Same pattern as VehicleAction for spMoveVehicleToLoadZoneNotPrevious, without a destination;
    ''' the return code rules and the exceptions thrown are identical.
    ''' </summary>
    Public Shared Function MoveVehicleToLoadZoneNotPrevious( _
            ByVal intUserID As Integer, _
            ByVal strWholeVIN As String, _
            ByVal intEventID As Integer, _
            ByVal strEventDate As String, _
            ByVal strWorkDate As String, _
            ByVal strShift As String, _
            ByVal intLocationID As Integer, _
            Optional ByVal intParkZoneID As Integer = 0, _
            Optional ByVal strBayLocation As String = "", _
            Optional ByVal intStatusID As Integer = 0, _
            Optional ByVal strOperator As String = "", _
            Optional ByVal strDriver As String = "", _
            Optional ByVal strComment As String = "", _
            Optional ByVal intEventSourceID As Integer = 0, _
            Optional ByVal intEventSourceRecordID As Integer = 0) _
        As Integer

        Dim intReturn As Integer = 0
        Dim Parms As New Hashtable

        Parms.Add("@WholeVIN", strWholeVIN)
        Parms.Add("@EventDate", strEventDate)
        Parms.Add("@WorkDate", strWorkDate)
        Parms.Add("@Shift", strShift)
        Parms.Add("@LocationID", intLocationID)
        Parms.Add("@ParkZoneID", intParkZoneID)
        Parms.Add("@BayLocation", strBayLocation)
        Parms.Add("@Operator", strOperator)
        Parms.Add("@Driver", strDriver)
        Parms.Add("@Comment", strComment)
        Parms.Add("@StatusID", intStatusID)
        Parms.Add("@EventID", intEventID)
        Parms.Add("@EventSourceID", intEventSourceID)
        Parms.Add("@EventSourceRecordID", intEventSourceRecordID)
        Parms.Add("@ErrorMsg", "")
        Parms.Add("@UserID", intUserID)
        Parms = SqlData.RunSql(APP_RALDERIA, "spMoveVehicleToLoadZoneNotPrevious", Parms, CommandType.StoredProcedure)
        Select Case CInt(Parms("@RETURN_VALUE"))
            Case -2, -1
                Throw New ValidationException(CStr(Parms("@ErrorMsg")))
            Case 0
                Throw New Exception(CStr(Parms("@ErrorMsg")))
        End Select

        intReturn = CInt(Parms("@RETURN_VALUE"))

        Return intReturn

    End Function
    ''' <summary>
    ''' Unlike the other members this is not Shared, so it needs a Vehicle instance; it takes the
    ''' same batch string that MultipleVINTraceInsert and MultipleVINTraceDeleteBatch use.
    ''' </summary>
    Public Function GetMultipleVehicleTrace(ByVal strBatch As String) As DataSet
        Dim Parms As New Hashtable

        Parms.Add("@Batch", strBatch)
        Return SqlData.GetDataSet(APP_RALDERIA, "spGetMultipleVehicleTraceByBatch", Parms, CommandType.StoredProcedure, "")

    End Function
    ''' <summary>
    ''' Looks up allocation by VIN. A String argument selects this overload, and an Integer selects
    ''' the vehicle-ID overload, which calls a different procedure.
    ''' </summary>
    Public Shared Function FetchAllocation(ByVal strVINNumber As String, _
            Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) _
            As Object

        Dim Parms As New Hashtable

        With Parms
            .Add("@WholeVIN", strVINNumber)
        End With
        Return SqlData.GetData(APP_RALDERIA, "spVehicleFetchAllocation", Parms, ResultSetType, CommandType.StoredProcedure, "")

    End Function
    Public Shared Function FetchAllocation(ByVal intVehicleID As Integer, _
            Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) _
            As Object

        Dim Parms As New Hashtable

        With Parms
            .Add("@VehicleID", intVehicleID)
        End With
        Return SqlData.GetData(APP_RALDERIA, "spVehicleFetchAllocationByVehicleID", Parms, ResultSetType, CommandType.StoredProcedure, "")

    End Function
    Public Shared Function FetchManufacturerID(ByVal strVIN As String) _
            As Integer

        Dim Parms As New Hashtable

        With Parms
            .Add("@WholeVIN", strVIN)
        End With
        ' The manufacturer ID is read from @RETURN_VALUE.
        Return CInt(SqlData.RunSql(APP_RALDERIA, "spVehicleFetchManufacturerID", Parms, CommandType.StoredProcedure)("@RETURN_VALUE"))

    End Function
    Public Shared Sub UpdateAllocation(ByVal intVehicleID As Integer, ByVal strPriority As String, _
            ByVal intDealerID As Integer, ByVal intShipToLocationID As Integer, _
            Optional ByVal intCarrierID As Integer = 0, Optional ByVal strShippingInstructions As String = "")

        Dim Parms As New Hashtable

        ' A blank priority and zero dealer or ship-to IDs go out as DBNull; shipping instructions
        ' are sent as given, empty included, and nothing is read back.
        With Parms
            .Add("@VehicleID", intVehicleID)
            .Add("@Priority", IIf(strPriority = "", DBNull.Value, strPriority))
            .Add("@DealerID", IIf(intDealerID = 0, DBNull.Value, intDealerID))
            .Add("@ShipToLocationID", IIf(intShipToLocationID = 0, DBNull.Value, intShipToLocationID))
            .Add("@ShippingInstructions", strShippingInstructions)
        End With
        SqlData.RunSql(APP_RALDERIA, "spVehicleUpdateAllocation", Parms, CommandType.StoredProcedure)

    End Sub
    Public Shared Sub DealerUpdate(ByVal intVehicleID As Integer, ByVal intDealerID As Integer)

        Dim Parms As New Hashtable

        With Parms
            .Add("@VehicleID", intVehicleID)
            ' The dealer ID and -1 are handed to Utility.ReNullInteger, and whatever it returns is
            ' sent as @DealerID.
            .Add("@DealerID", Utility.ReNullInteger(intDealerID, -1))
        End With
        SqlData.RunSql(APP_RALDERIA, "spVehicleDealerUpdate", Parms, CommandType.StoredProcedure)

    End Sub
    Public Shared Sub UpdateManufacturerRouteCodes(ByVal intVehicleID As Integer, _
                ByVal strManufacturerRouteCode As String, _
                ByVal strManufacturerRouteCode2 As String)

        Dim Parms As New Hashtable

        With Parms
            .Add("@VehicleID", intVehicleID)
            ' Only Nothing becomes DBNull here; an empty string is sent as an empty string, unlike
            ' in Insert and the Update overloads.
            .Add("@ManufacturerRouteCode", IIf(strManufacturerRouteCode Is Nothing, DBNull.Value, strManufacturerRouteCode))
            .Add("@ManufacturerRouteCode2", IIf(strManufacturerRouteCode2 Is Nothing, DBNull.Value, strManufacturerRouteCode2))
        End With
        SqlData.RunSql(APP_RALDERIA, "spVehicleUpdateManufacturerRouteCodes", Parms, CommandType.StoredProcedure)

    End Sub
    Public Shared Sub MultipleVINTraceInsert(ByVal strWholeVIN As String, _
            ByVal intManufacturerID As Integer, ByVal intCustomerID As Integer, _
            ByVal strBatch As String)

        Dim Parms As New Hashtable

        With Parms
            .Add("@WholeVIN", strWholeVIN)
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@CustomerID", intCustomerID)
            .Add("@Batch", strBatch)
        End With
        SqlData.RunSql(APP_RALDERIA, "spMultipleVINTraceTempInsert", Parms, CommandType.StoredProcedure)

    End Sub
    Public Shared Function VehicleActionValidateArrivalInSequence(ByVal intVehicleID As Integer, _
            ByVal dtEventDate As Date) As Integer

        Dim Parms As New Hashtable
        Dim intRetVal As Integer

        Parms.Add("@VehicleID", intVehicleID)
        Parms.Add("@EVentDate", dtEventDate)
        Parms.Add("@ErrorMsg", "")
        ' "@ErrorMsg" is seeded empty so the returned table can carry the procedure's message
        ' back.
        Parms = SqlData.RunSql(APP_RALDERIA, "spVehicleActionValidateArrivalInSequence", Parms, CommandType.StoredProcedure)
        intRetVal = CInt(Parms("@RETURN_VALUE"))
        ' Any negative return code raises ValidationException with that message; zero or a
        ' positive code is returned.
        Select Case intRetVal
            Case Is < 0
                ' error
                Throw New ValidationException(CStr(Parms("@ErrorMsg")))
        End Select
        ' success
        Return CInt(Parms("@RETURN_VALUE"))

    End Function
    Public Shared Function VehicleActionValidateOutgateInSequence(ByVal intVehicleID As Integer, _
            ByVal dtEventDate As Date) As Integer

        Dim Parms As New Hashtable
        Dim intRetVal As Integer

        Parms.Add("@VehicleID", intVehicleID)
        Parms.Add("@EVentDate", dtEventDate)
        Parms.Add("@ErrorMsg", "")
        Parms = SqlData.RunSql(APP_RALDERIA, "spVehicleActionValidateOutgateInSequence", Parms, CommandType.StoredProcedure)
        intRetVal = CInt(Parms("@RETURN_VALUE"))
        ' Same rule as the arrival check: a negative code throws ValidationException, otherwise
        ' the code is returned.
        Select Case intRetVal
            Case Is < 0
                ' error
                Throw New ValidationException(CStr(Parms("@ErrorMsg")))
        End Select
        ' success
        Return CInt(Parms("@RETURN_VALUE"))

    End Function
    Public Shared Sub VehiclePriorityUpdate(ByVal intVehicleID As Integer, ByVal strPriority As String)

        Dim Parms As New Hashtable

        With Parms
            .Add("@VehicleID", intVehicleID)
            ' Priority is sent as given, empty string included, unlike UpdateAllocation, which
            ' turns an empty one into DBNull.
            .Add("@Priority", strPriority)
        End With
        SqlData.RunSql(APP_RALDERIA, "spVehicleUpdatePriority", Parms, CommandType.StoredProcedure)

    End Sub
    Public Shared Sub VINInsertAdd(ByVal strWholeVIN As String, ByVal intManufacturerID As Integer, _
            ByVal intCustomerID As Integer, ByVal strBatch As String)

        Dim Parms As New Hashtable

        With Parms
            .Add("@WholeVIN", strWholeVIN)
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@CustomerID", intCustomerID)
            .Add("@Batch", strBatch)
        End With
        SqlData.RunSql(APP_RALDERIA, "spVINInsertTempInsert", Parms, CommandType.StoredProcedure)

    End Sub
    Public Shared Sub VINInsertDeleteBatch(ByVal strBatch As String)

        Dim Parms As New Hashtable

        With Parms
            .Add("@BatchID", strBatch)
        End With
        ' Deletes by the batch string passed to VINInsertAdd.
        SqlData.RunSql(APP_RALDERIA, "spVINInsertDeleteByBatchID", Parms, CommandType.StoredProcedure)

    End Sub
    Public Shared Sub MultipleVINTraceDeleteBatch(ByVal strBatch As String)

        Dim Parms As New Hashtable

        With Parms
            .Add("@BatchID", strBatch)
        End With
        ' Deletes by the batch string passed to MultipleVINTraceInsert.
        SqlData.RunSql(APP_RALDERIA, "spMultipleVINTraceTempDeleteByBatchID", Parms, CommandType.StoredProcedure)

    End Sub
    Public Shared Sub UpdateTransmissionCode(ByVal strTransmissionCode As String, ByVal intVehicleID As Integer)

        Dim Parms As New Hashtable

        With Parms
            ' The transmission code is sent as given, with no blank or Nothing check.
            .Add("@TransmissionCode", strTransmissionCode)
            .Add("@VehicleID", intVehicleID)
        End With
        SqlData.RunSql(APP_RALDERIA, "spVehicleUpdateTransmissionCode", Parms, CommandType.StoredProcedure)

    End Sub
    Public Shared Function CarrierAllocationFetchBatch(ByVal strBatch As String) _
            As SqlDataReader

        Dim Parms As New Hashtable

        Parms.Add("@BatchID", strBatch)
        ' Returns an open reader for the batch, which the caller must close.
        Return SqlData.GetDataReader(APP_RALDERIA, "spCarrierAllocationFetchBatch", Parms, CommandType.StoredProcedure)

    End Function
    Public Shared Function UpdateTokenByVIN( _
                ByVal strToken As String, _
                ByVal strVIN As String _
                ) As Integer

        Dim Parms As New Hashtable

        ' A token equal to "" becomes DBNull; in Visual Basic a Nothing string also compares equal
        ' to "", so Nothing is sent as DBNull too.
        Parms.Add("@Token", IIf(strToken = "", DBNull.Value, strToken))
        Parms.Add("@VIN", strVIN)
        Return CInt(SqlData.RunSql(APP_RALDERIA, "spVehicleUpdateTokenByVIN", Parms, CommandType.StoredProcedure)("@RETURN_VALUE"))

    End Function
    Public Shared Function FetchByToken(ByVal strToken As String) As SqlDataReader

        Dim parms As New Hashtable

        parms.Add("@Token", strToken)
        ' Returns an open reader for the vehicle holding the token; the caller closes it.
        Return SqlData.GetDataReader(APP_RALDERIA, "spVehicleSelectByToken", parms, CommandType.StoredProcedure)

    End Function
    Public Shared Function [Select]( _
                    ByVal intVehicleID As Integer, _
                    ByVal ResultSetType As ResultSetType) _
                As Object
        Dim Parms As New Hashtable
        With Parms
            .Add("@VehicleID", intVehicleID)
        End With
        ' The name is bracketed because Select is a keyword; the shape of the result follows
        ' ResultSetType.
        Return SqlData.GetData(APP_RALDERIA, "spVehicleSelect", Parms, ResultSetType, CommandType.StoredProcedure, "")

    End Function
    Public Shared Function SelectByParkZoneRow( _
                    ByVal strRow As String, _
                    ByVal intLocationID As Integer) _
                As DataSet

        Dim Parms As New Hashtable
        With Parms
            .Add("@Row", strRow)
            .Add("@LocationID", intLocationID)
        End With
        ' A Nothing result is returned as Nothing. When any table exists, the four are renamed by
        ' position, so the procedure must return all four result sets, or the higher indexes
        ' throw.
        Using dsParkZoneRow As DataSet = SqlData.GetDataSet(APP_RALDERIA, "spVehicleFetchByLocationIDAndRowLoadLane", Parms, CommandType.StoredProcedure, "")
            If Not IsNothing(dsParkZoneRow) AndAlso dsParkZoneRow.Tables.Count > 0 Then
                dsParkZoneRow.Tables(0).TableName = "Carriers"
                dsParkZoneRow.Tables(1).TableName = "ManufacturerRouteCodes"
                dsParkZoneRow.Tables(2).TableName = "ParkZoneRow"
                dsParkZoneRow.Tables(3).TableName = "Vehicles"
            End If
            Return dsParkZoneRow
        End Using

    End Function
    ''' <summary>
    ''' Returns a dataset containing a list of vehicles tied to the load
    ''' </summary>
    ''' <param name="intLoadID">Id for the load row</param>
    ''' <param name="intLocationID">Category location for destination</param>
    ''' <returns>DataSet</returns>
    Public Shared Function SelectByLoadID(ByVal intLoadID As Integer _
                    , ByVal intLocationID As Integer) As DataSet

        Dim Parms As New Hashtable
        With Parms
            .Add("@LoadID", intLoadID)
            .Add("@LocationID", intLocationID)
        End With
        ' Same table naming and four-table requirement as SelectByParkZoneRow, here for the
        ' vehicles on one load at a location.
        Using dsParkZoneRow As DataSet = SqlData.GetDataSet(APP_RALDERIA, "spVehicleFetchByLocationIDAndLoadID", Parms, CommandType.StoredProcedure, "")
            If Not IsNothing(dsParkZoneRow) AndAlso dsParkZoneRow.Tables.Count > 0 Then
                dsParkZoneRow.Tables(0).TableName = "Carriers"
                dsParkZoneRow.Tables(1).TableName = "ManufacturerRouteCodes"
                dsParkZoneRow.Tables(2).TableName = "ParkZoneRow"
                dsParkZoneRow.Tables(3).TableName = "Vehicles"
            End If
            Return dsParkZoneRow
        End Using

    End Function

    ''' <summary>
    ''' Returns data for the parkzonerow, manufacturer and carriers
    ''' </summary>
    ''' <param name="intParkZoneRowID">Database Processing Unitique Id</param>
    ''' <returns>DataSet</returns>
    Public Shared Function SelectByParkZoneRowID( _
                    ByVal intParkZoneRowID As Integer) _
                As DataSet

        Dim Parms As New Hashtable
        With Parms
            .Add("@ParkZoneRowID", intParkZoneRowID)
        End With
        ' Same table naming and four-table requirement, keyed only by the row ID.
        Using dsParkZoneRow As DataSet = SqlData.GetDataSet(APP_RALDERIA, "spVehicleFetchByParkZoneRowID", Parms, CommandType.StoredProcedure, "")
            If Not IsNothing(dsParkZoneRow) AndAlso dsParkZoneRow.Tables.Count > 0 Then
                dsParkZoneRow.Tables(0).TableName = "Carriers"
                dsParkZoneRow.Tables(1).TableName = "ManufacturerRouteCodes"
                dsParkZoneRow.Tables(2).TableName = "ParkZoneRow"
                dsParkZoneRow.Tables(3).TableName = "Vehicles"
            End If
            Return dsParkZoneRow
        End Using

    End Function
    '*****************************************************************************************
    '* Procedure   : SelectCurrentNextDestinationLocationID
    '* Purpose     : Gets the next destination location id
    '* Inputs      : VehicleID 
    '* Output      : LocationID - next destination location id
    '* Member of   : Melsabex.RALDERIA.DA.Vehicle
    '* Called By   : VB
    '* Calls       : none
    '* Notes       : none
    '*****************************************************************************************
    Public Shared Function SelectCurrentNextDestinationLocationID(ByVal vehicleID As Integer) As Integer

        Dim Parms As New Hashtable

        Parms.Add("@VehicleID", vehicleID)
        ' The location ID is read from @RETURN_VALUE of the table RunSql returns, not from a
        ' result set.
        Parms = SqlData.RunSql(APP_RALDERIA, "spVehicleSelectNextDesintationLocationIDByVehicleID", Parms, CommandType.StoredProcedure)

        Return CInt(Parms("@RETURN_VALUE"))

    End Function
    '*****************************************************************************************
    '* Procedure   : RemoveCurrentNextDestinationLocationID
    '* Purpose     : Sets the next destination location ID to null in tbVehicleTarget
    '* Inputs      : VehicleID 
    '* Output      : return value of the stored procedure
    '* Member of   : Melsabex.RALDERIA.DA.Vehicle
    '* Called By   : VB
    '* Calls       : none
    '* Notes       : none
    '*****************************************************************************************
    Public Shared Function RemoveCurrentNextDestinationLocationID(ByVal vehicleID As Integer) As Integer

        Dim Parms As New Hashtable

        Parms.Add("@VehicleID", vehicleID)
        ' The procedure's return code is passed back unchanged.
        Parms = SqlData.RunSql(APP_RALDERIA, "spVehicleRemoveNextDesintationLocationIDByVehicleID", Parms, CommandType.StoredProcedure)

        Return CInt(Parms("@RETURN_VALUE"))

    End Function

End Class
