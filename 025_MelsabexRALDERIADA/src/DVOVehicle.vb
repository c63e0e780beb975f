' Maps vehicle damage records onto stored procedures in the DVO schema through the shared SqlData
' helper. Each method loads a Hashtable with "@"-prefixed parameter names and makes one SqlData
' call under the same application key. Write methods return the "@RETURN_VALUE" entry, while fetch
' methods return whatever GetData yields for the requested ResultSetType. The private ToDBNull
' wrapper decides, per field, which value goes to the procedure. The methods keep no state and can
' be called in any order.
Imports Melsabex.Data
Imports Melsabex.Library.Extensions

''' <summary>
''' Only Shared members and one constant, so callers never create an instance and no call sees data
''' left by another.
''' </summary>
Public Class DVOVehicle
    ''' <summary>
    ''' Passed as the first argument of every SqlData call, so changing it moves every procedure
    ''' call in this class together.
    ''' </summary>
    Private Const App_RALDERIA As String = "RALDERIA"

    ''' <summary>
    ''' The comparison value defaults to Nothing, which for a value type is its default: 0 for
    ''' Integer and #1/1/0001# for Date. T is inferred from the first argument, so
    ''' ToDBNull(intRampLocationID) compares the ID against 0, while ToDBNull(x, -1) compares
    ''' against -1.
    ''' </summary>
    Private Shared Function ToDBNull(Of T)(ByVal tSource As T, Optional ByVal objNullComparisonValue As T = Nothing) As Object
        ' The name must be fully qualified here. Inside the class, an unqualified ToDBNull binds
        ' to this private method first, and that would call itself without end.
        Return Melsabex.Library.Extensions.ToDBNull(tSource, objNullComparisonValue)
    End Function

