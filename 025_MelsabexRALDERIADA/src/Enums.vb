#Region " Data Types "

''' <summary>
''' Fetch handles only DataSet specially. Any other value, including an unlisted one, goes to
''' GetData unchanged.
''' </summary>
Public Enum ResultSetType
    ''' <summary>
    ''' Every member after SqlDataReader is an alias of DataSet or SqlDataReader, so the enum holds
    ''' only two numbers, 1 and 2. For a value shared by several names, ToString may return any of
    ''' those names, not necessarily the one written in code.
    ''' </summary>
    DataSet = 1
    SqlDataReader = 2
    ''' <summary>
    ''' DataSetODS through Username all equal 1, so a comparison against any one of them matches a
    ''' value set through any other name in this group.
    ''' </summary>
    DataSetODS = DataSet
    Complete = DataSet
    WithDetails = DataSet
    MULTIPLE_RESULT_SETS = DataSet
    Username = DataSet
    ''' <summary>
    ''' DataReader through OpenHolds all equal 2. In a Select Case that lists two of these names as
    ''' separate cases, only the first matching branch runs.
    ''' </summary>
    DataReader = SqlDataReader
    SharedDataReader = SqlDataReader
    DataReaderCloseConnection = SqlDataReader
    SingleResult = SqlDataReader
    WithLookupFields = SqlDataReader
    SINGLE_RESULT_SET = SqlDataReader
    FirehoseReadOnly = SqlDataReader
    OpenHolds = SqlDataReader
End Enum

#End Region

#Region " User Options "

''' <summary>
''' Values are explicit and not contiguous, so a new member needs its own explicit number.
''' </summary>
Public Enum UserOptions
    ''' <summary>
    ''' There is no member with value 0, so an unassigned UserOptions variable holds an unnamed
    ''' value.
    ''' </summary>
    CurrentLocation = 18
    CurrentManufacturer = 19
    CurrentCustomer = 20
End Enum

#End Region

#Region " Event Undo "
''' <summary>
''' From 37 up, each value equals the EnumEvent value of the same event. For example,
''' UndoInventoryCheck and InventoryCheck are both 37, and UndoPODReceived and PODReceived are
''' both 94. Values 1 to 26 do not match: UndoOutGate is 1 while OutGate is 8. A cast between
''' the two enums therefore holds only for the higher group.
''' </summary>
Public Enum EnumUndoType

    ''' <summary>
    ''' Values 1 to 26 run without gaps, and the next member jumps to 37. Casting one of these low
    ''' values to EnumEvent gives an unrelated or unnamed event. For example,
    ''' UndoZoneBayStatusCorrection (8) becomes OutGate, UndoPutVINOnLoad (10) becomes
    ''' PutHoldOnVehicle, and UndoPapering (5) lands in EnumEvent's unnamed gap.
    ''' </summary>
    UndoOutGate = 1
    UndoInGate = 2
    UndoNonBillableMove = 3
    UndoBillableMove = 4
    UndoPapering = 5
    UndoYardTransferIn = 6
    UndoYardTransferOut = 7
    UndoZoneBayStatusCorrection = 8
    UndoRemoveVINFromLoad = 9
    UndoPutVINOnLoad = 10
    UndoArrivalInspection = 11
    UndoOutgateInspection = 12
    UndoYardInspection = 13
    UndoProcessed = 14
    UndoRevoked = 15
    UndoDeclineTitle = 16
    UndoReturnTitle = 17
    UndoSendTitle = 18
    UndoRevokedTake = 19
    UndoPickupTitle = 20
    UndoReturnFromStateTitle = 21
    UndoTitlePrep = 22
    UndoTitlePrepRevert = 23
    UndoTitleDestruction = 24
    UndoPrepared = 25
    UndoPreparedReverted = 26
    ''' <summary>
    ''' Other matching pairs are 40 for InventoryReconciliation, 54 for InventoryCleared, 85 for
    ''' StagedForShipment and 108 for VehicleGPSCoordinates. A member added to this group keeps the
    ''' cast to EnumEvent valid only if it copies the EnumEvent number.
    ''' </summary>
    UndoInventoryCheck = 37
    UndoInventoryReconciliation = 40
    UndoVehicleBuildComplete = 48
    UndoInventoryCleared = 54
    UndoStagedForShipment = 85
    UndoPODReceived = 94
    UndoVehicleGPSCoordinates = 108

End Enum

''' <summary>
''' The values run from 160 to 172 without gaps, starting just above EnumEvent's highest value, 159
''' (eEventPODCorrection). No number here therefore coincides with an EnumEvent value.
''' </summary>
Public Enum EnumVehicleEventType
    Title_Checked_Out = 160
    TitleApplicationPrepared = 161
    Titled = 162
    Title_Sign_off_by_LC = 163
    DF_NT_Identified = 164
    DF_NT_Destroyed = 165
    Returned_from_State = 166
    Title_Sent_to_State = 167
    Title_Picked_up = 168
    DFNT_RecordedToMoveToDestroy = 169
    DFNT_Destroyed = 170
    Title_Prepared_for_Clerk = 171
    TitleApplicationPrepared_Reverted = 172
End Enum
#End Region

#Region " Errors "

''' <summary>
''' Both codes are negative.
''' </summary>
Public Enum ErrorCode
    VINInvalid = -1
    VINModelInvalid = -2
