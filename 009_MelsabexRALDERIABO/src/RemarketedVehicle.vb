' Records remarketed-vehicle inspections: one detail row of condition flags per vehicle plus
' component rows, along with status history and bulk flag updates for sets of vehicles. The shared
' insert resolves a VIN and an agency name to IDs, deactivates any earlier detail for that
' vehicle, confirms a rate exists for the location and arrival date, and then writes the detail
' and its components inside one TxScope. The instance insert and update take IDs directly, write
' the detail, pass the component DataSet to SaveComponents, and add a status history row when the
' status changed. Every write path reads components from table 0 of the DataSet and skips rows
' whose damage, operation, hours and cost are all empty or zero. All database work goes through
' the DA classes, and the class keeps no state between calls.
Imports Melsabex.RALDERIA.Da.Cs
Imports Melsabex.Transactions
Imports System.Transactions

''' <summary>
''' Has no fields, so the instance methods keep nothing between calls and any new instance can be
''' used; InsertRemarketedVehicle needs no instance because it is Shared.
''' </summary>
Public Class RemarketedVehicle


        ''' <summary>
        ''' Returns the ID of the newly inserted detail row. The steps run in a fixed order: vehicle
        ''' lookup or creation, agency lookup, deactivation of earlier details, status choice, rate
        ''' check, and only then the transactional writes. A bad VIN or unknown agency throws before
        ''' any detail is touched, but a missing rate is found only after earlier details were
        ''' deactivated. dstComponents must hold component rows in table 0 and, at index 1, a table
        ''' with at least one row, or the status check throws.
        ''' </summary>
        Public Shared Function InsertRemarketedVehicle(ByVal strVIN As String, ByVal intLocationID As Integer, ByVal strInspector As String, ByVal dteArrivalDate As Date, ByVal strBodyStyle As String, ByVal strExteriorColor As String, ByVal strInteriorColor As String, ByVal strAgency As String, _
            ByVal strLicenseNumber As String, ByVal intOdometer As Integer, ByVal blnOdometerKilometers As Boolean, _
            ByVal blnOdometerDigital As Boolean, ByVal blnOdometerManual As Boolean, ByVal blnOdometerInoperable As Boolean, _
            ByVal blnOdometerRepaired As Boolean, ByVal blnOdometerReplaced As Boolean, ByVal strOdometerNotes As String, _
            ByVal blnInteriorLeather As Boolean, ByVal blnInteriorCloth As Boolean, ByVal blnInteriorVinyl As Boolean, _
            ByVal blnKeysRemote As Boolean, ByVal blnKeysTrunk As Boolean, ByVal blnKeysIgnition As Boolean, _
            ByVal strEngineCylinders As String, ByVal strEngineSize As String, ByVal blnEngineFuelGas As Boolean, _
            ByVal blnEngineFuelDiesel As Boolean, ByVal blnEngineFuelFlex As Boolean, ByVal blnEngineFuelNaturalGas As Boolean, _
            ByVal blnEngineFuelElectric As Boolean, ByVal blnEngineFuelTurbo As Boolean, ByVal blnSmog49 As Boolean, _
            ByVal blnSmog50 As Boolean, ByVal blnSmogCA As Boolean, ByVal blnTransmissionAuto As Boolean, _
            ByVal blnTransmission3Speed As Boolean, ByVal blnTransmission4Speed As Boolean, _
            ByVal blnTransmission5Speed As Boolean, ByVal blnTransmission6Speed As Boolean, _
            ByVal blnTransmissionAWD As Boolean, ByVal blnTransmission4WD As Boolean, ByVal blnPowerSteering As Boolean, _
            ByVal blnPowerWindow As Boolean, ByVal blnPowerSeat As Boolean, ByVal blnPowerSeatDual As Boolean, _
            ByVal blnPowerLocks As Boolean, ByVal blnPowerMirror As Boolean, ByVal blnPowerCruise As Boolean, _
            ByVal blnPowerTilt As Boolean, ByVal blnPowerKeyLessEntry As Boolean, _
            ByVal blnRoofSun As Boolean, ByVal blnRoofMoon As Boolean, ByVal blnRoofTTop As Boolean, _
            ByVal blnRoofConvertible As Boolean, ByVal blnRoofCarriage As Boolean, ByVal blnRoofPower As Boolean, ByVal blnRoofRack As Boolean, _
            ByVal blnSoundAMFM As Boolean, _
            ByVal blnSoundCassette As Boolean, ByVal blnSoundCD As Boolean, ByVal blnSoundCDChanger As Boolean, _
            ByVal blnSoundPremium As Boolean, ByVal blnSoundMP3Player As Boolean, ByVal blnOtherAirConditioning As Boolean, _
            ByVal blnOtherAirConditioningRear As Boolean, ByVal blnOtherHeatRear As Boolean, _
            ByVal blnOtherDefoggerRear As Boolean, ByVal blnOtherAirbagFront As Boolean, _
            ByVal blnOtherAirbagSide As Boolean, ByVal blnOtherSpareTire As Boolean, ByVal blnOtherABS As Boolean, ByVal blnOtherTowPackage As Boolean, ByVal intYear As Integer, ByVal dstComponents As DataSet) As Integer


            Dim intVehicleID As Integer
            Dim intRemarketedVehicleDetailID As Integer
            Dim intAgencyID As Integer = 0
            Dim decMetalRate As Decimal
            Dim intRemarketedVehicleRateID As Integer
            Dim DR As DataRow
            Dim dtrVehicleID As SqlClient.SqlDataReader
            Dim dtrRate As SqlClient.SqlDataReader
            ' Used only when the VIN has no vehicle row yet.
            Dim objVehicle As New Vehicle
            Dim blnProceed As Boolean
            Dim intVehicleDetailStatusID As Integer

            ' The reader is opened with DataReaderCloseConnection, so its connection stays open
            ' until the reader is closed below; when the VIN already exists, the first row's
            ' fdVehicleID is used.
            dtrVehicleID = DA.Vehicle.Fetch(strVIN, DA.ResultSetType.DataReaderCloseConnection)
            If dtrVehicleID.Read Then
                intVehicleID = dtrVehicleID("fdVehicleID")
            Else
                ' When no vehicle matches the VIN, one is created through Vehicle.Insert with the
                ' VIN and fixed values for its other arguments. A result of zero or less is a
                ' failure code: the two known DA.ErrorCode values each get their own message, and
                ' any other non-positive value gets a generic one.
                intVehicleID = objVehicle.Insert(strVIN, 0, True, True, "", 0, "", "", "", "", "", "", 0, 0, "", "", "", Date.MinValue, 0, 0)
                If intVehicleID <= 0 Then
                    If intVehicleID = DA.ErrorCode.VINInvalid Then
                        Throw New Exception("Unable to insert VIN:  VIN Invalid")
                    ElseIf intVehicleID = DA.ErrorCode.VINModelInvalid Then
                        Throw New Exception("Unable to insert VIN:  VIN Model Invalid")
                    Else
                        Throw New Exception("Unable to insert VIN.")
                    End If
                End If
            End If
            ' Reached on both paths, because a reader whose Read returned False is still open;
            ' closing it also releases its connection.
            If Not dtrVehicleID.IsClosed Then
                dtrVehicleID.Close()
            End If

            ' Looks the agency up by name. Only a negative result counts as not found, so zero is
            ' accepted and passed on as the agency ID.
            intAgencyID = DA.RemarketedVehicle.FetchAgencyIDByAgencyName(strAgency)
            If intAgencyID < 0 Then
                Throw New Exception("Unable to find Agency ID for Agency: " & strAgency)
            End If

            'Only one remarketing detail is now allowed per vehicle - from now on we have to update (reset occurrences to zero) the previous occurrence if it exists
            DA.RemarketedVehicle.UpdateRemarketedVehicleDetailMakeInactiveByVehicleID(intVehicleID)
            'If components are empty just set the remarketed vehicle status to complete
            'Because if no components then no components or total rows exist 
            If dstComponents.Tables(1).Rows(0)(0) = 0 Then
                ' The first cell of the first row of table 1 is compared with zero, and the chosen
                ' status ID is later passed to InsertRemarketedVehicleDetail as the new detail's
                ' status.
                intVehicleDetailStatusID = 2
            Else
                intVehicleDetailStatusID = 1
            End If

            'Get Metal Rate
            dtrRate = DA.RemarketedVehicle.RateFetch(intLocationID, dteArrivalDate, DA.ResultSetType.DataReaderCloseConnection)
            ' A rate row must exist for this location and arrival date. With no row, the method
            ' throws with both values in the message, before the transaction scope is opened.
            If dtrRate.Read Then
                decMetalRate = CSng(dtrRate("fdMetalRate"))
                intRemarketedVehicleRateID = dtrRate("fdRemarketedVehicleRateID")
            Else
                Throw New Exception("Metal Rate value not found: LocationID = " & intLocationID & " ; Date = " & dteArrivalDate.ToString)
            End If
            ' Closing here releases the rate reader's connection before the transactional writes
            ' start.
            If Not dtrRate.IsClosed Then
                dtrRate.Close()
            End If

            ' The detail insert and every component insert share this scope; the lookups and the
            ' deactivation above run before it is created.
            Using objTransactionScope As New TxScope(TransactionScopeOption.Required)
                'Update Vehicle Detail
                intRemarketedVehicleDetailID = DA.RemarketedVehicle.InsertRemarketedVehicleDetail(intVehicleID, intLocationID, strInspector, dteArrivalDate, strBodyStyle, strExteriorColor, strInteriorColor, intAgencyID, strLicenseNumber, intOdometer, blnOdometerKilometers, blnOdometerDigital, blnOdometerManual, blnOdometerInoperable, blnOdometerRepaired, blnOdometerReplaced, strOdometerNotes, blnInteriorLeather, blnInteriorCloth, blnInteriorVinyl, blnKeysRemote, blnKeysTrunk, blnKeysIgnition, _
                                strEngineCylinders, strEngineSize, blnEngineFuelGas, blnEngineFuelDiesel, blnEngineFuelFlex, blnEngineFuelNaturalGas, blnEngineFuelElectric, blnEngineFuelTurbo, _
                                blnSmog49, blnSmog50, blnSmogCA, blnTransmissionAuto, _
                                blnTransmission3Speed, blnTransmission4Speed, blnTransmission5Speed, blnTransmission6Speed, blnTransmissionAWD, blnTransmission4WD, _
                                blnPowerSteering, blnPowerWindow, blnPowerSeat, blnPowerSeatDual, blnPowerLocks, blnPowerMirror, blnPowerCruise, blnPowerTilt, blnPowerKeyLessEntry, _
                                blnRoofSun, blnRoofMoon, blnRoofTTop, blnRoofConvertible, blnRoofCarriage, blnRoofPower, blnRoofRack, _
                                blnSoundAMFM, blnSoundCassette, blnSoundCD, blnSoundCDChanger, _
                                blnSoundPremium, blnSoundMP3Player, _
                                blnOtherAirConditioning, blnOtherAirConditioningRear, blnOtherHeatRear, _
                                blnOtherDefoggerRear, blnOtherAirbagFront, blnOtherAirbagSide, blnOtherSpareTire, blnOtherABS, blnOtherTowPackage, intVehicleDetailStatusID, intYear)


                'Update Components
                For Each DR In dstComponents.Tables(0).Rows
                    ' Reset for each row so that a skip decision never carries over to the next
                    ' row.
                    blnProceed = True

                    'The checks below prevent any empty/0 compnnets from being added
                    'Will eventually be replaced by the front end
                    If IIf(DR("fdDamage") Is System.DBNull.Value, "", DR("fdDamage")) = "" And
                        IIf(DR("fdOperation") Is System.DBNull.Value, "", DR("fdOperation")) = "" And
                        IIf(DR("fdHours") Is System.DBNull.Value, 0, DR("fdHours")) = 0 And
                        IIf(DR("fdCost") Is System.DBNull.Value, 0, DR("fdCost")) = 0 Then

                        ' Example: a row with fdDamage DBNull, fdOperation empty, fdHours 0 and
                        ' fdCost DBNull is skipped, while the same row with fdCost 150 is
                        ' inserted. Only these four columns decide, so a row with just fdCharge or
                        ' fdPartCost filled in is still skipped. IIf and And evaluate every
                        ' operand, so all four columns must exist in the table.
                        blnProceed = False

                    End If

                    If blnProceed Then
                        ' Each kept row is linked to the detail just inserted. This path reads the
                        ' component from fdComponentID and the rate from the row's own
                        ' fdRemarketedVehicleRateID, so table 0 must carry both columns. The other
                        ' column values, DBNull included, are passed through as they are.
                        DA.RemarketedVehicle.InsertRemarketedVehicleComponentDetail(intRemarketedVehicleDetailID, _
                                                                DR("fdComponentID"), _
                                                                DR("fdDamage"), _
                                                                DR("fdOperation"), _
                                                                DR("fdHours"), _
                                                                DR("fdCost"), _
                                                                DR("fdCharge"), _
                                                                DR("fdPartCost"), _
                                                                DR("fdPartLabor"), _
                                                                DR("fdPaintLabor"), _
                                                                DR("fdPaintCost"), _
                                                                DR("fdPrevRepair"), _
                                                                DR("fdRemarketedVehicleRateID"), _
                                                                DR("fdPhysicalPartCost"))
                    End If
                Next

                ' Not called if the detail insert or any component insert throws.
                objTransactionScope.Complete()

            End Using

            ' This is the detail ID from InsertRemarketedVehicleDetail, not the vehicle ID.
            Return intRemarketedVehicleDetailID

        End Function


        ''' <summary>
        ''' Rewrites an existing detail row and its components, and returns whatever
        ''' RemarketedVehicleDetailUpdate returns. intVehicleID, intUserID and intOldStatusID are
        ''' used only to decide on and write the status history row. The caller must supply the
        ''' status the detail had before this call, because it is not read from the database here.
        ''' </summary>
        Public Function UpdateRemarketedVehicle(ByVal intRemarketedVehicleDetailID As Integer, ByVal intLocationID As String, ByVal dteArrivalDate As Date, ByVal strBodyStyle As String, ByVal strExteriorColor As String, ByVal strInteriorColor As String, ByVal intAgencyID As Integer, ByVal strLicenseNumber As String, ByVal intOdometer As Integer, ByVal blnOdometerKilometers As Boolean, _
            ByVal blnOdometerDigital As Boolean, ByVal blnOdometerManual As Boolean, ByVal blnOdometerInoperable As Boolean, _
            ByVal blnOdometerRepaired As Boolean, ByVal blnOdometerReplaced As Boolean, ByVal strOdometerNotes As String, _
            ByVal blnInteriorLeather As Boolean, ByVal blnInteriorCloth As Boolean, ByVal blnInteriorVinyl As Boolean, _
            ByVal blnKeysRemote As Boolean, ByVal blnKeysTrunk As Boolean, ByVal blnKeysIgnition As Boolean, _
            ByVal strEngineCylinders As String, ByVal strEngineSize As String, ByVal blnEngineFuelGas As Boolean, _
            ByVal blnEngineFuelDiesel As Boolean, ByVal blnEngineFuelFlex As Boolean, ByVal blnEngineFuelNaturalGas As Boolean, _
            ByVal blnEngineFuelElectric As Boolean, ByVal blnEngineFuelTurbo As Boolean, ByVal blnSmog49 As Boolean, _
            ByVal blnSmog50 As Boolean, ByVal blnSmogCA As Boolean, ByVal blnTransmissionAuto As Boolean, _
            ByVal blnTransmission3Speed As Boolean, ByVal blnTransmission4Speed As Boolean, _
            ByVal blnTransmission5Speed As Boolean, ByVal blnTransmission6Speed As Boolean, _
            ByVal blnTransmissionAWD As Boolean, ByVal blnTransmission4WD As Boolean, ByVal blnPowerSteering As Boolean, _
            ByVal blnPowerWindow As Boolean, ByVal blnPowerSeat As Boolean, ByVal blnPowerSeatDual As Boolean, _
            ByVal blnPowerLocks As Boolean, ByVal blnPowerMirror As Boolean, ByVal blnPowerCruise As Boolean, _
            ByVal blnPowerTilt As Boolean, ByVal blnPowerKeyLessEntry As Boolean, _
            ByVal blnRoofSun As Boolean, ByVal blnRoofMoon As Boolean, ByVal blnRoofTTop As Boolean, _
            ByVal blnRoofConvertible As Boolean, ByVal blnRoofCarriage As Boolean, ByVal blnRoofPower As Boolean, ByVal blnRoofRack As Boolean, _
            ByVal blnSoundAMFM As Boolean, _
            ByVal blnSoundCassette As Boolean, ByVal blnSoundCD As Boolean, ByVal blnSoundCDChanger As Boolean, _
            ByVal blnSoundPremium As Boolean, ByVal blnSoundMP3Player As Boolean, ByVal blnOtherAirConditioning As Boolean, _
            ByVal blnOtherAirConditioningRear As Boolean, ByVal blnOtherHeatRear As Boolean, _
            ByVal blnOtherDefoggerRear As Boolean, ByVal blnOtherAirbagFront As Boolean, _
            ByVal blnOtherAirbagSide As Boolean, ByVal blnOtherSpareTire As Boolean, ByVal blnOtherABS As Boolean, ByVal blnOtherTowPackage As Boolean, ByVal intRemarketedVehicleStatusID As Integer, ByVal intyear As Integer, ByVal dstComponents As DataSet, intUserID As Integer, intVehicleID As Integer, intOldStatusID As Integer) As Integer

            Dim Result As Integer

            ' The detail update, the component saves and the history insert all run inside this
            ' scope.
            Using objTransactionScope As New TxScope(TransactionScopeOption.Required)


                'Update Vehicle Detail
                Result = DA.RemarketedVehicleDetail.RemarketedVehicleDetailUpdate(intRemarketedVehicleDetailID,
                                                                               intLocationID,
                                                                               dteArrivalDate, strBodyStyle,
                                                                               strExteriorColor,
                                                                               strInteriorColor, intAgencyID,
                                                                               strLicenseNumber, intOdometer,
                                                                               blnOdometerKilometers,
                                                                               blnOdometerDigital, blnOdometerManual,
                                                                               blnOdometerInoperable, blnOdometerRepaired,
                                                                               blnOdometerReplaced, strOdometerNotes,
                                                                               blnInteriorLeather, blnInteriorCloth,
                                                                               blnInteriorVinyl, blnKeysRemote,
                                                                               blnKeysTrunk, blnKeysIgnition,
                                                                               strEngineCylinders, strEngineSize,
                                                                               blnEngineFuelGas, blnEngineFuelDiesel,
                                                                               blnEngineFuelFlex, blnEngineFuelNaturalGas,
                                                                               blnEngineFuelElectric, blnEngineFuelTurbo,
                                                                               blnSmog49, blnSmog50, blnSmogCA,
                                                                               blnTransmissionAuto,
                                                                               blnTransmission3Speed,
                                                                               blnTransmission4Speed,
                                                                               blnTransmission5Speed,
                                                                               blnTransmission6Speed,
                                                                               blnTransmissionAWD, blnTransmission4WD,
                                                                               blnPowerSteering, blnPowerWindow,
                                                                               blnPowerSeat, blnPowerSeatDual,
                                                                               blnPowerLocks, blnPowerMirror,
                                                                               blnPowerCruise, blnPowerTilt,
                                                                               blnPowerKeyLessEntry,
                                                                               blnRoofSun, blnRoofMoon,
                                                                               blnRoofTTop, blnRoofConvertible,
                                                                               blnRoofCarriage, blnRoofPower, blnRoofRack,
                                                                               blnSoundAMFM,
                                                                               blnSoundCassette, blnSoundCD,
                                                                               blnSoundCDChanger, blnSoundPremium,
                                                                               blnSoundMP3Player, blnOtherAirConditioning,
                                                                               blnOtherAirConditioningRear,
                                                                               blnOtherHeatRear, blnOtherDefoggerRear,
                                                                               blnOtherAirbagFront, blnOtherAirbagSide,
                                                                               blnOtherSpareTire, blnOtherABS,
                                                                               blnOtherTowPackage,
                                                                               intRemarketedVehicleStatusID,
                                                                               intyear)


                'update components (existing components are updates like in Vehiclemake/model/year
                SaveComponents(dstComponents, intRemarketedVehicleDetailID)

                ' Example: old status 1 and new status 3 add one history row for the vehicle, with
                ' status 3 and the user. Equal values add nothing, so saving without a status
                ' change leaves history untouched.
                If intOldStatusID <> intRemarketedVehicleStatusID Then
                    DA.RemarketedVehicleStatus.HistoryInsert(intVehicleID, intRemarketedVehicleStatusID, intUserID)
                End If


                ' Not reached if the detail update, a component save or the history insert throws.
                objTransactionScope.Complete()

            End Using

            ' Result comes only from the detail update; the component and history calls do not
            ' change it.
            Return Result

        End Function


        ''' <summary>
        ''' Creates a detail row for a vehicle that already has an ID and returns the new detail ID.
        ''' Unlike the shared InsertRemarketedVehicle, it does no VIN or agency lookup, does not
        ''' deactivate earlier details, checks no rate, and takes the status from the caller.
        ''' Components go through SaveComponents, so a row with a positive
        ''' fdRemarketedVehicleComponentDetailID updates that existing component row instead of
        ''' being attached to the new detail.
        ''' </summary>
        Public Function InsertRemarketedVehicleWeb(ByVal intVehicleID As Integer, ByVal intLocationID As String, ByVal strInspector As String, ByVal dteArrivalDate As Date, ByVal strBodyStyle As String, ByVal strExteriorColor As String, ByVal strInteriorColor As String, ByVal intAgencyID As Integer, ByVal strLicenseNumber As String, ByVal intOdometer As Integer, ByVal blnOdometerKilometers As Boolean, _
                ByVal blnOdometerDigital As Boolean, ByVal blnOdometerManual As Boolean, ByVal blnOdometerInoperable As Boolean, _
                ByVal blnOdometerRepaired As Boolean, ByVal blnOdometerReplaced As Boolean, ByVal strOdometerNotes As String, _
                ByVal blnInteriorLeather As Boolean, ByVal blnInteriorCloth As Boolean, ByVal blnInteriorVinyl As Boolean, _
                ByVal blnKeysRemote As Boolean, ByVal blnKeysTrunk As Boolean, ByVal blnKeysIgnition As Boolean, _
                ByVal strEngineCylinders As String, ByVal strEngineSize As String, ByVal blnEngineFuelGas As Boolean, _
                ByVal blnEngineFuelDiesel As Boolean, ByVal blnEngineFuelFlex As Boolean, ByVal blnEngineFuelNaturalGas As Boolean, _
                ByVal blnEngineFuelElectric As Boolean, ByVal blnEngineFuelTurbo As Boolean, ByVal blnSmog49 As Boolean, _
                ByVal blnSmog50 As Boolean, ByVal blnSmogCA As Boolean, ByVal blnTransmissionAuto As Boolean, _
                ByVal blnTransmission3Speed As Boolean, ByVal blnTransmission4Speed As Boolean, _
                ByVal blnTransmission5Speed As Boolean, ByVal blnTransmission6Speed As Boolean, _
                ByVal blnTransmissionAWD As Boolean, ByVal blnTransmission4WD As Boolean, ByVal blnPowerSteering As Boolean, _
                ByVal blnPowerWindow As Boolean, ByVal blnPowerSeat As Boolean, ByVal blnPowerSeatDual As Boolean, _
                ByVal blnPowerLocks As Boolean, ByVal blnPowerMirror As Boolean, ByVal blnPowerCruise As Boolean, _
                ByVal blnPowerTilt As Boolean, ByVal blnPowerKeyLessEntry As Boolean, _
                ByVal blnRoofSun As Boolean, ByVal blnRoofMoon As Boolean, ByVal blnRoofTTop As Boolean, _
                ByVal blnRoofConvertible As Boolean, ByVal blnRoofCarriage As Boolean, ByVal blnRoofPower As Boolean, ByVal blnRoofRack As Boolean, _
                ByVal blnSoundAMFM As Boolean, _
                ByVal blnSoundCassette As Boolean, ByVal blnSoundCD As Boolean, ByVal blnSoundCDChanger As Boolean, _
                ByVal blnSoundPremium As Boolean, ByVal blnSoundMP3Player As Boolean, ByVal blnOtherAirConditioning As Boolean, _
                ByVal blnOtherAirConditioningRear As Boolean, ByVal blnOtherHeatRear As Boolean, _
                ByVal blnOtherDefoggerRear As Boolean, ByVal blnOtherAirbagFront As Boolean, _
                ByVal blnOtherAirbagSide As Boolean, ByVal blnOtherSpareTire As Boolean, ByVal blnOtherABS As Boolean, ByVal blnOtherTowPackage As Boolean, ByVal intRemarketedVehicleStatusID As Integer, ByVal intYear As Integer, ByVal dstComponents As DataSet, intUserID As Integer, intOldStatusID As Integer) As Integer

            Dim intRemarketedVehicleDetailID As Integer

            ' Complete is called only after the detail insert, the component saves and the history
            ' insert have all returned.
            Using objTransactionScope As New TxScope(TransactionScopeOption.Required)

                'Update Vehicle Detail
                intRemarketedVehicleDetailID = DA.RemarketedVehicle.InsertRemarketedVehicleDetail(intVehicleID,
                                                         intLocationID,
                                                         strInspector,
                                                         dteArrivalDate, strBodyStyle,
                                                         strExteriorColor,
                                                         strInteriorColor, intAgencyID,
                                                         strLicenseNumber, intOdometer,
                                                         blnOdometerKilometers,
                                                         blnOdometerDigital, blnOdometerManual,
                                                         blnOdometerInoperable, blnOdometerRepaired,
                                                         blnOdometerReplaced, strOdometerNotes,
                                                         blnInteriorLeather, blnInteriorCloth,
                                                         blnInteriorVinyl, blnKeysRemote,
                                                         blnKeysTrunk, blnKeysIgnition,
                                                         strEngineCylinders, strEngineSize,
                                                         blnEngineFuelGas, blnEngineFuelDiesel,
                                                         blnEngineFuelFlex, blnEngineFuelNaturalGas,
                                                         blnEngineFuelElectric, blnEngineFuelTurbo,
                                                         blnSmog49, blnSmog50, blnSmogCA,
                                                         blnTransmissionAuto,
                                                         blnTransmission3Speed,
                                                         blnTransmission4Speed,
                                                         blnTransmission5Speed,
                                                         blnTransmission6Speed,
                                                         blnTransmissionAWD, blnTransmission4WD,
                                                         blnPowerSteering, blnPowerWindow,
                                                         blnPowerSeat, blnPowerSeatDual,
                                                         blnPowerLocks, blnPowerMirror,
                                                         blnPowerCruise, blnPowerTilt,
                                                         blnPowerKeyLessEntry,
                                                         blnRoofSun, blnRoofMoon,
                                                         blnRoofTTop, blnRoofConvertible,
                                                         blnRoofCarriage, blnRoofPower, blnRoofRack,
                                                         blnSoundAMFM,
                                                         blnSoundCassette, blnSoundCD,
                                                         blnSoundCDChanger, blnSoundPremium,
                                                         blnSoundMP3Player, blnOtherAirConditioning,
                                                         blnOtherAirConditioningRear,
                                                         blnOtherHeatRear, blnOtherDefoggerRear,
                                                         blnOtherAirbagFront, blnOtherAirbagSide,
                                                         blnOtherSpareTire, blnOtherABS,
                                                         blnOtherTowPackage,
                                                         intRemarketedVehicleStatusID,
                                                         intYear)


                'update components (existing components are updates like in Vehiclemake/model/year
                SaveComponents(dstComponents, intRemarketedVehicleDetailID)

                ' History follows the same rule as in UpdateRemarketedVehicle: a row is written
                ' only when the caller's old status differs from the new one.
                If intOldStatusID <> intRemarketedVehicleStatusID Then
                    DA.RemarketedVehicleStatus.HistoryInsert(intVehicleID, intRemarketedVehicleStatusID, intUserID)
                End If

                objTransactionScope.Complete()

            End Using

            ' The new detail ID is returned even when every component row was skipped.
            Return intRemarketedVehicleDetailID

        End Function

        ''' <summary>
        ''' Writes the component rows of table 0 for one detail. Rows that are all empty are
        ''' skipped, rows with an existing component detail ID are updated in place, and the rest
        ''' are inserted under intRemarketedVehicleDetailID. It opens no scope of its own; both
        ''' callers run it inside theirs.
        ''' </summary>
        Private Sub SaveComponents(ByVal dstComponents As DataSet, ByVal intRemarketedVehicleDetailID As Integer)
            Dim DR As DataRow
            Dim blnProceed As Boolean

            'update components (existing components are updates like in Vehiclemake/model/year
            For Each DR In dstComponents.Tables(0).Rows
                ' Reset for each row so that a skip decision never carries over to the next row.
                blnProceed = True

                'The checks below prevent any empty/0 compnnets from being added
                'Will eventually be replaced by the front end
                If IIf(DR("fdDamage") Is System.DBNull.Value, "", DR("fdDamage")) = "" And
                    IIf(DR("fdOperation") Is System.DBNull.Value, "", DR("fdOperation")) = "" And
                    IIf(DR("fdHours") Is System.DBNull.Value, 0, DR("fdHours")) = 0 And
                    IIf(DR("fdCost") Is System.DBNull.Value, 0, DR("fdCost")) = 0 Then

                    ' This is the same four-column test as in InsertRemarketedVehicle. A row whose
                    ' damage, operation, hours and cost are all empty or zero is neither updated
                    ' nor inserted, so clearing those four fields on an existing component writes
                    ' nothing for it.
                    blnProceed = False

                End If

                If blnProceed Then

                    ' Example: a row with ID 57 updates component detail 57, and a row with 0 or a
                    ' negative ID is inserted as new. The update call receives neither the
                    ' component ID nor the rate ID, only the damage, operation, labor and cost
                    ' values.
                    If DR("fdRemarketedVehicleComponentDetailID") > 0 Then
                        DA.RemarketedVehicle.UpdateRemarketedVehicleComponentDetail(DR("fdRemarketedVehicleComponentDetailID"),
                                                                                 DR("fdDamage"), DR("fdOperation"),
                                                                                 DR("fdHours"), DR("fdCost"),
                                                                                 DR("fdCharge"), DR("fdPartCost"),
                                                                                 DR("fdPartLabor"),
                                                                                 DR("fdPaintLabor"),
                                                                                 DR("fdPaintCost"),
                                                                                 DR("fdPrevRepair"),
                                                                                 DR("fdPhysicalPartCost"))
                    Else
                        ' This insert reads the component from fdRemarketedVehicleComponentID, a
                        ' different column from the fdComponentID used by InsertRemarketedVehicle,
                        ' so the DataSet passed to these methods needs that column name.
                        DA.RemarketedVehicle.InsertRemarketedVehicleComponentDetail(intRemarketedVehicleDetailID,
                                                                                 DR("fdRemarketedVehicleComponentID"),
                                                                                 DR("fdDamage"), DR("fdOperation"),
                                                                                 DR("fdHours"), DR("fdCost"),
                                                                                 DR("fdCharge"), DR("fdPartCost"),
                                                                                 DR("fdPartLabor"),
                                                                                 DR("fdPaintLabor"),
                                                                                 DR("fdPaintCost"),
                                                                                 DR("fdPrevRepair"),
                                                                                 DR("fdRemarketedVehicleRateID"),
                                                                                 DR("fdPhysicalPartCost"))
                    End If

                End If

            Next

        End Sub

        ''' <summary>
        ''' Calls UpdateRemarketedVehicleResetEDI once for each hashtable entry inside one scope,
        ''' passing the entry's Value, not its Key. Hashtable enumeration order is unspecified, so
        ''' no update order can be relied on. An empty hashtable makes no calls and still returns
        ''' True; the result is True whenever no exception escapes.
        ''' </summary>
        Public Function ResetEDIFlag(ByVal htbVehicleIDs As Hashtable) As Boolean

            Dim DE As DictionaryEntry

            Using objTransactionScope As New Transactions.TxScope(TransactionScopeOption.Required)

                For Each DE In htbVehicleIDs

                    'Update Vehicle Detail
                    DA.RemarketedVehicle.UpdateRemarketedVehicleResetEDI(DE.Value)
                Next

                ' Called only after every entry was processed without an exception.
                objTransactionScope.Complete()

            End Using

            Return True

        End Function

    ''' <summary>
    ''' Follows the same pattern as ResetEDIFlag with UpdateRemarketedVehicleSetIgnoreFlag: one call
    ''' per entry Value inside one scope, returning True on completion, including for an empty
    ''' hashtable.
    ''' </summary>
    Public Function SetIgnoreFlag(ByVal htbVehicleIDs As Hashtable) As Boolean

        Dim DE As DictionaryEntry

        Using objTransactionScope As New Transactions.TxScope(TransactionScopeOption.Required)

            For Each DE In htbVehicleIDs

                'Update Vehicle Detail
                DA.RemarketedVehicle.UpdateRemarketedVehicleSetIgnoreFlag(DE.Value)
            Next

            objTransactionScope.Complete()

        End Using

        Return True

    End Function

End Class
