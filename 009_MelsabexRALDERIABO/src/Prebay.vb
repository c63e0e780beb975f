' Picks a park-zone row-bay for a vehicle by running the database prebay rules and reserves it,
' then later commits the reservation by arriving or moving the vehicle into that bay, or releases
' the bay on failure. ReserveRowBay and CommitRowBayReservation both start with
' PrepareRequiredValuesAndValidate. That step resolves the vehicle ID and picks Arrival or Move.
' It then swaps caller values for stored vehicle data wherever the data authority does not grant
' the caller's source, and falls back to the caller's values if the stored ones fail validation.
' The reservation returns a DataSet holding the bay ID and reservation log ID, which a second
' instance built with the longer constructors needs in order to commit. PrebayDryRun runs the same
' rule lookup from shared parameters, with the same authority override.
Imports Melsabex.RALDERIA.DA
Imports Melsabex.Library

''' <summary>
''' Runs Prebay Rule(s) and reserves/assigns a ParkZoneRowBay.
''' </summary>
Public Class Prebay
    ''' <summary>
    ''' Status ID handed to the arrive and move calls during commit; only the two longest
    ''' constructors set it.
    ''' </summary>
    Private m_intMelsabexStatusID As Integer
    ''' <summary>
    ''' Resolved from VehicleNumber by PrepareRequiredValuesAndValidate when zero; validation
    ''' reports 0 and -2 as an unlinked token and a token found more than once.
    ''' </summary>
    Private m_intVehicleID As Integer
    Private m_strVIN As String
    Private m_strToken As String
    ''' <summary>
    ''' Each ...Input field keeps the trimmed value passed to the constructor, while its partner
    ''' without the suffix is the working value that SetAuthoritativeDataValues may replace with
    ''' stored vehicle data and SetInputAsPrimaryValues may restore from the Input copy.
    ''' </summary>
    Private m_strProductionStatusInput As String
    Private m_strProductionStatus As String
    Private m_strWildcardInput As String
    Private m_strWildcard As String
    Private m_strDealerCodeInput As String
    Private m_strDealerCode As String
    Private m_strRouteCodeInput As String
    Private m_strRouteCode As String
    ''' <summary>
    ''' Same working and Input pairing as the strings above; the date is stored as given, with no
    ''' trimming or defaulting.
    ''' </summary>
    Private m_dtmProductionDateInput As Date
    Private m_dtmProductionDate As Date
    Private m_intEventSourceID As Integer
    Private m_intEventSourceRecordID As Integer
    Private m_strOperator As String
    Private m_strDeviceName As String
    Private m_strDriver As String
    ''' <summary>
    ''' Carrier and Location start as objects holding only the IDs given to the constructor.
    ''' </summary>
    Private m_objCarrier As Carrier
    Private m_objLocation As Location
    Private m_intUserID As Integer
    Private m_objPrebayRule As PrebayRule
    Private m_objParkZoneRowBay As ParkZoneRowBay
    ''' <summary>
    ''' ID of the PrebayLog row written at reservation; commit reads the rule and planned carrier
    ''' back from that row.
    ''' </summary>
    Private m_intReservationPrebayLogID As Integer
    Private m_dtmEventDate As Date
    Private m_dtmWorkDate As Date
    ''' <summary>
    ''' Failures from validating the working values, and in the Input dictionary the caller's
    ''' original values; each validation pass builds a new dictionary rather than adding to an old
    ''' one.
    ''' </summary>
    Private m_gdcValidationFailures As Dictionary(Of String, String)
    Private m_gdcValidationFailuresInput As Dictionary(Of String, String)
    ''' <summary>
    ''' Holds the chosen event (Arrival or Move), the result of the location change and the message
    ''' quoted in notifications; being a structure field, its members are assigned in place.
    ''' </summary>
    Private m_objPrebayResults As PrebayResults
    ''' <summary>
    ''' Set only by SetInputAsPrimaryValues; after a successful commit it triggers the update
    ''' notification.
    ''' </summary>
    Private m_blnIsInputOverride As Boolean
    ''' <summary>
    ''' The vehicle's existing VehicleLocation ID at this location, or 0; nonzero makes the commit a
    ''' Move and that old bay is emptied first.
    ''' </summary>
    Private m_intCurrentVehicleLocationID As Integer

