Imports Melsabex.Data
Imports System.Data.SqlClient

''' <summary>
''' Reads and updates the inspection detail record of a remarketed vehicle and supplies the colour
''' lookup list.
''' </summary>
Public Class RemarketedVehicleDetail
    ''' <summary>
    ''' Passed as the first argument to each SqlData call in this class, so all three procedures go
    ''' through the same named setting, and changing it moves every call at once.
    ''' </summary>
    Const APP_RALDERIA As String = "RALDERIA"

    ''' <summary>
    ''' Nothing is passed in place of a parameter table because this procedure is called without
    ''' parameters. The default SqlDataReader keeps its connection in use until the caller closes
    ''' it.
    ''' </summary>
    Shared Function FetchColors(Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        ' The procedure name carries the Remarketing schema while the other two names are
        ' unqualified; SQL Server resolves unqualified names through the connecting user's default
        ' schema. The result is typed Object, so the caller must cast it to whatever the
        ' ResultSetType it passed produces.
        Return SqlData.GetData(APP_RALDERIA, "Remarketing.spColorFetch", Nothing, ResultSetType, CommandType.StoredProcedure)
    End Function

    ''' <summary>
    ''' Keyed on the vehicle ID, not on the detail ID that RemarketedVehicleDetailUpdate takes.
    ''' </summary>
    Shared Function Fetch(ByVal intVehicleID As Integer, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        ' A Hashtable keeps no insertion order, so each key must be the procedure's exact
        ' parameter name, including the @ prefix, rather than relying on position.
        Dim ht As New Hashtable()

        With ht
            ' The ID goes through unchanged. Unlike the odometer in the update, a 0 here is not
            ' turned into NULL and reaches the procedure as a real ID.
            .Add("@VehicleID", intVehicleID)
        End With

        ' As with FetchColors, leaving ResultSetType at its default returns a reader that the
        ' caller must close to release the connection.
        Return SqlData.GetData(APP_RALDERIA, "spRemarketedVehicleDetailFetchByVehicleID", ht, ResultSetType, CommandType.StoredProcedure)

    End Function

    ''' <summary>
    ''' Every field of the detail record is a required positional argument, so a caller must supply
    ''' current values even for fields it did not change. Many Booleans sit next to each other, so
    ''' two swapped arguments still compile and silently write the wrong flags. The argument order
    ''' here must match the callers, and the hashtable keys below must match the procedure.
    ''' </summary>
    Shared Function RemarketedVehicleDetailUpdate( _
                 ByVal intRemarketedVehicleDetailID As Integer, _
                 ByVal intLocationID As Integer, _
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

        ' Hashtable.Add throws ArgumentException on a duplicate key, so a new field added under a
        ' name already in the table fails at run time instead of overwriting.
        Dim ht As New Hashtable

        With ht
            ' Chooses the row to update. It is the detail ID, not the vehicle ID that Fetch uses,
            ' so a caller holding only a vehicle ID must first read the detail row to get it.
            .Add("@RemarketedVehicleDetailID", intRemarketedVehicleDetailID)
            .Add("@LocationID", intLocationID)
            ' A Date cannot be Nothing, and no NULL mapping is applied here. An unset date reaches
            ' SqlData as the Date default rather than as DBNull.
            .Add("@EntryDate", dteEntryDate)
            ' The strings go in exactly as given, with no trimming and no mapping of Nothing or ""
            ' to DBNull here. What the procedure receives for those depends on SqlData.
            .Add("@BodyStyle", strBodyStyle)
            .Add("@ExteriorColor", strExteriorColor)
            .Add("@InteriorColor", strInteriorColor)
            .Add("@AgencyID", intAgencyID)
            .Add("@LicenseNumber", strLicenseNumber)
            ' Zero becomes NULL exactly as on insert, so a caller's 0 reaches the procedure as
            ' NULL and not as a reading.
            .Add("@Odometer", IIf(intOdometer = 0, System.DBNull.Value, intOdometer))
            ' IIf above evaluates both branches and returns Object, so @Odometer holds either
            ' DBNull.Value or a boxed Integer. For example, 45210 passes as 45210, and a negative
            ' value also passes through unchanged because only 0 is tested.
            .Add("@OdometerKilometers", blnOdometerKilometers)
            .Add("@OdometerDigital", blnOdometerDigital)
            .Add("@OdometerManual", blnOdometerManual)
            .Add("@OdometerInoperable", blnOdometerInoperable)
            .Add("@OdometerRepaired", blnOdometerRepaired)
            .Add("@OdometerReplaced", blnOdometerReplaced)
            .Add("@OdometerNotes", strOdometerNotes)
            ' Interior, key, fuel and similar groups are separate Booleans. Nothing here stops a
            ' caller from setting Leather and Cloth both True, so any one-per-group rule must be
            ' kept by the callers or by the procedure.
            .Add("@InteriorLeather", blnInteriorLeather)
            .Add("@InteriorCloth", blnInteriorCloth)
            .Add("@InteriorVinyl", blnInteriorVinyl)
            .Add("@KeysRemote", blnKeysRemote)
            .Add("@KeysTrunk", blnKeysTrunk)
            .Add("@KeysIgnition", blnKeysIgnition)
            ' Cylinders and engine size are text, not numbers, and nothing here validates their
            ' format.
            .Add("@EngineCylinders", strEngineCylinders)
            .Add("@EngineSize", strEngineSize)
            .Add("@EngineFuelGas", blnEngineFuelGas)
            .Add("@EngineFuelDiesel", blnEngineFuelDiesel)
            .Add("@EngineFuelFlex", blnEngineFuelFlex)
            .Add("@EngineFuelNaturalGas", blnEngineFuelNaturalGas)
            .Add("@EngineFuelElectric", blnEngineFuelElectric)
            .Add("@EngineFuelTurbo", blnEngineFuelTurbo)
            ' The three smog flags are independent values, so a vehicle can be flagged for more
            ' than one at a time.
            .Add("@Smog49", blnSmog49)
            .Add("@Smog50", blnSmog50)
            .Add("@SmogCA", blnSmogCA)
            ' TransmissionAuto and the speed counts are separate flags, so Auto together with
            ' 5Speed both True is passed along as is.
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
            ' The roof options are independent Booleans, so Sun, Moon and Convertible can all be
            ' True together.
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
            ' Neither the status ID nor the year gets the zero-to-NULL treatment used for the
            ' odometer. A year of 0 is sent as 0, and any range check is left to the procedure.
            .Add("@RemarketedVehicleStatusID", intRemarketedVehicleStatusID)
            .Add("@Year", intYear)
        End With


        ' Returns @RETURN_VALUE implicitly converted to Integer. Its meaning, including any
        ' success or row-count signal, is set by spRemarketedVehicleDetailUpdate.
        Return SqlData.RunSql(APP_RALDERIA, "spRemarketedVehicleDetailUpdate", ht, CommandType.StoredProcedure).Item("@RETURN_VALUE")


    End Function


End Class
