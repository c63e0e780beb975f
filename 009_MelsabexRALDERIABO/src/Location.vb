' Holds a location's core settings and carries location-level business operations, which hand the
' actual reads and writes to the DA layer and related classes. To load a record, call Fetch to get
' a reader, advance it to a row, and pass it to the reader constructor. Multi-step writes run
' inside a TxScope and call Complete only after every step has succeeded. Saving or creating a
' location, and adding IDM locations, also call MirrorUpdateToIDM, so the IDM record follows the
' location type and rail EDI flag. The instance methods use only their arguments and never read
' the object's own fields.
Imports Melsabex.RALDERIA.DA
Imports Melsabex.Library
Imports Melsabex.Transactions

Partial Public Class Location

#Region " Private Variables "
    ''' <summary>
    ''' The property setters and the reader constructor are the only code that fills these fields;
    ''' each one matches an fd-prefixed column read in the constructor.
    ''' </summary>
    Private m_intLocationID As Integer
    Private m_strLocationName As String
    Private m_intLocationTypeID As Integer
    Private m_blnUsePrebay As Boolean
    Private m_blnSendEDI As Boolean

    Private m_blnMelsabexSite As Boolean
#End Region

#Region " Public Properties "
    Public Property ID() As Integer
        Get
            Return m_intLocationID
        End Get
        Set(ByVal Value As Integer)
            m_intLocationID = Value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return m_strLocationName
        End Get
        Set(ByVal Value As String)
            m_strLocationName = Value
        End Set
    End Property

    Public Property TypeID() As Integer
        Get
            Return m_intLocationTypeID
        End Get
        Set(ByVal Value As Integer)
            m_intLocationTypeID = Value
        End Set
    End Property

    Public Property Prebay() As Boolean
        Get
            Return m_blnUsePrebay
        End Get
        Set(ByVal Value As Boolean)
            m_blnUsePrebay = Value
        End Set
    End Property

    Public Property SendEDI() As Boolean
        Get
            Return m_blnSendEDI
        End Get
        Set(ByVal Value As Boolean)
            m_blnSendEDI = Value
        End Set
    End Property

    Public Property MelsabexSite() As Boolean
        Get
            Return m_blnMelsabexSite
        End Get
        Set(ByVal Value As Boolean)
            m_blnMelsabexSite = Value
        End Set
    End Property
#End Region