#Region "Public Properties"
    Public Property MelsabexStatusID() As Integer
        Get
            Return m_intMelsabexStatusID
        End Get
        Set(ByVal Value As Integer)
            m_intMelsabexStatusID = Value
        End Set
    End Property

    Public Property VehicleID() As Integer
        Get
            Return m_intVehicleID
        End Get
        Set(ByVal Value As Integer)
            m_intVehicleID = Value
        End Set
    End Property

    Public Property VIN() As String
        Get
            Return m_strVIN
        End Get
        Set(ByVal Value As String)
            m_strVIN = Value
        End Set
    End Property

    Public Property Token() As String
        Get
            Return m_strToken
        End Get
        Set(ByVal Value As String)
            m_strToken = Value
        End Set
    End Property

    ''' <summary>
    ''' Prefers a nonempty VIN, then a nonempty token, else an empty string; this is the key used to
    ''' look up the vehicle ID and the name in the auto-stage alert subject.
    ''' </summary>
    Public ReadOnly Property VehicleNumber() As String
        Get
            If Not IsNothing(VIN) AndAlso VIN.Length <> 0 Then
                Return VIN
            End If
            If Not IsNothing(Token) AndAlso Token.Length <> 0 Then
                Return Token
            End If
            Return String.Empty
        End Get
    End Property

    ''' <summary>
    ''' Exposes the working value, which after preparation may hold stored data or the caller's
    ''' input rather than what the constructor received.
    ''' </summary>
    Public Property ProductionStatus() As String
        Get
            Return m_strProductionStatus
        End Get
        Set(ByVal Value As String)
            m_strProductionStatus = Value
        End Set
    End Property

    Public Property Wildcard() As String
        Get
            Return m_strWildcard
        End Get
        Set(ByVal Value As String)
            m_strWildcard = Value
        End Set
    End Property

    Public Property DealerCode() As String
        Get
            Return m_strDealerCode
        End Get
        Set(ByVal Value As String)
            m_strDealerCode = Value
        End Set
    End Property

    Public Property RouteCode() As String
        Get
            Return m_strRouteCode
        End Get
        Set(ByVal Value As String)
            m_strRouteCode = Value
        End Set
    End Property

    Public Property ProductionDate() As Date
        Get
            Return m_dtmProductionDate
        End Get
        Set(ByVal Value As Date)
            m_dtmProductionDate = Value
        End Set
    End Property

    Public Property EventSourceID() As Integer
        Get
            Return m_intEventSourceID
        End Get
        Set(ByVal Value As Integer)
            m_intEventSourceID = Value
        End Set
    End Property

    Public Property EventSourceRecordID() As Integer
        Get
            Return m_intEventSourceRecordID
        End Get
        Set(ByVal Value As Integer)
            m_intEventSourceRecordID = Value
        End Set
    End Property

    Public Property DeviceOperator() As String
        Get
            Return m_strOperator
        End Get
        Set(ByVal Value As String)
            m_strOperator = Value
        End Set
    End Property

    Public Property DeviceName() As String
        Get
            Return m_strDeviceName
        End Get
        Set(ByVal Value As String)
            m_strDeviceName = Value
        End Set
    End Property

    Public Property Driver() As String
        Get
            Return m_strDriver
        End Get
        Set(ByVal Value As String)
            m_strDriver = Value
        End Set
    End Property

    Public Property Carrier() As Carrier
        Get
            Return m_objCarrier
        End Get
        Set(ByVal Value As Carrier)
            m_objCarrier = Value
        End Set
    End Property

    Public Property Location() As Location
        Get
            Return m_objLocation
        End Get
        Set(ByVal Value As Location)
            m_objLocation = Value
        End Set
    End Property

    Public Property UserID() As Integer
        Get
            Return m_intUserID
        End Get
        Set(ByVal Value As Integer)
            m_intUserID = Value
        End Set
    End Property

    ''' <summary>
    ''' Filled during reservation from the rule row and during commit from the reservation log; only
    ''' its ID and its group's planned carrier are set.
    ''' </summary>
    Public Property Rule() As PrebayRule
        Get
            Return m_objPrebayRule
        End Get
        Set(ByVal Value As PrebayRule)
            m_objPrebayRule = Value
        End Set
    End Property

    ''' <summary>
    ''' Reservation replaces this with a new object holding only the ID and status 2, so other
    ''' members stay at defaults until a commit-side constructor fetches the bay by ID.
    ''' </summary>
    Public Property Bay() As ParkZoneRowBay
        Get
            Return m_objParkZoneRowBay
        End Get
        Set(ByVal Value As ParkZoneRowBay)
            m_objParkZoneRowBay = Value
        End Set
    End Property

    Public Property ReservationLogID() As Integer
        Get
            Return m_intReservationPrebayLogID
        End Get
        Set(ByVal Value As Integer)
            m_intReservationPrebayLogID = Value
        End Set
    End Property

    Public Property EventDate() As Date
        Get
            Return m_dtmEventDate
        End Get
        Set(ByVal Value As Date)
            m_dtmEventDate = Value
        End Set
    End Property

    ''' <summary>
    ''' When unset the getter returns the current date and time, whereas preparation stores today's
    ''' date with no time part, so reads before and after preparation can differ.
    ''' </summary>
    Public Property WorkDate() As Date
        Get
            If m_dtmWorkDate <> DateTime.MinValue Then
                Return m_dtmWorkDate
            End If
            Return DateTime.Now
        End Get
        Set(ByVal Value As Date)
            m_dtmWorkDate = Value
        End Set
    End Property

    Public Property ValidationFailures() As Dictionary(Of String, String)
        Get
            Return m_gdcValidationFailures
        End Get
        Set(ByVal value As Dictionary(Of String, String))
            m_gdcValidationFailures = value
        End Set
    End Property

    Public Property ValidationFailuresInput() As Dictionary(Of String, String)
        Get
            Return m_gdcValidationFailuresInput
        End Get
        Set(ByVal value As Dictionary(Of String, String))
            m_gdcValidationFailuresInput = value
        End Set
    End Property

    ''' <summary>
    ''' PrebayResults is a structure, so this getter hands back a copy; changes to its members reach
    ''' this object only through the setter.
    ''' </summary>
    Public Property Results() As PrebayResults
        Get
            Return m_objPrebayResults
        End Get
        Set(ByVal value As PrebayResults)
            m_objPrebayResults = value
        End Set
    End Property

    ''' <summary>
    ''' Raised only when the caller's input replaced the authority-resolved values.
    ''' </summary>
    Public ReadOnly Property IsInputOverride() As Boolean
        Get
            Return m_blnIsInputOverride
        End Get
    End Property
#End Region

#Region "Structures"

    ''' <summary>
    ''' Outcome of a prebay commit: which event ran, what the vehicle location change returned, the
    ''' reservation log ID slot and a readable message.
    ''' </summary>
    Public Structure PrebayResults
        Public VehicleEvent As EnumEvent
        Public LocationChangedEventResults As Vehicle.LocationChangedEventResults
        Public LogID As Integer
        Public ResultMessage As String
    End Structure

#End Region

#Region "Constructors"
    ''' <summary>
    ''' Private so every instance comes from an overload that sets vehicle, source and location
    ''' data; each public overload chains here first.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Overload for reservation. No bay, vehicle ID or log ID is taken, so preparation resolves the
    ''' vehicle and ReserveRowBay supplies the bay and log. A Nothing string leaves its fields
    ''' Nothing; any other string is trimmed into both the working and the Input copy.
    ''' </summary>
    Public Sub New(ByVal strVIN As String, ByVal strToken As String, ByVal strProductionStatus As String, ByVal strDealerCode As String, ByVal strRouteCode As String, ByVal dtmProductionDate As Date, ByVal intEventSourceID As Integer, ByVal strOperator As String, ByVal strDeviceName As String, ByVal strDriver As String, ByVal dtmEventDate As Date, ByVal intCarrierID As Integer, ByVal intLocationID As Integer, ByVal intUserID As Integer)
        Me.New()

        If Not IsNothing(strVIN) Then m_strVIN = strVIN.Trim
        If Not IsNothing(strToken) Then m_strToken = strToken.Trim
        m_intEventSourceID = intEventSourceID
        m_strOperator = strOperator
        m_strDriver = strDriver
        m_dtmEventDate = dtmEventDate
        m_objCarrier = New Carrier With {.ID = intCarrierID}
        m_objLocation = New Location With {.ID = intLocationID}
        m_intUserID = intUserID
        m_strDeviceName = strDeviceName

        If Not IsNothing(strProductionStatus) Then m_strProductionStatus = strProductionStatus.Trim
        If Not IsNothing(strProductionStatus) Then m_strProductionStatusInput = strProductionStatus.Trim
        If Not IsNothing(strDealerCode) Then m_strDealerCode = strDealerCode.Trim
        If Not IsNothing(strDealerCode) Then m_strDealerCodeInput = strDealerCode.Trim
        If Not IsNothing(strRouteCode) Then m_strRouteCode = strRouteCode.Trim
        If Not IsNothing(strRouteCode) Then m_strRouteCodeInput = strRouteCode.Trim
        m_dtmProductionDate = dtmProductionDate
        m_dtmProductionDateInput = dtmProductionDate


    End Sub

    ''' <summary>
    ''' Adds the bay, vehicle and reservation log IDs that a commit needs; the bay is fetched by ID
    ''' at construction, even when the ID is 0.
    ''' </summary>
    Public Sub New(ByVal strVIN As String, ByVal strToken As String, ByVal strProductionStatus As String, ByVal strDealerCode As String, ByVal strRouteCode As String, ByVal dtmProductionDate As Date, ByVal intEventSourceID As Integer, ByVal strOperator As String, ByVal strDeviceName As String, ByVal strDriver As String, ByVal dtmEventDate As Date, ByVal intCarrierID As Integer, ByVal intLocationID As Integer, ByVal intParkZoneRowBayID As Integer, ByVal intUserID As Integer, ByVal intVehicleID As Integer, ByVal intReservationPrebayLogID As Integer)

        Me.New()

        If Not IsNothing(strVIN) Then m_strVIN = strVIN.Trim
        If Not IsNothing(strToken) Then m_strToken = strToken.Trim
        m_intEventSourceID = intEventSourceID
        m_strOperator = strOperator
        m_strDeviceName = strDeviceName
        m_strDriver = strDriver
        m_dtmEventDate = dtmEventDate
        m_objCarrier = New Carrier With {.ID = intCarrierID}
        m_objLocation = New Location With {.ID = intLocationID}
        m_intUserID = intUserID
        m_objParkZoneRowBay = ParkZoneRowBay.FetchNew(intParkZoneRowBayID)
        m_intReservationPrebayLogID = intReservationPrebayLogID
        m_intVehicleID = intVehicleID

        If Not IsNothing(strProductionStatus) Then m_strProductionStatus = strProductionStatus.Trim
        If Not IsNothing(strProductionStatus) Then m_strProductionStatusInput = strProductionStatus.Trim
        If Not IsNothing(strDealerCode) Then m_strDealerCode = strDealerCode.Trim
        If Not IsNothing(strDealerCode) Then m_strDealerCodeInput = strDealerCode.Trim
        If Not IsNothing(strRouteCode) Then m_strRouteCode = strRouteCode.Trim
        If Not IsNothing(strRouteCode) Then m_strRouteCodeInput = strRouteCode.Trim
        m_dtmProductionDate = dtmProductionDate
        m_dtmProductionDateInput = dtmProductionDate


    End Sub


    ''' <summary>
    ''' Same as the previous overload plus the status ID that commit passes to the arrive and move
    ''' calls.
    ''' </summary>
    Public Sub New(ByVal strVIN As String, ByVal strToken As String, ByVal strProductionStatus As String, ByVal strDealerCode As String, ByVal strRouteCode As String, ByVal dtmProductionDate As Date, ByVal intEventSourceID As Integer, ByVal strOperator As String, ByVal strDeviceName As String, ByVal strDriver As String, ByVal dtmEventDate As Date, ByVal intCarrierID As Integer, ByVal intLocationID As Integer, ByVal intParkZoneRowBayID As Integer, ByVal intUserID As Integer, ByVal intVehicleID As Integer, ByVal intReservationPrebayLogID As Integer, ByVal intMelsabexStatusID As Integer)

        Me.New()

        If Not IsNothing(strVIN) Then m_strVIN = strVIN.Trim
        If Not IsNothing(strToken) Then m_strToken = strToken.Trim
        m_intEventSourceID = intEventSourceID
        m_strOperator = strOperator
        m_strDeviceName = strDeviceName
        m_strDriver = strDriver
        m_dtmEventDate = dtmEventDate
        m_objCarrier = New Carrier With {.ID = intCarrierID}
        m_objLocation = New Location With {.ID = intLocationID}
        m_intUserID = intUserID
        m_objParkZoneRowBay = ParkZoneRowBay.FetchNew(intParkZoneRowBayID)
        m_intReservationPrebayLogID = intReservationPrebayLogID
        m_intVehicleID = intVehicleID
        m_intMelsabexStatusID = intMelsabexStatusID

        If Not IsNothing(strProductionStatus) Then m_strProductionStatus = strProductionStatus.Trim
        If Not IsNothing(strProductionStatus) Then m_strProductionStatusInput = strProductionStatus.Trim
        If Not IsNothing(strDealerCode) Then m_strDealerCode = strDealerCode.Trim
        If Not IsNothing(strDealerCode) Then m_strDealerCodeInput = strDealerCode.Trim
        If Not IsNothing(strRouteCode) Then m_strRouteCode = strRouteCode.Trim
        If Not IsNothing(strRouteCode) Then m_strRouteCodeInput = strRouteCode.Trim
        m_dtmProductionDate = dtmProductionDate
        m_dtmProductionDateInput = dtmProductionDate

    End Sub

    ''' <summary>
    ''' Adds the wildcard passed to the rule lookup, and fetches the bay only for a nonzero ID,
    ''' leaving Bay as Nothing otherwise, which CommitRowBayReservation rejects without attempting a
    ''' rollback.
    ''' </summary>
    Public Sub New(ByVal strVIN As String, ByVal strToken As String, ByVal strProductionStatus As String, ByVal strDealerCode As String, ByVal strRouteCode As String, ByVal dtmProductionDate As Date, ByVal intEventSourceID As Integer, ByVal strOperator As String, ByVal strDeviceName As String, ByVal strDriver As String, ByVal dtmEventDate As Date, ByVal intCarrierID As Integer, ByVal intLocationID As Integer, ByVal intParkZoneRowBayID As Integer, ByVal intUserID As Integer, ByVal intVehicleID As Integer, ByVal intReservationPrebayLogID As Integer, ByVal intMelsabexStatusID As Integer, ByVal strWildcard As String)

        Me.New()

        If Not IsNothing(strVIN) Then m_strVIN = strVIN.Trim
        If Not IsNothing(strToken) Then m_strToken = strToken.Trim
        m_intEventSourceID = intEventSourceID
        m_strOperator = strOperator
        m_strDeviceName = strDeviceName
        m_strDriver = strDriver
        m_dtmEventDate = dtmEventDate
        m_objCarrier = New Carrier With {.ID = intCarrierID}
        m_objLocation = New Location With {.ID = intLocationID}
        m_intUserID = intUserID
        If intParkZoneRowBayID <> 0 Then
            m_objParkZoneRowBay = ParkZoneRowBay.FetchNew(intParkZoneRowBayID)
        End If
        m_intReservationPrebayLogID = intReservationPrebayLogID
        m_intVehicleID = intVehicleID
        m_intMelsabexStatusID = intMelsabexStatusID


        If Not IsNothing(strProductionStatus) Then m_strProductionStatus = strProductionStatus.Trim
        If Not IsNothing(strProductionStatus) Then m_strProductionStatusInput = strProductionStatus.Trim
        If Not IsNothing(strDealerCode) Then m_strDealerCode = strDealerCode.Trim
        If Not IsNothing(strDealerCode) Then m_strDealerCodeInput = strDealerCode.Trim
        If Not IsNothing(strRouteCode) Then m_strRouteCode = strRouteCode.Trim
        If Not IsNothing(strRouteCode) Then m_strRouteCodeInput = strRouteCode.Trim
        If Not IsNothing(strWildcard) Then m_strWildcard = strWildcard.Trim
        If Not IsNothing(strWildcard) Then m_strWildcardInput = strWildcard.Trim
        m_dtmProductionDate = dtmProductionDate
        m_dtmProductionDateInput = dtmProductionDate

    End Sub