End Enum

#End Region

#Region " Customers "

''' <summary>
''' Shares names with EnumManufacturer but not all numbers. Belviria is 51 here and 50 there,
''' and Bradeto is 89 here and 19 there. A cast from one enum to the other matches the same
''' name only for Selrozo and LANRERIA.
''' </summary>
Public Enum EnumCustomer As Integer
    ''' <summary>
    ''' Declaration order does not follow the numbers. Enum.GetValues returns the members sorted by
    ''' value: Selrozo 1, LANRERIA 2, Belviria 51, SelrozoAzteca 78, Bradeto 89.
    ''' </summary>
    SelrozoAzteca = 78
    Selrozo = 1
    LANRERIA = 2
    Belviria = 51
    Bradeto = 89
End Enum

#End Region

#Region " Manufacturers "

''' <summary>
''' Enum.GetValues orders these members as Selrozo 1, LANRERIA 2, Ford 15, GM 17, Bradeto 19,
''' Belviria 50. GM and Ford have no same-named member in EnumCustomer.
''' </summary>
Public Enum EnumManufacturer As Integer
    LANRERIA = 2
    GM = 17
    Ford = 15
    Belviria = 50
    ''' <summary>
    ''' Casting EnumManufacturer.Bradeto (19) to EnumCustomer yields an unnamed 19, not
    ''' EnumCustomer.Bradeto (89).
    ''' </summary>
    Bradeto = 19
    Selrozo = 1
End Enum

#End Region

#Region " Location Types "

Public Enum EnumLocationType
    ''' <summary>
    ''' NONE is 0, the value an unassigned EnumLocationType variable holds.
    ''' </summary>
    NONE = 0
    ''' <summary>
    ''' Plant through RAMP_ONLY run from 1 to 13 without gaps, so the next free number is 14.
    ''' </summary>
    Plant = 1
    Yard = 2
    Dealer = 3
    ''' <summary>
    ''' Unknown is a distinct value, 4, separate from NONE. An unset variable reads NONE, so code
    ''' testing for Unknown does not catch unassigned values.
    ''' </summary>
    Unknown = 4
    RepairFacility = 5
    RailHead = 6
    TrainingLocation = 7
    BodyVendor = 8
    Consignee = 9
    Shipper = 10
    DESTINATION = 11
    CUSTOM_TRAIL_DELIVERY_ADDRESS = 12
    RAMP_ONLY = 13
End Enum

#End Region

#Region " Vessel Voyage Events "
Public Enum VehicleVesselVoyageXRefStatus

    ''' <summary>
    ''' Unconfirmed through Finalized run from 1 to 5 without gaps. There is no 0 member, so an
    ''' unassigned variable holds a value that Enum.IsDefined reports as false.
    ''' </summary>
    Unconfirmed = 1
    ConfirmedAccepted = 2
    ConfirmedDeclined = 3
    ClosedBooking = 4
    Finalized = 5
    ''' <summary>
    ''' Removed is 11, so 6 to 10 have no name.
    ''' </summary>
    Removed = 11

