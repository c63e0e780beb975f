' Wraps stored procedure calls for remarketed vehicle inspections. The calls insert a vehicle
' detail record and its per-component damage lines, update or deactivate them, look up location
' and agency IDs, fetch rates, and reset, list or flag EDI rejects. Each method builds a Hashtable
' that maps '@'-prefixed parameter names to values and passes it to SqlData. Writes and
' single-value lookups use RunSql and return the '@RETURN_VALUE' entry of its result, converted to
' Integer; result sets use GetData. Nothing is kept between calls except the two application key
' constants.
Imports Melsabex.Data
Imports System.Data.SqlClient

''' <summary>
''' Every member is Shared or constant, so the class keeps no per-instance state and callers use it
''' without creating an instance.
''' </summary>
Public Class RemarketedVehicle
    ''' <summary>
    ''' The EDI calls (reset, rejects, ignore flag) pass this application key to SqlData, and all
    ''' other calls pass APP_RALDERIA. Moving a call from one key to the other changes what SqlData is
    ''' asked to connect with.
    ''' </summary>
    Const APP_EDIFVSCMS2005 As String = "EDIFVSCMS2005"
    ''' <summary>
    ''' The same value is declared separately in RemarkedVehicleComponentDetail, so changing it here
    ''' does not change what that class passes to SqlData.
    ''' </summary>
    Const APP_RALDERIA As String = "RALDERIA"

    Shared Function InsertRemarketedVehicleDetail(ByVal intVehicleID As Integer, _
                                              ByVal intLocationID As Integer, _
                                              ByVal strInspector As String, _
                                              ByVal dteEntryDate As Date, _
                                              ByVal strBodyStyle As String, _
                                              ByVal strExteriorColor As String, _
                                              ByVal strInteriorColor As String, _
                                              ByVal intAgencyID As Integer, _
                                              ByVal strLicenseNumber As String, _
                                              ByVal intOdometer As Integer, _
                                              ByVal blnOdometerKilometers As Boolean, _
                                              ByVal blnOdometerDigital As Boolean, _
                                              ByVal blnOdometerManual As Boolean, _
                                              ByVal blnOdometerInoperable As Boolean, _
                                              ByVal blnOdometerRepaired As Boolean, _
                                              ByVal blnOdometerReplaced As Boolean, _
                                              ByVal strOdometerNotes As String, _
                                              ByVal blnInteriorLeather As Boolean, _
                                              ByVal blnInteriorCloth As Boolean, _
                                              ByVal blnInteriorVinyl As Boolean, _
                                              ByVal blnKeysRemote As Boolean, _
                                              ByVal blnKeysTrunk As Boolean, _
                                              ByVal blnKeysIgnition As Boolean, _
                                              ByVal strEngineCylinders As String, _
                                              ByVal strEngineSize As String, _
                                              ByVal blnEngineFuelGas As Boolean, _
                                              ByVal blnEngineFuelDiesel As Boolean, _
                                              ByVal blnEngineFuelFlex As Boolean, _
                                              ByVal blnEngineFuelNaturalGas As Boolean, _
                                              ByVal blnEngineFuelElectric As Boolean, _
                                              ByVal blnEngineFuelTurbo As Boolean, _
                                              ByVal blnSmog49 As Boolean, _
                                              ByVal blnSmog50 As Boolean, _
                                              ByVal blnSmogCA As Boolean, _
                                              ByVal blnTransmissionAuto As Boolean, _
                                              ByVal blnTransmission3Speed As Boolean, _
                                              ByVal blnTransmission4Speed As Boolean, _
                                              ByVal blnTransmission5Speed As Boolean, _
                                              ByVal blnTransmission6Speed As Boolean, _
                                              ByVal blnTransmissionAWD As Boolean, _
                                              ByVal blnTransmission4WD As Boolean, _
                                              ByVal blnPowerSteering As Boolean, _
                                              ByVal blnPowerWindow As Boolean, _
                                              ByVal blnPowerSeat As Boolean, _
                                              ByVal blnPowerSeatDual As Boolean, _
                                              ByVal blnPowerLocks As Boolean, _
                                              ByVal blnPowerMirror As Boolean, _
                                              ByVal blnPowerCruise As Boolean, _
                                              ByVal blnPowerTilt As Boolean, _
                                              ByVal blnPowerKeyLessEntry As Boolean, _
                                              ByVal blnRoofSun As Boolean, _
                                              ByVal blnRoofMoon As Boolean, _
                                              ByVal blnRoofTTop As Boolean, _
                                              ByVal blnRoofConvertible As Boolean, _
                                              ByVal blnRoofCarriage As Boolean, _
                                              ByVal blnRoofPower As Boolean, _
                                              ByVal blnRoofRack As Boolean, _
                                              ByVal blnSoundAMFM As Boolean, _
                                              ByVal blnSoundCassette As Boolean, _
                                              ByVal blnSoundCD As Boolean, _
                                              ByVal blnSoundCDChanger As Boolean, _
                                              ByVal blnSoundPremium As Boolean, _
                                              ByVal blnSoundMP3Player As Boolean, _
                                              ByVal blnOtherAirConditioning As Boolean, _
                                              ByVal blnOtherAirConditioningRear As Boolean, _
                                              ByVal blnOtherHeatRear As Boolean, _
                                              ByVal blnOtherDefoggerRear As Boolean, _
                                              ByVal blnOtherAirbagFront As Boolean, _
                                              ByVal blnOtherAirbagSide As Boolean, _
                                              ByVal blnOtherSpareTire As Boolean, _
                                              ByVal blnOtherABS As Boolean, _
                                              ByVal blnOtherTowPackage As Boolean, _
                                              ByVal intRemarketedVehicleStatusID As Integer, _
                                              ByVal intYear As Integer) As Integer

        ' The keys are spelled with the '@' prefix of the procedure's parameter names.
        ' Hashtable.Add throws ArgumentException on a repeated key, so each name can appear only
        ' once in the table.
        Dim ht As New Hashtable
        With ht
            .Add("@VehicleID", intVehicleID)
            .Add("@LocationID", intLocationID)
            .Add("@Inspector", strInspector)
            ' The entry date goes through with whatever time part the caller's Date carries.
            .Add("@EntryDate", dteEntryDate)
            .Add("@BodyStyle", strBodyStyle)
            .Add("@ExteriorColor", strExteriorColor)
            .Add("@InteriorColor", strInteriorColor)
            .Add("@AgencyID", intAgencyID)
            .Add("@LicenseNumber", strLicenseNumber)
            ' A zero reading counts as unknown. For example, intOdometer = 0 sends DBNull while
            ' 45000 sends 45000, and a negative value is sent as it stands. IIf evaluates both
            ' arms and returns Object, which lets DBNull and an Integer share one expression.
            .Add("@Odometer", IIf(intOdometer = 0, System.DBNull.Value, intOdometer))
            .Add("@OdometerKilometers", blnOdometerKilometers)
            .Add("@OdometerDigital", blnOdometerDigital)
            .Add("@OdometerManual", blnOdometerManual)
            .Add("@OdometerInoperable", blnOdometerInoperable)
            .Add("@OdometerRepaired", blnOdometerRepaired)
            .Add("@OdometerReplaced", blnOdometerReplaced)
            ' Free-text notes are sent as given, so they may be Nothing or empty while the
            ' odometer flags above are set.
            .Add("@OdometerNotes", strOdometerNotes)
            .Add("@InteriorLeather", blnInteriorLeather)
            .Add("@InteriorCloth", blnInteriorCloth)
            .Add("@InteriorVinyl", blnInteriorVinyl)
            .Add("@KeysRemote", blnKeysRemote)
            .Add("@KeysTrunk", blnKeysTrunk)
            .Add("@KeysIgnition", blnKeysIgnition)
            .Add("@EngineCylinders", strEngineCylinders)
            .Add("@EngineSize", strEngineSize)
            .Add("@EngineFuelGas", blnEngineFuelGas)
            .Add("@EngineFuelDiesel", blnEngineFuelDiesel)
            .Add("@EngineFuelFlex", blnEngineFuelFlex)
            .Add("@EngineFuelNaturalGas", blnEngineFuelNaturalGas)
            .Add("@EngineFuelElectric", blnEngineFuelElectric)
            .Add("@EngineFuelTurbo", blnEngineFuelTurbo)
            .Add("@Smog49", blnSmog49)
            .Add("@Smog50", blnSmog50)
            .Add("@SmogCA", blnSmogCA)
            .Add("@TransmissionAuto", blnTransmissionAuto)
            .Add("@Transmission3Speed", blnTransmission3Speed)
            .Add("@Transmission4Speed", blnTransmission4Speed)
            .Add("@Transmission5Speed", blnTransmission5Speed)
            .Add("@Transmission6Speed", blnTransmission6Speed)
            .Add("@TransmissionAWD", blnTransmissionAWD)
            .Add("@Transmission4WD", blnTransmission4WD)
            .Add("@PowerSteering", blnPowerSteering)
            .Add("@PowerWindow", blnPowerWindow)
            .Add("@PowerSeat", blnPowerSeat)
            .Add("@PowerSeatDual", blnPowerSeatDual)
            .Add("@PowerLocks", blnPowerLocks)
            .Add("@PowerMirror", blnPowerMirror)
            .Add("@PowerCruise", blnPowerCruise)
            .Add("@PowerTilt", blnPowerTilt)
            .Add("@PowerKeyLessEntry", blnPowerKeyLessEntry)
            .Add("@RoofSun", blnRoofSun)
            .Add("@RoofMoon", blnRoofMoon)
            .Add("@RoofTTop", blnRoofTTop)
            .Add("@RoofConvertible", blnRoofConvertible)
            .Add("@RoofCarriage", blnRoofCarriage)
            .Add("@RoofPower", blnRoofPower)
            .Add("@RoofRack", blnRoofRack)
            .Add("@SoundAMFM", blnSoundAMFM)
            .Add("@SoundCassette", blnSoundCassette)
            .Add("@SoundCD", blnSoundCD)
            .Add("@SoundCDChanger", blnSoundCDChanger)
            .Add("@SoundPremium", blnSoundPremium)
            .Add("@SoundMP3Player", blnSoundMP3Player)
            .Add("@OtherAirConditioning", blnOtherAirConditioning)
            .Add("@OtherAirConditioningRear", blnOtherAirConditioningRear)
            .Add("@OtherHeatRear", blnOtherHeatRear)
            .Add("@OtherDefoggerRear", blnOtherDefoggerRear)
            .Add("@OtherAirbagFront", blnOtherAirbagFront)
            .Add("@OtherAirbagSide", blnOtherAirbagSide)
            .Add("@OtherSpareTire", blnOtherSpareTire)
            .Add("@OtherABS", blnOtherABS)
            .Add("@OtherTowPackage", blnOtherTowPackage)
            ' The status ID has no zero check, unlike the odometer, so 0 is written as 0 and not
            ' as DBNull.
            .Add("@RemarketedVehicleStatusID", intRemarketedVehicleStatusID)
            .Add("@Year", intYear)
        End With

        ' The '@RETURN_VALUE' item is an Object converted to Integer implicitly at run time. A
        ' value that cannot convert, such as DBNull, raises InvalidCastException here rather than
        ' in the procedure.
        Return SqlData.RunSql(APP_RALDERIA, "spRemarketedVehicleDetailInsert", ht, CommandType.StoredProcedure).Item("@RETURN_VALUE")


    End Function

    ''' <summary>
    ''' Full overload for one damaged component line: it sends part, labor, paint and physical-part
    ''' amounts on top of the fields of the shorter overload further down. Both go to the same
    ''' procedure. Visual Basic picks this one for a call with fourteen arguments and the other for
    ''' a call with nine.
    ''' </summary>
    Shared Function InsertRemarketedVehicleComponentDetail( _
                                                          ByVal intRemarketedVehicleDetailID As Integer, _
                                                          ByVal intRemarketedVehicleComponentID As Integer, _
                                                          ByVal strDamage As String, _
                                                          ByVal strOperation As String, _
                                                          ByVal sngHours As Single, _
                                                          ByVal sngCost As Single, _
                                                          ByVal blnCharge As Boolean, _
                                                          ByVal sngPartCost As Single, _
                                                          ByVal sngPartLabor As Single, _
                                                          ByVal sngPaintLabor As Single, _
                                                          ByVal sngPaintCost As Single, _
                                                          ByVal blnPrevRepair As Boolean, _
                                                          ByVal intRemarketedVehicleRateID As Integer, _
                                                          ByVal sngPhysicalPartCost As Single) As Integer

        Dim ht As New Hashtable
        With ht
            ' Links the line to its parent detail record. RemarkedVehicleComponentDetail.Fetch
            ' reads lines back by this same detail ID.
            .Add("@RemarketedVehicleDetailID", intRemarketedVehicleDetailID)
            .Add("@RemarketedVehicleComponentID", intRemarketedVehicleComponentID)
            .Add("@Damage", strDamage)
            .Add("@Operation", strOperation)
            ' Single amounts are passed without rounding or range checks, so negative or
            ' fractional values reach the procedure as given, within Single precision.
            .Add("@Hours", sngHours)
            .Add("@Cost", sngCost)
            .Add("@Charge", blnCharge)
            .Add("@PartCost", sngPartCost)
            .Add("@PartLabor", sngPartLabor)
            .Add("@PaintLabor", sngPaintLabor)
            .Add("@PaintCost", sngPaintCost)
            .Add("@PrevRepair", blnPrevRepair)
            ' A rate ID of zero or below means no rate: 0 or -1 sends DBNull, while 12 sends 12.
            ' Unlike the odometer test, negative values are also mapped to DBNull here.
            .Add("@RemarketedVehicleRateID", IIf(intRemarketedVehicleRateID > 0, intRemarketedVehicleRateID, DBNull.Value))
            .Add("@PhysicalPartCost", sngPhysicalPartCost)
        End With

        ' Returns the procedure's @RETURN_VALUE, converted to Integer the same way as in the
        ' detail insert.
        Return SqlData.RunSql(APP_RALDERIA, "spRemarketedVehicleComponentDetailInsert", ht, CommandType.StoredProcedure).Item("@RETURN_VALUE")

    End Function

    ''' <summary>
    ''' Marks detail records inactive by vehicle ID, not by detail ID, so a caller cannot single out
    ''' one inspection through this method. Which rows change is up to the procedure.
    ''' </summary>
    Shared Function UpdateRemarketedVehicleDetailMakeInactiveByVehicleID(ByVal intVehicleID As Integer) As Integer
        Dim ht As New Hashtable
        With ht
            .Add("@VehicleID", intVehicleID)
        End With

        Return SqlData.RunSql(APP_RALDERIA, "spRemarketedVehicleDetailMakeInactiveByVehicleID", ht, CommandType.StoredProcedure).Item("@RETURN_VALUE")
    End Function

    Shared Function FetchLocationIDByLocationCode(ByVal strLocationCode As String) As Integer

        Dim ht As New Hashtable
        With ht
            .Add("@MelsabexLocationCode", strLocationCode)
        End With

        ' Assigning to the function name instead of using Return has the same effect: the
        ' converted value is returned when End Function is reached.
        FetchLocationIDByLocationCode = SqlData.RunSql(APP_RALDERIA, "spLocationFetchIDByLocationCode", ht, CommandType.StoredProcedure).Item("@RETURN_VALUE")

    End Function

    Shared Function FetchAgencyIDByAgencyName(ByVal strAgency As String) As Integer

        Dim ht As New Hashtable
        With ht
            .Add("@AgencyName", strAgency)
        End With

        Return SqlData.RunSql(APP_RALDERIA, "spAgencyFetchIDByName", ht, CommandType.StoredProcedure).Item("@RETURN_VALUE")


    End Function

    Shared Function InsertRemarketedVehicleComponentDetail( _
                                                      ByVal intRemarketedVehicleDetailID As Integer, _
                                                      ByVal intRemarketedVehicleComponentID As Integer, _
                                                      ByVal strDamage As String, _
                                                      ByVal strOperation As String, _
                                                      ByVal sngHours As Single, _
                                                      ByVal sngCost As Single, _
                                                      ByVal blnCharge As Boolean, _
                                                      ByVal blnPrevRepair As Boolean, _
                                                      ByVal intRateID As Integer) As Integer

        Dim ht As New Hashtable
        With ht
            .Add("@RemarketedVehicleDetailID", intRemarketedVehicleDetailID)
            .Add("@RemarketedVehicleComponentID", intRemarketedVehicleComponentID)
            .Add("@Damage", strDamage)
            .Add("@Operation", strOperation)
            .Add("@Hours", sngHours)
            .Add("@Cost", sngCost)
            .Add("@Charge", blnCharge)
            .Add("@PrevRepair", blnPrevRepair)
            ' Same rule as the full overload: intRateID = 0 sends DBNull, and 5 sends 5.
            .Add("@RemarketedVehicleRateID", IIf(intRateID > 0, intRateID, DBNull.Value))
        End With

        Return SqlData.RunSql(APP_RALDERIA, "spRemarketedVehicleComponentDetailInsert", ht, CommandType.StoredProcedure).Item("@RETURN_VALUE")

    End Function

    ''' <summary>
    ''' Updates one component line, identified by its own component detail ID. It sends the same
    ''' amounts as the full insert, but no rate ID, parent detail ID or component ID, so none of
    ''' those can be changed through this method.
    ''' </summary>
    Shared Function UpdateRemarketedVehicleComponentDetail(ByVal intRemarketedVehicleComponentDetailID As Integer _
                                                            , ByVal strDamage As String _
                                                            , ByVal strOperation As String _
                                                            , ByVal sngHours As Single _
                                                            , ByVal sngCost As Single _
                                                            , ByVal blnCharge As Boolean _
                                                            , ByVal sngPartCost As Single _
                                                            , ByVal sngPartLabor As Single _
                                                            , ByVal sngPaintLabor As Single _
                                                            , ByVal sngPaintCost As Single _
                                                            , ByVal blnPrevRepair As Boolean,
                                                            ByVal sngPhysicalPartCost As Single) As Integer

        Dim ht As New Hashtable
        With ht
            ' This is the line's own ID, not the parent @RemarketedVehicleDetailID used by the
            ' inserts.
            .Add("@RemarketedVehicleComponentDetailID", intRemarketedVehicleComponentDetailID)
            .Add("@Damage", strDamage)
            .Add("@Operation", strOperation)
            .Add("@Hours", sngHours)
            .Add("@Cost", sngCost)
            .Add("@Charge", blnCharge)
            .Add("@PartCost", sngPartCost)
            .Add("@PartLabor", sngPartLabor)
            .Add("@PaintLabor", sngPaintLabor)
            .Add("@PaintCost", sngPaintCost)
            .Add("@PrevRepair", blnPrevRepair)
            .Add("@PhysicalPartCost", sngPhysicalPartCost)
        End With

        ' Returns @RETURN_VALUE converted to Integer, as the insert methods do.
        Return SqlData.RunSql(APP_RALDERIA, "spRemarketedVehicleComponentDetailUpdate", ht, CommandType.StoredProcedure).Item("@RETURN_VALUE")

    End Function

    Shared Function UpdateRemarketedVehicleResetEDI(ByVal intVehicleID As Integer) As Integer

        Dim ht As New Hashtable
        With ht
            .Add("@VehicleID", intVehicleID)
        End With

        ' The procedure name is schema-qualified, so SqlData is given
        ' 'remarketing.spVehicleResetEDI' as a single command text.
        Return SqlData.RunSql(APP_EDIFVSCMS2005, "remarketing.spVehicleResetEDI", ht, CommandType.StoredProcedure).Item("@RETURN_VALUE")

    End Function

    ''' <summary>
    ''' Declared without As, so the function returns Object. The caller gets whatever GetData
    ''' produces for the requested ResultSetType, which defaults to SqlDataReader. This variant
    ''' filters rejects by location code, and the next one filters by location ID.
    ''' </summary>
    Shared Function FetchRejects(ByVal strLocationCode As String, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader)

        Dim ht As New Hashtable
        With ht
            .Add("@LocationCode", strLocationCode)
        End With

        Return SqlData.GetData(APP_EDIFVSCMS2005, "remarketing.spVehicleFetchRejects", ht, ResultSetType, CommandType.StoredProcedure)

    End Function

    ''' <summary>
    ''' Takes the location ID as a String and sends it unchanged, so the caller must format a
    ''' numeric ID as text before calling.
    ''' </summary>
    Shared Function FetchRejectsByLocationID(ByVal strLocationID As String, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader)

        Dim ht As New Hashtable
        With ht
            .Add("@LocationID", strLocationID)
        End With

        Return SqlData.GetData(APP_EDIFVSCMS2005, "remarketing.spVehicleFetchRejectsByLocationID", ht, ResultSetType, CommandType.StoredProcedure)

    End Function

    Shared Function UpdateRemarketedVehicleSetIgnoreFlag(ByVal intVehicleID As Integer) As Integer

        Dim ht As New Hashtable
        With ht
            .Add("@VehicleID", intVehicleID)
        End With

        Return SqlData.RunSql(APP_EDIFVSCMS2005, "spVehicleUpdateEDIIgnoreFlag", ht, CommandType.StoredProcedure).Item("@RETURN_VALUE")

    End Function

    ''' <summary>
    ''' Fetches the rates that apply to a location on a lookup date. It is declared As Object, so
    ''' callers cast the result to the type that matches the ResultSetType they passed.
    ''' </summary>
    Shared Function RateFetch(ByVal intLocationID As Integer, _
                              ByVal dteLookupDate As Date, _
                              Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim ht As New Hashtable
        With ht
            .Add("@LocationID", IIf(IsNothing(intLocationID), 0, intLocationID))
            ' The lookup date keeps any time part the caller's Date carries.
            .Add("@LookupDate", dteLookupDate)
        End With

        ' This call uses the RALDERIA key, not the EDI key, and returns a result set from GetData
        ' rather than a return value.
        Return SqlData.GetData(APP_RALDERIA, "spRemarketedVehicleRateFetchByLocationAndDate", ht, ResultSetType, CommandType.StoredProcedure)

    End Function

End Class