#End Region

    ''' <summary>
    ''' Find the Vehicle's Rule and attempt to Reserve a ParkZoneRowBay. (This method is to allow the Service to call and return a populated DataSet and assign IDs for subsequent calls.)
    ''' </summary>
    ''' <remarks></remarks>
    Public Function ReserveRowBay() As DataSet
        Try
            ' Validation and authority resolution run before the transaction opens, so a
            ' ValidationException here leaves nothing to undo; this step also fixes VehicleEvent
            ' and the working values that Prebay sends to the rule lookup.
            PrepareRequiredValuesAndValidate()

            Dim dstResults As DataSet

            ' Required joins any ambient transaction; Complete is reached only when a bay row came
            ' back, so on any throw the scope is disposed without being completed.
            Using objTxScope As New Melsabex.Transactions.TxScope(System.Transactions.TransactionScopeOption.Required)
                dstResults = Prebay()

                ' Only the first bay row is used. The table name comes from Prebay; when it
                ' returns no tables it adds no Criteria table either, and this branch throws.
                If Not IsNothing(dstResults) AndAlso dstResults.Tables.Count > 0 AndAlso dstResults.Tables("ParkZoneRowBay").Rows.Count > 0 Then
                    Dim drResults As DataRow = dstResults.Tables("ParkZoneRowBay").Rows(0)

                    ' Status 2 is what reservation sets, between release (1 in
                    ' RollbackRowBayReservation) and occupied (3 at commit). Bay and rule are set
                    ' before Log because the log insert receives this whole object.
                    m_objParkZoneRowBay = New ParkZoneRowBay With {.ID = CInt(drResults("fdParkZoneRowBayID")), .StatusID = 2}
                    m_objPrebayRule = New PrebayRule With {.ID = CInt(drResults("fdPrebayRuleID"))}
                    m_objPrebayRule.Group = New PrebayRuleGroup
                    m_objPrebayRule.Group.Carrier = New Carrier With {.ID = CInt(drResults("fdPlannedCarrierID"))}

                    ' The new log ID goes into the result row and the vehicle ID into Criteria, so
                    ' the service caller can pass both, with the bay ID, to a commit-side
                    ' constructor.
                    m_intReservationPrebayLogID = Log("Reservation.")
                    dstResults.Tables("ParkZoneRowBay").Rows(0)("fdPrebayLogID") = m_intReservationPrebayLogID

                    dstResults.Tables("Criteria").Rows(0)("fdVehicleID") = m_intVehicleID
                Else
                    Throw New Exception(String.Format("No DataSet was returned from the attempt to Reserve a Row-Bay for VIN {0}.", m_strVIN))
                End If
                objTxScope.Complete()
            End Using

            Return dstResults

        Catch ex As Exception
            ' Make sure the exception type gets passed back to the caller if it is a ValidationException
            If ex.GetType Is GetType(Melsabex.Library.ValidationException) Then
                ' The type test is exact, so only a plain ValidationException comes back as one,
                ' carrying just its message; anything else, subclasses included, is wrapped with
                ' the original as inner exception.
                Throw New Melsabex.Library.ValidationException(ex.Message)
            End If
            Throw New Exception(ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Move the Reserved ParkZoneRowBay to a specific ParkZoneRowBay and set the Vehicle's state into the Yard.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub CommitRowBayReservation()
        Try
            ' Rejects a missing bay or bay ID 0 before any work. When the object exists but its ID
            ' is 0 the flag stays unset, so the catch still calls RollbackRowBayReservation.
            If IsNothing(m_objParkZoneRowBay) OrElse m_objParkZoneRowBay.ID = 0 Then
                Dim exNoBay As New Exception(String.Format("Row-Bay ID {0} was not retrieved from the database.", If(IsNothing(m_objParkZoneRowBay), 0, m_objParkZoneRowBay.ID)))
                ' Without a bay object the catch below has nothing to release.
                If IsNothing(m_objParkZoneRowBay) Then exNoBay.Data("RollbackReservation") = False
                Throw exNoBay
            End If

            ' Preparation runs again on this instance, deciding Arrival versus Move and setting
            ' the current vehicle location, so a commit object built from IDs alone has them
            ' before the branch below.
            PrepareRequiredValuesAndValidate()

            Dim intAffectedRows As Integer

            ' When the bay cannot accept the vehicle, the else branch raises a ValidationException
            ' that keeps the reservation.
            If m_objParkZoneRowBay.IsAbleToAcceptVehicle Then

                Using objTxScope As New Melsabex.Transactions.TxScope(System.Transactions.TransactionScopeOption.Required)

                    ' Needed to account for Match in db view:
                    ' Match = '^' + rp.fdDealerCode + IsNull(rp.fdVINPlant,'') + IsNull(rp.fdRouteCode,'') + '$'
                    Dim strRouteCode As String = m_strRouteCode
                    ' Splits the working route code into plant and route for the view's match
                    ' pattern. Example: "A123" gives plant "A" and route "123"; a one-character
                    ' "B" gives plant "" and route "B"; empty or Nothing leaves plant "" and the
                    ' route as it was. This reverses SetAuthoritativeDataValues, which prefixes
                    ' the stored VIN plant to a stored route code.
                    Dim strMatchVINPlant As String = ""
                    If Not String.IsNullOrEmpty(m_strRouteCode) Then
                        If m_strRouteCode.Length > 1 Then
                            strMatchVINPlant = m_strRouteCode.Substring(0, 1)
                            strRouteCode = m_strRouteCode.Substring(1, m_strRouteCode.Length - 1)
                        Else
                            strMatchVINPlant = ""
                            strRouteCode = m_strRouteCode
                        End If
                    End If

                    ' VehicleEvent was set by preparation; only Arrival and Move are handled,
                    ' anything else throws and the reservation is rolled back.
                    Select Case m_objPrebayResults.VehicleEvent
                        Case EnumEvent.Arrival

                            ' Carrier 100 is also the value preparation assigns for the
                            ' fixed-scanner source when none was given. That path arrives through
                            ' Vehicle and records a Prerelease event, while other carriers arrive
                            ' through LoadVehicle, which also receives the work date.
                            If m_objCarrier.ID = 100 Then

                                'Call VehicleUpdate to generate a VehicleStatus history record and update ProductionStatus Staged 
                                Dim objVehicleStageing As New Vehicle
                                objVehicleStageing.intStatusID = m_intMelsabexStatusID

                                m_objPrebayResults.LocationChangedEventResults = objVehicleStageing.ArriveVehicle(m_strVIN, m_strProductionStatus, m_strDealerCode, strRouteCode, m_dtmProductionDate, m_intEventSourceID, m_dtmEventDate, m_strOperator, m_strDriver, m_objCarrier.ID, m_objLocation.ID, m_objParkZoneRowBay, m_intUserID, "Arrival by Prebay from Plant.", m_intVehicleID, strMatchVINPlant)
                                ' The ID reported by the arrive call replaces the stored one, so a
                                ' vehicle with no ID before arrival gets the reported one, and the
                                ' Prerelease event below is recorded against it with the same
                                ' event date.
                                m_intVehicleID = m_objPrebayResults.LocationChangedEventResults.VehicleID
                                'Add prerelease event to EventHistory 
                                DA.VehicleEvent.Insert(m_intVehicleID, EnumEvent.Prerelease, m_dtmEventDate, 0, 0, m_strOperator, m_strDriver, m_intEventSourceRecordID, m_dtmEventDate, m_intEventSourceID, String.Empty, m_objLocation.ID, String.Empty)
                            Else


                                'Call VehicleUpdate to generate a VehicleStatus history record and NOT update ProductionStatus to Staged 
                                Dim objVehicleStageing As New LoadVehicle
                                objVehicleStageing.intStatusID = m_intMelsabexStatusID

                                m_objPrebayResults.LocationChangedEventResults = objVehicleStageing.ArriveVehicle(m_strVIN, m_objLocation.ID, m_strProductionStatus, m_strDealerCode, strRouteCode, m_dtmProductionDate, m_objCarrier.ID, m_dtmWorkDate, m_dtmEventDate, m_strOperator, m_objParkZoneRowBay, m_strDriver, "Arrival by Prebay Load.", m_intEventSourceID, m_intUserID, m_intVehicleID, strMatchVINPlant)
                            End If

                            'Create arrival event and update VehicleLocationID
                            m_intVehicleID = m_objPrebayResults.LocationChangedEventResults.VehicleID
                            ' This message is quoted by the input-override notification sent after
                            ' the transaction.
                            m_objPrebayResults.ResultMessage = String.Format("VIN {0} was arrived to {1}.", m_strVIN, m_objParkZoneRowBay.BayLocation)

                        Case EnumEvent.Move
                            Dim objMoveVehicle As New Vehicle

                            ' Before moving, the bay held by the vehicle's current location is
                            ' cleared through its VehicleLocation ID; a nonzero return is treated
                            ' as failure here, and the catch then releases the new reservation.
                            intAffectedRows = ParkZoneRowBay.EmptyBay(m_intCurrentVehicleLocationID)

                            If intAffectedRows <> 0 Then
                                Throw New Exception(String.Format("An error has occurred while attempting to move VIN {0} from Row-Bay ID {1}.", m_strVIN, m_objParkZoneRowBay.ID))
                            End If

                            ' The move receives the new bay object and the same plant and route
                            ' split used for arrival.
                            m_objPrebayResults.LocationChangedEventResults = objMoveVehicle.MoveVehicle(m_strVIN, m_intVehicleID, 0, m_strProductionStatus, m_strDealerCode, strRouteCode, m_dtmProductionDate, m_objCarrier.ID, m_intEventSourceID, m_intEventSourceRecordID, m_dtmEventDate, m_dtmWorkDate, m_objLocation.ID, 0, m_objParkZoneRowBay, m_intUserID, m_intMelsabexStatusID, m_strOperator, m_strDriver, Nothing, "Move by Prebay.", strMatchVINPlant)
                            m_objPrebayResults.ResultMessage = String.Format("VIN {0} was moved to {1}.", m_strVIN, m_objParkZoneRowBay.BayLocation)

                        Case Else
                            Throw New InvalidOperationException("Unsupported VehicleEvent.")
                    End Select


                    ' The result of attaching the new VehicleLocation to the bay is only checked
                    ' after the carrier record and log are written; the scope is still open then,
                    ' so a failure leaves it uncompleted.
                    intAffectedRows = ParkZoneRowBay.AcceptVehicle(m_objParkZoneRowBay.ID, m_objPrebayResults.LocationChangedEventResults.VehicleLocationID)

                    'Record a VehicleCarrier record.
                    Using dstPrebayLog As DataSet = PrebayLog.Fetch(m_intReservationPrebayLogID)
                        ' The rule and planned carrier come from the reservation log row rather
                        ' than from this object, so a commit instance built from IDs still records
                        ' the carrier chosen at reservation; an empty log result fails here and
                        ' triggers rollback.
                        Dim drPrebayLog As DataRow = dstPrebayLog.Tables(0).Rows(0)
                        m_objPrebayRule = New PrebayRule With {.ID = CInt(drPrebayLog("fdPrebayRuleID"))}
                        m_objPrebayRule.Group = New PrebayRuleGroup
                        m_objPrebayRule.Group.Carrier = New Carrier With {.ID = CInt(drPrebayLog("fdPlannedCarrierID"))}
                    End Using
                    With m_objPrebayResults
                        ' Links the new vehicle event to that planned carrier.
                        VehicleCarrier.Insert(.LocationChangedEventResults.VehicleID, .LocationChangedEventResults.VehicleEventID, m_objPrebayRule.Group.Carrier.ID, 0, 1)
                    End With

                    'Set ParkZoneRowBay StatusID to 3 ('Occupied')
                    m_objParkZoneRowBay.StatusID = 3
                    ' StatusID is set to occupied before logging so the commit log entry records
                    ' it; the returned log ID is not kept.
                    Log("Commit.")

                    ' Either a nonzero AcceptVehicle result or a zero VehicleLocationID counts as
                    ' failure.
                    If intAffectedRows <> 0 OrElse m_objPrebayResults.LocationChangedEventResults.VehicleLocationID = 0 Then
                        Throw New Exception(String.Format("An unknown error has occurred while attempting to accept the Row-Bay (ID {1}) reservation for VIN {0}.", m_strVIN, m_objParkZoneRowBay.ID))
                    End If


                    ' Complete marks the arrival or move, bay acceptance, carrier record and
                    ' commit log as one unit of work.
                    objTxScope.Complete()
                End Using


                ' Runs only after the scope completes, so the alert reports a committed result.
                If m_blnIsInputOverride Then
                    ' A failed alert must not reach the outer catch, which would release a
                    ' bay the vehicle now occupies.
                    Try
                        SendDataAuthorityFailureNotificationUpdate()
                    Catch exNotification As Exception
                    End Try
                End If


                Try
                    ' Auto-staging runs after the commit in its own try, so any failure here is
                    ' mailed to the auto-stage list and is neither rethrown nor allowed to release
                    ' the bay.
                    Dim intCurrentStatusID As Integer = VehicleStatus.GetCurrentStatusID(m_intVehicleID)
                    'If KZ, if Parked, insert a VehicleStatus row for Staged and insert a synthetic event to account for this.
                    If m_strProductionStatus.Trim.ToUpper = "KZ" Then

                        Dim intStatusIDStaged As Integer
                        ' The status row found by this code supplies the staged status ID; with no
                        ' row the ID stays 0 and staging is skipped.
                        Using drdStaged As SqlClient.SqlDataReader = CType(Status.FetchByCode("070", ResultSetType.DataReader), SqlClient.SqlDataReader)
                            If drdStaged.HasRows AndAlso drdStaged.Read Then
                                intStatusIDStaged = drdStaged.ReplaceNull(Of Integer)("fdStatusID")
                            End If
                        End Using

                        ' Staging is also skipped when the vehicle already has that status.
                        If intStatusIDStaged <> 0 AndAlso intStatusIDStaged <> intCurrentStatusID Then

                            ' Validation runs outside the transaction with an event time one
                            ' second after the commit event, so the synthetic Move is ordered
                            ' after it; the event and its status row then share their own scope.
                            Call New Vehicle().VINActionUpdateValidation(m_strVIN, EnumEvent.Move, DateAdd(DateInterval.Second, 1, m_dtmEventDate), m_dtmEventDate, m_objLocation.ID, 0, m_objParkZoneRowBay.ParkZoneRow.ParkZone.ID, "", intStatusIDStaged, m_strOperator, m_strDriver, "Auto-staged by Prebay.")
                            Dim intEventID As Integer

                            Using objTxScope As New Melsabex.Transactions.TxScope(System.Transactions.TransactionScopeOption.Required)
                                intEventID = CInt(DA.VehicleEvent.Insert(m_intVehicleID, EnumEvent.Move, DateAdd(DateInterval.Second, 1, m_dtmEventDate), 0, 0, m_strOperator, m_strDriver, m_intEventSourceRecordID, m_dtmEventDate, m_intEventSourceID, "Auto-staged by Prebay.", m_objLocation.ID, ""))
                                VehicleStatus.Insert(m_intVehicleID, intEventID, intStatusIDStaged)

                                objTxScope.Complete()
                            End Using
                        End If
                    End If
                Catch ex As Exception
                    ' ex.ToString puts the exception type and stack trace in the mail body.
                    SendAutoStageNotificationEmail(ex.ToString)
                End Try
            Else
                Dim strMessage As String = "Bay already contains a VIN."
                ' Comparing the bay's occupant with the vehicle's current location separates a
                ' repeat scan of the same bay from a conflict with another vehicle.
                If m_objParkZoneRowBay.VehicleLocationID = m_intCurrentVehicleLocationID Then
                    strMessage = String.Format("VIN {0} is already parked in Row-Bay {1} (ID {2}).", m_strVIN, m_objParkZoneRowBay.BayLocation, m_objParkZoneRowBay.ID)
                Else
                    strMessage = String.Format("Row-Bay {0} (ID {1}) already contains a Vehicle. VIN {2} can not be parked in this Row-Bay.", m_objParkZoneRowBay.BayLocation, m_objParkZoneRowBay.ID, m_strVIN)
                End If
                Dim exBayOccupied As New Melsabex.Library.ValidationException(strMessage)
                ' Thrown as ValidationException so the catch hands it back to the caller with that
                ' type.
                exBayOccupied.Data("RollbackReservation") = False
                Throw exBayOccupied
            End If

        Catch ex As Exception
            ' A missing flag counts as "roll back". So every failure except the occupied-bay
            ' and no-bay cases releases the reservation in its own transaction before the
            ' error is rethrown.
            If IsNothing(ex.Data("RollbackReservation")) OrElse ex.Data("RollbackReservation") <> False Then
                Try
                    ' The rollback log comment carries any LocationChangedEvent text found in the
                    ' exception data, followed by the original message.
                    RollbackRowBayReservation(String.Format("Rollback.{0} Exception: {1}", If(ex.Data("LocationChangedEvent"), ""), ex.Message))
                Catch exRollbackFailure As Exception
                    ' When the release itself fails, the original error becomes the inner
                    ' exception and the rollback failure is what the caller sees first.
                    Throw New Exception(String.Format("Prebay Reservation Rollback Failed: {0}", exRollbackFailure.ToString), ex)
                End Try
            End If
            ' Same exact-type rule as in ReserveRowBay.
            If ex.GetType Is GetType(Melsabex.Library.ValidationException) Then
                Throw New Melsabex.Library.ValidationException(ex.Message)
            Else
                Throw New Exception(ex.Message, ex)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' If there is a ParkZoneRowBay reservation, release it by setting the ParkZoneRowBayStatus to 1.
    ''' </summary>
    ''' <param name="strComments">Records comments in the PrebayLog related to this reservation.</param>
    ''' <remarks></remarks>
    ''' <returns>Integer: 0 is success.</returns>
    Public Function RollbackRowBayReservation(ByVal strComments As String) As Integer
        Try
            ' RequiresNew gives the release and its log entry their own transaction, independent
            ' of any ambient one.
            Using objTxScope As New Melsabex.Transactions.TxScope(System.Transactions.TransactionScopeOption.RequiresNew)
                ' Status 1 is set before Log so the log entry records the released state.
                m_objParkZoneRowBay.StatusID = 1
                Log(strComments)
                ' Assigning to the function name makes the data-layer update result the return
                ' value; an exception is rewrapped and rethrown, so a failed release never returns
                ' a result.
                RollbackRowBayReservation = DA.ParkZoneRowBay.Update(m_objParkZoneRowBay.ID, 0, 1)
                objTxScope.Complete()
            End Using

        Catch ex As Exception
            Throw New Exception(ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Determine whether a Vehicle and a Location are sufficiently specified to use as a Vehicle's current location to: Look-up Rules, Update/Validate the record.
    ''' </summary>
    ''' <param name="blnStandAlone">Indicates whether to run additional validation.</param>
    ''' <param name="blnUseInput">Indicates whether to use the input (override) values in validation or the approved values from the data source.</param>
    ''' <returns>True if the Vehicle and Location are sufficiently specified.</returns>
    ''' <remarks></remarks>
    Public Function IsValidLocationAndVehicle(Optional ByVal blnStandAlone As Boolean = True, Optional ByVal blnUseInput As Boolean = False) As Boolean
        Dim gdcValidationFailures As Dictionary(Of String, String)
        ' Create the validation results collections if they haven't yet been created.
        If IsNothing(m_gdcValidationFailures) AndAlso Not blnUseInput Then
            m_gdcValidationFailures = New Dictionary(Of String, String)
        End If
        If IsNothing(m_gdcValidationFailuresInput) Then
            If blnUseInput Then
                m_gdcValidationFailuresInput = New Dictionary(Of String, String)
            End If
        End If

        ' A fresh dictionary for each pass, assigned to the matching field below, so failures from
        ' an earlier call do not carry over.
        gdcValidationFailures = New Dictionary(Of String, String)

        ' ** Vehicle **
        If IsNothing(m_strToken) OrElse m_strToken.Length = 0 OrElse (m_strToken.Length > 0 AndAlso Not String.IsNullOrEmpty(m_strVIN)) Then
            Dim intErrorCode As Integer = Vehicle.ValidateVIN(m_strVIN)
            If intErrorCode <> 1 Then
                gdcValidationFailures.Add("VIN", String.Format("validation failed with error {0}", CType(intErrorCode, ErrorCode).ToString))
            End If
        Else
            ' Preparation fills the vehicle ID from GetVehicleIDFromVINorToken before this check
            ' runs.
            If m_intVehicleID = 0 Then
                gdcValidationFailures.Add("VehicleID", String.Format("validation failed because token {0} is not tied to a VehicleID and a VIN was not provided", m_strToken))
            ElseIf m_intVehicleID = -2 Then
                gdcValidationFailures.Add("VehicleID", String.Format("validation failed because token {0} exists more than once in the database", m_strToken))
            End If
        End If

        ' Location, carrier and event source are checked the same way whether or not input values
        ' are being validated.
        If IsNothing(m_objLocation) OrElse m_objLocation.ID = 0 Then
            gdcValidationFailures.Add("LocationID", "must be provided")
        End If
        If IsNothing(m_objCarrier) OrElse m_objCarrier.ID = 0 Then
            gdcValidationFailures.Add("CarrierID", "must be provided")
        End If
        If m_intEventSourceID = 0 Then
            gdcValidationFailures.Add("EventSourceID", "must be provided")
        End If

        If blnUseInput Then
            m_gdcValidationFailuresInput = gdcValidationFailures
        Else
            m_gdcValidationFailures = gdcValidationFailures
        End If

        ' With blnStandAlone, failures throw a ValidationException through Validate; without it
        ' the method returns True regardless, and callers must read the dictionary, as IsValid
        ' does.
        If blnStandAlone Then
            Validate(blnUseInput)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Determine whether a Prebay object is specified sufficiently to run a Prebay process.
    ''' </summary>
    ''' <param name="blnUseInput">Indicates whether to use the input (override) values in validation or the approved values from the data source.</param>
    ''' <returns>True if the Prebay object is specified sufficiently.</returns>
    ''' <remarks></remarks>
    Public Function IsValid(Optional ByVal blnUseInput As Boolean = False) As Boolean
        ' Only production status, dealer code and route code differ between the input and working
        ' sets; the vehicle and location checks come from IsValidLocationAndVehicle, which fills
        ' the dictionary this method then extends.
        Dim strProductionStatus As String = If(blnUseInput, m_strProductionStatusInput, m_strProductionStatus)
        Dim strDealerCode As String = If(blnUseInput, m_strDealerCodeInput, m_strDealerCode)
        Dim strRouteCode As String = If(blnUseInput, m_strRouteCodeInput, m_strRouteCode)
        Dim gdcValidationFailures As Dictionary(Of String, String)

        IsValidLocationAndVehicle(False, blnUseInput)
        gdcValidationFailures = If(blnUseInput, m_gdcValidationFailuresInput, m_gdcValidationFailures)

        ' ** Production Status **
        If String.IsNullOrEmpty(strProductionStatus) Then
            gdcValidationFailures.Add("ProductionStatus", "must be provided")
        Else
            ' KZ is compared trimmed and upper-cased, so " kz" also requires a dealer code.
            If strProductionStatus.Trim.ToUpper = "KZ" Then
                If String.IsNullOrEmpty(strDealerCode) Then
                    gdcValidationFailures.Add("DealerCode", "must be provided for KZ Production Status")
                End If
            End If
        End If

        ' ** RouteCode **
        If String.IsNullOrEmpty(strRouteCode) Then
            gdcValidationFailures.Add("RouteCode", "must be provided")
        End If

        If blnUseInput Then
            m_gdcValidationFailuresInput = gdcValidationFailures
        Else
            m_gdcValidationFailures = gdcValidationFailures
        End If

        gdcValidationFailures = Nothing
        ' Validate throws if either stage recorded a failure, so this method returns only when
        ' none did.
        Validate(blnUseInput)
        Return True
    End Function

    ''' <summary>
    ''' Throws a ValidationException if ValidationFailures contain any entries.
    ''' </summary>
    ''' <param name="blnUseInput">Indicates whether to use the input (override) values in validation or the approved values from the data source.</param>
    ''' <exception cref="Melsabex.Library.ValidationException">Thrown if ValidationFailures contain any entries.</exception>
    ''' <remarks></remarks>
    Private Sub Validate(Optional ByVal blnUseInput As Boolean = False)
        Dim gdcValidationFailures As Dictionary(Of String, String)

        gdcValidationFailures = If(blnUseInput, m_gdcValidationFailuresInput, m_gdcValidationFailures)
        ' Example: VIN X with no location and no carrier gives "X could not be processed:
        ' LocationID must be provided, CarrierID must be provided." Last is taken from the same
        ' dictionary, so its final key gets the period and earlier keys a comma.
        If gdcValidationFailures.Count > 0 Then
            'no "vehicle" object to aggregate validations
            Dim sbValidations As New Text.StringBuilder(String.Format("{0} could not be processed: ", m_strVIN))
            For Each key As String In gdcValidationFailures.Keys
                sbValidations.AppendFormat("{0} {1}{2}", key, gdcValidationFailures(key), If(key = gdcValidationFailures.Last.Key, ".", ", "))
            Next
            Throw New ValidationException(sbValidations.ToString)
        End If
    End Sub

    ''' <summary>
    ''' GETs the values (from the DB) that override Input values WRITE calls.
    ''' </summary>
    Private Sub SetAuthoritativeDataValues()
        ' VehicleEvent must already be set, as preparation does before calling; it selects the
        ' data authority.
        If IsNothing(m_objPrebayResults) OrElse IsNothing(m_objPrebayResults.VehicleEvent) Then
            Throw New InvalidOperationException("VehicleEvent must be specified.")
        End If

        Dim strDBDealerCode As String = String.Empty ' expect empties in rare cases : Nothing
        Dim strDBRouteCode As String = String.Empty ' expect empties in rare cases : Nothing
        Dim strDBProductionStatusCode As String = String.Empty ' expect empties in rare cases : Nothing
        Dim dtmDBProductionDate As DateTime = DateTime.MinValue ' expect empties in rare cases : Nothing

        If Not IsNothing(Me) Then
            ' Get Vehicle and check for records
            Using objDataReader As SqlClient.SqlDataReader = CType(DA.Vehicle.FetchByVehicleID(m_intVehicleID, ResultSetType.DataReader), SqlClient.SqlDataReader)
                If objDataReader.HasRows Then
                    ' Position at first row
                    objDataReader.Read()

                    ' Default operating VIN to Vehicle VIN, if not supplied
                    If String.IsNullOrEmpty(m_strVIN) Then
                        ' A missing VIN is taken from the stored whole VIN, so token-only requests
                        ' carry a VIN into the rule lookup and messages.
                        m_strVIN = objDataReader.Item("fdWholeVIN").ToString
                    End If

                    strDBDealerCode = objDataReader.ReplaceNull(Of String)("fdDealerCode", "")
                    strDBRouteCode = objDataReader.ReplaceNull(Of String)("fdRouteCode", "")
                    ' The stored VIN plant is prefixed only when a route code exists: plant "A"
                    ' and route "123" give "A123", the form CommitRowBayReservation splits again.
                    If Not String.IsNullOrEmpty(strDBRouteCode) Then
                        strDBRouteCode = objDataReader.ReplaceNull(Of String)("fdVINPlant", "") & strDBRouteCode
                    End If
                    strDBProductionStatusCode = objDataReader.ReplaceNull(Of String)("fdProductionStatus")
                    dtmDBProductionDate = objDataReader.ReplaceNull(Of DateTime)("fdProductionDate")
                Else
                    strDBDealerCode = String.Empty
                    strDBRouteCode = String.Empty
                    strDBProductionStatusCode = String.Empty
                    dtmDBProductionDate = DateTime.MinValue
                End If

                objDataReader.Close()
            End Using

            ' The authority is chosen by event, event source, location and carrier. When any field
            ' is writable, each field keeps the caller's value if IsAuth grants it and otherwise
            ' takes the stored value; when none is writable, all caller values stay. Example:
            ' dealer code not granted and stored "D7" makes the working dealer code "D7" whatever
            ' was passed.
            Using objDataAuthority As New DataAuthority(m_objPrebayResults.VehicleEvent, m_intEventSourceID, Me.m_objLocation.ID, Me.m_objCarrier.ID)
                ' If there are any write authorities, then set values, otherwise leave values alone.
                If objDataAuthority.IsAnyWritable Then
                    m_strDealerCode = If(objDataAuthority.IsAuth("fdDealerCode"), m_strDealerCode, strDBDealerCode)
                    m_strRouteCode = If(objDataAuthority.IsAuth("fdRouteCode"), m_strRouteCode, strDBRouteCode)
                    m_strProductionStatus = If(objDataAuthority.IsAuth("fdProductionStatus"), m_strProductionStatus, strDBProductionStatusCode)
                    ' Both branches pass the date through its string form before CDate converts it
                    ' back.
                    m_dtmProductionDate = CDate(If(objDataAuthority.IsAuth("fdProductionDate"), m_dtmProductionDate.ToString, dtmDBProductionDate.ToString))
                End If
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Puts the caller's trimmed values back over the authority-resolved ones and marks the
    ''' override; used when only the input passes validation.
    ''' </summary>
    Private Sub SetInputAsPrimaryValues()
        m_strProductionStatus = m_strProductionStatusInput
        m_dtmProductionDate = m_dtmProductionDateInput
        m_strRouteCode = m_strRouteCodeInput
        m_strDealerCode = m_strDealerCodeInput
        m_blnIsInputOverride = True
    End Sub

    ''' <summary>
    ''' Shared first step of reservation and commit. The order matters: the event type needs the
    ''' vehicle ID, the authority needs the event type, and validation judges the values the
    ''' authority left.
    ''' </summary>
    Protected Sub PrepareRequiredValuesAndValidate()
        ' Default VehicleID if not specified
        m_intVehicleID = If(m_intVehicleID = 0, Vehicle.GetVehicleIDFromVINorToken(Me.VehicleNumber), m_intVehicleID)

        'To make the operator input easier, we needed to eliminate the dealer entry on stock vehicle and make sure the carrier was 100 (Stock).
        If m_intEventSourceID = EventSource.FetchID("Prebay Fixed Scanner") Then
            ' Only for the fixed-scanner event source, a missing carrier object or carrier ID 0
            ' becomes 100, so the carrier check below does not fail.
            If IsNothing(m_objCarrier) Then
                m_objCarrier = New Carrier
            End If
            If m_objCarrier.ID = 0 Then
                m_objCarrier.ID = 100
            End If
        End If

        ' This call throws on a missing vehicle, location, carrier or event source, so execution
        ' continues only when all are present.
        If Me.IsValidLocationAndVehicle(True, False) Then
            ' A nonzero VehicleLocation ID at this location means the vehicle is already in the
            ' yard and the commit will be a Move; otherwise it is an Arrival.
            m_intCurrentVehicleLocationID = If(m_intVehicleID = 0, 0, VehicleLocation.FetchID(m_intVehicleID, m_objLocation.ID))
            If m_intVehicleID <> 0 AndAlso m_intCurrentVehicleLocationID <> 0 Then
                m_objPrebayResults.VehicleEvent = EnumEvent.Move
            Else
                m_objPrebayResults.VehicleEvent = EnumEvent.Arrival
                ' Carrier 100 arrivals are refused when the history holds a PlantRelease event, or
                ' when the vehicle's current location is some other location.
                If m_objCarrier.ID = 100 Then
                    'honor all prebay rules
                    Dim intPreviousLocationID As Integer
                    Using dstVehicleHistory As DataSet = CType(DA.VehicleEvent.FetchAllEventHistorybyVehicleID(m_intVehicleID, ResultSetType.DataSet), DataSet)
                        Dim dstResults As DataSet = dstVehicleHistory
                        'check for the vehicle on a previous transaction only in case of arrival flow
                        If Not IsNothing(dstVehicleHistory) AndAlso dstResults.Tables.Count > 0 AndAlso dstResults.Tables(0).Rows.Count > 0 Then

                            Using dtResults As DataTable = dstResults.Tables(0)
                                Dim intPrereleaseEventID As Integer = EnumEvent.PlantRelease ' When the vehicle is released from the plant
                                If dtResults.Select("fdEventID=" & intPrereleaseEventID.ToString).Length > 0 Then
                                    Throw New ValidationException("VIN: " & m_strVIN & " has already been released from the plant, please check arrival carrier.")
                                End If
                            End Using
                        End If
                        dstResults = Nothing
                    End Using
                    ' Current location by VIN; 0 means none and lets the arrival through.
                    intPreviousLocationID = VehicleLocation.GetCurrentLocationID(m_strVIN)

                    'ensure the selected previous location was correct
                    If intPreviousLocationID <> 0 AndAlso intPreviousLocationID <> m_objLocation.ID Then
                        Throw New ValidationException(String.Format("{0} has not departed from {1}.", m_strVIN, DA.Location.LocationNameFetchByLocationID(intPreviousLocationID)))
                    End If
                End If
            End If
            ' Authority values are applied only after the event type is known, since the authority
            ' is chosen by event.
            SetAuthoritativeDataValues()
        End If

        ' If the working values fail, a notification is sent and the caller's input is validated
        ' instead. If the input passes, it becomes the working set and IsInputOverride is raised;
        ' if it fails, its ValidationException leaves this method.
        Try
            IsValid(False)
        Catch exvalidation As ValidationException
            SendDataAuthorityFailureNotification(exvalidation)
            If IsValid(True) Then
                SetInputAsPrimaryValues()
            End If
        End Try

        'Set the EventDate default value
        If m_dtmEventDate = DateTime.MinValue Then
            ' Defaults come after validation: an unset event date becomes the current time, and an
            ' unset work date today's date with no time part.
            m_dtmEventDate = DateTime.Now
        End If
        'Set the WorkDate default value
        If m_dtmWorkDate = DateTime.MinValue Then
            m_dtmWorkDate = DateTime.Now.Date
        End If
    End Sub

    ''' <summary>
    ''' Run the Prebay and return a DataSet.
    ''' </summary>
    ''' <returns>Returns a DataSet with ParkZoneRowBay data, PrebayRules data, and Criteria data.</returns>
    Private Function Prebay() As DataSet
        ' Uses the working values left by preparation, so authority overrides affect which bay is
        ' chosen; Required joins the scope opened by ReserveRowBay.
        Using objTxScope As New Melsabex.Transactions.TxScope(System.Transactions.TransactionScopeOption.Required)
            Dim dstResults As DataSet = CType(DA.PrebayRule.Prebay(m_objLocation.ID, m_strVIN, m_strProductionStatus, m_strDealerCode, m_strRouteCode, m_dtmProductionDate, m_strWildcard, ResultSetType.DataSet), DataSet)
            dstResults.DataSetName = "Prebay"

            If dstResults.Tables.Count > 0 Then
                dstResults.Tables(0).TableName = "ParkZoneRowBay"
                ' fdPrebayLogID is added empty for ReserveRowBay to fill with the reservation log
                ' ID.
                dstResults.Tables("ParkZoneRowBay").Columns.Add(New DataColumn("fdPrebayLogID", GetType(Integer)))

                ' Criteria echoes the values sent to the lookup in a single row; fdVehicleID is
                ' left empty here and set by ReserveRowBay.
                dstResults.Tables.Add(New DataTable("Criteria"))

                With dstResults.Tables("Criteria")
                    .Columns.Add(New DataColumn("fdLocationID", GetType(Integer)))
                    .Columns.Add(New DataColumn("fdWholeVIN", GetType(String)))
                    .Columns.Add(New DataColumn("fdVehicleID", GetType(Integer)))
                    .Columns.Add(New DataColumn("fdProductionStatus", GetType(String)))
                    .Columns.Add(New DataColumn("fdDealerCode", GetType(String)))
                    .Columns.Add(New DataColumn("fdRouteCode", GetType(String)))
                    .Columns.Add(New DataColumn("fdProductionDate", GetType(Date)))
                    .Columns.Add(New DataColumn("fdWildcard", GetType(String)))
                    .Rows.Add(.NewRow)

                    .Rows(0)("fdLocationID") = m_objLocation.ID
                    .Rows(0)("fdWholeVIN") = m_strVIN

                    .Rows(0)("fdProductionStatus") = m_strProductionStatus
                    .Rows(0)("fdDealerCode") = m_strDealerCode
                    .Rows(0)("fdRouteCode") = m_strRouteCode
                    .Rows(0)("fdProductionDate") = m_dtmProductionDate
                    .Rows(0)("fdWildcard") = m_strWildcard

                End With
            End If

            objTxScope.Complete()

            Return dstResults
        End Using
    End Function

    ''' <summary>
    ''' Run the Prebay and return a DataSet. No modifications will be made to the database for a Dry Run.
    ''' </summary>
    ''' <returns>Returns a DataSet with ParkZoneRowBay data, PrebayRules data, and Criteria data.</returns>
    Public Shared Function PrebayDryRun(ByVal intLocationID As Integer, ByVal strVIN As String, ByVal strProductionStatus As String, ByVal strDealerCode As String, ByVal strRouteCode As String, ByVal dtmProductionDate As Date, ByVal intCarrierID As Integer, ByVal enmEvent As EnumEvent, ByVal intEventSourceID As Integer, ByVal strWildcard As String) As DataSet
        ' strDealerCode and strRouteCode may be overridden by Authority, so pass by reference
        SetAuthoritativeDataValuesForPrebayDryRun(intLocationID, intCarrierID, intEventSourceID, enmEvent, strVIN, strProductionStatus, strDealerCode, strRouteCode, dtmProductionDate)

        ' The lookup receives the values as changed by the authority helper, and Criteria echoes
        ' those changed values rather than the caller's.
        Dim dstResults As DataSet = CType(DA.PrebayRule.PrebayDryRun(intLocationID, strVIN, strProductionStatus, strDealerCode, strRouteCode, dtmProductionDate, strWildcard, ResultSetType.DataSet), DataSet)
        dstResults.DataSetName = "Prebay"
        If dstResults.Tables.Count > 0 Then
            dstResults.Tables(0).TableName = "ParkZoneRowBay"
        End If
        ' A second table, when returned, is named PrebayRules; the instance lookup names only the
        ' first.
        If dstResults.Tables.Count > 1 Then
            dstResults.Tables(1).TableName = "PrebayRules"
        End If
        If dstResults.Tables.Count > 0 Then
            dstResults.Tables("ParkZoneRowBay").Columns.Add(New DataColumn("fdPrebayLogID", GetType(Integer)))
        End If

        ' Unlike Prebay, Criteria is added even when no tables came back, and it has no
        ' fdVehicleID column.
        dstResults.Tables.Add(New DataTable("Criteria"))

        With dstResults.Tables("Criteria")
            .Columns.Add(New DataColumn("fdLocationID", GetType(Integer)))
            .Columns.Add(New DataColumn("fdWholeVIN", GetType(String)))
            .Columns.Add(New DataColumn("fdProductionStatus", GetType(String)))
            .Columns.Add(New DataColumn("fdDealerCode", GetType(String)))
            .Columns.Add(New DataColumn("fdRouteCode", GetType(String)))
            .Columns.Add(New DataColumn("fdWildcard", GetType(String)))
            .Columns.Add(New DataColumn("fdProductionDate", GetType(Date)))
            .Rows.Add(.NewRow)

            .Rows(0)("fdLocationID") = intLocationID
            .Rows(0)("fdWholeVIN") = strVIN
            .Rows(0)("fdProductionStatus") = strProductionStatus
            .Rows(0)("fdDealerCode") = strDealerCode
            .Rows(0)("fdRouteCode") = strRouteCode
            .Rows(0)("fdWildcard") = strWildcard
            .Rows(0)("fdProductionDate") = dtmProductionDate
        End With

        Return dstResults
    End Function

    ''' <summary>
    ''' Shared counterpart of SetAuthoritativeDataValues: it resolves the vehicle from strVIN itself
    ''' and writes its results through the ByRef parameters instead of fields.
    ''' </summary>
    Private Shared Sub SetAuthoritativeDataValuesForPrebayDryRun(ByVal intLocationID As Integer, ByVal intCarrierID As Integer, ByVal intEventSourceID As Integer, ByVal enmEvent As EnumEvent, ByVal strVIN As String, ByRef strProductionStatus As String, ByRef strDealerCode As String, ByRef strRouteCode As String, ByRef dtmProductionDate As Date)

        Dim intVehicleID As Integer = Vehicle.GetVehicleIDFromVINorToken(strVIN)

        Dim strDBDealerCode As String = String.Empty
        Dim strDBRouteCode As String = String.Empty
        Dim strDBProductionStatus As String = String.Empty
        Dim dtmDBProductionDate As DateTime = DateTime.MinValue

        ' Get Vehicle and check for records
        Using dtrVehicle As SqlClient.SqlDataReader = CType(DA.Vehicle.FetchByVehicleID(intVehicleID, ResultSetType.DataReader), SqlClient.SqlDataReader)
            If dtrVehicle.HasRows Then
                ' Position at first row
                dtrVehicle.Read()

                ' Default operating VIN to Vehicle VIN, if not supplied
                If strVIN.Length = 0 Then
                    strVIN = dtrVehicle.Item("fdWholeVIN").ToString
                End If

                strDBDealerCode = dtrVehicle.ReplaceNull(Of String)("fdDealerCode")
                strDBRouteCode = dtrVehicle.ReplaceNull(Of String)("fdRouteCode", "")
                If Not String.IsNullOrEmpty(strDBRouteCode) Then
                    strDBRouteCode = dtrVehicle.ReplaceNull(Of String)("fdVINPlant", "") & strDBRouteCode
                End If
                strDBProductionStatus = dtrVehicle.ReplaceNull(Of String)("fdProductionStatus")
                dtmDBProductionDate = dtrVehicle.ReplaceNull(Of DateTime)("fdProductionDate")

            Else
                strDBDealerCode = String.Empty
                strDBRouteCode = String.Empty
                strDBProductionStatus = String.Empty
                dtmDBProductionDate = DateTime.MinValue
            End If
        End Using

        ' Same rule as the instance method: if any field is writable, every field not granted to
        ' this source takes the stored value.
        Using objDataAuthority As New DataAuthority(enmEvent, intEventSourceID, intLocationID, intCarrierID)
            ' If there are any write authorities, then set values, otherwise leave values alone.
            If objDataAuthority.IsAnyWritable Then
                strDealerCode = If(objDataAuthority.IsAuth("fdDealerCode"), strDealerCode, strDBDealerCode)
                strRouteCode = If(objDataAuthority.IsAuth("fdRouteCode"), strRouteCode, strDBRouteCode)
                strProductionStatus = If(objDataAuthority.IsAuth("fdProductionStatus"), strProductionStatus, strDBProductionStatus)
                dtmProductionDate = CDate(If(objDataAuthority.IsAuth("fdProductionDate"), dtmProductionDate.ToString, dtmDBProductionDate.ToString))
            End If
        End Using
    End Sub

#Region "Alert Notification & Logging"
    ''' <summary>
    ''' Sent after a commit that used input values; the body is the commit result message plus a
    ''' fixed note.
    ''' </summary>
    Public Sub SendDataAuthorityFailureNotificationUpdate()
        SendDataAuthNotificationEmail(String.Format("Warning for {0} UPDATE", m_strVIN), String.Format("{0} {1}", m_objPrebayResults.ResultMessage, "Operation succeeded using the input data, bypassing the specified data source authority."))
    End Sub

    ''' <summary>
    ''' The body gives the VIN, vehicle ID, event source, full validation exception text, device and
    ''' operator; the placeholders are filled in a different order than the arguments are listed.
    ''' </summary>
    Public Sub SendDataAuthorityFailureNotification(ByVal exValidationException As ValidationException)
        ' flag DataAuthorityFailure 
        SendDataAuthNotificationEmail( _
            String.Format("Warning for {0}", m_strVIN), _
            String.Format("VIN {0} (ID {1}) could not use the specified authoritative data source and is attempting to continue using the input values (input Event Source: {3}). {2}{4}Device: {5}, Operator: {6}", _
                m_strVIN, _
                m_intVehicleID, _
                If(IsNothing(exValidationException), String.Empty, "The validation exception was: " & exValidationException.ToString), _
                m_intEventSourceID, _
                System.Environment.NewLine & System.Environment.NewLine, _
                m_strDeviceName, _
                m_strOperator _
            ) _
        )
    End Sub

    ''' <summary>
    ''' A missing config value falls back to "false", so these mails go out only when
    ''' SendDataAuthorityNotifications is configured true and the distribution list is not empty.
    ''' </summary>
    Public Sub SendDataAuthNotificationEmail(ByVal strSubjectPrefix As String, ByVal strMessage As String)
        ' flag ParkZoneRowBayReservation
        Dim blnSendDataAuthorityNotifications As Boolean = CBool(If(Config.AppSettingsEx("SendDataAuthorityNotifications", True), "false"))

        Dim strErrorNotificationList As String = PrebayAlertNotificationList(m_objLocation.ID, "PBY-DA")
        If blnSendDataAuthorityNotifications AndAlso Not String.IsNullOrEmpty(strErrorNotificationList) Then
            Email.Send(strErrorNotificationList, "ExceptionManager@alerts.example", String.Format("Prebay Data Authority {0} from {1}", strSubjectPrefix, Environment.MachineName), strMessage, "", System.Web.Mail.MailFormat.Text, "", "", System.Web.Mail.MailPriority.High)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the data authority mail there is no config switch; only an empty distribution list
    ''' suppresses it.
    ''' </summary>
    Public Sub SendAutoStageNotificationEmail(ByVal strMessage As String)
        ' flag ParkZoneRowBayReservation
        Dim strErrorNotificationList As String = PrebayAlertNotificationList(m_objLocation.ID, "PBY-ASTGE")
        If Not String.IsNullOrEmpty(strErrorNotificationList) Then
            Email.Send(strErrorNotificationList, "ExceptionManager@alerts.example", String.Format("Auto-Stage Notification for {0} from {1} at {2}", If(VehicleNumber, "<null>"), Environment.MachineName, m_objLocation.Name), strMessage, "", System.Web.Mail.MailFormat.Text, "", "", System.Web.Mail.MailPriority.High)
        End If
    End Sub

    ''' <summary>
    ''' The same list lookup for the general prebay alert type.
    ''' </summary>
    Public Shared Function PrebayExceptionNotificationList(ByVal intLocationID As Integer) As String
        Return PrebayAlertNotificationList(intLocationID, "PBY")
    End Function

    ''' <summary>
    ''' Database list for the location and alert type, then the configured prebay list. Example:
    ''' database "ops1;ops2" and config "yard" give "ops1;ops2;yard"; database "ops1" with no config
    ''' gives "ops1;"; neither gives an empty string, which callers treat as no recipients.
    ''' </summary>
    Public Shared Function PrebayAlertNotificationList(ByVal intLocationID As Integer, ByVal strAlertTypeCode As String) As String
        Dim strSection As String = "MELSABEX/Melsabex.RALDERIA"
        Dim strDatabaseNotifications As String = LocationAlert.FetchDistributionList(intLocationID, strAlertTypeCode)

        strDatabaseNotifications = If((Not IsNothing(strDatabaseNotifications)) AndAlso strDatabaseNotifications.Length > 0, strDatabaseNotifications & ";", String.Empty)

        Dim strConfigNotifications As String = If(Config.GetConfigEx(strSection, "ErrorNotificationListPrebay", True), String.Empty)
        PrebayAlertNotificationList = strDatabaseNotifications & If(String.IsNullOrEmpty(strConfigNotifications), "", strConfigNotifications)
    End Function

    ''' <summary>
    ''' Inserts a PrebayLog row from this object's current state and returns the new log ID;
    ''' ReserveRowBay keeps it as the reservation log ID, and the other callers discard it.
    ''' </summary>
    Public Function Log(ByVal strComments As String) As Integer
        Return PrebayLog.Insert(Me, strComments)
    End Function
#End Region

End Class
