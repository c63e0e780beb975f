' Moves vehicles between locations by tying each move to a load. Arrivals and departures, for one
' VIN or for every row of a "List" table, create a vehicle record when none exists, check the
' vehicle's current location, place it on a suitable load and then record the location change
' through Vehicle and Load. GetVehiclesWrapper builds the one-row List table that
' ArrivalVehiclesWrapper feeds to ArriveVehicles. ArriveVehicles and the full ArriveVehicle
' overload both call DepartVehicles to auto-outgate a vehicle still at a non-yard location, one
' minute before the arrival. Instance state (Load, VehicleID, origin and destination IDs, status
' ID and second route code) is set by the constructors and properties and read by Arrive, Depart
' and the ArriveVehicle overloads. Every multi-step write runs in a TxScope opened with
' TransactionScopeOption.Required, so nested calls join an enclosing scope and tx.Complete is
' reached only when no earlier step threw.
Imports System.Transactions
Imports Melsabex.RALDERIA.DA
Imports Melsabex.Library

#Region " Class Definition "

''' <Class>
''' 	<Name>LoadVehicle</Name>
''' 	<Namespace>Melsabex.RALDERIA.BO.LoadVehicle.vb</Namespace>
''' 	<GeneratedFromTable>
'''     Select * from tbLoadVehicle
'''     Select * from tbLoadVehicleDiscrepancy
'''     Select * from tbLoadVehicleEventStatus
'''     Select * from tbLoadVehicleEventStatus
'''     Select * from tbLoadVehicleHold
'''     Select * from tbLoad
'''     Select * from tbVehicleType 
'''     Select * from tbVehicle 
'''     Select * from tbLocation
'''     Select * from Fleet
'''     Select * from tbVehicleHolds 
'''     Select * from tbHoldType 
'''     Select * from tbStaff 
'''     Select * from tbOpsUser 
'''     Select * from tbVehicleLocation 
'''     Select * from tbVehicleDamageDetails 
'''     Select * from tbEventTypes 
'''     Select * from Route 
'''     Select * from tbEnclosure 
'''     Select * from tbLocationType 
'''     Select * from tbParkZone 
'''     Select * from tbManufacturer 
'''     Select * from tbCarrier[/GeneratedFromTable]
''' 	<Description>
''' 	</Description>
''' 	<Purpose>
''' 	</Purpose>
''' 	<Notes>
''' 	</Notes>
''' </Class>
Public Class LoadVehicle

#End Region

    ''' <summary>
    ''' Status ID copied onto the Vehicle object just before the full ArriveVehicle overload calls
    ''' Vehicle.ArriveVehicle. It is set only through intStatusID and is 0 until then.
    ''' </summary>
    Private m_intStatusID As Integer
    ''' <summary>
    ''' Second route code shared between the ArriveVehicle overloads. The shortest overload stores
    ''' it here, and the overload without it reads it back, turning Nothing into an empty string. It
    ''' keeps its value for later calls on the same instance.
    ''' </summary>
    Private m_strRouteCode2 As String

    Public Property strRouteCode2() As String
        Get
            Return m_strRouteCode2
        End Get
        Set(ByVal value As String)
            m_strRouteCode2 = value
        End Set
    End Property

    Public Property intStatusID() As Int32
        Get
            Return m_intStatusID
        End Get
        Set(ByVal value As Int32)
            m_intStatusID = value
        End Set
    End Property

    ''' <summary>
    ''' Load this vehicle belongs to. Arrive and Depart refuse to run while its ID is 0, and they
    ''' pass the object itself to Vehicle.Arrive and Vehicle.Depart.
    ''' </summary>
    Private mobjLoad As Load
    Public Property Load() As Load
        Get
            Return mobjLoad
        End Get
        Set(ByVal value As Load)
            mobjLoad = value
        End Set
    End Property

    Private mintVehicleID As Integer
    Public Property VehicleID() As Int32
        Get
            Return mintVehicleID
        End Get
        Set(ByVal value As Int32)
            mintVehicleID = value
        End Set
    End Property

    ''' <summary>
    ''' Location the vehicle leaves from. Depart requires the vehicle's current location and the
    ''' row-bay's location to equal this ID.
    ''' </summary>
    Private mintOriginLocationID As Integer
    Public Property OriginLocationID() As Int32
        Get
            Return mintOriginLocationID
        End Get
        Set(ByVal value As Int32)
            mintOriginLocationID = value
        End Set
    End Property

    ''' <summary>
    ''' Location the vehicle arrives at. Arrive fills a blank row-bay location with it, rejects any
    ''' other non-zero location, and uses it for the zone D lookup.
    ''' </summary>
    Private mintDestinationLocationID As Integer
    Public Property DestinationLocationID() As Int32
        Get
            Return mintDestinationLocationID
        End Get
        Set(ByVal value As Int32)
            mintDestinationLocationID = value
        End Set
    End Property

#Region " Public Sub New "
    ''' <Summary>
    ''' LoadVehicle Method New(). 
    ''' </Summary>
    ''' <revisionHistory>
    ''' 
    ''' </revisionHistory>
    Public Sub New()
        'Create known instances of associated objects
        mobjLoad = New Load()

    End Sub
    ''' <Summary>
    ''' LoadVehicle Method New(ByVal objLoad As Load,ByVal intVehicleID As Integer, ByVal intOriginLocationID As Integer, ByVal intDestinationLocationID As Integer). 
    ''' </Summary>
    ''' <param name="objLoad"></param>
    ''' <param name="intVehicleID"></param>
    ''' <param name="intOriginLocationID"></param>
    ''' <param name="intDestinationLocationID"></param>
    ''' <revisionHistory>
    ''' 
    ''' </revisionHistory>
    Public Sub New(ByVal objLoad As Load, ByVal intVehicleID As Integer, ByVal intOriginLocationID As Integer, ByVal intDestinationLocationID As Integer)
        ' Running the parameterless constructor first creates a blank Load. The next assignment
        ' then replaces it with the caller's Load, which is not checked for Nothing here.
        Me.New()
        mobjLoad = objLoad
        mintVehicleID = intVehicleID
        mintOriginLocationID = intOriginLocationID
        mintDestinationLocationID = intDestinationLocationID

    End Sub

    ''' <summary>
    ''' LoadVehicle Method New()
    ''' </summary>
    ''' <param name="intLoadVehicleID"></param>
    ''' <revision></revision>
    Public Sub New(ByVal intLoadVehicleID As Int32)

        ' Chaining to New() leaves Load as a new blank Load. This constructor fills only the
        ' vehicle, origin and destination IDs from the stored record, and it does not load the
        ' Load itself.
        Me.New()
        Dim dstLoadVehicle As DataSet

        ' Only the first row of the first table is read. An ID with no record raises an exception
        ' at Rows(0) instead of producing an empty object.
        dstLoadVehicle = Melsabex.RALDERIA.DA.LoadVehicle.Select(intLoadVehicleID, ResultSetType.WithDetails)
        ' Each value goes through CStr and then Integer.Parse. A DBNull in any of these three
        ' columns therefore raises an exception instead of becoming 0.
        mintVehicleID = Integer.Parse(CStr(dstLoadVehicle.Tables(0).Rows(0)("fdVehicleID")))
        mintOriginLocationID = Integer.Parse(CStr(dstLoadVehicle.Tables(0).Rows(0)("fdOriginID")))
        mintDestinationLocationID = Integer.Parse(CStr(dstLoadVehicle.Tables(0).Rows(0)("fdDestinationID")))
    End Sub