End Enum
#End Region

#Region " Vehicle Routes "

''' <summary>
''' The values start at 1 with no 0 member, so a default-initialized VehicleRouteStatus holds the
''' unnamed value 0.
''' </summary>
Public Enum VehicleRouteStatus
    Planned = 1
    AtLocation = 2
    InTransit = 3
    Delivered = 4
    Late = 5
End Enum

#End Region

#Region " VehicleEvents "

''' <summary>
''' The numbers have gaps, for example 2 to 7, 52, 53 and 101 to 106. Casting a gap value still
''' succeeds, but gives an unnamed value that Enum.IsDefined reports as false.
''' </summary>
Public Enum EnumEvent As Integer
    ArrivedInYard = 1
    OutGate = 8
    PutHoldOnVehicle = 10
    ReleaseHoldFromVehicle = 12
    YardTransferIn = 14
    YardTransferOut = 15
    BillableMove = 16
    NonBillableMove = 17
    BillableInspection = 23
    NonBillableInspection = 24
    AssignProductionStatus = 27
    InspectVehicle = 28
    DeleteVehicle = 29
    InsertVehicle = 30
    UpdateVehicle = 31
    PutHoldOnYard = 32
    ReleaseHoldFromYard = 33
    AssignMelsabexStatus = 34
    Papering = 35
    ForcedLoadChange = 36
    ''' <summary>
    ''' InventoryCheck is the lowest EnumEvent value that EnumUndoType mirrors by number.
    ''' </summary>
    InventoryCheck = 37
    PutVINonLoad = 38
    RemoveVINfromLoad = 39
    InventoryReconciliation = 40
    NonBillablePapering = 41
    YardTransfer = 42
    ArrivalInspection = 43
    OutgateInspection = 44
    YardInspection = 45
    ZoneBayStatusCorrection = 46
    Insurance = 47
    ''' <summary>
    ''' VehicleBuildComplete shares 48 with UndoVehicleBuildComplete.
    ''' </summary>
    VehicleBuildComplete = 48
    VehicleAllocationChange = 49
    VehicleReleasetoCarrier = 50
    VehiclePriorityChange = 51
    InventoryCleared = 54
    PutVehicleInProcess = 55
    RemoveVehicleInProcess = 56
    DeallocateCarrier = 57
    DriveAway = 58
    NonbillableDriveAway = 59
    LoadVehicleETA = 60
    DealerUpdate = 61
    DVOOriginated = 62
    DVODamageFoundBeforeUnloading = 63
    DVOAdjustingAgencyContacted = 64
    RFIDTagAssignment = 65
    RFIDTagUpdate = 66
    RFIDInstalledTag = 67
    ITRNotificationSent = 68
    ITRStatusChange = 69
    DVOClosed = 70
    ITRCategoryChange = 71
    PlantRelease = 72
    TALLERIX21Created = 73
    TALLERIX21SignOFF = 74
    TALLERIX21EDISent = 75
    TALLERIX21MelsabexSignOff = 76
    TALLERIX21MelsabexReject = 77
    AddPendingLoadAssignment = 78
    DeletePendingLoadAssignment = 79
    RouteCodeChange = 80
    VehicleWorkOrderComplete = 81
    PrintExportShippingDocument = 82
    UpdateVehicleHold = 84
    StagedForShipment = 85
    ASNProcessing = 86
    VehicleProofOfDelivery = 87
    Yard96IInspection = 88
    VehicleProductionHold = 89
    Casper3Inspection = 92
    VehicleRouteUpdate = 93
    PODReceived = 94
    VehicleCheckCall = 95
    VesselBooking = 96
    VehicleTransLoad = 97
    VesselBookingConfirmation = 99
    VehicleRouteChange = 100
    TdMVehicleInvoiceGenerated = 107
    VehicleGPSCoordinates = 108
    ReturnedToPlant = 109
    VesselBookingVINRemoved = 110
    LANRERIAShipperGenerated = 111
    UnTender = 112
    VehicleDestinationChange = 113
    ActualArrivalDateChange = 114
    ActualDepartureDateChange = 115
    VehicleFleetAssignment = 116
    BillableRailLoading = 117
    VehicleWholeSale = 118
    VehicleInventoryRecordGenerated = 119
    VehicleInventoryRecordUpdated = 120
    VehicleInvoiceRecordGenerated = 121
    VehiclePrepForDeliveryChange = 122
    VehicleRouteRegionAssignment = 123
    VehicleRouteRegionRemoval = 124
    VehicleRouteRegionArrival = 125
    VehicleRouteRegionDeparture = 126
    VehicleRouteRegionRouteStart = 127
    VehicleRouteRegionRouteComplete = 128
    VehicleRouteRegionLegAddition = 129
    VehicleRouteRegionLegRemoval = 130
    TripCompleteODUPdate = 131
    Transfer = 132
    Load97s = 133
    ReturnToYardReCon = 134
    MoveToYardStablization = 135
    Load97YYardStablization = 136
    Load97sYardStablization = 137
    ChangeStatus = 138
    VMv = 139
    VOpSt = 140
    VMast = 141
    VShLCh = 142
    Prerelease = 143
    TALLERIX21Pending = 144
    VEHICLE_ACCESSORIZATION_WO_ITEM_COMPLETE = 145
    LOCATION = 146
    ArriveAtCompoundFinalDestination = 147
    BeginLoadOutbound = 148
    CancelLoad = 149
    VEHICLE_INSPECTED_PAPER = 150
    ReceiveVehicleFromFileUpload = 151
    UpdateVehicleVIN = 152
    UploadVehicleDealerCode = 153
    UploadVehicleDestRouteCode = 154
    UploadVehicleOriginRouteCode = 155
    VehicleAccessorizationItem = 156
    VehicleInstallCompleted = 157
    VehiclePositionHistorical = 158
    ''' <summary>
    ''' eEventPODCorrection, at 159, is the highest number in the enum. Every member below it reuses
    ''' an earlier value.
    ''' </summary>
    eEventPODCorrection = 159
    ''' <summary>
    ''' From here on, each member is an alias, so no new numbers are introduced. Enum.Parse on an
    ''' alias name returns the shared number. For example, "VMove", "Move" and
    ''' "VEHICLE_BILLABLE_MOVE" all parse to 16, and ToString on 16 may return any of the names that
    ''' share it.
    ''' </summary>
    Arrive = ArrivedInYard
    Arrival = ArrivedInYard
    VArav = ArrivedInYard
    Inbound_ArrivedYard = ArrivedInYard
    VHoldCode = PutHoldOnVehicle
    Vehicle_HoldCode_Added = PutHoldOnVehicle
    VHoldRls = ReleaseHoldFromVehicle
    Vehicle_HoldCodes_Released = ReleaseHoldFromVehicle
    ''' <summary>
    ''' This alias resolves to ReleaseHoldFromYard (33), not to ReleaseHoldFromVehicle (12), which
    ''' the two names above it use.
    ''' </summary>
    Location_HoldCodes_Released = ReleaseHoldFromYard
    VHoldUpdate = UpdateVehicleHold
    VMove = BillableMove
    Move = BillableMove
    VEHICLE_BILLABLE_MOVE = BillableMove
    VEHICLE_NON_BILLABLE_MOVE = NonBillableMove
    VAdd = InsertVehicle
    VEHICLE_RECEIVED = InsertVehicle
    VEHICLE_CHANGED = UpdateVehicle
    AddLoad = PutVINonLoad
    LoadVehicle = PutVINonLoad
    RemoveLoad = RemoveVINfromLoad
    UnloadVehicle = RemoveVINfromLoad
    REMOVEDFROMLOAD = RemoveVINfromLoad
    Correction = ZoneBayStatusCorrection
    VEHICLE_ZONE_BAY_STATUS_CORRECTION = ZoneBayStatusCorrection
    VCaCh = VehicleAllocationChange
    VIP = PutVehicleInProcess
    VIOp = RemoveVehicleInProcess
    VCaDa = DeallocateCarrier
    VChDe = DealerUpdate
    DVONew = DVOOriginated
    DVONotification = ITRNotificationSent
    DVOStatusChanged = ITRStatusChange
    DVOCategoryChanged = ITRCategoryChange
    ''' <summary>
    ''' TALLERIX21MelsabexReject (77) has two aliases, here and on the next line but one. All three
    ''' names compare equal.
    ''' </summary>
    RI21_TDSISignoff = TALLERIX21SignOFF
    RI21_MelsabexReject = TALLERIX21MelsabexReject
    TALLERIX21ReportRejected = TALLERIX21MelsabexReject
    VehiclePendingLoad = AddPendingLoadAssignment
    Pre_VehicleRouteCodes = RouteCodeChange
    ACCESSORIZATION_COMPLETED = VehicleWorkOrderComplete
    Export_Shipment = LANRERIAShipperGenerated
    VEHICLE_STAGED_FOR_SHIPMENT = StagedForShipment
    POD = VehicleProofOfDelivery
    Other_RouteUpdated = VehicleRouteUpdate
    Check_Call = VehicleCheckCall
    VehicleAddedToBooking = VesselBooking
    Other_RouteChanged = VehicleRouteChange
    VehicleRemovedFromBooking = VesselBookingVINRemoved
    ADMINCHANGEDESTINATION = VehicleDestinationChange
    ADMINCHANGEARRIVALDATE = ActualArrivalDateChange
    ADMINCHANGEDEPARTUREDATE = ActualDepartureDateChange
    Wholesale = VehicleWholeSale
    ''' <summary>
    ''' This alias resolves to AssignProductionStatus, so it equals 27.
    ''' </summary>
    eEventProductionStatusUpdate = AssignProductionStatus

End Enum

''' <summary>
''' Internal is 0, so an unassigned EnumEventTypeVisibility variable reads as Internal.
''' </summary>
Public Enum EnumEventTypeVisibility
    Internal = 0
    External = 1