#Region "Insert"
    ''' <summary>
    ''' Sends the values to DVO.spDVOVehicleInsert. Each value goes one of three ways: passed
    ''' unchanged, passed through ToDBNull against a type default, or passed through ToDBNull
    ''' against an explicit "" or -1. The currency IDs and email are Optional, so callers may leave
    ''' them out.
    ''' </summary>
    Public Shared Function Insert(intVehicleID As Integer, intRampLocationID As Integer, intCategoryID As Integer, intDVOStatusID As Integer, strRailCarNumber As String, _
                                  strDamageDescription As String, strApparentCause As String, blnDamageBeforeUnload As Boolean, strRailCarrierAcknowledge As String, blnDuring As Boolean, _
                                  blnAfter As Boolean, blnYardDamage As Boolean, strRampOperatorAcknowledge As String, intRepairingDealerID As Integer, strRepairOrderNumber As String, _
                                  strFormPerparedBy As String, strHaulawayProNumber As String, strManager As String, dtmInitialInspectionRequested As Date, strRepairsAuthorized As String, _
                                  dteInitialInspectionCompletedDate As Date, dteVehicleForwardedToRepairDate As Date, dteRepairsCompletedDate As Date, dteReturnedToRampDate As Date, dteShippedDate As Date, _
                                  strCopiesForwarded As String, strRemarks As String, intCarrier As Integer, strCarrierSignature As String, intRepairTypeID As Integer, strVehicleValue As String, _
                                  dtmAuctionSoldDate As Date, intAuctionSiteID As Integer, strInitialTotalEstimate As String, strInitialDisclosableValue As String, strSupplementalEstimate As String, _
                                  strSupplementalDisclosableValue As String, strRepairStatus As String, strRepairInspectionNotes As String, blnActOfGod As Boolean, _
                                  intBeginVehicleEventID As Integer, intCustomerID As Integer, dtmTitleReceived As Date, blnSupportsLossOfSaleClaim As Boolean, dtmClosedDate As Date, intLastEventSourceID As Integer, _
                                  Optional intVehicleValueCurrencyID As Integer = -1, Optional intInitialTotalEstimateCurrencyID As Integer = -1, Optional intInitialDisclosableValueCurrencyID As Integer = -1, _
                                  Optional intSupplementalEstimateCurrencyID As Integer = -1, Optional intSupplementalDisclosableValueCurrencyID As Integer = -1, Optional email As String = Nothing) As Integer
        ' Hashtable.Add throws ArgumentException on a duplicate key, so each parameter name may
        ' appear only once in this block. Key order carries no meaning in a Hashtable.
        Dim hshTable As New Hashtable

        With hshTable
            ' VehicleID skips ToDBNull, so a 0 reaches the procedure as 0, unlike the other
            ' integer IDs below.
            .Add("@VehicleID", intVehicleID)
            ' Integer IDs without a second argument are compared against 0, the Integer default.
            .Add("@RampLocationID", ToDBNull(intRampLocationID))
            .Add("@CategoryID", ToDBNull(intCategoryID))
            .Add("@DVOStatusID", ToDBNull(intDVOStatusID))
            ' Strings are compared against "" here rather than the default Nothing.
            .Add("@RailCarNumber", ToDBNull(strRailCarNumber, ""))
            ' DamageDescription skips ToDBNull, so an empty string is sent as it is, unlike the
            ' neighbouring text fields.
            .Add("@DamageDescription", strDamageDescription)
            .Add("@ApparentCause", ToDBNull(strApparentCause, ""))
            ' Booleans are sent directly, so False always reaches the procedure as False.
            .Add("@DamageBeforeUnload", blnDamageBeforeUnload)
            .Add("@RailCarrierAcknowledge", ToDBNull(strRailCarrierAcknowledge, ""))
            .Add("@During", blnDuring)
            .Add("@After", blnAfter)
            .Add("@YardDamage", blnYardDamage)
            .Add("@RampOperatorAcknowledge", ToDBNull(strRampOperatorAcknowledge, ""))
            .Add("@RepairingDealer", ToDBNull(intRepairingDealerID))
            .Add("@RepairOrderNumber", ToDBNull(strRepairOrderNumber, ""))
            .Add("@FormPerparedBy", ToDBNull(strFormPerparedBy, ""))
            .Add("@HaulawayProNumber", ToDBNull(strHaulawayProNumber, ""))
            .Add("@Manager", ToDBNull(strManager, ""))
            ' Dates are compared against Date's default, #1/1/0001#, which is also what a Date
            ' argument of Nothing becomes.
            .Add("@InitialInspectionRequested", ToDBNull(dtmInitialInspectionRequested))
            .Add("@RepairsAuthorized", ToDBNull(strRepairsAuthorized, ""))
            .Add("@InitialInspectionCompletedDate", ToDBNull(dteInitialInspectionCompletedDate))
            .Add("@VehicleForwardedToRepairDate", ToDBNull(dteVehicleForwardedToRepairDate))
            .Add("@RepairsCompletedDate", ToDBNull(dteRepairsCompletedDate))
            .Add("@ReturnedToRampDate", ToDBNull(dteReturnedToRampDate))
            .Add("@ShippedDate", ToDBNull(dteShippedDate))
            .Add("@CopiesForwarded", ToDBNull(strCopiesForwarded, ""))
            .Add("@Remarks", ToDBNull(strRemarks, ""))
            .Add("@Carrier", ToDBNull(intCarrier))
            .Add("@CarrierSignature", ToDBNull(strCarrierSignature, ""))
            .Add("@RepairTypeID", ToDBNull(intRepairTypeID))
            .Add("@VehicleValue", ToDBNull(strVehicleValue, ""))
            .Add("@AuctionSoldDate", ToDBNull(dtmAuctionSoldDate))
            .Add("@AuctionSiteID", ToDBNull(intAuctionSiteID))
            .Add("@InitialTotalEstimate", ToDBNull(strInitialTotalEstimate, ""))
            .Add("@InitialDisclosableValue", ToDBNull(strInitialDisclosableValue, ""))
            .Add("@SupplementalEstimate", ToDBNull(strSupplementalEstimate, ""))
            .Add("@SupplementalDisclosableValue", ToDBNull(strSupplementalDisclosableValue, ""))
            .Add("@RepairStatus", ToDBNull(strRepairStatus, ""))
            .Add("@RepairInspectionNotes", ToDBNull(strRepairInspectionNotes, ""))
            .Add("@ActofGod", blnActOfGod)
            ' Only Insert sends BeginVehicleEventID. Update does not, and later changes to this
            ' value go through UpdateBeginVehicleEvent.
            .Add("@BeginVehicleEventID", ToDBNull(intBeginVehicleEventID))
            .Add("@CustomerID", ToDBNull(intCustomerID))
            .Add("@TitleReceivedDate", ToDBNull(dtmTitleReceived))
            .Add("@SupportsLossOfSaleClaim", blnSupportsLossOfSaleClaim)
            ' Currency IDs are compared against -1, the same value as their Optional default. An
            ' omitted argument and an explicit -1 therefore send the same thing, and a 0 passes
            ' through as 0.
            .Add("@VehicleValueCurrencyID", ToDBNull(intVehicleValueCurrencyID, -1))
            .Add("@InitialTotalEstimateCurrencyID", ToDBNull(intInitialTotalEstimateCurrencyID, -1))
            .Add("@InitialDisclosableValueCurrencyID", ToDBNull(intInitialDisclosableValueCurrencyID, -1))
            .Add("@SupplementalEstimateCurrencyID", ToDBNull(intSupplementalEstimateCurrencyID, -1))
            .Add("@SupplementalDisclosableValueCurrencyID", ToDBNull(intSupplementalDisclosableValueCurrencyID, -1))
            .Add("@ClosedDate", ToDBNull(dtmClosedDate))
            ' LastEventSourceID is required and bypasses ToDBNull, so 0 is sent as 0.
            .Add("@LastEventSourceID", intLastEventSourceID)
            ' email defaults to Nothing, but the comparison value is "", so an omitted email and
            ' an empty one are handled separately by ToDBNull.
            .Add("@Email", ToDBNull(email, ""))
        End With

        ' RunSql's result is indexed by "@RETURN_VALUE" and converted implicitly to the Integer
        ' return type.
        Return SqlData.RunSql(App_RALDERIA, "DVO.spDVOVehicleInsert", hshTable, CommandType.StoredProcedure).Item("@RETURN_VALUE")
    End Function
