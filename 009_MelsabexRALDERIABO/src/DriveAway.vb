' Records vehicle drive-away scans and wraps the drive-away stored procedures. ProcessDriveAways
' runs in one transaction scope: it resolves or creates the vehicle from the VIN, checks the
' scanned origin against where the vehicle was at scan time, departs it from its current location
' when needed, logs the vehicle event and then writes the drive-away row through the shared
' Insert. Insert, Update, Fetch and Delete each pass a hashtable of named parameters to a stored
' procedure, while the other Fetch methods delegate to the data layer.
Imports Melsabex.RALDERIA.DA
Imports System.Data.SqlClient
Imports Melsabex.Library
Imports Melsabex.Data
Imports Melsabex.Transactions

Public Class DriveAway
    Private Const APP_RALDERIA As String = "RALDERIA"

    '   Vehciles changed from SAP to SFS have a location type of station. If a vehicles in at SFS and being driven away,
    '   the Driveaway scan can override the location type of station with the 
    '   EDI Driveaway scan's location type, shipped to SFS.


    'Transaction, as this is a common method across BO and UI
    Public Function ProcessDriveAways(ByVal strVIN As String, ByVal dtmEventDate As DateTime, ByVal intCarrierID As Integer, ByVal intEventID As Integer, ByVal intOriginLocationID As Integer, ByVal intDestinationLocationID As Integer, ByVal intEDIImportDriveAwayStageID As Integer, Optional ByVal strOperator As String = Nothing, Optional ByVal strDriver As String = Nothing, Optional ByVal strPlateNumber As String = Nothing, Optional ByVal scannerProfileID As Integer = Nothing) As Integer
        Dim objVehicle As New Vehicle
        Dim intVehicleID As Integer
        Dim ds As DataSet
        Dim intCurrentDAvehicleLocationTypeID As Integer
        Dim intCurrentDAvehicleLocationID As Integer
        Dim blnForceOutgate As Boolean
        Dim dtmCurrentLocationBeginDate As DateTime
        Dim intVehicleEventID As Integer
        Using txscope As TxScope = New TxScope(System.Transactions.TransactionScopeOption.Required)
            ' A VIN or token that resolves to no vehicle (zero or less) gets a new vehicle row
            ' built from the VIN with otherwise default values. If that insert also yields zero or
            ' less, the scan is rejected.
            intVehicleID = Vehicle.GetVehicleIDFromVINorToken(strVIN)

            If intVehicleID <= 0 Then
                intVehicleID = objVehicle.Insert(strVIN, 0, True, True, "", 0, "", "", "", "", "", "", 0, 0, "", "", "", Date.MinValue, 0, 0)
            End If


            If intVehicleID <= 0 Then
                Throw New ValidationException("VIN (" & strVIN & ") cannot be added to the tbVehicle table.")

            End If

            blnForceOutgate = False
            ' These stay zero when the VIN has no current location row, and later steps test them
            ' for zero to tell the two cases apart.
            intCurrentDAvehicleLocationTypeID = 0
            intCurrentDAvehicleLocationID = 0
            ds = DA.VehicleLocation.GetCurrentLocation(strVIN, DA.ResultSetType.DataSet)
            ' Only the first current-location row is read.
            If ds.Tables(0).Rows.Count > 0 Then
                intCurrentDAvehicleLocationTypeID = CInt(ds.Tables(0).Rows(0)("fdLocationTypeID"))
                intCurrentDAvehicleLocationID = CInt(ds.Tables(0).Rows(0)("fdLocationID"))
                dtmCurrentLocationBeginDate = CDate(ds.Tables(0).Rows(0)("fdBeginDate"))
            Else
                '   This is a FVS only SFS DriveAway, since all EDI DriveAways create a record in VehicleLocation
            End If
            'Some DriveAways would come in with the wrong current location for the VIN.
            '	Therefore try the enhancement of asking for the location of the VIN
            '	at the time of the DriveAway scan.  A problem we are experiencing with the Origin Location.
            If intCurrentDAvehicleLocationID > 0 Then
                ' When the vehicle already sits at the scanned destination and that location began
                ' after the scan time, the auto outgate below is skipped. Example: destination 7,
                ' current location 7 beginning at 10:05 and a scan at 10:00 set the flag, while a
                ' scan at 10:10 leaves it false.
                If intCurrentDAvehicleLocationID = intDestinationLocationID And dtmCurrentLocationBeginDate > dtmEventDate Then
                    blnForceOutgate = True
                End If
                Dim strLocationDAtCurrentEventDate As String = Nothing
                Dim intLocationDAtCurrentEventDateID As Integer = Nothing
                Dim intLocationDAtCurrentEventDateTypeID As Integer = Nothing
                ' The location held at the scan time is checked separately from the current
                ' location. A result of zero or less means none was found, and no origin check is
                ' made.
                intLocationDAtCurrentEventDateID = DA.VehicleLocation.VechicleLocationFetchLocationAtEventDate(intVehicleID, dtmEventDate)
                If intLocationDAtCurrentEventDateID > 0 Then
                    Using drsLocation As IDataReader = DA.Location.FetchByLocationID(intLocationDAtCurrentEventDateID, DA.ResultSetType.SqlDataReader)
                        While drsLocation.Read
                            With drsLocation
                                strLocationDAtCurrentEventDate = CType(.Item("fdLocationName"), String)
                                ' If the reader yields several rows, the values from the last row
                                ' are kept.
                                intLocationDAtCurrentEventDateTypeID = .ReplaceNull(Of Integer)("fdLocationTypeID")
                            End With
                        End While
                    End Using
                    ' A scan is refused only when the vehicle was in a Yard location at the scan
                    ' time and that yard differs from the scanned origin. The origin name is
                    ' looked up only for the error message.
                    If intLocationDAtCurrentEventDateTypeID = EnumLocationType.Yard And intLocationDAtCurrentEventDateID <> intOriginLocationID Then
                        Dim strOrigin As String = Nothing
                        Using drsLocation As IDataReader = DA.Location.FetchByLocationID(intOriginLocationID, DA.ResultSetType.SqlDataReader)
                            While drsLocation.Read
                                strOrigin = CType(drsLocation.Item("fdLocationName"), String)
                            End While
                        End Using

                        Throw New ValidationException(String.Format("At the event time of the Driveaway scan ({0}), the VIN was at {1}, not the scanned origin {2}.", dtmEventDate, strLocationDAtCurrentEventDate, strOrigin))
                    End If
                End If
            Else
                ' With no current location, the scanned origin becomes the location recorded on
                ' the logged event.
                intCurrentDAvehicleLocationID = intOriginLocationID
            End If
            ' The type can be above zero only when a current-location row was read, so the Rows(0)
            ' lookups below never see an empty table.
            If intCurrentDAvehicleLocationTypeID > 0 _
            And blnForceOutgate = False Then 'Do not call re-avail when OG has already occured
                Dim objLoadVehicle As New LoadVehicle
                Dim dtmLog As DateTime
                ' An unset event date falls back to the current time, because Nothing compares
                ' equal to DateTime's default value. The departure is then stamped one minute
                ' earlier so that it precedes the drive-away event. Example: a scan at 10:00
                ' departs the vehicle at 09:59.
                dtmLog = If(dtmEventDate = Nothing, Date.Now, dtmEventDate)
                dtmLog = dtmLog.AddMinutes(-1)

                ' A missing operator or driver defaults to AO. The adjusted time is passed as both
                ' start and end, and the vehicle is departed from its current location within the
                ' same transaction.
                Using dstVehicles As DataSet = LoadVehicle.GetVehiclesWrapper(strVIN, _
                                                    ds.Tables(0).Rows(0)("fdLocationID"), _
                                                    dtmLog, _
                                                    dtmLog, _
                                                    intCarrierID, _
                                                    IIf(strOperator Is Nothing, "AO", strOperator), _
                                                    String.Empty, _
                                                    IIf(strDriver Is Nothing, "AO", strDriver), _
                                                    "Auto Outgate.", _
                                                    15, _
                                                    intEDIImportDriveAwayStageID, _
                                                    "", _
                                                    intVehicleID, _
                                                    0, _
                                                    0, _
                                                    "")
                    objLoadVehicle.DepartVehicles(dstVehicles, 0, IIf(strDriver Is Nothing, "AO", strDriver), dtmLog.ToString, ds.Tables(0).Rows(0)("fdLocationID"), 0, 0)
                    objLoadVehicle = Nothing
                End Using

            End If
            ' The event is logged before the drive-away row because its returned ID is stored on
            ' that row. Complete runs only if both calls succeed.
            intVehicleEventID = Vehicle.LogEvent(intEventID, intVehicleID, 0, 0, "", strOperator, strDriver, "", intCurrentDAvehicleLocationID, 14, intEDIImportDriveAwayStageID, dtmEventDate)
            Melsabex.RALDERIA.BO.DriveAway.Insert(intVehicleID, intVehicleEventID, intEventID, intCarrierID, intOriginLocationID, intDestinationLocationID, strPlateNumber, scannerProfileID)
            txscope.Complete()
        End Using
    End Function

    Public Shared Function Insert(ByVal intVehicleID As Integer, _
                                  ByVal intVehicleEventID As Integer, _
                                  ByVal intEventID As Integer, _
                                  ByVal intCarrierID As Integer, _
                                  ByVal intOriginLocationID As Integer, _
                                  ByVal intDestinationLocationID As Integer, _
                                  Optional ByVal strPlateNumber As String = Nothing, _
                                  Optional ByVal scannerProfileID As Integer = Nothing) As Integer
        Dim htb As New Hashtable

        htb.Add("@VehicleID", intVehicleID)
        htb.Add("@VehicleEventID", intVehicleEventID)
        htb.Add("@EventID", intEventID)
        htb.Add("@CarrierID", intCarrierID)
        htb.Add("@OriginLocationID", intOriginLocationID)
        htb.Add("@DestinationLocationID", intDestinationLocationID)
        htb.Add("@PlateNumber", strPlateNumber)
        ' A zero scanner profile, which is also the value when the argument is omitted, is stored
        ' as a database NULL. The plate number is passed as given, even when it is Nothing.
        htb.Add("@ScannerProfileID", IIf(scannerProfileID <> 0, scannerProfileID, DBNull.Value))

        ' The procedure's return value is read back by the @RETURN_VALUE key and converted to the
        ' Integer result.
        Return (SqlData.RunSql(APP_RALDERIA, "spDriveAwayInsert", htb, CommandType.StoredProcedure)("@RETURN_VALUE"))
    End Function

    Public Shared Function Update(ByVal intDriveAwayID As Integer, _
                                  ByVal intVehicleID As Integer, _
                                  ByVal intVehicleEventID As Integer, _
                                  ByVal intEventID As Integer, _
                                  ByVal intCarrierID As Integer, _
                                  ByVal intOriginLocationID As Integer, _
                                  ByVal intDestinationLocationID As Integer) As Integer
        Dim htb As New Hashtable

        htb.Add("@DriveAwayID", intDriveAwayID)
        htb.Add("@VehicleID", intVehicleID)
        htb.Add("@VehicleEventID", intVehicleEventID)
        htb.Add("@EventID", intEventID)
        htb.Add("@CarrierID", intCarrierID)
        htb.Add("@OriginLocationID", intOriginLocationID)
        htb.Add("@DestinationLocationID", intDestinationLocationID)
        ' Follows the same pattern as Insert, keyed by the drive-away ID, but sends no plate
        ' number or scanner profile parameters.
        Return (SqlData.RunSql(APP_RALDERIA, "spDriveAwayUpdate", htb, CommandType.StoredProcedure)("@RETURN_VALUE"))
    End Function

    Public Shared Function Fetch(ByVal intDriveAwayID As Integer, Optional ByVal ResultSetType As ResultSetType = DA.ResultSetType.SqlDataReader) As Object
        Dim htb As New Hashtable

        htb.Add("@DriveAwayID", intDriveAwayID)
        ' With the default result type, the caller receives an open reader and must close it.
        Return SqlData.GetData(APP_RALDERIA, "spDriveAwayFetch", htb, ResultSetType, CommandType.StoredProcedure, "")
    End Function

    Public Shared Function Delete(ByVal intDriveAwayID As Integer) As Integer
        Dim htb As New Hashtable

        htb.Add("@DriveAwayID", intDriveAwayID)
        Return (SqlData.RunSql(APP_RALDERIA, "spDriveAwayDelete", htb, CommandType.StoredProcedure)("@RETURN_VALUE"))
    End Function
    Public Shared Function FetchEvents(ByVal intVehicleID As Integer) As SqlDataReader
        ' These readers come straight from the data layer, and the caller owns and closes them.
        Return DA.Driveaway.FetchDriveawayEvents(intVehicleID)
    End Function
    Public Shared Function FetchDriveawayOrigins() As SqlDataReader
        Return DA.Driveaway.FetchDriveawayOrigins()
    End Function
    Public Shared Function FetchDriveawayDestinations() As SqlDataReader
        Return DA.Driveaway.FetchDriveawayDestinations()
    End Function

End Class
