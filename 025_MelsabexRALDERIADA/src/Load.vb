' Wraps load-record stored procedures behind Shared methods. Each method copies its arguments into
' a Hashtable keyed by procedure parameter name and passes it, with the procedure name and the
' APP_RALDERIA constant, to SqlData. Read methods return a DataSet, an IDataReader, or an Object
' whose runtime type follows the ResultSetType argument. Insert, Update and Delete return the
' procedure's @RETURN_VALUE as an Integer. Apart from that constant, no state is kept between
' calls, so the methods can be called in any order. The way zero, blank or minimum-date arguments
' become DBNull or are left out differs from method to method.
Imports Melsabex.Data
Imports System.Collections
Imports Melsabex.Library

''' <summary>
''' The class has no instance members: every member below is Shared or Const, so callers use it
''' without creating an instance.
''' </summary>
Public Class Load
    ''' <summary>
    ''' Passed as the first argument of every SqlData call in this class, so changing it changes
    ''' what every method sends.
    ''' </summary>
    Const APP_RALDERIA As String = "RALDERIA"

#Region " Select "

    '*********************************************************************
    ' Function: SelectByLoadID
    '
    ' Purpose:	Retrieves data for the specified LoadID.
    '**********************************************************************
    Public Shared Shadows Function SelectByLoadID(ByVal intLoadID As Integer, _
                                                  Optional ByVal intOriginID As Integer = 0, _
                                                  Optional ByVal intDestinationID As Integer = 0, _
                                                  Optional ByVal strScheduledDepartureDate As String = "", _
                                                  Optional ByVal strScheduledArrivalDate As String = "", _
                                                  Optional ByVal blnShowAllVehicles As Boolean = False, _
                                                  Optional ByVal ResultSetType As ResultSetType = DA.ResultSetType.SqlDataReader, _
                                                  Optional ByVal intVehicleID As Integer = 0) As Object


        ' Hashtable keys must match the procedure's parameter names exactly, and Hashtable.Add
        ' throws ArgumentException if the same key is added twice.
        Dim ht As New Hashtable
        With ht
            'Store procedure contains self optional parameters
            .Add("@LoadID", intLoadID)
            ' IIf is an ordinary function that evaluates both branches and returns Object. An ID
            ' of 0 is sent as DBNull and any other value is sent boxed, so intOriginID = 7 is sent
            ' as 7.
            .Add("@OriginID", IIf(intOriginID = 0, DBNull.Value, intOriginID))
            .Add("@DestinationID", IIf(intDestinationID = 0, DBNull.Value, intDestinationID))
            ' The date strings are trimmed both for the test and for the value sent: "  x " is
            ' sent as "x", and "   " becomes DBNull. Calling Trim on a Nothing string throws
            ' NullReferenceException, so callers must pass a string here.
            .Add("@ScheduledDepartureDate", IIf(strScheduledDepartureDate.Trim.Length = 0, DBNull.Value, strScheduledDepartureDate.Trim))
            .Add("@ScheduledArrivalDate", IIf(strScheduledArrivalDate.Trim.Length = 0, DBNull.Value, strScheduledArrivalDate.Trim))
            .Add("@ShowAll", blnShowAllVehicles)
            ' Unlike origin and destination, a vehicle ID of 0 is sent as 0, not DBNull, and
            ' @ShowAll is always sent.
            .Add("@VehicleID", intVehicleID)
        End With
        ' The Object returned is whatever SqlData produces for the requested ResultSetType, so
        ' callers must cast it to the matching type; the default is a data reader.
        Return SqlData.GetData(APP_RALDERIA, _
                           "spLoadSelectByLoadID", _
                           ht, _
                           ResultSetType, _
                           CommandType.StoredProcedure)
    End Function

    ''' <summary>
    ''' Always asks for a DataSet, whatever the caller needs, and returns it unchanged.
    ''' </summary>
    Public Shared Function SearchByID(ByVal LoadID As Integer) As DataSet
        Dim ht As New Hashtable
        ht.Add("@LoadID", LoadID)
        Dim ds As DataSet = SqlData.GetData(APP_RALDERIA, _
                                   "spLoadSearchByLoadID", _
                                    ht, _
                                    DA.ResultSetType.DataSet, _
                                   CommandType.StoredProcedure)
        Return ds
    End Function
    ''' <summary>
    ''' The ID and name filters are always sent, even at their defaults of 0 and "". Only the four
    ''' time-window strings are left out when empty. ResultSetType defaults to DataSet, which
    ''' matches the declared return type.
    ''' </summary>
    Public Shared Function FetchLoadByLoadDetails(Optional ByVal CarrierID As Integer = 0, _
                                                 Optional ByVal CustomerID As Integer = 0, _
                                                 Optional ByVal TransportationModeID As Integer = 0, _
                                                 Optional ByVal TransportationName2 As String = "", _
                                                 Optional ByVal TransportationName1 As String = "", _
                                                 Optional ByVal OriginLocationID As Integer = 0, _
                                                 Optional ByVal DestinationLocationID As Integer = 0, _
                                                 Optional ByVal ScheduledTimeofArrivalFrom As String = "", _
                                                 Optional ByVal ScheduledTimeofArrivalTo As String = "", _
                                                 Optional ByVal ScheduledTimeofDepartureFrom As String = "", _
                                                 Optional ByVal ScheduledTimeofDepartureTo As String = "", _
                                                 Optional ByVal DepartingLateStandardTime As Date = Nothing, _
                                                 Optional ByVal ArrivingLateStandardTime As Date = Nothing, _
                                                 Optional ByVal ResultSetType As ResultSetType = DA.ResultSetType.DataSet) As DataSet
        ' Declared separately and assigned after the parameter table is complete.
        Dim ds As DataSet
        Dim ht As New Hashtable
        ht.Add("@CarrierID", CarrierID)
        ht.Add("@CustomerID", CustomerID)
        ht.Add("@TransportationModeID", TransportationModeID)
        ht.Add("@TransportationName2", TransportationName2)
        ht.Add("@TransportationName1", TransportationName1)
        ht.Add("@OriginLocationID", OriginLocationID)
        ht.Add("@DestinationLocationID", DestinationLocationID)
        ' In Visual Basic, a Nothing string compares equal to "", so Nothing and "" both leave the
        ' parameter out. "  " is not equal to "", so it is sent as-is.
        If ScheduledTimeofArrivalFrom <> "" Then
            ht.Add("@ScheduledTimeofArrivalFrom", ScheduledTimeofArrivalFrom)
        End If
        If ScheduledTimeofArrivalTo <> "" Then
            ht.Add("@ScheduledTimeofArrivalTo", ScheduledTimeofArrivalTo)
        End If
        If ScheduledTimeofDepartureFrom <> "" Then
            ht.Add("@ScheduledTimeofDepartureFrom", ScheduledTimeofDepartureFrom)
        End If
        If ScheduledTimeofDepartureTo <> "" Then
            ht.Add("@ScheduledTimeofDepartureTo", ScheduledTimeofDepartureTo)
        End If
        ' An omitted Date argument is Nothing, which is DateTime.MinValue. Both late-time values
        ' are added unconditionally, so callers that skip them send MinValue rather than leaving
        ' the parameter out.
        ht.Add("@DepartingLateTimeStandard", DepartingLateStandardTime)
        ht.Add("@ArrivingLateTimeStandard", ArrivingLateStandardTime)
        ds = SqlData.GetData(APP_RALDERIA, _
                                                "spFetchLoadByLoadDetails", _
                                                ht, _
                                                ResultSetType, _
                                                CommandType.StoredProcedure)
        Return ds
    End Function
    ''' <summary>
    ''' Same shape as SearchByID, but it calls a different procedure, so the two results can differ
    ''' in columns or rows.
    ''' </summary>
    Public Shared Function FetchByLoadID(ByVal LoadID As Integer) As DataSet
        Dim ht As New Hashtable
        ht.Add("@LoadID", LoadID)
        Dim ds As DataSet = SqlData.GetData(APP_RALDERIA, _
                                   "spFetchLoadByLoadID", _
                                    ht, _
                                  DA.ResultSetType.DataSet, _
                                   CommandType.StoredProcedure)
        Return ds
    End Function
    ''' <summary>
    ''' The reader is returned to the caller and never closed here, so the caller must close or
    ''' dispose it after reading.
    ''' </summary>
    Public Shared Function FetchDetailsByLoadID(ByVal LoadID As Integer) As IDataReader
        Dim ht As New Hashtable
        ht.Add("@LoadID", LoadID)
        Dim dr As IDataReader = SqlData.GetData(APP_RALDERIA, _
                                   "spFetchLoadDetailsByLoadID", _
                                    ht, _
                                  DA.ResultSetType.SqlDataReader, _
                                   CommandType.StoredProcedure)
        Return dr
    End Function
    ''' <summary>
    ''' As with FetchDetailsByLoadID, the caller owns the returned reader and must close it.
    ''' </summary>
    Public Shared Function FetchMaxConditionByLoadID(ByVal LoadID As Integer) As IDataReader
        Dim ht As New Hashtable
        ht.Add("@LoadID", LoadID)
        Dim dr As IDataReader = SqlData.GetData(APP_RALDERIA, _
                                   "spFetchLoadMaxConditionByLoadID", _
                                    ht, _
                                  DA.ResultSetType.SqlDataReader, _
                                   CommandType.StoredProcedure)
        Return dr
    End Function
    '*********************************************************************
    ' Searches load records. All parameters are optional.
    '*********************************************************************
    Public Shared Function Search(Optional ByVal LoadID As Integer = 0, _
                                   Optional ByVal CarrierID As Integer = 0, _
                                   Optional ByVal CustomerID As Integer = 0, _
                                   Optional ByVal TransportationModeID As Integer = 0, _
                                   Optional ByVal BillOfLading As String = "", _
                                   Optional ByVal TransportationName1 As String = "", _
                                   Optional ByVal OriginLocationID As Integer = 0, _
                                   Optional ByVal DestinationLocationID As Integer = 0, _
                                   Optional ByVal ScheduledTimeofArrivalFrom As String = "", _
                                   Optional ByVal ScheduledTimeofArrivalTo As String = "", _
                                   Optional ByVal ScheduledTimeofDepartureFrom As String = "", _
                                   Optional ByVal ScheduledTimeofDepartureTo As String = "", _
                                   Optional ByVal ManufacturerID As Integer = 0, _
                                   Optional ByVal DepartingLateStandardTime As Date = Nothing, _
                                   Optional ByVal ArrivingLateStandardTime As Date = Nothing, _
                                   Optional ByVal ResultSetType As ResultSetType = DA.ResultSetType.SqlDataReader) As Object
        ' Compared with FetchLoadByLoadDetails, this also sends @LoadID, @BillOfLading and
        ' @ManufacturerID but not @TransportationName2. It returns Object, and its default result
        ' type is a data reader rather than a DataSet.
        Dim ht As New Hashtable
        ht.Add("@LoadID", LoadID)
        ht.Add("@CarrierID", CarrierID)
        ht.Add("@CustomerID", CustomerID)
        ht.Add("@TransportationModeID", TransportationModeID)
        ht.Add("@BillOfLading", BillOfLading)
        ht.Add("@TransportationName1", TransportationName1)
        ht.Add("@OriginLocationID", OriginLocationID)
        ht.Add("@DestinationLocationID", DestinationLocationID)
        ' For example, ScheduledTimeofArrivalFrom = "" adds no key, while a non-empty string is
        ' passed as-is without trimming.
        If ScheduledTimeofArrivalFrom <> "" Then
            ht.Add("@ScheduledTimeofArrivalFrom", ScheduledTimeofArrivalFrom)
        End If
        If ScheduledTimeofArrivalTo <> "" Then
            ht.Add("@ScheduledTimeofArrivalTo", ScheduledTimeofArrivalTo)
        End If
        If ScheduledTimeofDepartureFrom <> "" Then
            ht.Add("@ScheduledTimeofDepartureFrom", ScheduledTimeofDepartureFrom)
        End If
        If ScheduledTimeofDepartureTo <> "" Then
            ht.Add("@ScheduledTimeofDepartureTo", ScheduledTimeofDepartureTo)
        End If
        ht.Add("@ManufacturerID", ManufacturerID)
        ' As in FetchLoadByLoadDetails, omitted late times are sent as DateTime.MinValue rather
        ' than left out.
        ht.Add("@DepartingLateTimeStandard", DepartingLateStandardTime)
        ht.Add("@ArrivingLateTimeStandard", ArrivingLateStandardTime)

        Return SqlData.GetData(APP_RALDERIA, _
                               "spLoadSearch", _
                                ht, _
                                ResultSetType, _
                               CommandType.StoredProcedure)

    End Function
    ''' <summary>
    ''' Every argument is required. Integer filters use -1 to mean "no filter", and Date filters use
    ''' Nothing (DateTime.MinValue); both cause the parameter to be omitted. A value of 0 is still
    ''' sent.
    ''' </summary>
    Public Shared Function SearchByRailcar( _
                                    ByVal strModeIdentifier As String, _
                                    ByVal intCarrierID As Integer, _
                                    ByVal intWayBillNumber As Integer, _
                                    ByVal strBillOfLading As String, _
                                    ByVal strTransportationName1 As String, _
                                    ByVal intOriginLocationID As Integer, _
                                    ByVal intDestinationLocationID As Integer, _
                                    ByVal ScheduledTimeofArrivalFrom As Date, _
                                    ByVal ScheduledTimeofArrivalTo As Date, _
                                    ByVal ScheduledTimeofDepartureFrom As Date, _
                                    ByVal ScheduledTimeofDepartureTo As Date, _
                                    ByVal ResultSetType As ResultSetType) As Object
        Dim ht As New Hashtable
        With ht
            ' ModeIdentifier, BillOfLading and TransportationName1 are always added, each passed
            ' through ToDBNull before sending.
            .Add("@ModeIdentifier", strModeIdentifier.ToDBNull(""))
            ' For example, intCarrierID = -1 adds no @CarrierID key, while intCarrierID = 0 adds
            ' one with the result of 0.ToDBNull.
            If intCarrierID <> -1 Then .Add("@CarrierID", intCarrierID.ToDBNull)
            .Add("@BillOfLading", strBillOfLading.ToDBNull)
            ' Unlike the other integer filters, the way bill number is added as a raw Integer
            ' without ToDBNull.
            If intWayBillNumber <> -1 Then .Add("@WayBillNumber", intWayBillNumber)
            .Add("@TransportationName1", strTransportationName1.ToDBNull(""))
            If intOriginLocationID <> -1 Then .Add("@OriginLocationID", intOriginLocationID.ToDBNull)
            If intDestinationLocationID <> -1 Then .Add("@DestinationLocationID", intDestinationLocationID.ToDBNull)
            ' Comparing a Date to Nothing compares it to DateTime.MinValue, so a default date adds
            ' no key and any other date is sent unchanged.
            If ScheduledTimeofArrivalFrom <> Nothing Then .Add("@ScheduledTimeofArrivalFrom", ScheduledTimeofArrivalFrom)
            If ScheduledTimeofArrivalTo <> Nothing Then .Add("@ScheduledTimeofArrivalTo", ScheduledTimeofArrivalTo)
            If ScheduledTimeofDepartureFrom <> Nothing Then .Add("@ScheduledTimeofDepartureFrom", ScheduledTimeofDepartureFrom)
            If ScheduledTimeofDepartureTo <> Nothing Then .Add("@ScheduledTimeofDepartureTo", ScheduledTimeofDepartureTo)
        End With

        Return SqlData.GetData(APP_RALDERIA, "spLoadSearchByRailcar", ht, ResultSetType, CommandType.StoredProcedure)
    End Function
    ''' <summary>
    ''' Uses SqlData.GetDataSet instead of GetData with a ResultSetType, and passes the name without
    ''' a blank check.
    ''' </summary>
    Public Shared Function FetchByTransportationName1(ByVal strTransportationName1 As String) As DataSet
        Dim ht As New Hashtable
        With ht
            .Add("@TransportationName1", strTransportationName1)
        End With
        Dim ds As DataSet
        ds = SqlData.GetDataSet(APP_RALDERIA, _
                                "spLoadSelectByTransportationName1", _
                                ht, _
                                CommandType.StoredProcedure)
        Return ds
    End Function
    ''' <summary>
    ''' The extra last argument lists two table names, tbLoad and tbLoadVehicle, in that order,
    ''' alongside the load ID.
    ''' </summary>
    Public Shared Shadows Function [Select](ByVal intLoadID As Integer, ByVal ResultSetType As ResultSetType) As Object
        Dim ht As New Hashtable
        With ht
            .Add("@LoadID", intLoadID)
        End With
        Return SqlData.GetData(APP_RALDERIA, _
                           "spLoadSelect", _
                           ht, _
                           ResultSetType, _
                           CommandType.StoredProcedure, _
                           "tbLoad,tbLoadVehicle")
    End Function

    Public Shared Shadows Function SelectAwaitingDepartureByOrigin(ByVal intLocationID As Integer, ByVal ResultSetType As ResultSetType) As Object
        Dim ht As New Hashtable
        With ht
            .Add("@LocationID", intLocationID)
        End With
        Return SqlData.GetData(APP_RALDERIA, _
                           "spLoadSelectAwaitingDepartureByOriginLocationID", _
                           ht, _
                           ResultSetType, _
                           CommandType.StoredProcedure, _
                           "tbLoad,tbLoadVehicle")
    End Function