End Enum

''' <summary>
''' This enum and the next three all start at 1 with no 0 member. An unassigned variable of any of
''' them holds the unnamed value 0.
''' </summary>
Public Enum EnumEventSource
    WEBSITE = 1
    EDI_ACCESSORIZATION_IMPORTER = 2
End Enum

Public Enum EnumEventSourceTable
    edtVehicleEvent = 1
End Enum

Public Enum EnumTransportationMode
    Rail_Van = 1
End Enum

Public Enum EnumStatus
    STAGED_FOR_SHIPMENT = 1
End Enum

''' <summary>
''' Each nested enum is its own scope, so both can declare Location without a clash. Callers reach
''' them as DataDictionary.LocationAlertDistributionTypes.Location and
''' DataDictionary.NotificationAlertTypes.Location.
''' </summary>
Public Class DataDictionary
    Public Enum LocationAlertDistributionTypes
        ''' <summary>
        ''' Location is 0, so an unassigned LocationAlertDistributionTypes variable already reads as
        ''' Location.
        ''' </summary>
        Location = 0
    End Enum
    Public Enum NotificationAlertTypes
        ''' <summary>
        ''' Location is 0 here too, so an unassigned NotificationAlertTypes variable reads as
        ''' Location.
        ''' </summary>
        Location = 0
    End Enum
End Class

#End Region