#End Region


    ''' <summary>
    ''' Arrives a single VIN by packing the arguments into the one-row List table and handing it to
    ''' ArriveVehicles with user ID 0 and the event date as the arrival date. The DateTime becomes
    ''' the String that ArriveVehicles expects through Visual Basic's implicit conversion. No park
    ''' zone is passed, so ArriveVehicles looks up the location's zone D.
    ''' </summary>
    Public Sub ArrivalVehiclesWrapper(ByVal strWholeVIN As String, ByVal intLocationID As Integer, ByVal dtmWorkDate As DateTime, ByVal dtmEventDate As DateTime,
        ByVal intCarrierID As Integer, ByVal strOperator As String, ByVal strBayLocation As String, ByVal strDriver As String, ByVal strComments As String,
        Optional ByVal intEventSourceID As Integer = 0, Optional ByVal intEventSourceRecordID As Integer = 0, Optional ByVal strVINModel As String = "",
        Optional ByVal intVehicleID As Integer = 0, Optional ByVal intManufacturerID As Integer = 0, Optional ByVal intVINModelID As Integer = 0,
        Optional ByVal strEntryDate As String = "")
        ' The Using block disposes the DataSet as soon as ArriveVehicles returns. The vehicle ID
        ' that ArriveVehicles may write back into the row is not read again here.
        Using dstVehicles As DataSet = GetVehiclesWrapper(strWholeVIN, intLocationID, dtmWorkDate, dtmEventDate, intCarrierID, strOperator, strBayLocation,
                                                          strDriver, strComments, intEventSourceID, intEventSourceRecordID, strVINModel, intVehicleID, intManufacturerID,
                                                          intVINModelID, strEntryDate)
            ArriveVehicles(dstVehicles, 0, strDriver, dtmEventDate, intLocationID)
        End Using
    End Sub

    ''' <summary>
    ''' Builds a DataSet with one table named List holding one row, in the column layout that
    ''' ArriveVehicles and DepartVehicles read by name. The arrival and departure code depends on
    ''' these column names, so renaming one here breaks those loops.
    ''' </summary>
    Public Shared Function GetVehiclesWrapper(ByVal strWholeVIN As String, ByVal intLocationID As Integer, ByVal dtmWorkDate As DateTime, ByVal dtmEventDate As DateTime,
        ByVal intCarrierID As Integer, ByVal strOperator As String, ByVal strBayLocation As String, ByVal strDriver As String, ByVal strComments As String,
        Optional ByVal intEventSourceID As Integer = 0, Optional ByVal intEventSourceRecordID As Integer = 0, Optional ByVal strVINModel As String = "",
        Optional ByVal intVehicleID As Integer = 0, Optional ByVal intManufacturerID As Integer = 0, Optional ByVal intVINModelID As Integer = 0,
        Optional ByVal strEntryDate As String = "") As DataSet
        Using dstVehicles As New DataSet
            dstVehicles.Tables.Add("List")

            With dstVehicles.Tables("List").Columns
                ' fdWorkDate, fdEventDate and fdEntryDate are String columns. DateTime values
                ' assigned to them are stored as text, and the arrival code later parses them back
                ' with CDate.
                .Add("fdWorkDate", GetType(String))
                .Add("fdOperator", GetType(String))
                .Add("fdCarrierID", GetType(Int32))
                .Add("fdDriver", GetType(String))
                .Add("fdWholeVIN", GetType(String))
                .Add("fdVehicleID", GetType(Int32))
                .Add("fdComment", GetType(String))
                .Add("fdBayLocation", GetType(String))
                .Add("fdEventSourceID", GetType(Int32))
                .Add("fdEventSourceRecordID", GetType(Int32))
                .Add("fdManufacturerID", GetType(Int32))
                .Add("fdVINModelID", GetType(Int32))
                .Add("fdEventDate", GetType(String))
                .Add("fdEntryDate", GetType(String))
            End With

            Dim dtrNew As DataRow = dstVehicles.Tables("List").NewRow
            dtrNew("fdWorkDate") = dtmWorkDate
            dtrNew("fdOperator") = strOperator
            dtrNew("fdCarrierID") = intCarrierID
            dtrNew("fdDriver") = strDriver
            dtrNew("fdWholeVIN") = strWholeVIN
            dtrNew("fdVehicleID") = intVehicleID
            dtrNew("fdComment") = strComments
            dtrNew("fdBayLocation") = strBayLocation
            ' An event source of 0 is stored as DBNull, so the row records no source instead of
            ' source 0. fdEventSourceRecordID, by contrast, keeps a 0.
            dtrNew("fdEventSourceID") = IIf(intEventSourceID = 0, DBNull.Value, intEventSourceID)
            dtrNew("fdEventSourceRecordID") = intEventSourceRecordID
            dtrNew("fdManufacturerID") = intManufacturerID
            dtrNew("fdVINModelID") = intVINModelID
            ' CStr formats the event date with the current culture, and DepartVehicles passes that
            ' text on unchanged.
            dtrNew("fdEventDate") = CStr(dtmEventDate)
            ' A blank or empty entry date becomes DBNull. ArriveVehicles then falls back to
            ' fdEventDate when it arrives a vehicle that is already on a matching load.
            dtrNew("fdEntryDate") = IIf(strEntryDate.Trim.Length = 0, DBNull.Value, strEntryDate)

            dstVehicles.Tables("List").Rows.Add(dtrNew)

            Return dstVehicles
        End Using
    End Function

    ''' <summary>
    ''' Arrives every List row at intLocationID inside one transaction scope. For each row it
    ''' auto-departs the VIN from any non-yard current location and refuses a VIN that is already at
    ''' a yard. It inserts a placeholder vehicle when fdVehicleID is 0 and checks that the arrival
    ''' is in sequence. It then arrives the vehicle on its existing load when that load's
    ''' destination matches, or moves it onto a load created once for the whole call. One park zone,
    ''' either passed in or the location's zone D, is used for every row.
    ''' </summary>
    Public Sub ArriveVehicles(ByVal dstVehicles As DataSet, ByVal intUserID As Integer, ByVal strDriver As String, ByVal strArrivalDate As String, ByVal intLocationID As Integer, Optional ByVal intParkZoneID As Integer = 0)

        Dim drwList As DataRow
        Dim dstCheck As DataSet = Nothing
        Dim dstVehicleDetail As DataSet = Nothing
        Dim dtrVehicleDetails As DataRow
        Dim dtrLocationData As SqlClient.SqlDataReader = Nothing
        Dim strLocationCode As String
        Dim intVehicleID As Integer
        Dim strWorkDate As String = ""
        Dim dstCurrentLocation As DataSet
        Dim intLoadID As Integer
        Dim strOperator As String = ""
        ' Captured once as text, so every RemoveVehicleFromLoad call in the loop receives the same
        ' timestamp, however long the batch takes.
        Dim strNowDate As String = Now
        ' Stays 0 until the first row needs a new load. Later rows reuse that load because both
        ' creation points test for 0 first, so one call creates at most one load.
        Dim intLoadCreated As Integer
        Try
            Dim objLoad As New Load
            Dim objVehicle As New Vehicle
            dstVehicleDetail = New DataSet
            dstCheck = New DataSet

            ' An unspecified location is rejected before any lookup or write.
            If intLocationID = 0 Then
                Throw New Melsabex.Library.ValidationException("Location not specified.")
            End If

            ' The reader stays open until the Finally block because fdLocationTypeID is read from
            ' it again after the park zone lookup.
            dtrLocationData = Melsabex.RALDERIA.DA.Location.Search(intLocationID)
            If dtrLocationData.Read Then
                ' The location code prefixes the names of any loads created below, followed by an
                ' underscore and the current time formatted as yyyyMMddHHmmss.
                strLocationCode = dtrLocationData("fdMelsabexLocationCode")
            Else
                Throw New Melsabex.Library.ValidationException("Location may have been deleted.")
            End If

            ' This detail table is the input to objVehicle.Insert when a row has no vehicle ID
            ' yet. It is cleared and refilled for each such row, so an insert always sees a single
            ' detail row.
            dstVehicleDetail.Tables.Add("tbVINDetail")

            With dstVehicleDetail.Tables("tbVINDetail").Columns
                .Add("fdWholeVIN", GetType(String))
                .Add("fdVINModelID", GetType(Integer))
                .Add("fdManufacturerID", GetType(Integer))
                .Add("fdActive", GetType(Integer))
                .Add("fdSold", GetType(Integer))
                .Add("fdComment", GetType(String))
                .Add("fdDealerID", GetType(Integer))
                .Add("fdDealerCode", GetType(String))
                .Add("fdEventSourceID", GetType(Integer))
                .Add("fdEventSourceRecordID", GetType(Integer))
                .Add("fdVehicleID", GetType(Integer))
                .Add("fdHologramNumber", GetType(String))
                .Add("fdEventDate", GetType(String))
                .Add("fdOperator", GetType(String))
                .Add("fdDriver", GetType(String))
                .Add("fdFleetID", GetType(Integer))
                .Add("fdEntryDate", GetType(String))
            End With

            ' When no park zone is passed, the location's zone D is looked up. A result of 0 is
            ' treated as no zone found.
            intParkZoneID = If(intParkZoneID = 0, Melsabex.RALDERIA.DA.ParkZone.FetchIDByLocationIDParkZone(intLocationID, "D"), intParkZoneID)

            ' A dealer location may take arrivals without a zone. Any other location type without
            ' zone D stops the whole call before the transaction opens.
            If intParkZoneID = 0 And dtrLocationData("fdLocationTypeID") <> EnumLocationType.Dealer Then
                Throw New Melsabex.Library.ValidationException("Location does not have zone D - Drop Zone")
            End If

            ' The DepartVehicles, Insert and Load calls made inside the loop run under this
            ' Required scope. A row that throws therefore leaves tx.Complete unreached for the
            ' whole batch.
            Using tx As New Melsabex.Transactions.TxScope(TransactionScopeOption.Required)

                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                '' Does the VIN exist?
                '' if so, Update, else create
                '' Does the Vehicle have a load already created?
                '' if Not, create the load and depart the vehicle
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                For Each drwList In dstVehicles.Tables("List").Rows
                    ' Check the VIN for a Current Location
                    strOperator = CStr(drwList("fdOperator"))
                    ' strWorkDate and strOperator are overwritten on every row. The
                    ' RemoveVehicleFromLoad and ArriveLoad calls below use the current row's
                    ' values.
                    strWorkDate = CStr(drwList("fdWorkDate"))
                    ' The lookup is by VIN, not vehicle ID, and its row count picks the path. More
                    ' than one row throws, exactly one row leads to the location-type test, and
                    ' none goes straight on to the vehicle-ID check.
                    dstCurrentLocation = Melsabex.RALDERIA.DA.VehicleLocation.GetCurrentLocation(drwList("fdWholeVIN"))

                    ' Check for multiple locations
                    If dstCurrentLocation.Tables(0).Rows.Count > 1 Then
                        ' Two current locations for one VIN stop the whole batch. The message
                        ' carries both the VIN and the row's fdVehicleID.
                        Throw New Exception(drwList("fdWholeVIN") & " has more than one current location.  This violates data integrity rules. fdVehicleID=" & drwList("fdVehicleID") & ".")
                    End If

                    If dstCurrentLocation.Tables(0).Rows.Count = 1 Then
                        ' Only a current location of type 2 (Melsabex Yard) blocks the arrival. Any
                        ' other current location is departed automatically, and the vehicle is
                        ' taken off its load rather than left on it to form a mixed load.
                        If dstCurrentLocation.Tables(0).Rows(0)("fdLocationTypeID") <> EnumLocationType.Yard Then ' Melsabex Yard
                            ' Save the comment - we will need to replace it when arriving the vehicle
                            Dim strCurrentComment As String = drwList("fdComment")
                            ' Kept as Object so that the work date can be restored exactly as it
                            ' was stored once the outgate has overwritten it.
                            Dim objCurrentWorkDate As Object = drwList("fdWorkDate")

                            ' Calculate departure - it HAS to go -yes we want to *apportion the load, not just leave it on there and create a mixed load.
                            Dim dtmCalculateDate As Date = strArrivalDate

                            ' Example: an arrival date of 10:00 gives an outgate at 09:59. The
                            ' departure is therefore logged before the arrival, and the sequence
                            ' check below sees the two events in order.
                            dtmCalculateDate = dtmCalculateDate.AddMinutes(-1)
                            ' The row's dates and comment are overwritten so the copy taken next
                            ' carries the outgate values. All three are restored after
                            ' DepartVehicles returns.
                            drwList("fdEventDate") = dtmCalculateDate
                            drwList("fdWorkDate") = dtmCalculateDate
                            drwList("fdComment") = "Auto Outgate." ' need to set the comment for the outgate here.

                            ' DepartVehicles works on a "List" table holding a copy of this row only.
                            ' When fdVehicleID is 0 it inserts the vehicle and writes the new ID back
                            ' into that copy, which is copied to this row, so the vehicle ID read
                            ' below is already set after an auto outgate.
                            Using dstOutgate As DataSet = dstVehicles.Clone()
                                dstOutgate.Tables("List").ImportRow(drwList)
                                ' The vehicle departs from its current location's ID. "AO" goes in
                                ' as DepartVehicles's strDriver argument, which becomes the driver
                                ' on any load that DepartVehicles creates.
                                DepartVehicles(dstOutgate, intUserID, "AO", dtmCalculateDate.ToString, dstCurrentLocation.Tables(0).Rows(0)("fdLocationID"))
                                drwList("fdVehicleID") = dstOutgate.Tables("List").Rows(0)("fdVehicleID")
                            End Using

                            ' CDate parses the arrival date string with the current culture, so
                            ' strArrivalDate must be text that CDate accepts, as the earlier Date
                            ' assignment also requires. The column is String, so the parsed date
                            ' is stored back as text.
                            drwList("fdEventDate") = CDate(strArrivalDate)
                            drwList("fdWorkDate") = objCurrentWorkDate
                            drwList("fdComment") = strCurrentComment
                        Else
                            ' Comparing location IDs only chooses the message. Both branches throw
                            ' a ValidationException and end the batch.
                            If dstCurrentLocation.Tables(0).Rows(0)("fdLocationID") = intLocationID Then
                                Dim strMessage As String = drwList("fdWholeVIN") & " has already arrived at this location."
                                Throw New Melsabex.Library.ValidationException(strMessage)
                            Else
                                Dim strMessage As String = drwList("fdWholeVIN") & " has not departed from " & dstCurrentLocation.Tables(0).Rows(0)("fdLocationName") & "."
                                Throw New Melsabex.Library.ValidationException(strMessage)
                            End If

                        End If
                    End If

                    ' A value of 0 here means the row named a VIN without a known vehicle ID and
                    ' no auto outgate has supplied one.
                    intVehicleID = drwList("fdVehicleID")

                    If intVehicleID = 0 Then

                        'collect the vehicle details
                        dstVehicleDetail.Clear()

                        ' Clearing the DataSet empties its rows but keeps the columns.
                        ' fdVINModelID, fdManufacturerID, fdVehicleID, fdOperator and fdDriver are
                        ' not set and stay DBNull.
                        dtrVehicleDetails = dstVehicleDetail.Tables("tbVINDetail").NewRow

                        dtrVehicleDetails("fdWholeVIN") = drwList("fdWholeVIN")
                        dtrVehicleDetails("fdActive") = True
                        dtrVehicleDetails("fdSold") = False
                        dtrVehicleDetails("fdComment") = ""
                        dtrVehicleDetails("fdDealerID") = 0
                        dtrVehicleDetails("fdDealerCode") = ""
                        dtrVehicleDetails("fdEventSourceID") = drwList("fdEventSourceID")
                        dtrVehicleDetails("fdEventSourceRecordID") = drwList("fdEventSourceRecordID")
                        dtrVehicleDetails("fdHologramNumber") = ""
                        dtrVehicleDetails("fdEventDate") = drwList("fdEventDate")
                        dtrVehicleDetails("fdFleetID") = 0
                        ' The entry date of a new vehicle is the row's event date, not its
                        ' fdEntryDate.
                        dtrVehicleDetails("fdEntryDate") = drwList("fdEventDate")

                        dstVehicleDetail.Tables("tbVINDetail").Rows.Add(dtrVehicleDetails)
                        '============================================================
                        'check for Vehicle and if doesn't exist, create a placeholder
                        intVehicleID = objVehicle.Insert(dstVehicleDetail, intUserID)
                        ' Insert returning 0 or a negative number is treated as a rejected VIN,
                        ' and the whole batch stops.
                        If intVehicleID <= 0 Then
                            Throw New Melsabex.Library.ValidationException(drwList("fdWholeVIN") & " is Invalid.")
                        Else
                            drwList("fdVehicleID") = intVehicleID
                        End If
                        '============================================================
                    End If

                    ' Arrival is out of place or invalid
                    If Melsabex.RALDERIA.DA.Vehicle.VehicleActionValidateArrivalInSequence(CInt(drwList("fdVehicleID")), CDate(drwList("fdEventdate"))) < 1 Then
                        ' A result below 1 from the sequence check ends the batch. The check uses
                        ' fdEventDate, which for an auto-outgated row is the arrival date restored
                        ' above.
                        Throw New Melsabex.Library.ValidationException(drwList("fdWholeVIN") & ". Arrival must not precede an existing outgate.")
                    End If

                    ' Only the first returned load row is used. When several exist, the row that
                    ' comes first decides between the two branches below.
                    dstCheck = Melsabex.RALDERIA.DA.LoadVehicle.Fetch(intVehicleID, "", False)

                    ' Is the VIN on a load?
                    If dstCheck.Tables(0).Rows.Count > 0 Then
                        'Check the load for the fdDestinationLocationID
                        intLoadID = CInt(dstCheck.Tables(0).Rows(0)("fdLoadID"))
                        ' A DBNull destination counts as 0, which can never equal the location ID
                        ' already validated as non-zero, so such a load takes the mismatch branch.
                        If IIf(IsDBNull(dstCheck.Tables(0).Rows(0)("fdDestinationID")), 0, dstCheck.Tables(0).Rows(0)("fdDestinationID")) = intLocationID Then
                            ' The vehicle is arrived on its existing load with the row's work
                            ' date. The entry date falls back to fdEventDate when fdEntryDate is
                            ' DBNull, and the bay location is read from the table's first row
                            ' rather than the current one.
                            objVehicle.ArriveVehicle(intVehicleID, intUserID, intLocationID, CStr(drwList("fdWorkDate")), intParkZoneID,
                                                   intLoadID, CInt(drwList("fdEventSourceID")), CInt(drwList("fdEventSourceRecordID")), CStr(IIf(IsDBNull(drwList("fdEntryDate")), drwList("fdEventDate"), drwList("fdEntryDate"))),
                                                   strOperator, "", "", CStr(IIf(IsDBNull(dstVehicles.Tables(0).Rows(0)("fdBayLocation")), "", dstVehicles.Tables(0).Rows(0)("fdBayLocation"))))
                            ' The vehicle is arrived before it is removed from the load, so the
                            ' arrival still records against intLoadID. The current row's work date
                            ' is used for the removal.
                            objLoad.RemoveVehicleFromLoad(intVehicleID, intLoadID, intUserID, strWorkDate, strOperator, strNowDate)

                        Else
                            ' For a load bound elsewhere, the vehicle is logged as unloaded and
                            ' taken off that load, with the row's work date given as both work
                            ' date and event date. Only then is it put on the batch load.
                            Vehicle.LogEvent(EnumEvent.UnloadVehicle, intVehicleID, intUserID, 1, CStr(drwList("fdWorkDate")), CStr(drwList("fdOperator")), "", "", 0, 0, 0, CStr(drwList("fdWorkDate")))
                            objLoad.RemoveVehicleFromLoad(intVehicleID, CLng(dstCheck.Tables(0).Rows(0)("fdLoadID")), intUserID, CStr(drwList("fdWorkDate")), CStr(drwList("fdOperator")), strNowDate)
                            If intLoadCreated = 0 Then
                                ' The load is created for the first row that needs one. Its
                                ' carrier comes from that row and its driver from the strDriver
                                ' argument.
                                intLoadCreated = objLoad.CreateLoad(CInt(drwList("fdCarrierID")), strLocationCode & "_" & Format(Now, "yyyyMMddHHmmss"), 1, True, strDriver, 0, "", "", "", "", "", "", "", "", 0D, 0)
                                intLoadID = intLoadCreated
                            End If
                            ' The vehicle joins the batch load with the row's operator, comment
                            ' and work date and the call's arrival date and location.
                            objLoad.AddVehicleToLoad(intLoadCreated, intVehicleID, intUserID, CStr(drwList("fdOperator")), "", strArrivalDate, "", 0, intLocationID, 0, "", CStr(drwList("fdComment")), "", "",
                                                     CStr(drwList("fdWorkDate")))

                            ' ArriveLoad runs once for each row that reaches this branch, every
                            ' time against the same created load, using that row's event source,
                            ' event date and driver.
                            If intLoadCreated <> 0 Then objLoad.ArriveLoad(intLoadCreated, intUserID, intLocationID, strWorkDate, strOperator, CInt(drwList("fdEventSourceID")), CInt(drwList("fdEventSourceRecordID")), "", False, CStr(drwList("fdEventDate")), CStr(drwList("fdDriver")), False, 0, CStr(IIf(IsDBNull(dstVehicles.Tables(0).Rows(0)("fdBayLocation")), "", dstVehicles.Tables(0).Rows(0)("fdBayLocation"))))
                        End If
                    Else
                        ' create a load
                        If intLoadCreated = 0 Then
                            ' A vehicle on no load still needs one for the arrival. It is put on
                            ' the batch load, arrived against it and removed from it straight
                            ' away, so it ends up at the location and off the load.
                            intLoadCreated = objLoad.CreateLoad(CInt(drwList("fdCarrierID")), strLocationCode & "_" & Format(Now, "yyyyMMddHHmmss"), 1, True, strDriver, 0, "", "", "", "", "", "", "", "", 0D, 0)
                            intLoadID = intLoadCreated
                        End If
                        objLoad.AddVehicleToLoad(intLoadCreated, intVehicleID, intUserID, CStr(drwList("fdOperator")), "", strArrivalDate, "", 0, intLocationID, 0, "", CStr(drwList("fdComment")), "", "", CStr(drwList("fdWorkDate")))

                        ' Unlike the matched-load branch, this arrival passes the strDriver
                        ' argument and the row's comment.
                        objVehicle.ArriveVehicle(intVehicleID, intUserID, intLocationID, CStr(drwList("fdWorkDate")), intParkZoneID, intLoadID, CInt(drwList("fdEventSourceID")), CInt(drwList("fdEventSourceRecordID")), CStr(IIf(IsDBNull(strArrivalDate), drwList("fdEventDate"), strArrivalDate)), strOperator, strDriver, CStr(drwList("fdComment")), CStr(IIf(IsDBNull(dstVehicles.Tables(0).Rows(0)("fdBayLocation")), "", dstVehicles.Tables(0).Rows(0)("fdBayLocation"))))
                        objLoad.RemoveVehicleFromLoad(intVehicleID, intLoadCreated, intUserID, strWorkDate, strOperator, strNowDate)
                    End If
                    ' Resets the ID to 0 before the next row, which reads it again from
                    ' fdVehicleID.
                    intVehicleID = Nothing
                    Dim intManufacturerID As Integer = drwList("fdManufacturerID")
                    strOperator = drwList("fdOperator")
                Next
                ' Reached only when every row has passed. An exception in any row skips this call
                ' and leaves the loop.
                tx.Complete()
            End Using
        Finally
            ' The inner Try discards errors from closing the reader or disposing the DataSets. An
            ' exception thrown in the loop is therefore the one the caller receives.
            Try
                If dtrLocationData IsNot Nothing Then dtrLocationData.Close()
                If dstCheck IsNot Nothing Then dstCheck.Dispose()
                If dstVehicleDetail IsNot Nothing Then dstVehicleDetail.Dispose()
            Catch
            End Try
        End Try
    End Sub

    ''' <Summary>
    ''' LoadVehicle Function ArriveVehicle(). 
    ''' </Summary>
    ''' <param name="strVIN"></param>
    ''' <param name="intLocationID"></param>
    ''' <param name="strProductionStatus"></param>
    ''' <param name="strDealerCode"></param>
    ''' <param name="strRouteCode"></param>
    ''' <param name="dtmProductionDate"></param>
    ''' <param name="intCarrierID"></param>
    ''' <param name="dtmWorkDate"></param>
    ''' <param name="dtmEventDate"></param>
    ''' <param name="strOperator"></param>
    ''' <param name="objParkZoneRowBay"></param>
    ''' <param name="strDriver"></param>
    ''' <param name="strComments"></param>
    ''' <param name="intEventSourceID"></param>
    ''' <param name="intUserID"></param>
    ''' <param name="intVehicleID"></param>
    ''' <param name="strRouteCode2"></param>
    ''' <revisionHistory>
    ''' 
    ''' </revisionHistory>
    Public Function ArriveVehicle(ByVal strVIN As String, ByVal intLocationID As Integer, ByVal strProductionStatus As String, ByVal strDealerCode As String, ByVal strRouteCode As String, ByVal dtmProductionDate As DateTime, ByVal intCarrierID As Integer, ByVal dtmWorkDate As DateTime, ByVal dtmEventDate As DateTime, ByVal strOperator As String, ByVal objParkZoneRowBay As ParkZoneRowBay, ByVal strDriver As String, ByVal strComments As String, ByVal intEventSourceID As Integer, ByVal intUserID As Integer, ByVal intVehicleID As Integer, ByVal strRouteCode2 As String) As Vehicle.LocationChangedEventResults
        ' The route code is kept on the instance because the overload called next has no route
        ' code parameter and reads this field instead. The value stays set for later calls on this
        ' object.
        m_strRouteCode2 = strRouteCode2
        ' Fills the extra parameters with zeros and empty strings: record ID 0, no VIN model,
        ' manufacturer and VIN model IDs 0, no entry date and load ID 0. With load ID 0, the full
        ' overload picks or creates a load on its own.
        Return ArriveVehicle(strVIN, intLocationID, strProductionStatus, strDealerCode, strRouteCode, dtmProductionDate, intCarrierID, dtmWorkDate, dtmEventDate, strOperator, objParkZoneRowBay, strDriver, strComments,
                             intEventSourceID, 0, "", intVehicleID, 0, 0, "", intUserID, 0)
    End Function

    ''' <summary>
    ''' Forwards every argument to the full overload and adds the stored second route code, or an
    ''' empty string when it is Nothing.
    ''' </summary>
    Public Function ArriveVehicle(ByVal strVIN As String, ByVal intLocationID As Integer, ByVal strProductionStatus As String, ByVal strDealerCode As String, ByVal strRouteCode As String, ByVal dtmProductionDate As DateTime, ByVal intCarrierID As Integer, ByVal dtmWorkDate As DateTime, ByVal dtmEventDate As DateTime, ByVal strOperator As String, ByVal objParkZoneRowBay As ParkZoneRowBay, ByVal strDriver As String, ByVal strComments As String, ByVal intEventSourceID As Integer, ByVal intEventSourceRecordID As Integer, ByVal strVINModel As String, ByVal intVehicleID As Integer, ByVal intManufacturerID As Integer, ByVal intVINModelID As Integer, ByVal strEntryDate As String, ByVal intUserID As Integer, ByVal intLoadID As Integer) As Vehicle.LocationChangedEventResults
        Return ArriveVehicle(strVIN, intLocationID, strProductionStatus, strDealerCode, strRouteCode, dtmProductionDate, intCarrierID, dtmWorkDate, dtmEventDate, strOperator, objParkZoneRowBay, strDriver, strComments,
                             intEventSourceID, intEventSourceRecordID, strVINModel, intVehicleID, intManufacturerID, intVINModelID, strEntryDate, intUserID, intLoadID, If(IsNothing(m_strRouteCode2), "", m_strRouteCode2))
    End Function

    ''' <Summary>
    ''' LoadVehicle Function ArriveVehicle(). 
    ''' </Summary>
    ''' <returns>Vehicle.LocationChangedEventResults</returns>
    ''' <param name="strVIN"></param>
    ''' <param name="intLocationID"></param>
    ''' <param name="strProductionStatus"></param>
    ''' <param name="strDealerCode"></param>
    ''' <param name="strRouteCode"></param>
    ''' <param name="dtmProductionDate"></param>
    ''' <param name="intCarrierID"></param>
    ''' <param name="dtmWorkDate"></param>
    ''' <param name="dtmEventDate"></param>
    ''' <param name="strOperator"></param>
    ''' <param name="objParkZoneRowBay"></param>
    ''' <param name="strDriver"></param>
    ''' <param name="strComments"></param>
    ''' <param name="intEventSourceID"></param>
    ''' <param name="intEventSourceRecordID"></param>
    ''' <param name="strVINModel"></param>
    ''' <param name="intVehicleID"></param>
    ''' <param name="intManufacturerID"></param>
    ''' <param name="intVINModelID"></param>
    ''' <param name="strEntryDate"></param>
    ''' <param name="intUserID"></param>
    ''' <param name="strRouteCode2"></param>
    ''' <revisionHistory>
    ''' 
    ''' </revisionHistory>
    Public Function ArriveVehicle(ByVal strVIN As String, ByVal intLocationID As Integer, ByVal strProductionStatus As String, ByVal strDealerCode As String, ByVal strRouteCode As String, ByVal dtmProductionDate As DateTime, ByVal intCarrierID As Integer, ByVal dtmWorkDate As DateTime, ByVal dtmEventDate As DateTime, ByVal strOperator As String, ByVal objParkZoneRowBay As ParkZoneRowBay, ByVal strDriver As String, ByVal strComments As String, ByVal intEventSourceID As Integer, ByVal intEventSourceRecordID As Integer, ByVal strVINModel As String, ByVal intVehicleID As Integer, ByVal intManufacturerID As Integer, ByVal intVINModelID As Integer, ByVal strEntryDate As String, ByVal intUserID As Integer, ByVal intLoadID As Integer, ByVal strRouteCode2 As String) As Vehicle.LocationChangedEventResults
        ' Arrives one VIN at intLocationID in one transaction scope. It validates the location and
        ' park zone, finds or inserts the vehicle, and auto-departs it from a non-yard current
        ' location. It then settles which load the arrival belongs to and calls
        ' Vehicle.ArriveVehicle, whose result is what this method returns.
        Dim objLoad = New Load
        Dim objVehicle = New Vehicle
        Dim objLCER As New Vehicle.LocationChangedEventResults


        objLCER.VehicleEvent = EnumEvent.Arrive
        ' A DateTime equal to Nothing is DateTime.MinValue, so an unset event date or work date
        ' becomes the current time.
        dtmEventDate = If(dtmEventDate = Nothing, Date.Now, dtmEventDate)
        dtmWorkDate = If(dtmWorkDate = Nothing, Date.Now, dtmWorkDate)

        ' The scope opens before validation, so the location checks and every write below share
        ' one transaction.
        Using tx As New Melsabex.Transactions.TxScope(TransactionScopeOption.Required)
            If intLocationID = 0 Then
                Throw New Melsabex.Library.ValidationException("Location not specified.")
            End If

            Using dtrLocationData As SqlClient.SqlDataReader = Location.Fetch(intLocationID)
                If dtrLocationData.Read() Then
                    objLCER.LocationCode = dtrLocationData("fdMelsabexLocationCode")
                    ' A missing row-bay becomes a blank one, which then goes through the same
                    ' minimum-validity test as one the caller supplied.
                    If IsNothing(objParkZoneRowBay) Then objParkZoneRowBay = New ParkZoneRowBay()
                    If Not objParkZoneRowBay.IsValidMinimum Then
                        ' A location flagged fdUsePrebay requires a valid row-bay from the caller.
                        ' Any other location falls back to its zone D.
                        If CBool(dtrLocationData("fdUsePrebay")) Then
                            Throw New Melsabex.Library.ValidationException(
                                String.Format("A valid destination Row-Bay at Location ID {1} (requires Prebay) was not provided for VIN {0}.", strVIN, intLocationID))
                        Else

                            With objParkZoneRowBay.ParkZoneRow
                                ' Only a zero park zone ID is replaced. A zone the caller gave is
                                ' kept even when the row-bay fails the minimum test.
                                If .ParkZone.ID = 0 Then .ParkZone.ID = Melsabex.RALDERIA.DA.ParkZone.FetchIDByLocationIDParkZone(intLocationID, "D")
                                If .ParkZone.ID = 0 AndAlso dtrLocationData("fdLocationTypeID") <> EnumLocationType.Dealer Then
                                    Throw New Melsabex.Library.ValidationException(
                                        $"Location {intLocationID} does not have zone D - Drop Zone or no Park Zone ID was provided for VIN {strVIN}.")
                                End If
                            End With
                        End If
                    End If
                Else
                    Throw New Melsabex.Library.ValidationException(
                        $"No valid location for ID {intLocationID} was found while attempting to arrive VIN {strVIN}.")
                End If

                ' The same row-bay object, possibly completed with zone D, also supplies the bay
                ' location for the auto outgate and goes to Vehicle.ArriveVehicle.
                objLCER.VehicleParkZoneRowBay = objParkZoneRowBay
            End Using

            ' A vehicle ID from the caller takes precedence. Otherwise the ID is looked up from
            ' the VIN: 0 leads to an insert, and -2 is handled below as a VIN stored more than
            ' once.
            intVehicleID = If(intVehicleID <> 0, intVehicleID, Vehicle.GetVehicleIDFromVINorToken(strVIN))

            If intVehicleID = 0 Then
                ' An unknown VIN is inserted with the comments, dealer code, route code, event
                ' source and production date given.
                objLCER.VehicleID = objVehicle.Insert(strVIN, intUserID, True, False, strComments, 0, strDealerCode, "", "", "", "",
                                                      strRouteCode, intEventSourceID, intEventSourceRecordID, "", "", "", dtmProductionDate, 0, 0)
            ElseIf intVehicleID = -2 Then
                Throw New Melsabex.Library.ValidationException($"{strVIN} exists more than once in the database. The operation cannot continue.")
            Else
                objLCER.VehicleID = intVehicleID
            End If

            ' A negative ID, whether left from the lookup (other than -2) or returned by the
            ' insert, means the VIN was rejected.
            If objLCER.VehicleID < 0 Then
                Throw New Melsabex.Library.ValidationException($"VIN {strVIN} failed validation and was not added to the system.")
            End If

            ' Unlike ArriveVehicles, the current location is looked up by vehicle ID, once the
            ' vehicle is known to exist.
            Using dstCurrentLocation As DataSet = Melsabex.RALDERIA.DA.VehicleLocation.GetCurrentLocation(objLCER.VehicleID, ResultSetType.WithDetails)
                If dstCurrentLocation.Tables(0).Rows.Count > 1 Then
                    Throw New Exception($"{strVIN} (ID={objLCER.VehicleID}) has more than one current location which violates data integrity rules.")
                End If
                If dstCurrentLocation.Tables(0).Rows.Count = 1 Then
                    If dstCurrentLocation.Tables(0).Rows(0)("fdLocationTypeID") <> EnumLocationType.Yard Then ' Melsabex Yard
                        ' Auto outgate: a one-row List table is built with the event date minus
                        ' one minute as both work date and event date. DepartVehicles then departs
                        ' the vehicle from its current location with "AO" as driver. Example: an
                        ' event at 10:00 gives a departure at 09:59.
                        Dim objLoadVehicle As New LoadVehicle()
                        Dim dtmCalcDate As DateTime = (If(dtmEventDate = Nothing, Date.Now, dtmEventDate)).AddMinutes(-1)
                        Using dstVehicles As DataSet = GetVehiclesWrapper(strVIN, intLocationID, dtmCalcDate,
                        dtmCalcDate, intCarrierID, strOperator, objParkZoneRowBay.BayLocation, strDriver, "Auto Outgate.", intEventSourceID, intEventSourceRecordID, strVINModel, objLCER.VehicleID, intManufacturerID, intVINModelID, strEntryDate)
                            objLoadVehicle.DepartVehicles(dstVehicles, intUserID, "AO", dtmCalcDate.ToString, dstCurrentLocation.Tables(0).Rows(0)("fdLocationID"))

                        End Using
                    Else
                        If dstCurrentLocation.Tables(0).Rows(0)("fdLocationID") = intLocationID Then
                            Dim strMessage As String = String.Format("{0} has already arrived at this location.", strVIN)
                            Throw New Melsabex.Library.ValidationException(strMessage)
                        Else
                            Dim strMessage As String = String.Format("{0} has not departed from {1}.", strVIN, dstCurrentLocation.Tables(0).Rows(0)("fdLocationName"))
                            Throw New Melsabex.Library.ValidationException(strMessage)
                        End If
                    End If
                End If
            End Using


            ' Is the VIN on A LOAD
            ' Does the Load destination = location
            Dim intTempLoad As Integer = 0
            ' Only the first load row is looked at. A load bound for this location is reused, and
            ' any other load is logged as an unload and the vehicle is taken off it.
            Using dstCheck As DataSet = Melsabex.RALDERIA.DA.LoadVehicle.Fetch(objLCER.VehicleID, "", False)
                If dstCheck.Tables(0).Rows.Count > 0 Then
                    ' Load exists, so check the fdDestinationID in the Load
                    If IIf(IsDBNull(dstCheck.Tables(0).Rows(0)("fdDestinationID")), 0, dstCheck.Tables(0).Rows(0)("fdDestinationID")) = intLocationID Then
                        ' A non-zero intTempLoad means the vehicle is already on a load headed
                        ' here, so it is not added to a load again below.
                        intTempLoad = dstCheck.Tables(0).Rows(0)("fdLoadID")
                    Else
                        ' The unload event ID is stored in the result, with the work date and
                        ' event date logged as separate values.
                        objLCER.LoadChangedVehicleEventID = Vehicle.LogEvent(EnumEvent.UnloadVehicle, objLCER.VehicleID,
                                                                  intUserID, 1, CStr(dtmWorkDate),
                                                                  strOperator, "", strComments, 0, 0, 0, CStr(dtmEventDate))
                        objLoad.RemoveVehicleFromLoad(objLCER.VehicleID, CLng(dstCheck.Tables(0).Rows(0)("fdLoadID")), intUserID,
                                                      CStr(If(dtmWorkDate = Nothing, Date.Now, dtmWorkDate)), strOperator, Date.Now.ToString())
                    End If
                End If
            End Using

            ' Load choice: a new load when there is neither a matching load nor a caller load ID,
            ' then the matching load, then intLoadID. Example: intTempLoad 0 and intLoadID 57 uses
            ' load 57. intTempLoad 31 and intLoadID 57 uses load 31.
            If intTempLoad = 0 AndAlso intLoadID = 0 Then
                ' The new load's name is the location code read above, an underscore and the
                ' current time to the second, and its driver is strDriver.
                objLCER.LoadID = objLoad.CreateLoad(intCarrierID, String.Format("{0}_{1:yyyyMMddHHmmss}", objLCER.LocationCode, Date.Now), 1, True, strDriver, 0, "", "", "", "", "", "", "", "", 0D, 0)
            ElseIf intTempLoad <> 0 Then
                objLCER.LoadID = intTempLoad
            ElseIf intLoadID <> 0 Then
                objLCER.LoadID = intLoadID
            Else
                Throw New Exception($"No valid Load was found or created for VIN {strVIN}.")
            End If

            ' A vehicle already on the matching load is not added twice. Otherwise it joins the
            ' chosen load, whether newly created or passed in.
            If (intTempLoad = 0) Then
                objLoad.AddVehicleToLoad(objLCER.LoadID, objLCER.VehicleID, intUserID, strOperator, "", CStr(dtmEventDate),
                                     "", 0, intLocationID, 0, "", strComments, "", "", CStr(dtmWorkDate))
            End If

            ' The vehicle comes off the load before Vehicle.ArriveVehicle runs, and that call
            ' still receives the load ID, so the arrival is recorded against it.
            objLoad.RemoveVehicleFromLoad(objLCER.VehicleID, objLCER.LoadID, intUserID, CStr(dtmWorkDate), strOperator, Date.Now.ToString())

            ' The instance's status ID travels to Vehicle.ArriveVehicle on the Vehicle object. It
            ' is 0 unless intStatusID was set.
            objVehicle.intStatusID = m_intStatusID
            ' dtmEventDate is passed twice, and the second route code is passed explicitly. The
            ' returned LocationChangedEventResults becomes this method's result.
            objLCER = objVehicle.ArriveVehicle(strVIN, strProductionStatus, strDealerCode, strRouteCode, dtmProductionDate,
                                       intEventSourceID, dtmEventDate, strOperator, strDriver, intCarrierID, intLocationID,
                                       objParkZoneRowBay, intUserID, strComments, objLCER.VehicleID, intManufacturerID,
                                       dtmWorkDate, dtmEventDate, Nothing, objLCER.LoadID, 0, strRouteCode2)

            tx.Complete()
        End Using
        Return objLCER
    End Function

    ''' <summary>
    ''' Departs every List row from intLocationID inside one transaction scope. Rows with
    ''' fdVehicleID 0 get a placeholder vehicle whose new ID is written back into the row. A vehicle
    ''' on a load that starts here departs with that load. Any other vehicle leaves its old load, if
    ''' it has one, and joins one new load for the call, which is departed once after the loop.
    ''' </summary>
    Public Sub DepartVehicles(ByVal dstVehicles As DataSet, ByVal intUserID As Integer, ByVal strDriver As String, ByVal strDepartureDate As String, ByVal intLocationID As Integer, Optional ByVal intDestinationLocationID As Integer = 0, Optional ByVal intDealerID As Integer = 0)

        Dim objLoad As Load = Nothing
        Dim objVehicle As Vehicle = Nothing
        Dim drwList As DataRow = Nothing
        Dim dstVehicles2 As DataSet = Nothing
        Dim dstVehicleDetail As DataSet = Nothing
        Dim dtrLocationData As SqlClient.SqlDataReader = Nothing
        Dim longLoadID As Long
        Dim strLocationCode As String
        Dim dtrNewRow As DataRow = Nothing
        Dim longVehicleID As Long
        Dim strWorkDate As String = Nothing
        Dim strOperator As String = Nothing
        Dim intDepartLoad As Integer
        ' Captured once as text, so every RemoveVehicleFromLoad call in the loop receives the same
        ' timestamp.
        Dim strNowDate As String = Now
        Try
            objLoad = New Load
            dstVehicles2 = New DataSet
            objVehicle = New Vehicle
            dstVehicleDetail = New DataSet

            If intLocationID = 0 Then
                Throw New Melsabex.Library.ValidationException("Location not specified.")
            End If

            ' The reader stays open until the Finally block. Only the location code is read from
            ' it here.
            dtrLocationData = Melsabex.RALDERIA.DA.Location.Search(intLocationID)
            If dtrLocationData.Read Then
                strLocationCode = dtrLocationData("fdMelsabexLocationCode")
            Else
                Throw New Melsabex.Library.ValidationException("Location may have been deleted.")
            End If

            ' Unlike the arrival detail table, this one has no fdOperator, fdDriver or fdEntryDate
            ' column, and fdDealerID is filled from intDealerID.
            dstVehicleDetail.Tables.Add("tbVINDetail")

            With dstVehicleDetail.Tables("tbVINDetail").Columns
                .Add("fdWholeVIN", GetType(String))
                .Add("fdVINModelID", GetType(Integer))
                .Add("fdManufacturerID", GetType(Integer))
                .Add("fdActive", GetType(Integer))
                .Add("fdSold", GetType(Integer))
                .Add("fdComment", GetType(String))
                .Add("fdDealerID", GetType(Integer))
                .Add("fdDealerCode", GetType(String))
                .Add("fdEventSourceID", GetType(Integer))
                .Add("fdEventSourceRecordID", GetType(Integer))
                .Add("fdVehicleID", GetType(Integer))
                .Add("fdHologramNumber", GetType(String))
                .Add("fdEventDate", GetType(String))
                .Add("fdFleetID", GetType(Integer))
            End With

            Using tx As New Melsabex.Transactions.TxScope(TransactionScopeOption.Required)
                For Each drwList In dstVehicles.Tables("List").Rows
                    ' strWorkDate and strOperator keep the last row's values after the loop, and
                    ' the final DepartLoad uses them.
                    strWorkDate = drwList("fdWorkDate")
                    Dim intManufacturerID As Integer = drwList("fdManufacturerID")
                    strOperator = drwList("fdOperator")
                    longVehicleID = drwList("fdVehicleID")
                    ' A value of 0 means the row names a VIN without a known vehicle ID, so a
                    ' placeholder vehicle is inserted.
                    If longVehicleID = 0 Then
                        dstVehicleDetail.Clear()
                        dtrNewRow = dstVehicleDetail.Tables("tbVINDetail").NewRow
                        dtrNewRow("fdWholeVIN") = drwList("fdWholeVIN")
                        dtrNewRow("fdActive") = True
                        dtrNewRow("fdSold") = False
                        dtrNewRow("fdComment") = ""
                        dtrNewRow("fdDealerID") = intDealerID
                        dtrNewRow("fdDealerCode") = ""
                        dtrNewRow("fdEventSourceID") = drwList("fdEventSourceID")
                        dtrNewRow("fdEventSourceRecordID") = drwList("fdEventSourceRecordID")
                        dtrNewRow("fdHologramNumber") = ""
                        dtrNewRow("fdEventDate") = drwList("fdEventDate")
                        dtrNewRow("fdFleetID") = 0
                        dstVehicleDetail.Tables("tbVINDetail").Rows.Add(dtrNewRow)

                        longVehicleID = objVehicle.Insert(dstVehicleDetail, intUserID)
                        If longVehicleID <= 0 Then
                            Throw New Melsabex.Library.ValidationException(drwList("fdWholeVIN") & " is Invalid.")
                        End If

                        ' The calls later in this iteration read the vehicle ID from the row, so
                        ' it has to be written back before they run.
                        drwList("fdVehicleID") = longVehicleID
                    End If

                    ' Only the first load row is checked. Its fdOriginID decides whether the
                    ' vehicle departs with that load or moves to the batch load.
                    dstVehicles2 = Melsabex.RALDERIA.DA.LoadVehicle.Fetch(CInt(longVehicleID), "", False)


                    If dstVehicles2.Tables(0).Rows.Count > 0 Then
                        'Verify the Load's origin = this location and load and load event 
                        intDepartLoad = dstVehicles2.Tables(0).Rows(0)("fdLoadID")
                        ' A DBNull origin counts as 0. It never matches the validated location ID,
                        ' so the vehicle moves to the batch load.
                        If IIf(IsDBNull(dstVehicles2.Tables(0).Rows(0)("fdOriginID")), 0, dstVehicles2.Tables(0).Rows(0)("fdOriginID")) = intLocationID Then
                            'update current load
                            objLoad.DepartLoad(intDepartLoad, intUserID, intLocationID, CStr(drwList("fdWorkDate")), strOperator, CInt(drwList("fdEventSourceID")), CInt(drwList("fdEventSourceRecordID")), "", False, CStr(drwList("fdEventDate")), CInt(drwList("fdVehicleID")))

                        Else
                            ' The unload event uses the row's work date for both dates.
                            ' RemoveVehicleFromLoad then receives the timestamp captured at the
                            ' start.
                            Vehicle.LogEvent(EnumEvent.UnloadVehicle, CInt(longVehicleID), intUserID, 1, CStr(drwList("fdWorkDate")), CStr(drwList("fdOperator")), "", "", 0, 0, 0, CStr(drwList("fdWorkDate")))
                            objLoad.RemoveVehicleFromLoad(CLng(drwList("fdVehicleID")), CLng(dstVehicles2.Tables(0).Rows(0)("fdLoadID")), intUserID, CStr(drwList("fdWorkDate")), CStr(drwList("fdOperator")), strNowDate)
                            ' The batch load is created on first need. Its driver is the strDriver
                            ' argument, which both ArriveVehicles and the full ArriveVehicle pass
                            ' as "AO" for an auto outgate.
                            If longLoadID = 0 Then longLoadID = objLoad.CreateLoad(CInt(drwList("fdCarrierID")), strLocationCode & "_" & Format(Now, "yyyyMMddHHmmss"), 1, True, strDriver, 0, "", "", "", "", "", "", "", "", 0D, 0)

                            'the Vehicle is not on this load
                            objLoad.AddVehicleToLoad(longLoadID, CLng(drwList("fdVehicleID")), intUserID, CStr(drwList("fdOperator")), "", "", strDepartureDate, intLocationID, intDestinationLocationID, intDealerID, "", CStr(drwList("fdComment")), "", "", CStr(drwList("fdWorkDate")))
                        End If
                    Else
                        ' A vehicle on no load joins the batch load with destination and dealer 0.
                        ' The mismatched-load branch passes intDestinationLocationID and
                        ' intDealerID instead.
                        If longLoadID = 0 Then longLoadID = objLoad.CreateLoad(CInt(drwList("fdCarrierID")), strLocationCode & "_" & Format(Now, "yyyyMMddHHmmss"), 1, True, strDriver, 0, "", "", "", "", "", "", "", "", 0D, 0)
                        objLoad.AddVehicleToLoad(longLoadID, CLng(drwList("fdVehicleID")), intUserID, CStr(drwList("fdOperator")), "", "", strDepartureDate, intLocationID, 0, 0, "", CStr(drwList("fdComment")), "", "", CStr(drwList("fdWorkDate")))
                    End If
                    ' Resets the ID to 0 before the next row reads it again from fdVehicleID.
                    longVehicleID = Nothing
                Next
                'Now that we've departed all vehicles, depart the load:
                If longLoadID <> 0 Then objLoad.DepartLoad(longLoadID, intUserID, intLocationID, strWorkDate, strOperator, CInt(drwList("fdEventSourceID")), CInt(drwList("fdEventSourceRecordID")), "", False, CStr(drwList("fdEventDate")), 0)
                ' Reached after the batch load, if one was created, has been departed with the
                ' last row's work date, operator, event source and event date. That final
                ' DepartLoad passes 0 where the per-row DepartLoad passes the vehicle ID.
                tx.Complete()
            End Using
        Finally
            ' The inner Try discards errors from closing and disposing, so an exception from the
            ' loop reaches the caller unchanged.
            Try
                If dtrLocationData IsNot Nothing Then dtrLocationData.Close()
                If dstVehicles2 IsNot Nothing Then dstVehicles2.Dispose()
                If dstVehicles2 IsNot Nothing Then dstVehicles2.Dispose()
                If dstVehicleDetail IsNot Nothing Then dstVehicleDetail.Dispose()
            Catch
            End Try
        End Try
    End Sub


#Region "Other Fuctions"


    ''' <summary>
    ''' LoadVehicle Function AddVehicleToLoad
    ''' </summary>
    ''' <param name="intUserID"></param>
    ''' <param name="intEventSourceID"></param>
    ''' <param name="intEventSourceRecordID"></param>
    ''' <param name="dtmWorkDate"></param>
    ''' <param name="strOperator"></param>
    ''' <param name="strDriver"></param>
    ''' <param name="intLoadID"></param>
    ''' <param name="intVehicleID"></param>
    ''' <param name="strUnitPosition"></param>
    ''' <param name="strSecurement"></param>
    ''' <param name="intOriginID"></param>
    ''' <param name="intDestinationID"></param>
    ''' <param name="dtmEstimatedDepartureDate"></param>
    ''' <param name="dtmEstimatedArrivalDate"></param>
    ''' <param name="dtmActualDepartureDate"></param>
    ''' <param name="dtmActualArrivalDate"></param>
    ''' <param name="intDealerID"></param>
    ''' <param name="intRouteID"></param>
    ''' <param name="strComment"></param>
    ''' <param name="blnIgnoreHolds"></param>
    ''' <returns></returns>
    Public Shared Function AddVehicleToLoad(ByVal intUserID As Integer, ByVal intEventSourceID As Integer, ByVal intEventSourceRecordID As Integer, ByVal dtmWorkDate As DateTime, ByVal strOperator As String, ByVal strDriver As String, ByVal intLoadID As Integer, ByVal intVehicleID As Integer, ByVal strUnitPosition As String, ByVal strSecurement As String, ByVal intOriginID As Integer, ByVal intDestinationID As Integer, ByVal dtmEstimatedDepartureDate As DateTime, ByVal dtmEstimatedArrivalDate As DateTime, ByVal dtmActualDepartureDate As DateTime, ByVal dtmActualArrivalDate As DateTime, ByVal intDealerID As Integer, ByVal intRouteID As Integer, ByVal strComment As String, ByVal blnIgnoreHolds As Boolean) As Integer
        ' Forwards to the overload that takes accessories, passing an empty accessories string.
        Return AddVehicleToLoad(intUserID, intEventSourceID, intEventSourceRecordID, dtmWorkDate, strOperator, strDriver, intLoadID, intVehicleID, strUnitPosition, strSecurement, intOriginID, intDestinationID, dtmEstimatedDepartureDate, dtmEstimatedArrivalDate, dtmActualDepartureDate, dtmActualArrivalDate, intDealerID, intRouteID, strComment, blnIgnoreHolds, "")
    End Function

    ''' <summary>
    ''' Puts a vehicle on intLoadID after several checks. A missing origin is filled from the
    ''' vehicle's current location and a missing destination from its ship-to location. A vehicle on
    ''' several loads is refused if any of them has departed, a destination is required, and a
    ''' vehicle with holds is refused unless blnIgnoreHolds is set. The load event is logged first,
    ''' and its ID is stored on the inserted row and returned.
    ''' </summary>
    Public Shared Function AddVehicleToLoad(ByVal intUserID As Integer, ByVal intEventSourceID As Integer, ByVal intEventSourceRecordID As Integer, ByVal dtmWorkDate As DateTime, ByVal strOperator As String, ByVal strDriver As String, ByVal intLoadID As Integer, ByVal intVehicleID As Integer, ByVal strUnitPosition As String, ByVal strSecurement As String, ByVal intOriginID As Integer, ByVal intDestinationID As Integer, ByVal dtmEstimatedDepartureDate As DateTime, ByVal dtmEstimatedArrivalDate As DateTime, ByVal dtmActualDepartureDate As DateTime, ByVal dtmActualArrivalDate As DateTime, ByVal intDealerID As Integer, ByVal intRouteID As Integer, ByVal strComment As String, ByVal blnIgnoreHolds As Boolean, ByVal strAccessories As String) As Integer

        Dim intEventID As Integer
        Dim strVIN As String = Nothing
        ' One timestamp is both the event date of the log entry and the system date of the
        ' inserted row, so the two always match.
        Dim dtmSysDate As DateTime = Date.Now
        Dim intVLCode As Integer = 0
        Dim intManufacturerID As Integer = 0

        ' A vehicle that cannot be read stops the call before any other check or write.
        Using dtr As SqlClient.SqlDataReader = CType(Melsabex.RALDERIA.DA.Vehicle.Select(intVehicleID, ResultSetType.WithLookupFields), SqlClient.SqlDataReader)
            If dtr.HasRows AndAlso dtr.Read Then
                intVLCode = dtr.ReplaceNull(Of Int32)("fdCurrentLocationID")
                intManufacturerID = dtr.ReplaceNull(Of Int32)("fdManufacturerID")
                strVIN = dtr.ReplaceNull(Of String)("fdWholeVIN")
                ' Only an origin of 0 is replaced by the current location. A non-zero origin that
                ' differs from it is kept as given. Example: origin 0 with current location 12
                ' gives 12, and origin 5 stays 5.
                If intOriginID <> intVLCode Then
                    If intOriginID = 0 Then intOriginID = intVLCode
                End If
                If intDestinationID = 0 Then intDestinationID = dtr.ReplaceNull(Of Int32)("fdShipToLocationID")
            Else
                Throw New Melsabex.Library.ValidationException("The record for VehicleID " & intVehicleID.ToString & " could not be retrieved. Please contact support.")
            End If
            dtr.Close()
        End Using

        Using dstExistingLoads As DataSet = Melsabex.RALDERIA.DA.LoadVehicle.Fetch(intVehicleID, "", False)
            If Not IsNothing(dstExistingLoads) AndAlso dstExistingLoads.Tables.Count > 0 Then
                Using dt As DataTable = dstExistingLoads.Tables(0)
                    ' A vehicle on a single existing load is allowed. With two or more loads, any
                    ' load with an actual departure date set blocks the add.
                    If dt.Rows.Count > 1 Then
                        ' When number of rows is > 1, there is a chance 2 Loads are in transit.
                        ' Multiple arrivals to different sites would stack the load, etc.
                        ' If multiple loads are in transit, re-apportionment is necessary.

                        ' Loop through the loads. 
                        For Each r As DataRow In dt.Rows
                            ' Departure Date <> Null indicates vehicle left, so check if that
                            ' If it is true the vehicle is in transit and we cannot add it to the new load
                            If r.ReplaceNull(Of DateTime)("fdActualDepartureDate") <> Nothing Then
                                Throw New Melsabex.Library.ValidationException(String.Format("{0}, VID: {1} ", strVIN, intVehicleID.ToString) &
                                    "is on more than one Load that is in transit. Please contact support to correct.")
                            End If
                        Next
                    End If
                End Using
            End If
        End Using

        ' This check follows the ship-to fallback, so it fails only when neither the argument nor
        ' the vehicle record supplies a destination.
        If intDestinationID = 0 Then Throw New Melsabex.Library.ValidationException(String.Format("{0}, VID: {1} ", strVIN, intVehicleID.ToString) &
    "must have a destination provided.")

        If Not blnIgnoreHolds Then
            ' Holds are looked up by vehicle and manufacturer, and any returned row blocks the
            ' add.
            Using dtrHoldResults As SqlClient.SqlDataReader = CType(Melsabex.RALDERIA.DA.VehicleHoldDetails.GetVehicleHolds(intVehicleID, intManufacturerID, ResultSetType.WithLookupFields), SqlClient.SqlDataReader)
                If dtrHoldResults.HasRows Then
                    Throw New Melsabex.Library.ValidationException(String.Format("{0}, VID: {1} ", strVIN, intVehicleID.ToString) & "is currently on Hold.")
                End If
                dtrHoldResults.Close()
            End Using
        End If

        Using tx As New Melsabex.Transactions.TxScope(TransactionScopeOption.Required)

            ' An unset work date is logged as an empty string rather than as formatted MinValue
            ' text.
            intEventID = Vehicle.LogEvent(EnumEvent.LoadVehicle, intVehicleID, intUserID, 1, If(dtmWorkDate = Nothing, "", dtmWorkDate.ToString), strOperator, strDriver, strComment,
                                          0, intEventSourceID, intEventSourceRecordID, CStr(dtmSysDate))
            ' The inserted row carries the event ID just logged, which ties the load assignment to
            ' its LoadVehicle event. Both writes share this scope.
            Melsabex.RALDERIA.DA.LoadVehicle.Insert(intLoadID, intVehicleID, strUnitPosition, strSecurement, intOriginID, intDestinationID, dtmEstimatedDepartureDate, dtmActualArrivalDate, dtmEstimatedArrivalDate, dtmActualDepartureDate, intDealerID, intRouteID, strComment, intEventID,
                               dtmSysDate, 0, Nothing, strAccessories)
            tx.Complete()
        End Using
        Return intEventID
    End Function

    ''' <summary>
    ''' Arrives this instance's vehicle on its Load at the destination location. It requires a load
    ''' ID and an event date, defaults the work date, ties the row-bay to the destination and takes
    ''' the vehicle off an extra load. It then requires that the vehicle has no current location and
    ''' fills zone D when needed. Finally it removes the vehicle from this load and calls
    ''' Vehicle.Arrive within one transaction.
    ''' </summary>
    Public Function Arrive(ByVal objParkZoneRowBay As ParkZoneRowBay, ByVal dtmEventDate As DateTime, ByVal strOperator As String, ByVal intShift As Integer, ByVal dtmWorkDate As DateTime, ByVal strComments As String, ByVal intEventSourceID As Integer, ByVal intEventSourceRecordID As Integer, ByVal intUserID As Integer) As Vehicle.LocationChangedEventResults

        Dim strLocationCode As String = Nothing

        If mobjLoad.ID = 0 Then Throw New Melsabex.Library.ValidationException("No Load ID was provided")
        If dtmEventDate = Nothing Then Throw New Melsabex.Library.ValidationException("A valid Event Date must be provided.")

        ' The work date defaults to the event date, not to the current time as in ArriveVehicle.
        If dtmWorkDate = Nothing Then
            dtmWorkDate = dtmEventDate
        End If


        ' The row-bay's location must be the destination: a blank one takes the destination ID,
        ' and any other non-zero ID throws.
        If IsNothing(objParkZoneRowBay) Then
            objParkZoneRowBay = New ParkZoneRowBay()
            objParkZoneRowBay.ParkZoneRow.ParkZone.Location.ID = mintDestinationLocationID
        Else
            If objParkZoneRowBay.ParkZoneRow.ParkZone.Location.ID <> mintDestinationLocationID Then
                With objParkZoneRowBay.ParkZoneRow.ParkZone
                    If .Location.ID = 0 Then
                        .Location.ID = mintDestinationLocationID
                    Else
                        Throw New Melsabex.Library.ValidationException(
                            $"Park Zone Row Bay Location ID {.Location.ID} does not match the LoadVehicle's Destination ID of {mintDestinationLocationID}.")
                    End If
                End With
            End If
        End If

        Dim strVIN As String = ""
        ' The VIN used in messages comes from the first load row. With no rows it stays empty.
        Using dstCheck As DataSet = Melsabex.RALDERIA.DA.LoadVehicle.Fetch(mintVehicleID, "", False)
            If Not IsNothing(dstCheck) AndAlso dstCheck.Tables.Count > 0 Then
                Using dtCheckData As DataTable = dstCheck.Tables(0)
                    If dtCheckData.Rows.Count > 0 Then
                        strVIN = dtCheckData.Rows(0)("fdWholeVIN").ToString
                    End If
                    ' With more than one load, the vehicle is unloaded from the first load row one
                    ' second before the event. Example: an event at 10:00:00 gives an unload at
                    ' 09:59:59.
                    If dtCheckData.Rows.Count > 1 Then
                        ' Arrival = Depart - Time Delta, to maintain order.
                        Dim dtmCalculateDate As Date = dtmEventDate.AddSeconds(-1)
                        Vehicle.LogEvent(EnumEvent.UnloadVehicle, mintVehicleID, intUserID, 1, CStr(dtmWorkDate), strOperator, "", strComments, 0, 0, 0, CStr(dtmCalculateDate))
                        mobjLoad.RemoveVehicleFromLoad(mintVehicleID, CLng(dstCheck.Tables(0).Rows(0)("fdLoadID")), intUserID, CStr(If(dtmWorkDate = Nothing, Date.Now, dtmWorkDate)), strOperator, CStr(dtmCalculateDate))
                    End If
                End Using
            Else
                ' A missing DataSet or table throws here. An empty first table does not throw and
                ' goes on to the location check.
                Throw New InvalidOperationException("VehicleID " & mintVehicleID.ToString & " is not currently on a load.")
            End If
        End Using

        Using dstCurrentLocation As DataSet = Melsabex.RALDERIA.DA.VehicleLocation.GetCurrentLocation(mintVehicleID, ResultSetType.WithDetails)
            If dstCurrentLocation.Tables(0).Rows.Count > 1 Then
                Throw New Exception($"Vehicle ID {mintVehicleID}, VIN: {strVIN}) has more than one current location which violates data integrity rules.")
            End If

            ' Any current location blocks this arrival, whatever its type. Unlike ArriveVehicle,
            ' there is no auto outgate here.
            If dstCurrentLocation.Tables(0).Rows.Count = 1 Then
                If dstCurrentLocation.Tables(0).Rows(0)("fdLocationID") = mintDestinationLocationID Then
                    Throw New Melsabex.Library.ValidationException($"Vehicle ID {mintVehicleID}, VIN: {strVIN} has already arrived at this location.")
                Else
                    Dim strMessage As String = String.Format("Vehicle ID {0} , VIN: {2} has not departed from {1}.", mintVehicleID, dstCurrentLocation.Tables(0).Rows(0)("fdLocationName"), strVIN)
                    Throw New Melsabex.Library.ValidationException(strMessage)
                End If
            End If
        End Using

        ' Verify and update Park Zone information in ParkZoneRowBay if it was not provided.
        Using dtrDestinationData As SqlClient.SqlDataReader = Location.Fetch(mintDestinationLocationID)
            ' If the destination cannot be read, strLocationCode stays Nothing and no zone check
            ' runs.
            If dtrDestinationData.Read() Then
                strLocationCode = dtrDestinationData("fdMelsabexLocationCode")
                If Not objParkZoneRowBay.IsValidMinimum Then
                    With objParkZoneRowBay.ParkZoneRow
                        If .ParkZone.ID = 0 Then .ParkZone.ID = Melsabex.RALDERIA.DA.ParkZone.FetchIDByLocationIDParkZone(mintDestinationLocationID, "D")
                        If .ParkZone.ID = 0 AndAlso dtrDestinationData("fdLocationTypeID") <> EnumLocationType.Dealer Then
                            Throw New Melsabex.Library.ValidationException(
                                $"Location ID {mintDestinationLocationID} does not have zone D - Drop Zone or no Park Zone ID was provided for Vehicle ID {mintVehicleID} on Load ID {mobjLoad.ID}.")
                        End If
                    End With
                End If
            End If
        End Using

        Dim objVehicle = New Vehicle
        Dim objLCER As New Vehicle.LocationChangedEventResults

        Using tx As New Melsabex.Transactions.TxScope(TransactionScopeOption.Required)

            ' The vehicle is removed from this load first, and Vehicle.Arrive then receives the
            ' Load object. Both calls share the scope.
            mobjLoad.RemoveVehicleFromLoad(mintVehicleID, mobjLoad.ID, intUserID, dtmWorkDate.ToString(), strOperator, Date.Now.ToString())

            objLCER = objVehicle.Arrive(mintVehicleID,
                                        mobjLoad,
                                        objParkZoneRowBay, dtmEventDate,
                                        Nothing, strOperator, intShift, dtmWorkDate, intEventSourceID, intEventSourceRecordID, intUserID)
            tx.Complete()
        End Using
        ' The location code is set on the result returned by Vehicle.Arrive, after the scope has
        ' ended.
        objLCER.LocationCode = strLocationCode
        Return objLCER
    End Function

    ''' <summary>
    ''' Departs this instance's vehicle on its Load from the origin location. The row-bay must
    ''' belong to the origin, and when the vehicle is on several loads, any already-departed load
    ''' bound for a non-yard destination is dropped. A vehicle already departed on this load is
    ''' refused, and the vehicle must currently be at the origin.
    ''' </summary>
    Public Function Depart(ByVal objParkZoneRowBay As ParkZoneRowBay, ByVal dtmEventDate As DateTime, ByVal strOperator As String, ByVal intShift As Integer, ByVal dtmWorkDate As DateTime, ByVal strComments As String, ByVal intEventSourceID As Integer, ByVal intEventSourceRecordID As Integer, ByVal intUserID As Integer) As Vehicle.LocationChangedEventResults

        Dim strLocationCode As String = Nothing

        If mobjLoad.ID = 0 Then Throw New Melsabex.Library.ValidationException("No Load ID was provided")
        If dtmEventDate = Nothing Then Throw New Melsabex.Library.ValidationException("A valid Event Date must be provided.")

        If dtmWorkDate = Nothing Then
            dtmWorkDate = dtmEventDate
        End If


        If IsNothing(objParkZoneRowBay) Then
            objParkZoneRowBay = New ParkZoneRowBay()
            objParkZoneRowBay.ParkZoneRow.ParkZone.Location.ID = mintOriginLocationID
        Else
            If objParkZoneRowBay.ParkZoneRow.ParkZone.Location.ID <> mintOriginLocationID Then
                With objParkZoneRowBay.ParkZoneRow.ParkZone
                    If .Location.ID = 0 Then
                        .Location.ID = mintOriginLocationID
                    Else
                        Throw New Melsabex.Library.ValidationException(
                            $"Park Zone Row Bay Location ID {.Location.ID} does not match the LoadVehicle's Origin ID of {mintOriginLocationID}.")
                    End If
                End With
            End If
        End If

        Dim strVIN As String = ""
        Using dstCheck As DataSet = Melsabex.RALDERIA.DA.LoadVehicle.Fetch(mintVehicleID, "", False)
            If Not IsNothing(dstCheck) AndAlso dstCheck.Tables.Count > 0 Then
                Using dtCheckData As DataTable = dstCheck.Tables(0)
                    If dtCheckData.Rows.Count > 0 Then
                        strVIN = dtCheckData.Rows(0)("fdWholeVIN").ToString
                    End If
                    ' With several loads, each one already departed is checked by its destination:
                    ' a yard destination throws, and any other destination removes the vehicle
                    ' from that load. Loads not yet departed are left alone.
                    If dtCheckData.Rows.Count > 1 Then
                        For Each r As DataRow In dtCheckData.Rows
                            If r.ReplaceNull(Of DateTime)("fdActualDepartureDate") <> Nothing Then
                                Using dtrDestinationData As IDataReader = Location.Fetch(r.ReplaceNull(Of Int32)("fdDestinationID"))
                                While dtrDestinationData.Read()
                                    If dtrDestinationData.ReplaceNull(Of Int32)("fdLocationTypeID") = EnumLocationType.Yard Then

                                        Throw New Melsabex.Library.ValidationException(
                                            "VehicleID " & mintVehicleID.ToString & ", VIN: " & strVIN & " is on more than one Load in transit, and destination is a melsabex yard. Please contact support to correct.")
                                    Else
                                        ' This removal uses the work date and the current time,
                                        ' and it runs before the transaction scope below opens.
                                        mobjLoad.RemoveVehicleFromLoad(mintVehicleID, r.ReplaceNull(Of Int32)("fdLoadID"), intUserID, dtmWorkDate.ToString, strOperator, Date.Now.ToString)
                                    End If
                                End While
                                End Using
                            End If
                        Next

                    Else
                        If dtCheckData.Rows.Count = 1 Then
                            Dim loadIdOnVehicle = dtCheckData.Rows(0).ReplaceNull(Of Integer)("fdLoadID")
                            Dim dtmActualDepartureDate = dtCheckData.Rows(0).ReplaceNull(Of DateTime)("fdActualDepartureDate")
                            Dim dtmEndDate = dtCheckData.Rows(0).ReplaceNull(Of DateTime)("fdEndDate")
                            ' A single load row blocks the departure only when it is this load,
                            ' still open with no end date, and already departed.
                            If loadIdOnVehicle = mobjLoad.ID AndAlso dtmEndDate = Nothing Then
                                If dtmActualDepartureDate <> Nothing Then
                                    Throw New InvalidOperationException("VehicleID " & mintVehicleID.ToString & ", VIN: " & strVIN & " has already been departed.")
                                End If
                            End If
                        End If
                    End If
                End Using
            Else
                Throw New InvalidOperationException("VehicleID " & mintVehicleID.ToString & " is not currently on a load.")
            End If
        End Using
        Using dstCurrentLocation As DataSet = Melsabex.RALDERIA.DA.VehicleLocation.GetCurrentLocation(mintVehicleID, ResultSetType.WithDetails)

            If dstCurrentLocation.Tables(0).Rows.Count > 1 Then
                Throw New Exception($"Vehicle ID {mintVehicleID}, VIN: {strVIN} has more than one current location which violates data integrity rules.")
            End If

            ' Unlike Arrive, a vehicle with no current location cannot be departed.
            If dstCurrentLocation.Tables(0).Rows.Count = 1 Then
                If dstCurrentLocation.Tables(0).Rows(0)("fdLocationID") <> mintOriginLocationID Then
                    Throw New Melsabex.Library.ValidationException(
                        String.Format("{0}, VIN: {2} is currently at {1} and cannot be departed from a different location.", mintVehicleID, dstCurrentLocation.Tables(0).Rows(0)("fdLocationName"), strVIN))
                End If
            Else
                Throw New Melsabex.Library.ValidationException("Vehicle ID " & mintVehicleID & ", VIN: " & strVIN & " is not at a location and cannot be departed.")
            End If
        End Using

        Using dtrOriginData As SqlClient.SqlDataReader = Location.Fetch(mintOriginLocationID)
            ' A missing origin record leaves the location code as Nothing without throwing.
            If dtrOriginData.Read() Then strLocationCode = dtrOriginData("fdMelsabexLocationCode")
        End Using

        ' The correct location has been found - depart the vehicle

        Dim objVehicle = New Vehicle
        Dim objLCER As New Vehicle.LocationChangedEventResults

        Using tx As New Melsabex.Transactions.TxScope(TransactionScopeOption.Required)
            ' The vehicle is removed from the load before Vehicle.Depart only when IsDummy is
            ' true. Otherwise it stays on the load for the departure.
            If mobjLoad.IsDummy Then mobjLoad.RemoveVehicleFromLoad(mintVehicleID, mobjLoad.ID, intUserID, dtmWorkDate.ToString(), strOperator, CStr(dtmEventDate))
            objLCER = objVehicle.Depart(mintVehicleID,
                                        mobjLoad,
                                        objParkZoneRowBay, dtmEventDate,
                                        Nothing, strOperator, intShift, dtmWorkDate, intEventSourceID, intEventSourceRecordID, intUserID)
            tx.Complete()
        End Using
        ' The location code is set on the result returned by Vehicle.Depart, after the scope has
        ' ended.
        objLCER.LocationCode = strLocationCode
        Return objLCER
    End Function

#End Region

End Class