#End Region

#Region " Insert "

    ''' <summary>
    ''' Sixteen-argument overload: it fills in "" for the invoice exception and forwards to the
    ''' seventeen-argument overload.
    ''' </summary>
    Public Shared Function Insert(ByVal intCarrierID As Integer, _
                                    ByVal strTransportationName1 As String, _
                                    ByVal intTransportationModeID As Integer, _
                                    ByVal intCustomerID As Integer, _
                                    ByVal blnDummy As Boolean, _
                                    ByVal strLoadDriver As String, _
                                    ByVal strBillOfLading As String, _
                                    ByVal strTransportationName2 As String, _
                                    ByVal strComments As String, _
                                    ByVal strTrailerNumber As String, _
                                    ByVal dcmCost As Decimal, _
                                    ByVal intEquipmentID As Integer, _
                                    ByVal strCustom1 As String, _
                                    ByVal strCustom2 As String, _
                                    ByVal strCustom3 As String, _
                                    ByVal strCustom4 As String) As Integer
        ' The arguments are forwarded in the same order, so the final "" lands in
        ' strInvoiceException.
        Return Insert(intCarrierID, _
                    strTransportationName1, _
                    intTransportationModeID, _
                    intCustomerID, _
                    blnDummy, _
                    strLoadDriver, _
                    strBillOfLading, _
                    strTransportationName2, _
                    strComments, _
                    strTrailerNumber, _
                    dcmCost, _
                    intEquipmentID, _
                    strCustom1, _
                    strCustom2, _
                    strCustom3, _
                    strCustom4, _
                    "")
    End Function
    ''' <summary>
    ''' Seventeen-argument overload: it forwards to the full overload with "" for both the way bill
    ''' and the mode identifier.
    ''' </summary>
    Public Shared Function Insert(ByVal intCarrierID As Integer, _
                                    ByVal strTransportationName1 As String, _
                                    ByVal intTransportationModeID As Integer, _
                                    ByVal intCustomerID As Integer, _
                                    ByVal blnDummy As Boolean, _
                                    ByVal strLoadDriver As String, _
                                    ByVal strBillOfLading As String, _
                                    ByVal strTransportationName2 As String, _
                                    ByVal strComments As String, _
                                    ByVal strTrailerNumber As String, _
                                    ByVal dcmCost As Decimal, _
                                    ByVal intEquipmentID As Integer, _
                                    ByVal strCustom1 As String, _
                                    ByVal strCustom2 As String, _
                                    ByVal strCustom3 As String, _
                                    ByVal strCustom4 As String, _
                                    ByVal strInvoiceException As String) As Integer
        ' The two trailing "" values become strWayBill and strModeIdentifier, in that order.
        Return Insert(intCarrierID, _
                    strTransportationName1, _
                    intTransportationModeID, _
                    intCustomerID, _
                    blnDummy, _
                    strLoadDriver, _
                    strBillOfLading, _
                    strTransportationName2, _
                    strComments, _
                    strTrailerNumber, _
                    dcmCost, _
                    intEquipmentID, _
                    strCustom1, _
                    strCustom2, _
                    strCustom3, _
                    strCustom4, _
                    strInvoiceException, _
                    "", _
                    "")
    End Function
    ''' <summary>
    ''' Full overload, and the one the two shorter overloads end up calling. It alone builds the
    ''' complete parameter set for spLoadInsert, including the custom fields, invoice exception, way
    ''' bill and mode identifier.
    ''' </summary>
    Public Shared Function Insert(ByVal intCarrierID As Integer, _
                                    ByVal strTransportationName1 As String, _
                                    ByVal intTransportationModeID As Integer, _
                                    ByVal intCustomerID As Integer, _
                                    ByVal blnDummy As Boolean, _
                                    ByVal strLoadDriver As String, _
                                    ByVal strBillOfLading As String, _
                                    ByVal strTransportationName2 As String, _
                                    ByVal strComments As String, _
                                    ByVal strTrailerNumber As String, _
                                    ByVal dcmCost As Decimal, _
                                    ByVal intEquipmentID As Integer, _
                                    ByVal strCustom1 As String, _
                                    ByVal strCustom2 As String, _
                                    ByVal strCustom3 As String, _
                                    ByVal strCustom4 As String, _
                                    ByVal strInvoiceException As String, _
                                    ByVal strWayBill As String, _
                                    ByVal strModeIdentifier As String) As Integer
        ' TransportationName1, TransportationModeID and Dummy are sent raw. Every other value goes
        ' through ToDBNull: the string fields up to Custom4 use the overload that takes "", and
        ' the last three use the one without an argument.
        Dim ht As New Hashtable
        With ht
            .Add("@TransportationName1", strTransportationName1)
            .Add("@TransportationModeID", intTransportationModeID)
            .Add("@Dummy", blnDummy)
            .Add("@CarrierID", intCarrierID.ToDBNull)
            .Add("@CustomerID", intCustomerID.ToDBNull)
            .Add("@BillOfLading", strBillOfLading.ToDBNull(""))
            .Add("@TransportationName2", strTransportationName2.ToDBNull(""))
            .Add("@Comments", strComments.ToDBNull(""))
            .Add("@LoadDriver", strLoadDriver.ToDBNull(""))
            .Add("@TrailerNumber", strTrailerNumber.ToDBNull(""))
            .Add("@Cost", dcmCost.ToDBNull)
            .Add("@EquipmentID", intEquipmentID.ToDBNull)
            .Add("@Custom1", strCustom1.ToDBNull(""))
            .Add("@Custom2", strCustom2.ToDBNull(""))
            .Add("@Custom3", strCustom3.ToDBNull(""))
            .Add("@Custom4", strCustom4.ToDBNull(""))
            .Add("@InvoiceException", strInvoiceException.ToDBNull)
            .Add("@WayBill", strWayBill.ToDBNull)
            .Add("@ModeIdentifier", strModeIdentifier.ToDBNull)
        End With

        ' RunSql's result is indexed by "@RETURN_VALUE", and that value is converted with CType to
        ' Integer. The caller receives whatever integer spLoadInsert returns.
        Return CType(SqlData.RunSql(APP_RALDERIA, _
                                    "spLoadInsert", _
                                    ht, _
                                    CommandType.StoredProcedure).Item("@RETURN_VALUE"), Integer)

    End Function
    ''' <summary>
    ''' Overload resolution picks this version for calls with three to twelve positional arguments.
    ''' It sends a smaller parameter set to the same spLoadInsert, with no custom fields, invoice
    ''' exception, way bill or mode identifier.
    ''' </summary>
    Public Shared Function Insert(ByVal intCarrierID As Integer, _
                                    ByVal strTransportationName1 As String, _
                                    ByVal intTransportationModeID As Integer, _
                                    Optional ByVal intCustomerID As Integer = 0, _
                                    Optional ByVal blnDummy As Boolean = False, _
                                    Optional ByVal strLoadDriver As String = "", _
                                    Optional ByVal strBillOfLading As String = "", _
                                    Optional ByVal strTransportationName2 As String = "", _
                                    Optional ByVal strComments As String = "", _
                                    Optional ByVal strTrailerNumber As String = "", _
                                    Optional ByVal dcmCost As Decimal = 0, _
                                    Optional ByVal intEquipmentID As Integer = 0) As Integer
        Dim ht As New Hashtable
        With ht
            ' Zero IDs are turned into DBNull explicitly with IIf here, whereas the full overload
            ' passes the carrier and customer IDs through ToDBNull.
            .Add("@CarrierID", IIf(intCarrierID = 0, DBNull.Value, intCarrierID))
            .Add("@CustomerID", IIf(intCustomerID = 0, DBNull.Value, intCustomerID))
            .Add("@TransportationName1", strTransportationName1)
            .Add("@TransportationModeID", intTransportationModeID)
            ' The blank test trims, but the value sent does not. "  AB " has a trimmed length of
            ' 2, so "  AB " is sent with its spaces. A Nothing string would throw on Trim.
            .Add("@BillOfLading", IIf(strBillOfLading.Trim.Length = 0, DBNull.Value, strBillOfLading))
            .Add("@Dummy", blnDummy)
            .Add("@TransportationName2", IIf(strTransportationName2.Trim.Length = 0, DBNull.Value, strTransportationName2))
            .Add("@Comments", IIf(strComments.Trim.Length = 0, DBNull.Value, strComments))
            .Add("@LoadDriver", IIf(strLoadDriver.Trim.Length = 0, DBNull.Value, strLoadDriver))
            .Add("@TrailerNumber", IIf(strTrailerNumber.Trim.Length = 0, DBNull.Value, strTrailerNumber))
            .Add("@Cost", dcmCost.ToDBNull)
            .Add("@EquipmentID", intEquipmentID.ToDBNull)
        End With

        ' Returns spLoadInsert's return value as an Integer, exactly as the full overload does.
        Return CType(SqlData.RunSql(APP_RALDERIA, _
                                    "spLoadInsert", _
                                    ht, _
                                    CommandType.StoredProcedure).Item("@RETURN_VALUE"), Integer)

    End Function