#End Region

#Region "Update"
    Public Shared Function Update(intDVOVehicleID As Integer, intRampLocationID As Integer, intVehicleID As Integer, intCategoryID As Integer, intDVOStatusID As Integer, strRailCarNumber As String, _
                                  strDamageDescription As String, strApparentCause As String, blnDamageBeforeUnload As Boolean, strRailCarrierAcknowledge As String, blnDuring As Boolean, _
                                  blnAfter As Boolean, blnYardDamage As Boolean, strRampOperatorAcknowledge As String, intRepairingDealerID As Integer, strRepairOrderNumber As String, _
                                  strFormPerparedBy As String, strHaulawayProNumber As String, strManager As String, dtmInitialInspectionRequested As Date, strRepairsAuthorized As String, _
                                  dteInitialInspectionCompletedDate As Date, dteVehicleForwardedToRepairDate As Date, dteRepairsCompletedDate As Date, dteReturnedToRampDate As Date, dteShippedDate As Date, _
                                  strCopiesForwarded As String, strRemarks As String, intCarrier As Integer, strCarrierSignature As String, intRepairTypeID As Integer, strVehicleValue As String, _
                                  dtmAuctionSoldDate As Date, intAuctionSiteID As Integer, strInitialTotalEstimate As String, strInitialDisclosableValue As String, strSupplementalEstimate As String, _
                                  strSupplementalDisclosableValue As String, strRepairStatus As String, strRepairInspectionNotes As String, blnActOfGod As Boolean, intCustomerID As Integer, dtmTitleReceived As Date, _
                                  blnSupportsLossOfSaleClaim As Boolean, dtmClosedDate As Date, intLastEventSourceID As Integer, Optional intVehicleValueCurrencyID As Integer = -1, Optional intInitialTotalEstimateCurrencyID As Integer = -1, Optional intInitialDisclosableValueCurrencyID As Integer = -1, _
                                  Optional intSupplementalEstimateCurrencyID As Integer = -1, Optional intSupplementalDisclosableValueCurrencyID As Integer = -1, Optional intClosedByUserID As Integer = -1, Optional email As String = Nothing) As Integer
        Dim hshTable As New Hashtable

        With hshTable
            ' The row key is sent unchanged.
            .Add("@DVOVehicleID", intDVOVehicleID)
            .Add("@VehicleID", intVehicleID)
            .Add("@RampLocationID", ToDBNull(intRampLocationID))
            .Add("@CategoryID", ToDBNull(intCategoryID))
            .Add("@DVOStatusID", ToDBNull(intDVOStatusID))
            .Add("@RailCarNumber", ToDBNull(strRailCarNumber, ""))
            .Add("@DamageDescription", strDamageDescription)
            .Add("@ApparentCause", ToDBNull(strApparentCause, ""))
            .Add("@DamageBeforeUnload", blnDamageBeforeUnload)
            .Add("@RailCarrierAcknowledge", ToDBNull(strRailCarrierAcknowledge, ""))
            .Add("@During", blnDuring)
            .Add("@After", blnAfter)
            .Add("@YardDamage", blnYardDamage)
            .Add("@RampOperatorAcknowledge", ToDBNull(strRampOperatorAcknowledge, ""))
            .Add("@RepairingDealer", ToDBNull(intRepairingDealerID))
            .Add("@RepairOrderNumber", ToDBNull(strRepairOrderNumber, ""))
            .Add("@FormPerparedBy", ToDBNull(strFormPerparedBy, ""))
            .Add("@HaulawayProNumber", ToDBNull(strHaulawayProNumber, ""))
            .Add("@Manager", ToDBNull(strManager, ""))
            .Add("@InitialInspectionRequested", ToDBNull(dtmInitialInspectionRequested))
            .Add("@RepairsAuthorized", ToDBNull(strRepairsAuthorized, ""))
            .Add("@InitialInspectionCompletedDate", ToDBNull(dteInitialInspectionCompletedDate))
            .Add("@VehicleForwardedToRepairDate", ToDBNull(dteVehicleForwardedToRepairDate))
            .Add("@RepairsCompletedDate", ToDBNull(dteRepairsCompletedDate))
            .Add("@ReturnedToRampDate", ToDBNull(dteReturnedToRampDate))
            .Add("@ShippedDate", ToDBNull(dteShippedDate))
            .Add("@CopiesForwarded", ToDBNull(strCopiesForwarded, ""))
            .Add("@Remarks", ToDBNull(strRemarks, ""))
            .Add("@Carrier", ToDBNull(intCarrier))
            .Add("@CarrierSignature", ToDBNull(strCarrierSignature, ""))
            .Add("@RepairTypeID", ToDBNull(intRepairTypeID))
            .Add("@VehicleValue", ToDBNull(strVehicleValue, ""))
            .Add("@AuctionSoldDate", ToDBNull(dtmAuctionSoldDate))
            .Add("@AuctionSiteID", ToDBNull(intAuctionSiteID))
            .Add("@InitialTotalEstimate", ToDBNull(strInitialTotalEstimate, ""))
            .Add("@InitialDisclosableValue", ToDBNull(strInitialDisclosableValue, ""))
            .Add("@SupplementalEstimate", ToDBNull(strSupplementalEstimate, ""))
            .Add("@SupplementalDisclosableValue", ToDBNull(strSupplementalDisclosableValue, ""))
            .Add("@RepairStatus", ToDBNull(strRepairStatus, ""))
            .Add("@RepairInspectionNotes", ToDBNull(strRepairInspectionNotes, ""))
            .Add("@ActofGod", blnActOfGod)
            .Add("@CustomerID", ToDBNull(intCustomerID))
            .Add("@TitleReceivedDate", ToDBNull(dtmTitleReceived))
            .Add("@SupportsLossOfSaleClaim", blnSupportsLossOfSaleClaim)
            .Add("@VehicleValueCurrencyID", ToDBNull(intVehicleValueCurrencyID, -1))
            .Add("@InitialTotalEstimateCurrencyID", ToDBNull(intInitialTotalEstimateCurrencyID, -1))
            .Add("@InitialDisclosableValueCurrencyID", ToDBNull(intInitialDisclosableValueCurrencyID, -1))
            .Add("@SupplementalEstimateCurrencyID", ToDBNull(intSupplementalEstimateCurrencyID, -1))
            .Add("@SupplementalDisclosableValueCurrencyID", ToDBNull(intSupplementalDisclosableValueCurrencyID, -1))
            ' Follows the same -1 rule as the currency IDs, so an omitted closing user and an
            ' explicit -1 send the same value.
            .Add("@ClosedByUserID", ToDBNull(intClosedByUserID, -1))
            .Add("@ClosedDate", ToDBNull(dtmClosedDate))
            .Add("@LastEventSourceID", intLastEventSourceID)
            .Add("@Email", ToDBNull(email, ""))
        End With

        ' The integer result comes from the update procedure's return value, read the same way as
        ' in Insert.
        Return SqlData.RunSql(App_RALDERIA, "DVO.spDVOVehicleUpdate", hshTable, CommandType.StoredProcedure).Item("@RETURN_VALUE")
    End Function
