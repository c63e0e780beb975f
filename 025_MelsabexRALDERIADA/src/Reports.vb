' Runs report stored procedures through Shared functions. Each function fills a Hashtable that
' maps parameter names such as "@ManufacturerID" to values, then passes it with a key string and a
' procedure name to GetData, GetDataSet or GetDataReader from the imported data namespace. Several
' functions first turn a "not given" marker into DBNull.Value: 0, -1, "-1" or an empty string,
' depending on the method. Functions that take a ResultSetType pass it to GetData, and the caller
' casts the returned Object. Most others return a DataSet, either from GetDataSet or by casting
' GetData's result, and one returns GetDataReader's SqlDataReader. The class keeps no state
' between calls.
Imports System.Data.SqlClient
Imports Melsabex.Data.SqlData
Imports System.Transactions
Imports Melsabex.Library.Extensions


''' <summary>
''' Every member is Shared and the class declares no fields. Nothing needs to be created or set up
''' before calling a report, and one call never changes what the next one sends.
''' </summary>
Public Class Reports

    ''' <summary>
    ''' Each optional filter has its own "not given" marker: an empty code, -1 for isSold, and 0 for
    ''' location and user. A call with no arguments therefore sends DBNull.Value for all four
    ''' parameters.
    ''' </summary>
    Public Shared Function CurrentInventoryByProductionStatusAndSold(Optional ByVal productionStatusCode As String = "", Optional ByVal isSold As Integer = -1, Optional ByVal locationID As Integer = 0, Optional ByVal userID As Integer = 0) As System.Data.DataSet
        Dim objHash As New Hashtable
        ' IIf evaluates both branches before it chooses one, so ToDBNull runs on the code even
        ' when the code is empty. VB's = also treats a Nothing string as equal to "", so Nothing
        ' takes the DBNull.Value branch as well.
        objHash.Add("@ProductionStatusCode", IIf(productionStatusCode = "", DBNull.Value, productionStatusCode.ToDBNull))
        ' isSold works as a three-way flag. -1 sends DBNull.Value, 0 becomes CBool(0) = False, and
        ' any other number becomes True, so 1, 2 and -5 all send True.
        objHash.Add("@IsSold", IIf(isSold = -1, DBNull.Value, CBool(isSold)))
        ' A location of 0 sends DBNull.Value. Any other ID, for example 12, is passed through
        ' ToDBNull from the imported extensions, and that result is what goes into the table. The
        ' user filter on the next line follows the same rule.
        objHash.Add("@LocationID", IIf(locationID = 0, DBNull.Value, locationID.ToDBNull))
        objHash.Add("@UserID", IIf(userID = 0, DBNull.Value, userID.ToDBNull))

        ' No ResultSetType is passed, so GetData's own default decides the result's form. CType
        ' throws InvalidCastException if that result is not a DataSet. The bracketed,
        ' schema-qualified procedure name is ordinary T-SQL identifier quoting.
        Return CType(GetData("RALDERIA", "[dbo].[spRPTCurrentYardInventoryByProductionStatusOrIsSold]", objHash), DataSet)
    End Function

    ''' <summary>
    ''' Vin Detail Movement History
    ''' </summary>
    Public Shared Function VINMovementHistory(ByVal VINs As String) As DataSet

        Dim objHash As New Hashtable
        ' The VINs string is added exactly as given. Nothing here splits, trims or checks it, so
        ' the procedure receives the caller's text unchanged.
        objHash.Add("@VINs", VINs)

        ' This method casts to DataSet instead of taking a ResultSetType, so callers get either a
        ' DataSet or an InvalidCastException, never a reader.
        Return CType(GetData("RALDERIA", "spRPTVINMovementHistory", objHash), DataSet)
    End Function

    Public Shared Function VINMigrationRejects(ByVal WholeVIN As String) As DataSet

        Dim objHash As New Hashtable
        objHash.Add("@WholeVIN", WholeVIN)

        Return CType(GetData("RALDERIA", "spRPTVINMigrationRejects", objHash), DataSet)
    End Function

    ''' <summary>
    ''' There is no As clause, so the function returns Object. With the default ResultSetType the
    ''' caller receives whatever GetData yields for a SqlDataReader and must cast it. A returned
    ''' SqlDataReader stays open until the caller closes it.
    ''' </summary>
    Public Shared Function OutboundReport(ByVal intManufacturerID As Integer, ByVal strLocationIDs As String, ByVal dtmShipDateFrom As Date, ByVal dtmShipDateTo As Date, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader)

        Dim objHash As New Hashtable
        With objHash
            .Add("@ManufacturerID", intManufacturerID)
            ' strLocationIDs is one string that can carry several IDs. This method does not split
            ' or check it, so its format must already match what the procedure reads.
            .Add("@LocationIDs", strLocationIDs)
            ' The ship dates are Date values and keep their time of day, unlike
            ' RemarketedVehicleByScanDate, which sends only the date part.
            .Add("@ShipDateFrom", dtmShipDateFrom)
            .Add("@ShipDateTo", dtmShipDateTo)
        End With

        ' The Hashtable keys are the exact parameter names, including the @ prefix. Hashtable.Add
        ' throws ArgumentException if the same name is added twice, so each key may appear only
        ' once.
        Return GetData("RALDERIA", "spRPTOutbound", objHash, ResultSetType)

    End Function

    Public Shared Function OutboundLogReport(ByVal intManufacturerID As Integer, ByVal strLocationIDs As String, ByVal dtmBeginDate As Date, ByVal dtmEndDate As Date, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader)

        Dim objHash As New Hashtable
        With objHash

            .Add("@ManufacturerID", intManufacturerID)
            .Add("@LocationIDs", strLocationIDs)
            .Add("@BeginDate", dtmBeginDate)
            .Add("@EndDate", dtmEndDate)


        End With

        Return GetData("RALDERIA", "spRPTOutBoundLog", objHash, ResultSetType)

    End Function

    ''' <summary>
    ''' Customer and manufacturer IDs are sent as given. A 0 here stays 0 and is not turned into
    ''' DBNull.Value, unlike the market filter in CurrentInventoryByMarketReport.
    ''' </summary>
    Public Shared Function AccessorizationDetailReport(ByVal intCustomerID As Integer, ByVal intManufacturerID As Integer, ByVal strLocationIDs As String, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader)

        Dim objHash As New Hashtable

        With objHash
            .Add("@CustomerID", intCustomerID)
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@LocationIDs", strLocationIDs)
        End With

        Return GetData("RALDERIA", "spRPTAccessorizationDetail", objHash, ResultSetType)


    End Function


    ''' <summary>
    ''' The work-order dates arrive as strings and are sent as strings. No parsing or format check
    ''' happens in this method, so a malformed date reaches the procedure as text.
    ''' </summary>
    Public Shared Function AccessorizationLogReport(ByVal intCustomerID As Integer, ByVal intManufacturerID As Integer, ByVal strLocationIDs As String, ByVal strWorkOrderDateFrom As String, ByVal strWorkOrderDateTo As String, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader)
        Dim objHash As New Hashtable

        With objHash
            .Add("@CustomerID", intCustomerID)
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@LocationIDs", strLocationIDs)
            .Add("@WorkOrderDateFrom", strWorkOrderDateFrom)
            .Add("@WorkOrderDateTo", strWorkOrderDateTo)
        End With


        Return GetData("RALDERIA", "spRPTAccessorizationLog", objHash, ResultSetType)


    End Function

    ''' <summary>
    ''' Builds the same three-entry table as AccessorizationDetailReport; only the procedure called
    ''' is different.
    ''' </summary>
    Public Shared Function AccessorizationExceptionsReport(ByVal intCustomerID As Integer, ByVal intManufacturerID As Integer, ByVal strLocationIDs As String, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader)
        Dim objHash As New Hashtable

        With objHash
            .Add("@CustomerID", intCustomerID)
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@LocationIDs", strLocationIDs)

        End With


        Return GetData("RALDERIA", "spRPTAccessorizationException", objHash, ResultSetType)

    End Function

    ''' <summary>
    ''' The single location is typed String here, while most location parameters in this class are
    ''' Integer. The value is sent as given through GetDataSet.
    ''' </summary>
    Public Shared Function OpenWorkOrderItems(ByVal intManufacturerID As Integer, ByVal strLocationID As String) As DataSet

        Dim objHash As New Hashtable
        With objHash
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@LocationID", strLocationID)

        End With

        Return GetDataSet("RALDERIA", "spRPTWorkOrderItemNotQCedVINOutgated", objHash)

    End Function

    Public Shared Function AggregateMilesVolumesbyWeekRolling(ByVal intWeeks As Integer) As DataSet

        Dim objHash As New Hashtable
        With objHash

            .Add("@NumberOfWeeks", intWeeks)
        End With

        ' The first argument is "Logistics" here. The inspection rolling reports below use
        ' "RALDERIAReports".
        Return GetDataSet("Logistics", "spRouteMileageReportGetMilesSelectByDateByWeeks", objHash)

    End Function

    Public Shared Function AggregateMilesByLocationbyWeekRolling(ByVal intWeeks As Integer) As DataSet

        Dim objHash As New Hashtable
        objHash.Add("@NumberOfWeeks", intWeeks)

        Return GetDataSet("Logistics", "spRouteMileageReportGetDomicileMilesSelectByDateByWeeks", objHash)

    End Function


    ''' <summary>
    ''' This and the next rolling inspection report take the same week count and differ only in
    ''' procedure. Both use the "RALDERIAReports" key.
    ''' </summary>
    Public Shared Function AggregateInspectionVolumesbyWeekRolling(ByVal intWeeks As Integer) As DataSet
        Dim objHash As New Hashtable

        objHash.Add("@NumberOfWeeks", intWeeks)

        Return GetDataSet("RALDERIAReports", "spRPTInspectionCountByDateByWeeks", objHash)
    End Function
    Public Shared Function AggregateCustomerInspectionsbyWeekRolling(ByVal intWeeks As Integer) As DataSet
        Dim objHash As New Hashtable

        objHash.Add("@NumberOfWeeks", intWeeks)

        Return GetDataSet("RALDERIAReports", "spRPTInspectionCountByManufacturerSelectByDateByWeeks", objHash)
    End Function

    ''' <summary>
    ''' Calls the two-argument GetDataSet form with no parameter table at all. The brackets around
    ''' the procedure name are plain T-SQL quoting.
    ''' </summary>
    Public Shared Function AggregateVolumesbyWeekRolling() As DataSet

        Return GetDataSet("RALDERIAReports", "[spRPTVinDaysTwelveWeekRolling]")

    End Function

    ''' <summary>
    ''' The change dates are strings passed through unparsed. Locations are one combined string, as
    ''' in the outbound reports.
    ''' </summary>
    Public Shared Function AllocationChangeReport(ByVal intManufacturerID As Integer, ByVal strLocationIDs As String, ByVal strChangeDateFrom As String, ByVal strChangeDateTo As String, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader)
        Dim objHash As New Hashtable

        With objHash
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@LocationIDs", strLocationIDs)
            .Add("@ChangeDateFrom", strChangeDateFrom)
            .Add("@ChangeDateTo", strChangeDateTo)

        End With

        Return GetData("RALDERIA", "spRPTAllocationChange", objHash, ResultSetType)

    End Function

    ''' <summary>
    ''' The manufacturer and location IDs are always sent as given. Only the optional market, which
    ''' defaults to 0, gets the DBNull.Value mapping.
    ''' </summary>
    Public Shared Function CurrentInventoryByMarketReport(ByVal intManufacturerID As Integer, ByVal intLocationID As Integer, Optional ByVal intMarketID As Integer = 0, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader)
        Dim objHash As New Hashtable


        With objHash
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@LocationID", intLocationID)
            ' For example, intMarketID 7 sends 7, while the default 0 sends DBNull.Value. IIf
            ' returns Object, so both outcomes fit the Hashtable value.
            .Add("@MarketID", IIf(intMarketID = 0, DBNull.Value, intMarketID))
        End With

        Return GetData("RALDERIA", "spRPTCurrentYardInventoryByMarketID", objHash, ResultSetType)

    End Function


    '''
    ''' Daily Inventory Summary Report by Market
    '''
    Public Shared Function CurrentInventorySummaryReport(ByVal intManufacturerID As Integer, ByVal intLocationID As Integer, ByVal strDateFrom As String, ByVal strDateTo As String, ByVal intCustomerID As Integer, ByVal intUserID As Integer, Optional ByVal intMarketID As Integer = 0, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader)
        ' Seven parameters are built here. Only the market gets the 0-to-DBNull.Value rule;
        ' customer and user IDs of 0 are sent as 0.
        Dim objHash As New Hashtable


        With objHash
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@LocationID", intLocationID)
            ' Same market rule as CurrentInventoryByMarketReport: 0 becomes DBNull.Value and any
            ' other ID is sent as is.
            .Add("@MarketID", IIf(intMarketID = 0, DBNull.Value, intMarketID))
            .Add("@DateFrom", strDateFrom)
            .Add("@DateTo", strDateTo)
            .Add("@CustomerID", intCustomerID)
            .Add("@UserID", intUserID)


        End With

        Return GetData("RALDERIA", "spRPTDailyInventorySummaryByMarketID", objHash, ResultSetType)

    End Function

    Public Shared Function GetDailyShuttleSummaryReport(ByVal dtmBeginDate As Date, ByVal dtmEndDate As Date, ByVal strRALDERIADestLocationIDs As String) As DataSet

        Dim objHash As New Hashtable

        With objHash
            .Add("@BDateTime", dtmBeginDate)
            .Add("@EDateTime", dtmEndDate)
            .Add("@RALDERIADestLocationIDs", strRALDERIADestLocationIDs)
        End With

        Return GetDataSet("RALDERIA", "spRPTVinShuttledCOISelectByDate", objHash)

    End Function

    Public Shared Function GetDailyShuttleVINAcceptedSummaryReport(ByVal lngOriginID As Long, ByVal dtmBeginDate As Date, ByVal dtmEndDate As Date) As SqlDataReader

        Dim objHash As New Hashtable

        With objHash
            .Add("@BDateTime", dtmBeginDate)
            .Add("@EDateTime", dtmEndDate)
            .Add("@RALDERIALocationID", lngOriginID)
        End With

        Return GetDataReader("RALDERIA", "spRPTVINAcceptedSelectByLocationID", objHash)


    End Function
    Public Shared Function GetDailyShuttleDetailReport(ByVal lngOriginID As Long, ByVal strDestinationID As String, ByVal dtmBeginDate As Date, ByVal dtmEndDate As Date) As DataSet

        Dim objHash As New Hashtable

        With objHash
            .Add("@OriginID", lngOriginID)
            .Add("@DestLocationID", strDestinationID)
            .Add("@BDateTime", dtmBeginDate)
            .Add("@EDateTime", dtmEndDate)
        End With

        Return GetDataSet("RALDERIA", "spRPTBelviriaDailyShuttleDetailReport", objHash)

    End Function

    ''' <summary>
    ''' Priority is required and always sent as given, unlike LoadTenderReport, where "-1" becomes
    ''' DBNull.Value.
    ''' </summary>
    Public Shared Function CurrentAllocationReport(ByVal intCustomerID As Integer, ByVal intManufacturerID As Integer, ByVal strLocationIDs As String, ByVal strPriority As String, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader)
        Dim objHash As New Hashtable

        With objHash
            .Add("@CustomerID", intCustomerID)
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@LocationIDs", strLocationIDs)
            .Add("@Priority", strPriority)
        End With

        Return GetData("RALDERIA", "spRPTCurrentAllocation", objHash, ResultSetType)

    End Function

    Public Shared Function LoadTenderReport(ByVal intCustomerID As Integer, ByVal intManufacturerID As Integer, ByVal strLocationIDs As String, Optional ByVal strPriority As String = "-1", Optional ByVal intCarrierID As Integer = 0, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader)
        Dim objHash As New Hashtable

        With objHash
            .Add("@CustomerID", intCustomerID)
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@LocationIDs", strLocationIDs)
            ' strPriority defaults to "-1", the one value mapped to DBNull.Value. Any other
            ' string, including "", is sent as is. So leaving the argument out sends DBNull.Value,
            ' while passing "" sends an empty string.
            .Add("@Priority", IIf(strPriority = "-1", DBNull.Value, strPriority))
            ' The default carrier 0 sends DBNull.Value; a carrier such as 42 sends 42.
            .Add("@CarrierID", IIf(intCarrierID = 0, DBNull.Value, intCarrierID))

        End With

        Return GetData("RALDERIA", "spRPTLoadTender", objHash, ResultSetType)

    End Function


    ''' <summary>
    ''' ResultSetType is required here, not optional, and the return type is declared Object, so
    ''' every caller states the result form it expects.
    ''' </summary>
    Public Shared Function ProductionStatusJSAging(ByVal intLocationID As Integer, ByVal dtmRangeStart As Date, ByVal dtmRangeEnd As Date, ByVal intCustomerID As Integer, ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType) As Object

        Dim objHash As New Hashtable

        With objHash
            .Add("@CustomerID", intCustomerID)
            .Add("@LocationID", intLocationID)
            .Add("@RangeStart", dtmRangeStart)
            .Add("@RangeEnd", dtmRangeEnd)

        End With

        Return GetData("RALDERIA", "spRPTProductionStatusJSAging", objHash, ResultSetType)

    End Function

    Public Shared Function FirstYardEventProdStatus(ByVal intCustomerID As Integer, ByVal intLocationID As Integer, ByVal intEventID As Integer, ByVal dtmRangeStart As Date, ByVal dtmRangeEnd As Date, ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType) As Object

        Dim objHash As New Hashtable

        With objHash
            .Add("@CustomerID", intCustomerID)
            .Add("@LocationID", intLocationID)
            .Add("@RangeStart", dtmRangeStart)
            .Add("@RangeEnd", dtmRangeEnd)
            .Add("@EventID", intEventID)
        End With

        Return GetData("RALDERIA", "spRPTFirstYardEventProdStatus", objHash, ResultSetType)

    End Function

    Public Shared Function ProductionStatusKZAgingDetailReport(ByVal intManufacturerID As Integer, ByVal intLocationID As Integer, ByVal intAgeDays As Integer, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader)
        Dim objHash As New Hashtable
        With objHash
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@LocationID", intLocationID)
            .Add("@Age", intAgeDays)
        End With

        Return GetData("RALDERIA", "spRPTProductionStatusKZAgingDetail", objHash, ResultSetType)

    End Function

    ''' <summary>
    ''' Takes a manufacturer ID list string instead of one ID and calls the MultiSelect variant of
    ''' the aging detail procedure. The list is sent without splitting.
    ''' </summary>
    Public Shared Function ProductionStatusKZAgingDetailReportMultiManufacturerSelect(ByVal strManufacturerIDList As String, ByVal intLocationID As Integer, ByVal intAgeDays As Integer, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader)
        Dim objHash As New Hashtable
        With objHash
            .Add("@ManufacturerIDList", strManufacturerIDList)
            .Add("@LocationID", intLocationID)
            .Add("@Age", intAgeDays)
        End With

        Return GetData("RALDERIA", "spRPTProductionStatusKZAgingDetailMultiSelectManufacturer", objHash, ResultSetType)

    End Function


    ''' <summary>
    ''' This is the list form of ProductionStatusKZAgingSummaryReport. It carries the same location
    ''' ID with a manufacturer list string.
    ''' </summary>
    Public Shared Function ProductionStatusKZAgingSummaryReportMultiSelectManufacturer(ByVal strManufacturerIDList As String, ByVal intLocationID As Integer, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader)
        Dim objHash As New Hashtable
        With objHash
            .Add("@ManufacturerIDList", strManufacturerIDList)
            .Add("@LocationID", intLocationID)

        End With

        Return GetData("RALDERIA", "spRPTProductionStatusKZAgingSummaryMultiSelectManufacturer", objHash, ResultSetType)

    End Function


    ''' <summary>
    ''' This is the single-manufacturer summary. It has no age input, unlike the detail report
    ''' above.
    ''' </summary>
    Public Shared Function ProductionStatusKZAgingSummaryReport(ByVal intManufacturerID As Integer, ByVal intLocationID As Integer, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader)
        Dim objHash As New Hashtable
        With objHash
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@LocationID", intLocationID)

        End With

        Return GetData("RALDERIA", "spRPTProductionStatusKZAgingSummary", objHash, ResultSetType)

    End Function

    ''' <summary>
    ''' Passes Nothing instead of a Hashtable, so GetData receives no parameter table at all.
    ''' ClaimByCustomer, by contrast, sends an empty one.
    ''' </summary>
    Public Shared Function TotalInventoryByLocationReport(Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader)

        Return GetData("RALDERIA", "spRPTCurrentMelsabexInventory", Nothing, ResultSetType)

    End Function
    ''' <summary>
    ''' strMarketCode defaults to "0", and intStatusID and intFleetID default to 0. All three are
    ''' sent as given, never as DBNull.Value. Because intFleetID comes after ResultSetType, a caller
    ''' who sets a fleet must also supply ResultSetType, skip it with a comma, or use named
    ''' arguments.
    ''' </summary>
    Public Shared Function DailyYardInventoryReport(ByVal intLocationID As Integer, ByVal strInventoryDate As String, ByVal intManufacturerID As Integer, ByVal intCustomerID As Integer, ByVal intUserID As Integer, Optional ByVal strMarketCode As String = "0", Optional ByVal intStatusID As Integer = 0, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader, Optional ByVal intFleetID As Integer = 0)
        Dim objHash As New Hashtable

        With objHash
            .Add("@LocationID", intLocationID)
            ' The inventory date is a string and is sent unparsed.
            .Add("@InventoryDate", strInventoryDate)
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@CustomerID", intCustomerID)
            .Add("@UserID", intUserID)
            .Add("@MarketCode", strMarketCode)
            .Add("@StatusID", intStatusID)
            .Add("@FleetID", intFleetID)
        End With

        Return GetData("RALDERIA", "spRPTYardDailyInventory", objHash, ResultSetType)

    End Function

    ''' <summary>
    ''' The hold code ID is sent as given, 0 included.
    ''' </summary>
    Public Shared Function VehicleOnHoldReport(ByVal intManufacturerID As Integer, ByVal intHoldCodeID As Integer, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader)
        Dim objHash As New Hashtable

        With objHash
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@HoldCodeID", intHoldCodeID)

        End With


        Return GetData("RALDERIA", "spRPTVehicleHoldCodeByManufacturerIDHoldCodeID", objHash, ResultSetType)

    End Function

    ''' <summary>
    ''' Only the user ID is sent. The declared return type is Object, and its form follows
    ''' ResultSetType.
    ''' </summary>
    Public Shared Function CurrentInventoryByManufacturer(ByVal intUserID As Integer, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader) As Object
        Dim objHash As New Hashtable

        With objHash
            .Add("@UserID", intUserID)
        End With

        Return GetData("RALDERIA", "spRPTCurrentInventoryByManufacturer", objHash, ResultSetType)

    End Function

    ''' <summary>
    ''' Filters by manufacturer alone. CurrentInventoryByLocationManufacturer adds a location ID.
    ''' </summary>
    Public Shared Function CurrentInventoryByLocation(ByVal intManufacturerID As Integer, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader) As Object
        Dim objHash As New Hashtable

        With objHash
            .Add("@ManufacturerID", intManufacturerID)
        End With

        Return GetData("RALDERIA", "spRPTCurrentInventoryByLocation", objHash, ResultSetType)
    End Function

    Public Shared Function CurrentInventoryByLocationManufacturer(ByVal intLocationID As Integer, ByVal intManufacturerID As Integer, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader) As Object
        Dim objHash As New Hashtable

        With objHash
            .Add("@LocationID", intLocationID)
            .Add("@ManufacturerID", intManufacturerID)
        End With

        Return GetData("RALDERIA", "spRPTCurrentInventoryByLocationManufacturer", objHash, ResultSetType)
    End Function


    ''' <summary>
    ''' The begin and end dates are strings here, not Date values, so any time-of-day handling
    ''' depends on the text the caller passes.
    ''' </summary>
    Public Shared Function OutGatesByManufacturer(ByVal strBeginDate As String, ByVal strEndDate As String, ByVal intManufacturerID As Integer, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader) As Object

        Dim objHash As New Hashtable

        With objHash
            .Add("@BeginDate", strBeginDate)
            .Add("@EndDate", strEndDate)
            .Add("@ManufacturerID", intManufacturerID)
        End With

        Return GetData("RALDERIA", "spRptOutGatesbyManufacturer", objHash, ResultSetType)

    End Function

    ''' <summary>
    ''' This is the list form of OutGatesByManufacturer. One comma-free string parameter carries the
    ''' manufacturer list, which is sent without checks.
    ''' </summary>
    Public Shared Function OutGatesByManufacturerList(ByVal strBeginDate As String, ByVal strEndDate As String, ByVal strManufacturerIDList As String, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader) As Object
        Dim objHash As New Hashtable

        With objHash
            .Add("@BeginDate", strBeginDate)
            .Add("@EndDate", strEndDate)
            .Add("@ManufacturerIDList", strManufacturerIDList)
        End With

        Return GetData("RALDERIA", "spRptOutGatesbyManufacturerList", objHash, ResultSetType)

    End Function


    Public Shared Function RailExceptionByDestinationID(ByVal intManufacturerID As Integer, ByVal intDestinationID As Integer, ByVal strBeginDate As String, ByVal strEndDate As String, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader) As Object
        Dim objHash As New Hashtable


        With objHash
            .Add("@CompanyID", intManufacturerID)
            .Add("@DestinationID", intDestinationID)
            .Add("@StartDate", strBeginDate)
            .Add("@EndDate", strEndDate)
        End With

        Return GetData("IDM", "spRptRailExceptionsbyDestinationID", objHash, ResultSetType)

    End Function

    Public Shared Function RailExceptionByOriginID(ByVal intManufacturerID As Integer, ByVal intOriginID As Integer, ByVal strBeginDate As String, ByVal strEndDate As String, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader) As Object
        Dim objHash As New Hashtable

        With objHash
            .Add("@CompanyID", intManufacturerID)
            .Add("@OriginID", intOriginID)
            .Add("@StartDate", strBeginDate)
            .Add("@EndDate", strEndDate)
        End With


        Return GetData("IDM", "spRptRailExceptionsbyOriginID", objHash, ResultSetType)

    End Function


    ''' <summary>
    ''' Takes both a yard location ID and an IDM location ID and sends both. Every ID, including a 0
    ''' market, is sent as given, with no DBNull.Value mapping.
    ''' </summary>
    Public Shared Function ActivitySummary(ByVal intCustomerID As Integer, ByVal intManufacturerID As Integer, ByVal intLocationID As Integer, ByVal intIDMLocationID As Integer, _
    ByVal strBeginDate As String, ByVal strEndDate As String, ByVal intUserID As Integer, ByVal intMarketID As Integer, Optional ByVal objResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim objHash As New Hashtable

        With objHash
            .Add("@CustomerID", intCustomerID)
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@LocationID", intLocationID)
            .Add("@IDMLocationID", intIDMLocationID)
            .Add("@BeginDate", strBeginDate)
            .Add("@EndDate", strEndDate)
            .Add("@UserID", intUserID)
            .Add("@MarketID", intMarketID)
        End With


        Return GetData("RALDERIA", "spRPTYardActivitySummary", objHash, objResultSetType)

    End Function

    ''' <summary>
    ''' Uses the same filters as ActivitySummary without the yard location ID. It always returns a
    ''' DataSet through GetDataSet.
    ''' </summary>
    Public Shared Function ActivityInspectionDetail(ByVal intCustomerID As Integer, ByVal intManufacturerID As Integer, ByVal intIDMLocationID As Integer, _
    ByVal strBeginDate As String, ByVal strEndDate As String, ByVal intUserID As Integer, ByVal intMarketID As Integer) As DataSet

        Dim objHash As New Hashtable

        With objHash
            .Add("@CustomerID", intCustomerID)
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@IDMLocationID", intIDMLocationID)
            .Add("@BeginDate", strBeginDate)
            .Add("@EndDate", strEndDate)
            .Add("@UserID", intUserID)
            .Add("@MarketID", intMarketID)
        End With


        Return GetDataSet("RALDERIA", "spRPTActivityInspectionDetail", objHash)

    End Function

    ''' <summary>
    ''' There is no As clause, so the DataSet from GetDataSet is returned typed as Object. No
    ''' parameter table is passed.
    ''' </summary>
    Public Shared Function StoredProcedureUsageReport()

        Return GetDataSet("RALDERIA", "spStoredProcedureUsageSelect")

    End Function

    Public Shared Function StoredProcedureUsageReportDetail(ByVal strStoredProcedureName As String)

        Dim objHash As New Hashtable
        With objHash
            .Add("@ProcedureName", strStoredProcedureName)
        End With

        Return GetDataSet("RALDERIA", "spStoredProcedureUsageSelectDetailByName", objHash)

    End Function

    Public Shared Function AllPDTQueueCount(ByVal strQueueDate As String) As DataSet

        Dim objHash As New Hashtable
        With objHash
            .Add("@ScannerEntryDate", strQueueDate)
        End With

        Return GetDataSet("CASPER", "spRPTAllPDTQueueCount", objHash)

    End Function

    ''' <summary>
    ''' No parameters are sent. This uses the "EDI" key, the same key as JediTracking.
    ''' </summary>
    Public Shared Function EDIQueueCount() As DataSet

        Return GetDataSet("EDI", "spRPTEDIQueueCount")

    End Function

    ''' <summary>
    ''' The key is spelled "Casper" here and "CASPER" in AllPDTQueueCount. Any key lookup that is
    ''' case-sensitive sees these as two different strings.
    ''' </summary>
    Public Shared Function CasperLongestQueue() As DataSet

        Return GetDataSet("Casper", "spRPTCasperLongestQueue")

    End Function

    ''' <summary>
    ''' There is no As clause, so the DataSet is returned typed as Object.
    ''' </summary>
    Public Shared Function CurrentInventoryByLocationSummary(ByVal intLocationID As Integer)
        Dim objHash As New Hashtable

        With objHash
            .Add("@LocationID", intLocationID)
        End With

        Return GetDataSet("RALDERIA", "spRPTCurrentInventoryByLocationSummary", objHash)

    End Function


    ''' <summary>
    ''' All four filters default to 0 and are sent as 0, not DBNull.Value. The same table is used by
    ''' whichever procedure the flag picks.
    ''' </summary>
    Public Shared Function CurrentInboundOutboundReport(ByVal blnFetchInbound As Boolean, Optional ByVal intManufacturerID As Integer = 0, Optional ByVal intLocationID As Integer = 0, Optional ByVal intCarrierID As Integer = 0, Optional ByVal intDealerID As Integer = 0) As DataSet

        Dim objHash As New Hashtable

        With objHash
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@LocationID", intLocationID)
            .Add("@CarrierID", intCarrierID)
            .Add("@DealerID", intDealerID)

        End With

        ' True reads the inbound procedure and False the outbound one. Each branch returns, so
        ' nothing runs after the If.
        If blnFetchInbound Then
            Return GetDataSet("RALDERIA", "spRptLoadVehicleInboundSelect", objHash)
        Else

            Return GetDataSet("RALDERIA", "spRptLoadVehicleOutboundSelect", objHash)
        End If


    End Function


    ''' <summary>
    ''' All eight filters are sent as given. The dates are strings, so their format is whatever the
    ''' caller passes.
    ''' </summary>
    Public Shared Function ActivitySummaryDetail(ByVal intLocationID As Integer, ByVal intEventID As Integer, ByVal intUserID As Integer, ByVal intCustomerID As Integer, ByVal intManufacturerID As Integer, ByVal intMarketID As Integer, _
                                                ByVal strBeginDate As String, ByVal strEndDate As String) As DataSet

        Dim objHash As New Hashtable

        With objHash
            .Add("@LocationID", intLocationID)
            .Add("@EventID", intEventID)
            .Add("@UserID", intUserID)
            .Add("@CustomerID", intCustomerID)
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@MarketID", intMarketID)
            .Add("@BeginDate", strBeginDate)
            .Add("@EndDate", strEndDate)

        End With


        Return GetDataSet("RALDERIA", "spRptActivityDetail", objHash)

    End Function

    ''' <summary>
    ''' The four YardInventoryByRegion methods share the customer, manufacturer and user IDs. Each
    ''' adds its own location, status or plant filter, and all values are sent as given.
    ''' </summary>
    Public Shared Function YardInventoryByRegion(ByVal intCustomerID As Integer, ByVal intRegionID As Integer, ByVal intManufacturerID As Integer, ByVal intUserID As Integer, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader) As Object


        Dim objHash As New Hashtable
        With objHash
            .Add("@CustomerID", intCustomerID)
            .Add("@RegionID", intRegionID)
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@UserID", intUserID)
        End With

        Return GetData("RALDERIA", "spYardGetInventoryByRegion", objHash, ResultSetType)

    End Function


    ''' <summary>
    ''' Positional callers must follow each signature's own order, because these methods list the
    ''' same IDs in different sequences. For example, user comes before manufacturer in
    ''' YardInventoryByRegionManufactured but after it here.
    ''' </summary>
    Public Shared Function YardInventoryByRegionStatus(ByVal intLocationID As Integer, ByVal intCustomerID As Integer, ByVal intManufacturerID As Integer, ByVal intUserID As Integer, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader) As Object


        Dim objHash As New Hashtable
        With objHash
            .Add("@LocationID", intLocationID)
            .Add("@CustomerID", intCustomerID)
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@UserID", intUserID)
        End With

        Return GetData("RALDERIA", "spYardInventoryByRegionStatus", objHash, ResultSetType)

    End Function

    ''' <summary>
    ''' Adds a status ID to the region-status filters and calls the count procedure.
    ''' </summary>
    Public Shared Function YardInventoryByRegionManufactured(ByVal intLocationID As Integer, ByVal intStatusID As Integer, ByVal intCustomerID As Integer, ByVal intUserID As Integer, ByVal intManufacturerID As Integer, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader) As Object


        Dim objHash As New Hashtable
        With objHash
            .Add("@LocationID", intLocationID)
            .Add("@StatusID", intStatusID)
            .Add("@CustomerID", intCustomerID)
            .Add("@UserID", intUserID)
            .Add("@ManufacturerID", intManufacturerID)

        End With

        Return GetData("RALDERIA", "spYardInventoryByRegionManufacturedCount", objHash, ResultSetType)

    End Function

    Public Shared Function YardInventoryByRegionPlants(ByVal intLocationID As Integer, ByVal intStatusID As Integer, ByVal intCustomerID As Integer, ByVal intManufacturerID As Integer, ByVal intUserID As Integer, ByVal intVINPlantID As Integer, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader) As Object


        Dim objHash As New Hashtable
        With objHash
            .Add("@LocationID", intLocationID)
            .Add("@StatusID", intStatusID)
            .Add("@CustomerID", intCustomerID)
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@UserID", intUserID)
            .Add("@VINPlantID", intVINPlantID)
        End With

        Return GetData("RALDERIA", "spYardInventoryByRegionManufacturedDetail", objHash, ResultSetType)

    End Function

    ''' <summary>
    ''' Looks up a report by its name string. The result form follows ResultSetType.
    ''' </summary>
    Public Shared Function ReportFetchByReportName(ByVal strReportName As String, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader) As Object

        Dim objHash As New Hashtable

        With objHash
            .Add("@ReportName", strReportName)
        End With

        Return GetData("RALDERIA", "spRPTReportFetchByReportName", objHash, ResultSetType)

    End Function


    Public Shared Function IngateVSArrival96YCount(ByVal intCustomerID As Integer, ByVal intManufacturerID As Integer, ByVal intLocationID As Integer, ByVal strStartWorkDate As String, ByVal strEndWorkDate As String, ByVal intUserID As Integer, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader) As Object


        Dim objHash As New Hashtable

        With objHash
            .Add("@CustomerID", intCustomerID)
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@LocationID", intLocationID)
            .Add("@StartWorkDate", strStartWorkDate)
            .Add("@EndWorkDate", strEndWorkDate)
            .Add("@UserID", intUserID)
        End With

        Return GetData("RALDERIA", "spRPTIngateVSArrivalInspectionSummary", objHash, ResultSetType)

    End Function

    Public Shared Function IngateVSArrival96YDetail(ByVal intCustomerID As Integer, ByVal intManufacturerID As Integer, ByVal intLocationID As Integer, ByVal intUserID As Integer, ByVal strBeginDate As String, ByVal strEndDate As String, ByVal strOptions As String, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader)

        Dim objHash As New Hashtable

        With objHash
            .Add("@CustomerID", intCustomerID)
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@LocationID", intLocationID)
            .Add("@UserID", intUserID)
            .Add("@StartWorkDate", strBeginDate)
            .Add("@EndWorkDate", strEndDate)
            .Add("@Option", strOptions)
        End With

        Return GetData("RALDERIA", "spRPTIngateVSArrivalInspectionDetail", objHash, ResultSetType)

    End Function
    Public Shared Function MoveToLoadVSOutGateInspectionSummary(ByVal intCustomerID As Integer, ByVal intManufacturerID As Integer, ByVal intLocationID As Integer, ByVal strBeginDate As String, ByVal strEndDate As String, ByVal intUserID As Integer, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader)

        Dim objHash As New Hashtable

        With objHash
            .Add("@CustomerID", intCustomerID)
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@LocationID", intLocationID)
            .Add("@StartWorkDate", strBeginDate)
            .Add("@EndWorkDate", strEndDate)
            .Add("@UserID", intUserID)

        End With

        Return GetData("RALDERIA", "spRPTMoveToLoadVSOutGateInspectionSummary", objHash, ResultSetType)

    End Function

    Public Shared Function MoveToLoadVSOutGateInspectionDetail(ByVal intCustomerID As Integer, ByVal intManufacturerID As Integer, ByVal intLocationID As Integer, ByVal intUserID As Integer, ByVal strBeginDate As String, ByVal strEndDate As String, ByVal strOption As String, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader)

        Dim objHash As New Hashtable

        With objHash
            .Add("@CustomerID", intCustomerID)
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@LocationID", intLocationID)
            .Add("@UserID", intUserID)
            .Add("@StartWorkDate", strBeginDate)
            .Add("@EndWorkDate", strEndDate)
            .Add("@Option", strOption)
        End With

        Return GetData("RALDERIA", "spRPTMoveToLoadVSOutGateInspectionDetail", objHash, ResultSetType)

    End Function
    ''' <summary>
    ''' Takes the same filters as MoveToLoadVSOutGateInspectionSummary but calls the repair-moves
    ''' procedure.
    ''' </summary>
    Public Shared Function RepairMovesVSYardInspectionSummary(ByVal intCustomerID As Integer, ByVal intManufacturerID As Integer, ByVal intLocationID As Integer, ByVal strBeginDate As String, ByVal strEndDate As String, ByVal intUserID As Integer, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader)

        Dim objHash As New Hashtable

        With objHash
            .Add("@CustomerID", intCustomerID)
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@LocationID", intLocationID)
            .Add("@StartWorkDate", strBeginDate)
            .Add("@EndWorkDate", strEndDate)
            .Add("@UserID", intUserID)

        End With

        Return GetData("RALDERIA", "spRPTRepairMovesVSYardInspectionSummary", objHash, ResultSetType)

    End Function

    Public Shared Function RepairMovesVSYardInspectionDetail(ByVal intCustomerID As Integer, ByVal intManufacturerID As Integer, ByVal intLocationID As Integer, ByVal intUserID As Integer, ByVal strBeginDate As String, ByVal strEndDate As String, ByVal strOption As String, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader)

        Dim objHash As New Hashtable

        With objHash
            .Add("@CustomerID", intCustomerID)
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@LocationID", intLocationID)
            .Add("@UserID", intUserID)
            .Add("@StartWorkDate", strBeginDate)
            .Add("@EndWorkDate", strEndDate)
            .Add("@Option", strOption)
        End With

        Return GetData("RALDERIA", "spRPTRepairMovesVSYardInspectionDetail", objHash, ResultSetType)

    End Function


    ''' <summary>
    ''' The park zone string is sent as given. The detail version takes the same signature.
    ''' </summary>
    Public Shared Function YardNumberOfVehicleInZone(ByVal intCustomerID As Integer, ByVal intManufacturerID As Integer, ByVal intLocationID As Integer, ByVal intUserID As Integer, ByVal strParkZone As String, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader)


        Dim objHash As New Hashtable

        With objHash
            .Add("@CustomerID", intCustomerID)
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@LocationID", intLocationID)
            .Add("@UserID", intUserID)
            .Add("@ParkZone", strParkZone)
        End With

        Return GetData("RALDERIA", "spRPTYardNumberOfVehicleInZone", objHash, ResultSetType)

    End Function

    Public Shared Function YardNumberOfVehicleInZoneDetail(ByVal intCustomerID As Integer, ByVal intManufacturerID As Integer, ByVal intLocationID As Integer, ByVal intUserID As Integer, ByVal strParkZone As String, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader)


        Dim objHash As New Hashtable

        With objHash
            .Add("@CustomerID", intCustomerID)
            ' IsNothing returns False for any Integer value, so the manufacturer ID, and the
            ' location ID on the next line, are sent exactly as given, 0 included.
            .Add("@ManufacturerID", IIf(IsNothing(intManufacturerID), 0, intManufacturerID))
            .Add("@LocationID", IIf(IsNothing(intLocationID), 0, intLocationID))
            .Add("@UserID", intUserID)
            .Add("@ParkZone", strParkZone)
        End With

        Return GetData("RALDERIA", "spRPTYardNumberOfVehicleInZoneDetail", objHash, ResultSetType)

    End Function


    Public Shared Function MultipleVINTrace(ByVal strBatch As String) As DataSet

        Dim objHash As New Hashtable
        objHash.Add("@Batch", strBatch)

        Return GetDataSet("RALDERIA", "spRPTMultipleVINTraceByBatch", objHash)

    End Function

    ''' <summary>
    ''' Sends an empty Hashtable, not Nothing, so GetData sees a table with no entries.
    ''' </summary>
    Public Shared Function ClaimByCustomer() As DataSet

        Dim objHash As New Hashtable

        Return GetDataSet("RALDERIA", "spRPTClaimByCustomer", objHash)

    End Function

    Public Shared Function ClaimByCustomerDetail(ByVal intCustomerID As Integer, ByVal intStatusID As Integer) As DataSet

        Dim objHash As New Hashtable
        With objHash

            .Add("@CustomerID", intCustomerID)
            .Add("@StatusID", intStatusID)

        End With
        Return GetDataSet("RALDERIA", "spRPTClaimByCustomerDetail", objHash)

    End Function

    Public Shared Function ClaimByCustomerDetail(ByVal intCustomerID As Integer, ByVal intStatusID As Integer, Optional dtmStartDate As System.Nullable(Of DateTime) = Nothing, Optional dtmEndDate As System.Nullable(Of DateTime) = Nothing) As DataSet

        Dim objHash As New Hashtable
        With objHash

            .Add("@CustomerID", intCustomerID)
            .Add("@StatusID", intStatusID)
            .Add("@StartDate", dtmStartDate)
            .Add("@EndDate", dtmEndDate)

        End With
        Return GetDataSet("RALDERIA", "spRPTClaimByCustomerDetail", objHash)

    End Function
    ''' <summary>
    ''' This overload calls a different, schema-qualified procedure. Omitted start and end numbers
    ''' are added to the table as Nothing.
    ''' </summary>
    Public Shared Function ClaimByCustomerDetail(ByVal intCustomerID As Integer, ByVal intStatusID As Integer, Optional startNumber As String = Nothing, Optional endNumber As String = Nothing) As DataSet

        Dim objHash As New Hashtable
        With objHash
            .Add("@CustomerID", intCustomerID)
            .Add("@StatusID", intStatusID)
            .Add("@StartNumber", startNumber)
            .Add("@EndNumber", endNumber)
        End With
        Return GetDataSet("RALDERIA", "[dbo].[spRPTClaimByCustomerAndNumberRange]", objHash)

    End Function

    ''' <summary>
    ''' The market defaults to 0 and is sent as 0, unlike the report methods above that turn a 0
    ''' market into DBNull.Value.
    ''' </summary>
    Public Shared Function InvoiceSurveyBilling(ByVal intCustomerID As Integer, ByVal intManufacturerID As Integer, ByVal strEventDateFrom As String, ByVal strEventDateTo As String, ByVal intLocationID As Integer, Optional ByVal intMarketID As Integer = 0) As DataSet

        Dim objHash As New Hashtable

        With objHash
            .Add("@CustomerID", intCustomerID)
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@EventDateFrom", strEventDateFrom)
            .Add("@EventDateTo", strEventDateTo)
            .Add("@LocationID", intLocationID)
            .Add("@MarketID", intMarketID)

        End With
        Return GetDataSet("RALDERIA", "spRPTSurveyBillingInvoiceByMarket", objHash)

    End Function

    ''' <summary>
    ''' The optional damage filters default to the strings "-1", "-1" and "0", and the claim number
    ''' to "". All are sent as those strings, never as DBNull.Value.
    ''' </summary>
    Public Shared Function ClaimLineItemDetail(ByVal strStartDate As String, ByVal strEndDate As String, ByVal intCustomerID As Integer, ByVal intPaid As Integer, ByVal intRegionID As Integer, Optional ByVal strDmgArea As String = "-1", Optional ByVal strDmgType As String = "-1", Optional ByVal strSeverity As String = "0", Optional ByVal strClaimNumber As String = "") As DataSet


        Dim objHash As New Hashtable

        With objHash
            .Add("@StartDate", strStartDate)
            .Add("@EndDate", strEndDate)
            .Add("@CustomerID", intCustomerID)
            .Add("@Paid", intPaid)
            .Add("@RegionID", intRegionID)
            .Add("@DmgArea", strDmgArea)
            .Add("@DmgType", strDmgType)
            .Add("@DmgSeverity", strSeverity)
            .Add("@ClaimNumber", strClaimNumber)
        End With

        Return GetDataSet("RALDERIA", "spRPTClaimLineItemDetailSubmittedByDateRange", objHash)


    End Function

    ''' <summary>
    ''' Only the date range and customer are sent. There are no paid or region filters, unlike the
    ''' other claim reports.
    ''' </summary>
    Public Shared Function ClaimLineItemPaidByRegion(ByVal strStartDate As String, ByVal strEndDate As String, ByVal intCustomerID As Integer) As DataSet


        Dim objHash As New Hashtable

        With objHash
            .Add("@StartDate", strStartDate)
            .Add("@EndDate", strEndDate)
            .Add("@CustomerID", intCustomerID)
        End With

        Return GetDataSet("RALDERIA", "spRPTClaimLineItemNumberOfClaimsPaidByRegionDateRange", objHash)


    End Function

    ''' <summary>
    ''' Uses the same filters and defaults as ClaimLineItemDetail, without the claim number.
    ''' </summary>
    Public Shared Function ClaimLineItemAreaSummaryByRegion(ByVal strStartDate As String, ByVal strEndDate As String, ByVal intCustomerID As Integer, ByVal intPaid As Integer, ByVal intRegionID As Integer, Optional ByVal strDmgArea As String = "-1", Optional ByVal strDmgType As String = "-1", Optional ByVal strSeverity As String = "0") As DataSet

        Dim objHash As New Hashtable

        With objHash
            .Add("@StartDate", strStartDate)
            .Add("@EndDate", strEndDate)
            .Add("@CustomerID", intCustomerID)
            .Add("@Paid", intPaid)
            .Add("@RegionID", intRegionID)
            .Add("@DmgArea", strDmgArea)
            .Add("@DmgType", strDmgType)
            .Add("@DmgSeverity", strSeverity)
        End With

        Return GetDataSet("RALDERIA", "spRPTClaimLineItemAreaSummaryByRegion", objHash)

    End Function


    ''' <summary>
    ''' This is the claim summary over the same date, customer, paid and region filters, with no
    ''' damage filters.
    ''' </summary>
    Public Shared Function ClaimSummary(ByVal strStartDate As String, ByVal strEndDate As String, ByVal intCustomerID As Integer, ByVal intPaid As Integer, ByVal intRegionID As Integer) As DataSet

        Dim objHash As New Hashtable

        With objHash
            .Add("@StartDate", strStartDate)
            .Add("@EndDate", strEndDate)
            .Add("@CustomerID", intCustomerID)
            .Add("@Paid", intPaid)
            .Add("@RegionID", intRegionID)
        End With

        Return GetDataSet("RALDERIA", "spRPTClaimSummarySubmittedByDateRange", objHash)

    End Function

    ''' <summary>
    ''' No parameters are sent.
    ''' </summary>
    Public Shared Function CurrentHolds() As DataSet

        Return GetDataSet("RALDERIA", "spRptVehicleHoldCodeCurrent")

    End Function

    ''' <summary>
    ''' An empty or Nothing request code sends DBNull.Value. The hold code, default 0, is sent as 0.
    ''' </summary>
    Public Shared Function CurrentHoldsDetail(ByVal strRequestCode As String, Optional ByVal intHoldCodeID As Integer = 0) As DataSet

        Dim objHash As New Hashtable
        With objHash
            .Add("@RequestCode", IIf(strRequestCode = "", DBNull.Value, strRequestCode))
            .Add("@HoldCodeID", intHoldCodeID)
        End With

        Return GetDataSet("RALDERIA", "spRPTVehicleHoldCodeCurrentDetail", objHash)

    End Function

    ''' <summary>
    ''' The intermediate locations arrive as one string and are sent unchanged.
    ''' </summary>
    Public Shared Function LoadAdvice(ByVal intRegionID As Integer, ByVal strIntermediateLocations As String) As DataSet


        Dim objHash As New Hashtable

        With objHash
            .Add("@RegionID", intRegionID)
            .Add("@IntermediateLocations", strIntermediateLocations)
        End With

        Return GetDataSet("RALDERIA", "spRPTLoadAdvice", objHash)

    End Function


    ''' <summary>
    ''' The location defaults to 0 and is sent as 0, not DBNull.Value.
    ''' </summary>
    Public Shared Function AdjustedBillingSummary(ByVal intManufacturerID As Integer, ByVal strStartDate As String, ByVal strEndDate As String, Optional ByVal intLocationID As Integer = 0) As DataSet

        Dim objHash As New Hashtable

        With objHash
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@StartDate", strStartDate)
            .Add("@EndDate", strEndDate)
            .Add("@LocationID", intLocationID)
        End With

        Return GetDataSet("RALDERIA", "spRPTAdjustedBillingSummary", objHash)

    End Function

    ''' <summary>
    ''' Filters by a single vehicle ID plus the string date range.
    ''' </summary>
    Public Shared Function AdjustedBillingDetail(ByVal intVehicleID As Integer, ByVal strStartDate As String, ByVal strEndDate As String) As DataSet

        Dim objHash As New Hashtable

        With objHash
            .Add("@VehicleID", intVehicleID)
            .Add("@StartDate", strStartDate)
            .Add("@EndDate", strEndDate)
        End With

        Return GetDataSet("RALDERIA", "spRPTAdjustedBillingDetail", objHash)

    End Function

    ''' <summary>
    ''' Uses the same inputs as AdjustedBillingSummary without the location.
    ''' </summary>
    Public Shared Function AdjustedBillingSummaryByLocation(ByVal intManufacturerID As Integer, ByVal strStartDate As String, ByVal strEndDate As String) As DataSet

        Dim objHash As New Hashtable

        With objHash
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@StartDate", strStartDate)
            .Add("@EndDate", strEndDate)
        End With

        Return GetDataSet("RALDERIA", "spRPTAdjustedBillingSummaryByLocation", objHash)

    End Function

    Public Shared Function OutgatesByCarrier(ByVal intRegionID As Integer, ByVal strStartDate As String, ByVal strEndDate As String) As DataSet

        Dim objHash As New Hashtable

        With objHash
            .Add("@RegionID", intRegionID)
            .Add("@StartDate", strStartDate)
            .Add("@EndDate", strEndDate)
        End With

        Return GetDataSet("RALDERIA", "spRptOutgatesByCarrier", objHash)

    End Function

    Public Shared Function OutgatesByCarrierDetail(ByVal strStartDate As String, ByVal strEndDate As String, ByVal strSCAC As String, ByVal strMelsabexLocationCode As String, ByVal intRegionID As Integer) As DataSet

        Dim objHash As New Hashtable

        With objHash
            .Add("@StartDate", strStartDate)
            .Add("@EndDate", strEndDate)
            .Add("@SCAC", strSCAC)
            .Add("@MelsabexLocationCode", strMelsabexLocationCode)
            .Add("@RegionID", intRegionID)
        End With

        Return GetDataSet("RALDERIA", "spRptOutgatesByCarrierDetail", objHash)

    End Function

    ''' <summary>
    ''' No parameters are sent.
    ''' </summary>
    Public Shared Function PDTRejects() As DataSet

        Return GetDataSet("RALDERIA", "spRPTPDTRejectSummary")

    End Function

    ''' <summary>
    ''' No parameters are sent, and the "EDI" key is used.
    ''' </summary>
    Public Shared Function JediTracking() As DataSet

        Return GetDataSet("EDI", "spRPTJediTracking")

    End Function


    ''' <summary>
    ''' The port is a string sent with the two string dates, under the "EDIFVSCMS" key.
    ''' </summary>
    Public Shared Function HISNAPAPZExceptionReport(ByVal strStartDate As String, ByVal strEndDate As String, ByVal strPort As String) As DataSet

        Dim objHash As New Hashtable

        With objHash
            .Add("@StartDate", strStartDate)
            .Add("@EndDate", strEndDate)
            .Add("@Port", strPort)
        End With

        Return GetDataSet("EDIFVSCMS", "spEDIImportPAPZExceptionTransmissionDate", objHash)

    End Function

    ''' <summary>
    ''' This uses the "RALDERIA" key, while the exception report above uses "EDIFVSCMS".
    ''' </summary>
    Public Shared Function HISNAPAPZExceptionSelectPort(ByVal intUserID As Integer) As DataSet

        ' Only the user ID is sent.
        Dim objHash As New Hashtable
        With objHash
            .Add("@UserID", intUserID)
        End With

        Return GetDataSet("RALDERIA", "spEDIImportPAPZExceptionSelectPort", objHash)

    End Function
    ''' <summary>
    ''' The square brackets only escape the identifier, and callers write the name without them. The
    ''' manufacturer ID is sent as given.
    ''' </summary>
    Public Shared Function [EDISent2V3RUndoEvents](ByVal intManufacturerID As Integer) As DataSet
        Dim objHash As New Hashtable

        objHash.Add("@ManufacturerID", intManufacturerID)

        Return GetDataSet("RALDERIA", "spRPTEDISent2V3RUndoAction", objHash)

    End Function

    ''' <summary>
    ''' For example, an end date of 9:30 AM on a day is sent as 00:00 of that same day.
    ''' </summary>
    Public Shared Function RemarketedVehicleByScanDate(ByVal intLocationID As Integer, ByVal dteStartDate As Date, ByVal dteEndDate As Date) As DataSet

        Dim objHash As New Hashtable

        objHash.Add("@LocationID", intLocationID)
        ' Only the date part is sent; the time of day is dropped.
        objHash.Add("@StartDate", dteStartDate.Date)
        objHash.Add("@EndDate", dteEndDate.Date)

        Return GetDataSet("RALDERIA", "spRPTRemarketedVehicleByScanDate", objHash)

    End Function

    ''' <summary>
    ''' Location and user IDs are sent as given.
    ''' </summary>
    Public Shared Function RemarketedVehiclePCReview(ByVal intLocationID As Integer, ByVal intUserID As Integer) As DataSet

        Dim objHash As New Hashtable

        objHash.Add("@LocationID", intLocationID)
        objHash.Add("@UserID", intUserID)

        Return GetDataSet("RALDERIA", "spRPTRemarketedVehiclePCReview", objHash)

    End Function
    ''' <summary>
    ''' The condition report and the four component and option methods below all take the same
    ''' detail ID. Each one calls its own procedure.
    ''' </summary>
    Public Shared Function RemarketedVehicleConditionReport(ByVal intRemarketedVehicleDetailID As Integer) As DataSet

        Dim objHash As New Hashtable

        objHash.Add("@RemarketedVehicleDetailID", intRemarketedVehicleDetailID)
        Return GetDataSet("RALDERIA", "spRPTRemarketedVehicleConditionReport", objHash)
    End Function

    Public Shared Function RemarketedVehicleConditionReportChargedComponents(ByVal intRemarketedVehicleDetailID As Integer) As DataSet
        Dim objHash As New Hashtable

        objHash.Add("@RemarketedVehicleDetailID", intRemarketedVehicleDetailID)

        Return GetDataSet("RALDERIA", "spRPTRemarketedVehicleConditionReportChargedComponents", objHash)
    End Function

    Public Shared Function RemarketedVehicleConditionReportNonChargedComponents(ByVal intRemarketedVehicleDetailID As Integer) As DataSet
        Dim objHash As New Hashtable

        objHash.Add("@RemarketedVehicleDetailID", intRemarketedVehicleDetailID)

        Return GetDataSet("RALDERIA", "spRPTRemarketedVehicleConditionReportNonChargedComponents", objHash)
    End Function

    Public Shared Function RemarketedVehicleConditionReportOptions(ByVal intRemarketedVehicleDetailID As Integer) As DataSet
        Dim objHash As New Hashtable

        objHash.Add("@RemarketedVehicleDetailID", intRemarketedVehicleDetailID)
        Return GetDataSet("RALDERIA", "spRPTRemarketedVehicleConditionReportOptions", objHash)
    End Function

    Public Shared Function RemarketedVehicleConditionReportPrevRepairComponents(ByVal intRemarketedVehicleDetailID As Integer) As DataSet
        Dim objHash As New Hashtable

        objHash.Add("@RemarketedVehicleDetailID", intRemarketedVehicleDetailID)
        Return GetDataSet("RALDERIA", "spRPTRemarketedVehicleConditionReportPrevRepairComponents", objHash)
    End Function

    ''' <summary>
    ''' Runs through GetDataSet like the reports, with the batch ID sent as a string.
    ''' </summary>
    Public Shared Function VINInsert(ByVal intLocationID As Integer, ByVal intManufacturerID As Integer, ByVal intCustomerID As Integer, ByVal intUserID As Integer, ByVal strBatchID As String) As DataSet
        Dim objHash As New Hashtable

        objHash.Add("@LocationID", intLocationID)
        objHash.Add("@ManufacturerID", intManufacturerID)
        objHash.Add("@CustomerID", intCustomerID)
        objHash.Add("@UserID", intUserID)
        objHash.Add("@BatchID", strBatchID)

        Return GetDataSet("RALDERIA", "spRPTYardVINInsert", objHash)
    End Function

    ''' <summary>
    ''' Sends both a vehicle ID and a whole VIN. The result is cast to DataSet, so a non-DataSet
    ''' result throws InvalidCastException.
    ''' </summary>
    Public Shared Function VehicleWorkOrderItemSelectByVehicleIDRpt(ByVal intVehicleID As Integer, ByVal strWholeVIN As String) As DataSet

        Dim objHash As New Hashtable

        objHash.Add("@VehicleID", intVehicleID)
        objHash.Add("@WholeVIN", strWholeVIN)

        Return CType(GetData("RALDERIA", "spVehicleWorkOrderItemSelectByVehicleIDRpt", objHash), DataSet)

    End Function

    ''' <summary>
    ''' The batch string and user ID are sent as given, and the result is cast to DataSet.
    ''' </summary>
    Public Shared Function MultipleVehicleWorkOrder(ByVal strBatch As String, ByVal intUserID As Integer) As DataSet

        Dim objHash As New Hashtable

        objHash.Add("@Batch", strBatch)
        objHash.Add("@UserID", intUserID)

        Return CType(GetData("RALDERIA", "spRPTMultipleVehicleWorkOrder", objHash), DataSet)

    End Function


    ''' <summary>
    ''' The manufacturer ID is a String here, and it is sent unconverted.
    ''' </summary>
    Public Shared Function CustomerOptionPickList(ByVal strManufacturerID As String) As DataSet

        Dim objHash As New Hashtable

        objHash.Add("@ManufacturerID", strManufacturerID)


        Return CType(GetData("RALDERIA", "spRPTCustomerOptionPickList", objHash), DataSet)
    End Function
    Public Shared Function VINHistoryQuery(ByVal strWholeVINs As String) As DataSet

        Dim objHash As New Hashtable
        objHash.Add("@WholeVINs", strWholeVINs)

        Return GetDataSet("RALDERIA", "spRPTVINHistory", objHash)
    End Function

    ''' <summary>
    ''' The dates are sent with the time of day.
    ''' </summary>
    Public Shared Function LocationVolumeReport(ByVal intLocationID As Integer, ByVal dteStartDate As Date, ByVal dteEndDate As Date) As DataSet

        Dim objHash As New Hashtable
        objHash.Add("@LocationID", intLocationID)
        objHash.Add("@StartDate", dteStartDate)
        objHash.Add("@EndDate", dteEndDate)

        Return GetDataSet("RALDERIA", "spRPTLocationVolumeByDay", objHash)
    End Function

    ''' <summary>
    ''' The dates are sent with the time of day. A 0 carrier, origin or destination
    ''' becomes DBNull.Value, while user and event are sent as given.
    ''' </summary>
    Public Shared Function DriveawayByDateRange(ByVal dteBeginDate As Date, ByVal dteEndDate As Date, ByVal intUserID As Integer, ByVal intCarrierID As Integer, ByVal intOriginLocationID As Integer, ByVal intDestinationLocationID As Integer, ByVal intEventID As Integer) As DataSet

        Dim objHash As New Hashtable

        objHash.Add("@BeginDate", dteBeginDate)
        objHash.Add("@EndDate", dteEndDate)
        objHash.Add("@UserID", intUserID)
        objHash.Add("@CarrierID", IIf(intCarrierID = 0, DBNull.Value, intCarrierID))
        objHash.Add("@OriginLocationID", IIf(intOriginLocationID = 0, DBNull.Value, intOriginLocationID))
        objHash.Add("@DestinationLocationID", IIf(intDestinationLocationID = 0, DBNull.Value, intDestinationLocationID))
        objHash.Add("@EventID", intEventID)

        Return GetDataSet("RALDERIA", "spRPTDriveawayByDateRange", objHash)
    End Function

    ''' <summary>
    ''' Month and year are sent as separate integers with no range check, so a month of 13 is sent
    ''' unchanged.
    ''' </summary>
    Public Shared Function DriveawayRemovedForManualBilling(ByVal intMonth As Integer, ByVal intYear As Integer) As DataSet

        Dim objHash As New Hashtable

        objHash.Add("@Month", intMonth)
        objHash.Add("@Year", intYear)

        Return GetDataSet("RALDERIA", "spRPTDriveawayRemovedForManualBilling", objHash)
    End Function

    ''' <summary>
    ''' This method uses the "EDIFVSCMS2005" key.
    ''' </summary>
    Public Shared Function PartNumberUsage(ByVal dteStartDate As Date, ByVal dteEndDate As Date, ByVal intLocationID As Integer) As DataSet

        Dim objHash As New Hashtable

        objHash.Add("@StartDate", dteStartDate)
        objHash.Add("@EndDate", dteEndDate)
        objHash.Add("@LocationID", intLocationID)

        Return GetDataSet("EDIFVSCMS2005", "spRPTPartNumberUsage", objHash)
    End Function

    Public Shared Function VinDetailMovementMap(ByVal strVIN As String, Optional ByVal objResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim objHash As New Hashtable

        objHash.Add("@Vin", strVIN)

        Return GetData("RALDERIA", "spRPTMapVINMovementHistory", objHash, objResultSetType)
    End Function

    ''' <summary>
    ''' The manufacturer ID is sent as given.
    ''' </summary>
    Public Shared Function CustomerOptionCodesWithoutBillRates(ByVal intManufacturerID As Integer, Optional ByVal objResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim objHash As New Hashtable

        objHash.Add("@ManufacturerID", intManufacturerID)

        Return GetData("RALDERIA", "spRPTCustomerOptionCodesWithoutBillRates", objHash, objResultSetType)
    End Function
    Public Shared Function ITRInventoryReport(ByVal UserID As Integer, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader) As Object
        Dim objtable As New Hashtable

        objtable.Add("@UserID", UserID)

        ' The empty comma leaves GetData's fifth argument at its default. The sixth receives a
        ' comma-separated list of three names.
        Return GetData("RALDERIA", "spRPTITRInventory", objtable, ResultSetType, , "ITRInventory,CurrentVolume,CurrentDVOVolume")

    End Function

    ''' <summary>
    ''' Filters by location only.
    ''' </summary>
    Public Shared Function ITRInventoryLocationReport(ByVal intLocationID As Integer, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader) As Object
        Dim objtable As New Hashtable

        objtable.Add("@LocationID", intLocationID)

        Return GetData("RALDERIA", "spRPTITRLocationInventory", objtable, ResultSetType)

    End Function
    ''' <summary>
    ''' Both age inputs are integers sent as given under the "IDM" key. The summary below sends the
    ''' same pair.
    ''' </summary>
    Public Shared Function InspetionDateVsCreateDateDetail(ByVal intInspectionDateAge As Integer, ByVal intCreateDateAge As Integer, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader) As Object
        Dim objtable As New Hashtable

        objtable.Add("@InspectionDateAge", intInspectionDateAge)
        objtable.Add("@CreateDateAge", intCreateDateAge)

        Return GetData("IDM", "spRPTInspectionDateVsCreateDateDetail", objtable, ResultSetType)
    End Function
    Public Shared Function InspetionDateVsCreateDateSummary(ByVal intInspectionDateAge As Integer, ByVal intCreateDateAge As Integer, Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = RALDERIA.DA.ResultSetType.SqlDataReader) As Object
        Dim objtable As New Hashtable

        objtable.Add("@InspectionDateAge", intInspectionDateAge)
        objtable.Add("@CreateDateAge", intCreateDateAge)

        Return GetData("IDM", "spRPTInspectionDateVsCreateDateSummary", objtable, ResultSetType)
    End Function
    Public Shared Function ITRTrackingTemplate(ByVal intCustomerID As Integer, ByVal dtmStartDate As Date, ByVal dtmEndDate As Date, ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType) As Object
        Dim objHash As New Hashtable

        objHash.Add("@CustomerID", intCustomerID)
        objHash.Add("@startDate", dtmStartDate)
        objHash.Add("@endDate", dtmEndDate)

        Return GetData("RALDERIA", "dvo.spDVOSnapshotRPT", objHash, ResultSetType)

    End Function

    ''' <summary>
    ''' Sends only the lowercase date pair, and the ResultSetType is required.
    ''' </summary>
    Public Shared Function ITR61LReport(ByVal dtStartDate As Date, ByVal dtEndDate As Date, ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType) As Object
        Dim objHash As New Hashtable

        objHash.Add("@startDate", dtStartDate)
        objHash.Add("@endDate", dtEndDate)


        Return GetData("RALDERIA", "dvo.spDVO61Lrpt", objHash, ResultSetType)

    End Function

    Public Shared Function ITR61LBreakDown(ByVal strBreakType As String, ByVal dtStartDate As Date, ByVal dtEndDate As Date, ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType) As Object
        Dim objHash As New Hashtable

        objHash.Add("@startDate", dtStartDate)
        objHash.Add("@endDate", dtEndDate)
        objHash.Add("@breakdownType", strBreakType)
        ' These four comma-separated names are passed as GetData's sixth argument, after an
        ' omitted fifth.
        Dim strTables As String = "INCLUSIONCOUNT,INCLUSIONS,EXCLUSIONCOUNT,EXCLUSIONS"

        Return GetData("RALDERIA", "dvo.sp61LChartBreakdown", objHash, ResultSetType, , strTables)


    End Function
    Public Shared Function ITRCatAReport(ByVal dtStartDate As Date, ByVal dtEndDate As Date, ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType) As Object
        Dim objHash As New Hashtable

        objHash.Add("@startDate", dtStartDate)
        objHash.Add("@endDate", dtEndDate)

        ' Three names go in the sixth argument here, in the order written.
        Dim strTables As String = "COUNT,EXCLUSIONS,INCLUSIONS"

        Return GetData("RALDERIA", "dvo.spDVOCatAReport", objHash, ResultSetType, , strTables)

    End Function

    Public Shared Function ITRCatMonthTotalsReport(ByVal dtReportStartDate As Date, ByVal dtReportEndDate As Date, ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType) As Object
        Dim objHash As New Hashtable

        ' The keys here are @reportStartDate and @reportEndDate, not @startDate and @endDate.
        objHash.Add("@reportStartDate", dtReportStartDate)
        objHash.Add("@reportEndDate", dtReportEndDate)

        ' Three lowercase names go in the sixth argument.
        Dim strTables As String = "actofgod,nonactofgod,exportformat"

        Return GetData("RALDERIA", "dvo.spDVOCatMonthRpt", objHash, ResultSetType, , strTables)

    End Function
    Public Shared Function ITRCatMonthTotalsReportBreakdown(ByVal dtReportStartDate As Date, ByVal dtReportEndDate As Date, ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType) As Object
        Dim objHash As New Hashtable

        objHash.Add("@reportStartDate", dtReportStartDate)
        objHash.Add("@reportEndDate", dtReportEndDate)

        ' The bracketed procedure name is T-SQL quoting inside the dvo schema. No name list is
        ' passed.
        Return GetData("RALDERIA", "dvo.[spDVOCatMonthRptBreakdown]", objHash, ResultSetType)

    End Function

    Public Shared Function ITRInventoryStatusReport(ByVal dtReportDate As Date, ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType) As Object
        Dim objHash As New Hashtable

        ' A single report date is sent with its time of day.
        objHash.Add("@reportDate", dtReportDate)

        Return GetData("RALDERIA", "dvo.spDVOInventoryStatusRpt", objHash, ResultSetType)
    End Function
    Public Shared Function ITRInventoryStatusReportBreakdown(ByVal dtReportDate As Date, ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType) As Object
        Dim objHash As New Hashtable

        objHash.Add("@reportDate", dtReportDate)

        Return GetData("RALDERIA", "dvo.[spDVOInventoryStatusRptBreakdown]", objHash, ResultSetType)
    End Function

    Public Shared Function ITRAuctionVehicleMonitor(ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType) As Object
        Dim objHash As New Hashtable
        ' An empty Hashtable is sent along with four names in GetData's sixth argument.
        Dim strTables As String = "summary,MissingTitle,MissingAuctionSite,61LNotSent"

        Return GetData("RALDERIA", "dvo.spDVOAuctionMonitorRpt", objHash, ResultSetType, , strTables)

    End Function

    Public Shared Function Talvedex610DierReport(ByVal intCustomerID As Integer, ByVal dtmStartDate As Date, ByVal dtmEndDate As Date, ByVal strVIN As String, ByVal intOriginLocationID As Integer, ByVal intDestinationLocationID As Integer, ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType) As Object
        Dim objHash As New Hashtable

        objHash.Add("@CustomerID", intCustomerID)
        objHash.Add("@startDate", dtmStartDate)
        objHash.Add("@endDate", dtmEndDate)
        ' VB's = treats a Nothing string as "", so a Nothing VIN also becomes DBNull.Value.
        objHash.Add("@VIN", IIf(strVIN = "", DBNull.Value, strVIN))
        objHash.Add("@originLocationID", IIf(intOriginLocationID = 0, DBNull.Value, intOriginLocationID))
        objHash.Add("@DestinationLocationID", IIf(intDestinationLocationID = 0, DBNull.Value, intDestinationLocationID))

        Return GetData("RALDERIA", "[spRPTTalvedex610DIER]", objHash, ResultSetType)

    End Function

    ''' <summary>
    ''' Staged For Shipment Detail Report
    ''' </summary>
    Public Shared Function StagedForShipmentDetailReport(ByVal intManufacturerID As Integer, ByVal intRegionID As Integer, ByVal intOriginLocationID As Integer, ByVal intDestinationLocationID As Integer, ByVal strVinModelName As String, ByVal blnViewVINWithHold As Boolean, ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType) As Object
        Dim objHash As New Hashtable

        With objHash
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@RegionID", intRegionID)
            ' Origin and destination go through ToDBNull from the imported extensions without
            ' their own 0 test, unlike the IIf checks in Talvedex610DierReport. The region is sent
            ' as given.
            .Add("@OriginLocationID", intOriginLocationID.ToDBNull)
            .Add("@DestinationLocationID", intDestinationLocationID.ToDBNull)
            ' String.IsNullOrEmpty sends DBNull.Value for both Nothing and "". A model name made
            ' only of spaces is sent as is.
            .Add("@VinModelName", IIf(String.IsNullOrEmpty(strVinModelName), DBNull.Value, strVinModelName))
            ' The hold flag is sent as a Boolean and is never mapped to DBNull.Value.
            .Add("@IncludeVINWithHold", blnViewVINWithHold)
        End With

        Return GetData("RALDERIA", "[spRPTStagedForShipmentDetail]", objHash, ResultSetType)
    End Function

    ''' <summary>
    ''' Staged For Shipment Detail Report
    ''' </summary>
    Public Shared Function StagedForShipmentDetailReportMultiSelectManufacturer(ByVal strManufacturerIDList As String, ByVal intRegionID As Integer, ByVal intOriginLocationID As Integer, ByVal intDestinationLocationID As Integer, ByVal strVinModelName As String, ByVal blnViewVINWithHold As Boolean, ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType, ByVal intCarrierID As Integer) As Object


        Dim objHash As New Hashtable

        With objHash
            ' Takes a manufacturer list string instead of one ID and adds a carrier. Otherwise it
            ' builds the same table as StagedForShipmentDetailReport.
            .Add("@ManufacturerIDList", strManufacturerIDList)
            .Add("@RegionID", intRegionID)
            .Add("@OriginLocationID", intOriginLocationID.ToDBNull)
            .Add("@DestinationLocationID", intDestinationLocationID.ToDBNull)
            .Add("@VinModelName", IIf(String.IsNullOrEmpty(strVinModelName), DBNull.Value, strVinModelName))
            .Add("@IncludeVINWithHold", blnViewVINWithHold)
            ' The carrier also goes through ToDBNull, like origin and destination above.
            ' ResultSetType sits before it in the signature, so positional callers pass
            ' ResultSetType first.
            .Add("@CarrierID", intCarrierID.ToDBNull)
        End With

        Return GetData("RALDERIA", "[spRPTStagedForShipmentDetailMultiSelectManufacturer]", objHash, ResultSetType)
    End Function

End Class