#End Region

#Region " Updates "

    ''' <summary>
    ''' Only the load ID and the dummy flag are required. Every optional argument left at 0 or blank
    ''' is sent as DBNull rather than omitted, so spLoadUpdateByLoadID always receives the full
    ''' parameter set.
    ''' </summary>
    Public Shared Function Update(ByVal intLoadID As Integer, _
                                    ByVal blnIsDummy As Boolean, _
                                    Optional ByVal intCarrierID As Integer = 0, _
                                    Optional ByVal strTransportationName1 As String = "", _
                                    Optional ByVal intTransportationModeID As Integer = 0, _
                                    Optional ByVal intCustomerID As Integer = 0, _
                                    Optional ByVal strBillOfLading As String = "", _
                                    Optional ByVal strTransportationName2 As String = "", _
                                    Optional ByVal strComments As String = "", _
                                    Optional ByVal strLoadDriver As String = "", _
                                    Optional ByVal strCustom1 As String = "", _
                                    Optional ByVal strCustom2 As String = "", _
                                    Optional ByVal strCustom3 As String = "", _
                                    Optional ByVal strCustom4 As String = "", _
                                    Optional ByVal strTrailerNumber As String = "", _
                                    Optional ByVal dcmCost As Decimal = 0, _
                                    Optional ByVal intEquipmentID As Integer = 0, _
                                    Optional ByVal strInvoiceException As String = "", _
                                    Optional ByVal strWayBill As String = "", _
                                    Optional ByVal strModeIdentifier As String = "") As Integer
        Dim ht As New Hashtable
        With ht
            .Add("@LoadID", intLoadID)
            ' The flag goes under the key @IsDummy here, while the insert overloads use @Dummy, so
            ' keep each key matched to its own procedure.
            .Add("@IsDummy", blnIsDummy)
            .Add("@CarrierID", IIf(intCarrierID = 0, DBNull.Value, intCarrierID))
            ' Blank checks trim, but non-blank strings are sent untrimmed. For example,
            ' strComments = " ok " is sent as " ok ", and "   " becomes DBNull.
            .Add("@TransportationName1", IIf(strTransportationName1.Trim.Length = 0, DBNull.Value, strTransportationName1))
            .Add("@TransportationModeID", IIf(intTransportationModeID = 0, DBNull.Value, intTransportationModeID))
            .Add("@CustomerID", IIf(intCustomerID = 0, DBNull.Value, intCustomerID))
            .Add("@BillOfLading", IIf(strBillOfLading.Trim.Length = 0, DBNull.Value, strBillOfLading))
            .Add("@TransportationName2", IIf(strTransportationName2.Trim.Length = 0, DBNull.Value, strTransportationName2))
            .Add("@Comments", IIf(strComments.Trim.Length = 0, DBNull.Value, strComments))
            .Add("@LoadDriver", IIf(strLoadDriver.Trim.Length = 0, DBNull.Value, strLoadDriver))
            .Add("@Custom1", IIf(strCustom1.Trim.Length = 0, DBNull.Value, strCustom1))
            .Add("@Custom2", IIf(strCustom2.Trim.Length = 0, DBNull.Value, strCustom2))
            .Add("@Custom3", IIf(strCustom3.Trim.Length = 0, DBNull.Value, strCustom3))
            .Add("@Custom4", IIf(strCustom4.Trim.Length = 0, DBNull.Value, strCustom4))
            .Add("@TrailerNumber", IIf(strTrailerNumber.Trim.Length = 0, DBNull.Value, strTrailerNumber))
            ' The last five values go through ToDBNull instead of the explicit IIf tests used
            ' above.
            .Add("@Cost", dcmCost.ToDBNull())
            .Add("@EquipmentID", intEquipmentID.ToDBNull())
            .Add("@InvoiceException", strInvoiceException.ToDBNull())
            .Add("@WayBill", strWayBill.ToDBNull())
            .Add("@ModeIdentifier", strModeIdentifier.ToDBNull())

        End With

        ' Returns the update procedure's @RETURN_VALUE as an Integer.
        Return CType(SqlData.RunSql(APP_RALDERIA, _
                                    "spLoadUpdateByLoadID", _
                                    ht, _
                                    CommandType.StoredProcedure).Item("@RETURN_VALUE"), Integer)



    End Function

#End Region

#Region " Get Load By Customer Location ID "
    ''' <summary>
    ''' Both IDs are sent unchanged, including 0, and the result is always a DataSet.
    ''' </summary>
    Public Shared Function GetLoadByCustomerLocationID(ByVal intCustomerID As Integer, ByVal intLocationID As Integer) As DataSet
        Dim ht As New Hashtable

        With ht
            .Add("@CustomerID", intCustomerID)
            .Add("@LocationID", intLocationID)
        End With

        Return SqlData.GetDataSet(APP_RALDERIA, _
                                  "spGetLoadByCustomerLocationID", _
                                  ht, _
                                  CommandType.StoredProcedure)

    End Function
#End Region

    ''' <summary>
    ''' The VIN is sent exactly as given, with no trimming or blank check.
    ''' </summary>
    Public Shared Function FetchLoadHistory(ByVal strVIN As String) As DataSet
        Dim ht As New Hashtable
        With ht
            .Add("@VIN", strVIN)
        End With
        Dim ds As DataSet
        ds = SqlData.GetDataSet(APP_RALDERIA, _
                                "spLoadHistory", _
                                ht, _
                                CommandType.StoredProcedure)
        Return ds
    End Function

    Public Shared Function Delete(ByVal intLoadID As Integer) As Integer
        Dim ht As New Hashtable

        With ht
            .Add("@LoadID", intLoadID)
        End With

        Return CType(SqlData.RunSql(APP_RALDERIA, _
                                      "spLoadDelete", _
                                      ht, _
                                      CommandType.StoredProcedure).Item("@RETURN_VALUE"), Integer)

    End Function

End Class