#End Region

#Region "Fetch"
    ''' <summary>
    ''' Returns Object, whose concrete form depends on ResultSetType, so callers must cast it. If a
    ''' SqlDataReader comes back, the caller owns it and must close it.
    ''' </summary>
    Public Shared Function Fetch(intDVOVehicleID As Integer, Optional ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim hshTable As New Hashtable

        With hshTable
            .Add("@DVOVehicleID", intDVOVehicleID)
        End With

        ' The ID goes straight into the table without ToDBNull.
        Return SqlData.GetData(App_RALDERIA, "DVO.spDVOVehicleFetch", hshTable, ResultSetType, CommandType.StoredProcedure, "")
    End Function
#End Region

#Region "Fetch10032Report"
    ''' <summary>
    ''' Takes the same single key as Fetch but reads from the report procedure, so both can be
    ''' called for one record without other input.
    ''' </summary>
    Public Shared Function Fetch10032Report(intDVOVehicleID As Integer, Optional ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim hshTable As New Hashtable

        With hshTable
            .Add("@DVOVehicleID", intDVOVehicleID)
        End With

        Return SqlData.GetData(App_RALDERIA, "DVO.spRPTDVOVehicle10032Fetch", hshTable, ResultSetType, CommandType.StoredProcedure, "")
    End Function
#End Region

#Region "FetchByVehicleID"
    ''' <summary>
    ''' Looks up by the vehicle's ID rather than the DVO record's ID. The argument is sent
    ''' unchanged.
    ''' </summary>
    Public Shared Function FetchByVehicleID(VehicleID As Integer, Optional ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim hshTable As New Hashtable

        With hshTable
            .Add("@VehicleID", VehicleID)
        End With

        Return SqlData.GetData(App_RALDERIA, "DVO.spDVOVehicleFetchByVehicleID", hshTable, ResultSetType, CommandType.StoredProcedure, "")
    End Function
#End Region

#Region "Delete"
    ''' <summary>
    ''' Only the row key is sent. The integer result is the procedure's return value.
    ''' </summary>
    Public Shared Function Delete(intDVOVehicleID As Integer) As Integer
        Dim hshTable As New Hashtable

        With hshTable
            .Add("@DVOVehicleID", intDVOVehicleID)
        End With

        Return SqlData.RunSql(App_RALDERIA, "DVO.spDVOVehicleDelete", hshTable, CommandType.StoredProcedure).Item("@RETURN_VALUE")
    End Function
#End Region

#Region "Update Begin Vehicle Event"
    ''' <summary>
    ''' The event ID goes through ToDBNull against 0, while the row key is sent as given.
    ''' </summary>
    Public Shared Function UpdateBeginVehicleEvent(intDVOVehicleID As Integer, intBeginVehicleEventID As Integer) As Integer
        Dim hshTable As New Hashtable

        With hshTable
            .Add("@DVOVehicleID", intDVOVehicleID)
            .Add("@BeginVehicleEventID", ToDBNull(intBeginVehicleEventID))
        End With

        ' The square brackets only delimit the schema and procedure names, so they name the
        ' procedure the same way the plain form would.
        Return SqlData.RunSql(App_RALDERIA, "[DVO].[spDVOVehicleUpdateBeginVehicleEvent]", hshTable, CommandType.StoredProcedure).Item("@RETURN_VALUE")
    End Function
#End Region
#Region "Update End Vehicle Event"
    ''' <summary>
    ''' Same shape as UpdateBeginVehicleEvent, but targets the end event parameter and procedure.
    ''' </summary>
    Public Shared Function UpdateEndVehicleEvent(intDVOVehicleID As Integer, intEndVehicleEventID As Integer) As Integer
        Dim hshTable As New Hashtable

        With hshTable
            .Add("@DVOVehicleID", intDVOVehicleID)
            .Add("@EndVehicleEventID", ToDBNull(intEndVehicleEventID))
        End With

        Return SqlData.RunSql(App_RALDERIA, "[DVO].[spDVOVehicleUpdateEndVehicleEvent]", hshTable, CommandType.StoredProcedure).Item("@RETURN_VALUE")
    End Function
#End Region

#Region "Bulk Auction Update"

    ''' <summary>
    ''' Every value here is sent unchanged, with no ToDBNull step. An empty vehicleValue or a
    ''' default auctionSoldDate therefore reaches the procedure exactly as given.
    ''' </summary>
    Public Shared Sub BulkAuctionUpdate(dvoVehicleID As Integer, vehicleID As Integer, locationID As Integer, vehicleValue As String, auctionSoldDate As DateTime, userID As Integer)
        Dim hshTable As New Hashtable

        With hshTable
            .Add("@DVOVehicleID", dvoVehicleID)
            .Add("@VehicleID", vehicleID)
            .Add("@LocationID", locationID)
            .Add("@VehicleValue", vehicleValue)
            .Add("@AuctionSoldDate", auctionSoldDate)
            .Add("@UserID", userID)
        End With

        ' Being a Sub, this method discards the RunSql result, so callers get no return value for
        ' this update.
        SqlData.RunSql(App_RALDERIA, "[DVO].[spBulkAuctionUpdate]", hshTable, CommandType.StoredProcedure)
    End Sub

#End Region
End Class