#Region " Constructors "
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Copies the current row of the reader, so the caller must already have called Read and got
    ''' True. Each column object is converted to the property's type by late binding as it is
    ''' assigned.
    ''' </summary>
    Public Sub New(ByRef drdReader As SqlClient.SqlDataReader)
        Me.New()
        With drdReader
            Me.ID = .Item("fdLocationID")
            Me.Name = .Item("fdLocationName")
            Me.TypeID = .Item("fdLocationTypeID")
            Me.Prebay = .Item("fdUsePrebay")
            Me.SendEDI = .Item("fdSendEDI")
            Me.MelsabexSite = .Item("fdMelsabexSite")
        End With
    End Sub
#End Region

#Region " Public Methods "
    ''' <summary>
    ''' Returns the open reader from DA.Location.Search. The caller owns it: it must call Read
    ''' before handing it to New(reader), and it must close it afterwards.
    ''' </summary>
    Public Shared Function Fetch(ByVal intLocationID As Integer) As SqlClient.SqlDataReader
        Return Melsabex.RALDERIA.DA.Location.Search(intLocationID)
    End Function

    ''' <summary>
    ''' Releases existing location holds, applies new ones, or does both, and passes each change on
    ''' to the affected vehicles, all in one TxScope. If both tables are empty, nothing is written
    ''' and the scope simply completes. If either table has rows, one bulletin and one customer
    ''' request are created, and that request ID goes with every release and hold written below.
    ''' </summary>
    Public Sub LocationReleaseHold(ByVal userID As Integer, ByVal customerID As Integer, ByVal manufacturerID As Integer, ByVal locationID As Integer, ByVal requestDate As String, ByVal requestor As String, ByVal requestCode As String, _
    ByVal description As String, ByVal releaseCodesTable As DataTable, ByVal lockDownCodesTable As DataTable)
        Dim customerRequestID As Integer
        Dim eventID As Integer
        Dim objBulletin As Melsabex.RALDERIA.BO.Bulletin = Nothing

        Using objScope = New TxScope()
            If releaseCodesTable.Rows.Count > 0 Or lockDownCodesTable.Rows.Count > 0 Then
                objBulletin = New Melsabex.RALDERIA.BO.Bulletin()
                customerRequestID = DA.CustomerRequest.Insert(customerID, requestDate, requestor, userID, requestCode, description, "", "")
            End If

            If releaseCodesTable.Rows.Count > 0 Then
                'log lockdownCode release event
                eventID = LogEvent(DA.EnumEvent.Location_HoldCodes_Released, userID)
                ' One location event, logged just above, is shared by every release in this batch.
                ' Each row's lockdown ID and end date are converted explicitly, so a bad value
                ' throws and Complete is never reached.
                For index As Integer = 0 To releaseCodesTable.Rows.Count - 1
                    With releaseCodesTable.Rows(index)
                        objBulletin.ReleaseLocationHolds(Convert.ToInt32(.Item("fdLocationEventLockdownID")), Convert.ToDateTime(.Item("fdScheduledEndDate")), eventID, customerRequestID)
                    End With
                Next
                'release impacted vehicles
                Dim vehicleList As Object
                ' This inventory supplies fdHoldCodeID, fdVehicleID and fdVehicleHoldCodeID for
                ' the join below.
                Dim lockDownCodeList As DataTable = CType(VehicleHoldCode.VehicleOnHoldByCustomerManufactuerAndLocation _
                        (customerID, manufacturerID, locationID, ResultSetType.DataSet), DataSet).Tables(0)
                ' An inner join on fdHoldCodeID pairs each released code with every vehicle row
                ' that has the same code. For example, releasing codes 5 and 7, where vehicle 100
                ' holds 5 and vehicle 200 holds both, gives three pairs. Vehicles with no released
                ' code drop out. The end date comes from the release row as a string, and
                ' vehicleList is an Object, so its members are late-bound in the loop.
                vehicleList = From comparedLockDownCodes In releaseCodesTable _
                                          Join vehicle In lockDownCodeList _
                                          On comparedLockDownCodes.Field(Of Integer)("fdHoldCodeID") Equals _
                                          vehicle.Field(Of Integer)("fdHoldCodeID") _
                                          Select vehicleID = vehicle.Field(Of Integer)("fdVehicleID"), _
                                          holdCodeID = comparedLockDownCodes.Field(Of Integer)("fdHoldCodeID"), _
                                          scheduleEndDate = comparedLockDownCodes.Field(Of String)("fdScheduledEndDate"), _
                                          vehicleHoldCodeID = vehicle.Field(Of Integer)("fdVehicleHoldCodeID")
                ' Each pair gets its own vehicle event, so a vehicle with two released codes is
                ' logged twice. In the example above, vehicle 200 gets two events.
                For Each row In vehicleList
                    Dim vehicleEventID As Integer = Vehicle.LogEvent(EnumEvent.Vehicle_HoldCodes_Released, row.vehicleID, userID)
                    VehicleHoldDetails.Release(row.vehicleID, vehicleEventID, customerRequestID, row.scheduleEndDate,
                            row.holdCodeID, row.vehicleHoldCodeID)
                Next
            End If

            ' Applying holds uses one PutHoldOnYard location event for the whole batch. Each code
            ' is recorded on the location through the bulletin, then on each vehicle.
            If lockDownCodesTable.Rows.Count > 0 Then
                'log event
                eventID = LogEvent(DA.EnumEvent.PutHoldOnYard, userID)
                'apply holds to location
                For index As Integer = 0 To lockDownCodesTable.Rows.Count - 1
                    With lockDownCodesTable.Rows(index)
                        objBulletin.ApplyLocationHold(locationID, .Item("fdHoldCodeID"), .Item("fdScheduledStartDate"), .Item("fdScheduledEndDate"), eventID, customerRequestID)
                    End With
                Next

                'apply holds individual vehicles
                Dim dtbVehicles As DataTable = CType(DA.VehicleLocation.CurrentInventoryByLocationCustomerAndManufacturer _
                        (locationID, customerID, manufacturerID, ResultSetType.DataSet), DataSet).Tables(0)
                ' Every vehicle in current inventory for this location, customer and manufacturer
                ' gets every new code. With 10 vehicles and 3 codes, that is 10 vehicle events and
                ' 30 hold detail rows, because one add event per vehicle is shared by all of its
                ' codes.
                For index As Integer = 0 To dtbVehicles.Rows.Count - 1
                    Dim vehicleID As Integer = dtbVehicles.Rows(index).Item("fdVehicleID")
                    'log individual vehicle holdCode add event
                    Dim vehicleEventID As Integer = Vehicle.LogEvent(EnumEvent.Vehicle_HoldCode_Added, vehicleID, userID)
                    'apply hold to vehicle
                    For i As Integer = 0 To lockDownCodesTable.Rows.Count - 1
                        With lockDownCodesTable.Rows(i)
                            ' Each detail row links back to the shared customer request and to the
                            ' vehicle's single add event.
                            VehicleHoldDetails.Insert _
                                   (vehicleID, _
                                   .Item("fdScheduledStartDate"), _
                                   .Item("fdHoldCodeID"), _
                                   .Item("fdScheduledEndDate"), _
                                   customerRequestID, _
                                   0, _
                                   vehicleEventID)
                        End With
                    Next
                Next
            End If
            ' This line is reached only when every release and hold above finished without
            ' throwing.
            objScope.Complete()
        End Using
    End Sub

    ''' <summary>
    ''' Writes a location-level event and returns its ID, which LocationReleaseHold passes to every
    ''' bulletin and request row in a batch.
    ''' </summary>
    Protected Function LogEvent(ByVal intEventID As DA.EnumEvent, ByVal intUserID As Integer) As Integer
        Return LocationEvent.Insert(intEventID, intUserID)
    End Function

    ''' <summary>
    ''' Updates the location identified by intLocationID and then mirrors it to IDM inside the same
    ''' scope, so Complete runs only if both succeed. blnRailEDI is not sent to
    ''' DA.Location.SaveLocation; only the IDM mirror uses it.
    ''' </summary>
    Public Sub SaveLocation(ByVal strLocationName As String, ByVal strDescription As String, ByVal lngRegionID As Long, _
                          ByVal strCapacity As String, ByVal strRampCode As String, ByVal strSPLC As String, ByVal strMelsabexLocationCode As String, ByVal strMelsabexLocationCodeShortcut As String, _
                          ByVal strAddress As String, ByVal strCity As String, ByVal strState As String, ByVal strZipCode As String, ByVal strCountry As String, _
                          ByVal enmLocationType As EnumLocationType, ByVal intLocationID As Integer, ByVal blnActive As Boolean, ByVal blnSendEDI As Boolean, ByVal blnMelsabexSite As Boolean, ByVal strPhone As String, ByVal strFax As String, ByVal strContact As String, ByVal intPDTDestinationApplicationID As Integer, ByVal blnRailEDI As Boolean, ByVal blnUsePrebay As Boolean, Optional ByVal intTimeZoneID As Integer = 0, Optional ByVal strAddress2 As String = "", Optional ByVal intCountryID As Integer = 0, Optional ByVal blnExcludeArrivalInspection As Boolean = True, Optional ByVal dblLongitude As Double = 0.0, Optional ByVal dblLatitude As Double = 0.0)
        Using objScope = New TxScope
            DA.Location.SaveLocation(strLocationName, strDescription, lngRegionID, strCapacity, strRampCode, strSPLC, strMelsabexLocationCode, strMelsabexLocationCodeShortcut, strAddress, strCity, strState, strZipCode, strCountry, enmLocationType, intLocationID, blnActive, blnSendEDI, blnMelsabexSite, strPhone, strFax, strContact, intPDTDestinationApplicationID, blnUsePrebay, intTimeZoneID, strAddress2, intCountryID, blnExcludeArrivalInspection, dblLongitude, dblLatitude)
            MirrorUpdateToIDM(intLocationID, enmLocationType, blnRailEDI)
            objScope.Complete()
        End Using
    End Sub

    ''' <summary>
    ''' Inserts a location and returns its new ID by assigning to the function name. That ID then
    ''' keys the IDM mirror. Unlike SaveLocation, intPDTDestinationApplicationID is optional here
    ''' and defaults to 0.
    ''' </summary>
    Public Function NewLocation(ByVal strLocationName As String, ByVal strDescription As String, ByVal lngRegionID As Long, _
                          ByVal strCapacity As String, ByVal strRampCode As String, ByVal strSPLC As String, ByVal strMelsabexLocationCode As String, ByVal strMelsabexLocationCodeShortcut As String, _
                          ByVal strAddress As String, ByVal strCity As String, ByVal strState As String, ByVal strZipCode As String, ByVal strCountry As String, _
                          ByVal enmLocationType As EnumLocationType, ByVal blnActive As Boolean, ByVal blnSendEDI As Boolean, ByVal blnMelsabexSite As Boolean, ByVal strPhone As String, ByVal strFax As String, ByVal strContact As String, ByVal blnRailEDI As Boolean, ByVal blnUsePrebay As Boolean, Optional ByVal intPDTDestinationApplicationID As Integer = 0, Optional ByVal intTimeZoneID As Integer = 0, Optional ByVal strAddress2 As String = "", Optional ByVal intCountryID As Integer = 0, Optional ByVal blnExcludeArrivalInspection As Boolean = True, Optional ByVal dblLongitude As Double = 0.0, Optional ByVal dblLatitude As Double = 0.0) As Long
        Using objScope = New TxScope
            NewLocation = DA.Location.NewLocation(strLocationName, strDescription, lngRegionID, strCapacity, strRampCode, strSPLC, strMelsabexLocationCode, strMelsabexLocationCodeShortcut, strAddress, strCity, strState, strZipCode, strCountry, enmLocationType, blnActive, blnSendEDI, blnMelsabexSite, strPhone, strFax, strContact, intPDTDestinationApplicationID, blnUsePrebay, intTimeZoneID, strAddress2, intCountryID, blnExcludeArrivalInspection, dblLongitude, dblLatitude)
            MirrorUpdateToIDM(NewLocation, enmLocationType, blnRailEDI)
            objScope.Complete()
        End Using
    End Function

    ''' <summary>
    ''' Turns the single location type into three flags for IDM: dealer, yard and plant. At most one
    ''' flag is True, and all three are False for any other type, such as None.
    ''' </summary>
    Private Sub MirrorUpdateToIDM(ByVal intLocationID As Integer, ByVal enmLocationType As EnumLocationType, ByVal blnRailEDI As Boolean)
        IDMLocation.UpdateByRalderiaLocation( _
             intLocationID, enmLocationType = EnumLocationType.Dealer, _
             enmLocationType = EnumLocationType.Yard, _
             enmLocationType = EnumLocationType.Plant, blnRailEDI)
    End Sub

    ''' <summary>
    ''' Runs a single DA call with no TxScope of its own.
    ''' </summary>
    Public Sub DeleteLocation(ByVal lngLocationID As Long)
        DA.Location.DeleteLocation(lngLocationID)
    End Sub

    ''' <summary>
    ''' Looks up the location by name; a result of 0 means not found. Only then is a new location
    ''' created, with type None, active, and Nothing address parts replaced by empty strings. An
    ''' existing match is returned without applying the supplied address. The dealer link is written
    ''' after NewLocation has completed its own scope; this method opens none.
    ''' </summary>
    Public Function NewCustomerLocationWithExistenceCheck(ByVal strLocationName As String, ByVal strAddress As String, ByVal strCity As String, ByVal strState As String, ByVal strZipCode As String, ByVal strCountry As String, Optional ByVal intManufacturerID As Integer = 0, Optional ByVal strDealerCode As String = Nothing) As Long
        Dim intLocationID As Integer = DA.Location.LocationIDFetchByName(strLocationName)

        If intLocationID = 0 Then
            ' NewLocation returns a Long, which is narrowed into this Integer.
            intLocationID = NewLocation(strLocationName, "", 0, "", "", "", "", "", _
                        IIf(strAddress Is Nothing, "", strAddress), _
                        IIf(strCity Is Nothing, "", strCity), _
                        IIf(strState Is Nothing, "", strState), _
                        IIf(strZipCode Is Nothing, "", strZipCode), _
                        IIf(strCountry Is Nothing, "", strCountry), _
                        EnumLocationType.None, True, False, False, "", "", "", False, False)
        End If

        ' The dealer link is written only when the manufacturer ID is positive and a dealer code
        ' is given. An empty string still counts as given; only Nothing skips it.
        If intManufacturerID > 0 And strDealerCode IsNot Nothing Then
            InsertUpdateDealerManufacturer(intLocationID, intManufacturerID, strDealerCode)
        End If

        Return intLocationID
    End Function

    ''' <summary>
    ''' Upserts the customer-location link. If Fetch returns a row, the first row's
    ''' fdCustomerLocationID is updated; otherwise a new link is inserted. The update runs while the
    ''' reader is still open.
    ''' </summary>
    Public Sub InsertUpdateCustomerLocation(ByVal intLocationID As Integer, ByVal intCustomerID As Integer, ByVal strCustomerLocationCode As String, Optional ByVal strCustomerSPLC As String = Nothing)
        Dim drdCustomerLocation As SqlClient.SqlDataReader

        Try
            drdCustomerLocation = DA.CustomerLocation.Fetch(intCustomerID, intLocationID, ResultSetType.DataReader)
            If drdCustomerLocation.Read Then
                DA.CustomerLocation.Update(drdCustomerLocation.Item("fdCustomerLocationID"), strCustomerLocationCode, strCustomerSPLC)
            Else
                DA.CustomerLocation.Insert(intCustomerID, intLocationID, strCustomerLocationCode, strCustomerSPLC)
            End If
        Finally
            ' If Fetch throws, the variable is still Nothing, so this check stops the Finally
            ' block from raising a second error.
            If drdCustomerLocation IsNot Nothing AndAlso Not drdCustomerLocation.IsClosed Then
                drdCustomerLocation.Close()
            End If
        End Try
    End Sub

    Public Sub InsertUpdateDealerManufacturer(ByVal intLocationID As Integer, ByVal intManufacturerID As Integer, ByVal strDealerCode As String)
        LocationDealerManufacturer.InsertUpdate(intLocationID, intManufacturerID, strDealerCode)
    End Sub

    Public Sub UpdateAddress(ByVal address As String, ByVal city As String, ByVal state As String, ByVal zip As String, ByVal locationID As Integer)
        DA.Location.UpdateAddress(address, city, state, zip, locationID)
    End Sub

    ''' <summary>
    ''' Returns the matching location ID, or 0 when there is none, the same value
    ''' NewCustomerLocationWithExistenceCheck tests.
    ''' </summary>
    Public Function IsLocationExisted(ByVal strLocationName As String) As Integer
        Return DA.Location.LocationIDFetchByName(strLocationName)
    End Function

    ''' <summary>
    ''' Resolves a manufacturer's dealer code to a location ID through LocationDealerManufacturer.
    ''' </summary>
    Public Function TranslateDealerCode(ByVal intManufacturerID As Integer, ByVal strDealerCode As String) As Integer
        Return LocationDealerManufacturer.FetchLocationID(intManufacturerID, strDealerCode)
    End Function

    ''' <summary>
    ''' Inserts one accessorization per manufacturer ID in one scope. An empty array writes nothing
    ''' and still completes. Duplicate IDs are passed through as they are.
    ''' </summary>
    Public Sub InsertLocationAccessorizations(ByVal intLocationID As Integer, ByVal aryManufacturerIDs() As Integer)
        Using objScope = New TxScope
            For i As Integer = 0 To aryManufacturerIDs.Length - 1
                LocationAccessorization.Insert(intLocationID, aryManufacturerIDs(i))
            Next
            objScope.Complete()
        End Using
    End Sub

    ''' <summary>
    ''' Delete is keyed only by the location, with no manufacturer filter.
    ''' </summary>
    Public Sub DeleteLocationAccessorizations(ByVal intLocationID As Integer)
        LocationAccessorization.Delete(intLocationID)
    End Sub

    ''' <summary>
    ''' Inserts one carrier link per ID in one scope. A throw on any insert means Complete is never
    ''' called.
    ''' </summary>
    Public Sub InsertCarriers(ByVal intLocationID As Integer, ByVal aryCarrierIDs() As Integer)
        Using objScope = New TxScope
            For i As Integer = 0 To aryCarrierIDs.Length - 1
                DA.CarrierLocation.Insert(aryCarrierIDs(i), intLocationID)
            Next
            objScope.Complete()
        End Using
    End Sub

    ''' <summary>
    ''' Deletes only the listed carrier links for this location, each inside the same scope.
    ''' </summary>
    Public Sub DeleteCarriers(ByVal intLocationID As Integer, ByVal aryCarrierIDs() As Integer)
        Using objScope = New TxScope
            For i As Integer = 0 To aryCarrierIDs.Length - 1
                DA.CarrierLocation.Delete(aryCarrierIDs(i), intLocationID)
            Next
            objScope.Complete()
        End Using
    End Sub

    ''' <summary>
    ''' When intSiteID is 0, the IDM site is created first; this happens before the scope opens, so
    ''' it is not part of the scope below. Each row must have a non-blank name and code after
    ''' trimming; for example, "   " fails. The first bad row throws ValidationException, and
    ''' Complete is skipped. Rows with fdLocationID above 0 are updated, and the rest are inserted.
    ''' </summary>
    Public Sub SaveIDMLocations(ByVal intRalderiaLocationID As Integer, ByVal enmLocationType As EnumLocationType, ByVal intSiteID As Integer, ByVal dtbIDM As DataTable, ByVal blnRailEDI As Boolean)
        If intSiteID = 0 Then
            intSiteID = IDMSite.Insert(intSiteID, intRalderiaLocationID)
        End If

        Dim blnSendUpdate As Boolean = False

        Using objScope = New TxScope
            For i As Integer = 0 To dtbIDM.Rows.Count - 1
                With dtbIDM.Rows(i)
                    Dim intLocationID As Integer = .Item("fdLocationID")
                    If .Item("fdLocationName").trim.length = 0 Then
                        Throw New ValidationException("IDM Location name required.")
                    End If
                    If .Item("fdLocationCode").trim.length = 0 Then
                        Throw New ValidationException("IDM Location Code required.")
                    End If
                    If intLocationID > 0 Then
                        IDMLocation.Update(intLocationID, intSiteID, Utility.DeNullString(.Item("fdLocationName"), ""), _
                                       Utility.DeNullString(.Item("fdSPLC"), ""), Utility.DeNullString(.Item("fdLocationCode"), ""), _
                                       Utility.DeNullString(.Item("fdDealerCode"), ""), Utility.DeNullString(.Item("fdYardCode"), ""), _
                                       Utility.DeNullString(.Item("fdRailEDICode"), ""), CBool(.Item("fdAutoYardArrive")), CBool(.Item("fdAutoYardDepart")), CBool(.Item("fdPossNeedOrigInsp")), CBool(.Item("fdPossNeedDestInsp")), CBool(.Item("fdPossInspDefaultToTrue")), CBool(.Item("fdPDTCreatePoss")), CBool(.Item("fdClearCustoms")), CBool(.Item("fdAutoAssignSCACToInspection")), CBool(.Item("fdRequireOutgateCarrierSCAC")), CBool(.Item("fdRequireIngateCarrierSCAC")))
                    Else
                        ' The new IDM location ID is written back into the caller's row, so the
                        ' caller can read it after the call.
                        .Item("fdLocationID") = IDMLocation.Insert(intRalderiaLocationID, intSiteID, _
                                       .Item("fdCompanyID"), Utility.DeNullString(.Item("fdLocationName"), ""), _
                                       Utility.DeNullString(.Item("fdSPLC"), ""), Utility.DeNullString(.Item("fdLocationCode"), ""), _
                                       Utility.DeNullString(.Item("fdDealerCode"), ""), Utility.DeNullString(.Item("fdYardCode"), ""), _
                                       Utility.DeNullString(.Item("fdRailEDICode"), ""), CBool(.Item("fdAutoYardArrive")), CBool(.Item("fdAutoYardDepart")), CBool(.Item("fdPossNeedOrigInsp")), CBool(.Item("fdPossNeedDestInsp")), CBool(.Item("fdPossInspDefaultToTrue")), CBool(.Item("fdPDTCreatePoss")), CBool(.Item("fdClearCustoms")), CBool(.Item("fdAutoAssignSCACToInspection")), CBool(.Item("fdRequireOutgateCarrierSCAC")), CBool(.Item("fdRequireIngateCarrierSCAC")))
                        blnSendUpdate = True
                    End If
                End With
            Next
            ' The mirror runs only when at least one IDM location was inserted; a batch of updates
            ' alone skips it.
            If blnSendUpdate Then
                MirrorUpdateToIDM(intRalderiaLocationID, enmLocationType, blnRailEDI)
            End If
            objScope.Complete()
        End Using
    End Sub

    ''' <summary>
    ''' Rows with fdParkZoneID above 0 update their description and active flag. Other rows are
    ''' inserted with zone ID and description, without the active flag, and the new ID is written
    ''' back into the row. The IDM park-zone refresh runs once afterwards inside the same scope,
    ''' even when the table is empty.
    ''' </summary>
    Public Sub SaveParkZones(ByVal intLocationID As Integer, ByVal dtbParkZones As DataTable)
        Using objScope = New TxScope
            For i As Integer = 0 To dtbParkZones.Rows.Count - 1
                With dtbParkZones.Rows(i)
                    Dim intParkZoneID As Integer = .Item("fdParkZoneID")
                    If intParkZoneID > 0 Then
                        DA.ParkZone.Update(intParkZoneID, .Item("fdDescription"), .Item("fdActive"))
                    Else
                        .Item("fdParkZoneID") = DA.ParkZone.Insert(intLocationID, .Item("fdZoneID"), .Item("fdDescription"))
                    End If
                End With
            Next
            IDMParkZone.UpdateByRalderiaLocation(intLocationID)
            objScope.Complete()
        End Using
    End Sub

    Public Sub SaveDealers(ByVal intLocationID As Integer, ByVal dtbDealers As DataTable)
        Using objScope = New TxScope
            For i As Integer = 0 To dtbDealers.Rows.Count - 1
                With dtbDealers.Rows(i)
                    ' InsertUpdate returns the link ID whether it inserted or updated, and that ID
                    ' is stored in the row for the caller.
                    .Item("fdDealerManufacturerID") = LocationDealerManufacturer.InsertUpdate(intLocationID, .Item("fdManufacturerID"), .Item("fdDealerCode"))
                End With
            Next
            objScope.Complete()
        End Using
    End Sub

    ''' <summary>
    ''' Deletes dealer links by their own IDs, not by location, all in one scope.
    ''' </summary>
    Public Sub DeleteDealers(ByVal aryDealerManufacturerIDs() As Integer)
        Using objScope = New TxScope
            For i As Integer = 0 To aryDealerManufacturerIDs.Length - 1
                LocationDealerManufacturer.Delete(aryDealerManufacturerIDs(i))
            Next
            objScope.Complete()
        End Using
    End Sub

    '////////////////////////////////////////////////////////////////////////////////////////////
    ' Function to add a route location to the database.  
    '////////////////////////////////////////////////////////////////////////////////////////////
    Public Function AddRouteLocation(ByVal intRouteLocationType As Integer, ByVal strLocationName As String) As Integer
        ' Passes 0 as the location ID to the three-argument overload.
        Return AddRouteLocation(intRouteLocationType, strLocationName, 0)
    End Function
    Public Function AddRouteLocation(ByVal intRouteLocationType As Integer, ByVal strLocationName As String, ByVal intLocationID As Integer) As Integer
        Return RouteLocation.AddRouteLocation(intRouteLocationType, strLocationName, intLocationID)
    End Function

    '////////////////////////////////////////////////////////////////////////////////////////////
    ' Function to update a route location in the database.  
    '////////////////////////////////////////////////////////////////////////////////////////////
    Public Sub UpdateRouteLocation(ByVal intRouteLocationID As Integer, ByVal strLocationName As String, ByVal intRouteLocationTypeID As Integer)
        ' Passes 0 as the location ID to the four-argument overload.
        UpdateRouteLocation(intRouteLocationID, strLocationName, intRouteLocationTypeID, 0)
    End Sub
    Public Sub UpdateRouteLocation(ByVal intRouteLocationID As Integer, ByVal strLocationName As String, ByVal intRouteLocationTypeID As Integer, ByVal intLocationID As Integer)
        RouteLocation.UpdateRouteLocation(intRouteLocationID, strLocationName, intRouteLocationTypeID, intLocationID)
    End Sub
#End Region

End Class
