' Wraps stored procedures that record and query where a vehicle is. They insert, update and close
' location rows, arrive and depart vehicles, and read current location, inventory and outgate
' status. Each method hands SqlData a procedure name, the shared APP_RALDERIA key and a Hashtable
' of named parameters (Nothing for FetchAllCurrentInventory). It then returns either the
' "@RETURN_VALUE" entry of RunSql's result or whatever GetData, GetDataSet or GetDataReader
' return. Many numeric and text arguments use zero or empty as a sentinel and are turned into
' DBNull.Value, so the procedure receives NULL rather than 0 or "". The methods keep no state
' between calls; ArriveVehicle alone makes a call outside SqlData, to VehicleWorkOrderItem, before
' running its procedure.
Imports Melsabex.Data
Imports System.Data.SqlClient

Public Class VehicleLocation

  ''' <summary>
  ''' Passed as the first argument of every SqlData call in this class; being a Protected Const, a
  ''' subclass sees the same value.
  ''' </summary>
  Protected Const APP_RALDERIA As String = "RALDERIA"


    ''' <summary>
    ''' inserts a VehicleLocation
    ''' </summary>
    Public Shared Function Insert( _
                  ByVal intVehicleID As Integer, _
                  ByVal intVehicleEventID As Integer, _
                  ByVal intLocationID As Integer, _
                  Optional ByVal strBeginDate As String = "", _
                  Optional ByVal intParkZoneID As Integer = 0, _
                  Optional ByVal strBayLocation As String = "", _
                  Optional ByVal strComment As String = "", _
                  Optional ByVal strEndDate As String = "", _
                  Optional ByVal intBeginLoadID As Integer = 0, _
                  Optional ByVal intEndLoadID As Integer = 0 _
                  ) As Integer

        Dim ht As Hashtable

        ht = New Hashtable

        ' Add the parameters to the Hashtable
        With ht
            ' The three required IDs are sent as given, so 0 reaches the procedure as 0; only the
            ' optional arguments below are mapped to NULL.
            .Add("@VehicleID", intVehicleID)
            .Add("@VehicleEventID", intVehicleEventID)
            .Add("@LocationID", intLocationID)

            ' IIf evaluates both branches and returns Object, so the Hashtable holds either
            ' DBNull.Value or the boxed value. String.IsNullOrEmpty treats Nothing and "" as
            ' missing, but a blank such as "   " is sent as text, unlike ArriveVehicle, which
            ' trims first.
            .Add("@ParkZoneID", IIf(intParkZoneID = 0, DBNull.Value, intParkZoneID))
            .Add("@BayLocation", IIf(String.IsNullOrEmpty(strBayLocation), DBNull.Value, strBayLocation))
            .Add("@Comment", IIf(String.IsNullOrEmpty(strComment), DBNull.Value, strComment))
            ' Dates travel as strings and this method does no parsing, so a malformed date
            ' surfaces only once SqlData or the procedure handles it.
            .Add("@BeginDate", IIf(String.IsNullOrEmpty(strBeginDate), DBNull.Value, strBeginDate))
            .Add("@EndDate", IIf(String.IsNullOrEmpty(strEndDate), DBNull.Value, strEndDate))
            .Add("@BeginLoadID", IIf(intBeginLoadID = 0, DBNull.Value, intBeginLoadID))
            .Add("@EndLoadID", IIf(intEndLoadID = 0, DBNull.Value, intEndLoadID))
        End With

        ' RunSql's result is indexed by "@RETURN_VALUE" and the Object it yields is converted
        ' implicitly to the Integer return type; a value that cannot be converted throws
        ' InvalidCastException.
        Return SqlData.RunSql(APP_RALDERIA, _
         "spVehicleLocationInsert", ht, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function


    ''' <summary>
    ''' Updates a VehicleLocation
    ''' </summary>
    ''' <param name="intVehicleID"></param>
    Public Shared Function Update(
               ByVal intVehicleID As Integer, _
               ByVal intBeginLoadID As Integer, _
               Optional ByVal intLocationID As Integer = 0, _
               Optional ByVal strBeginDate As String = "", _
               Optional ByVal strEndDate As String = "" _
               ) As Integer


        Dim ht As Hashtable

        ht = New Hashtable


        ' Add the parameters to the Hashtable
        With ht
            .Add("@VehicleID", intVehicleID)
            ' Unlike Insert, BeginLoadID is required here and sent unchanged, so 0 goes as 0
            ' rather than NULL.
            .Add("@BeginLoadID", intBeginLoadID)
            ' A LocationID of 0 means not given and is sent as NULL; what the procedure does with
            ' NULL is decided there.
            .Add("@LocationID", _
           IIf(intLocationID = 0, DBNull.Value, intLocationID))


            .Add("@BeginDate", _
             IIf(String.IsNullOrEmpty(strBeginDate), _
                DBNull.Value, strBeginDate))
            .Add("@EndDate", _
              IIf(String.IsNullOrEmpty(strEndDate), _
                DBNull.Value, strEndDate))
        End With

        Return SqlData.RunSql(APP_RALDERIA, _
         "spVehicleLocationUpdate", ht, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

  ''' <summary>
  ''' Records a vehicle's arrival at a location through spArriveVehicle and returns the procedure's
  ''' return value, held in intEvent.
  ''' </summary>
  Public Shared Function ArriveVehicle( _
    ByVal intVehicleID As Integer, _
    ByVal intLocationID As Integer, _
    ByVal strWorkDate As String, _
    ByVal intParkZoneID As Integer, _
    ByVal strBayLocation As String, _
    ByVal strComment As String, _
    ByVal strEndDate As String, _
    ByVal intLoadID As Integer, _
    ByVal intEventSourceRecordID As Integer, _
    ByVal intEventSourceID As Integer, _
    ByVal strEventDate As String, _
    ByVal strEDIDateSent As String, _
    ByVal intManufacturerID As Integer, _
    ByVal intUserID As Integer, _
    Optional ByVal blnApplyHolds As Boolean = False, _
    Optional ByVal strOperator As String = "", _
    Optional ByVal strDriver As String = "") As Integer


    Dim ht As Hashtable

    Dim intEvent As Integer

    ' Default work order items for the location are inserted by a separate call just below, which
    ' runs first and apart from the spArriveVehicle call.
    ht = New Hashtable

    ' Fetch and assign default workorder items
    ' for this location, if they exist
    VehicleWorkOrderItem.InsertDefaultOptions(intVehicleID, intLocationID)

    ' Add the parameters to the Hashtable
    With ht
      .Add("@VehicleID", intVehicleID)
      .Add("@UserID", intUserID)
      .Add("@LocationID", intLocationID)
      .Add("@ParkZoneID", IIf(intParkZoneID = 0, DBNull.Value, intParkZoneID))
      ' Trim.Length = 0 also sends blanks such as "   " as NULL, but a Nothing argument throws
      ' NullReferenceException because Trim is called on it; the same holds for strComment.
      .Add("@BayLocation", IIf(strBayLocation.Trim.Length = 0, DBNull.Value, strBayLocation))
      .Add("@Comment", IIf(strComment.Trim.Length = 0, DBNull.Value, strComment))
      ' One load ID fills both EndLoadID and BeginLoadID: intLoadID = 57 sends 57 to both, while 0
      ' sends NULL to both.
      .Add("@EndLoadID", IIf(intLoadID = 0, DBNull.Value, intLoadID))
      .Add("@BeginLoadID", IIf(intLoadID = 0, DBNull.Value, intLoadID))
      .Add("@EventSourceRecordID", intEventSourceRecordID)
      .Add("@EventSourceID", intEventSourceID)
      ' These compare with "" directly; VB's = treats Nothing as equal to "", so both become NULL,
      ' while blanks such as "  " are sent as text.
      .Add("@EventDate", IIf(strEventDate = "", DBNull.Value, strEventDate))
      .Add("@WorkDate", IIf(strWorkDate = "", DBNull.Value, strWorkDate))
      .Add("@EDIDateSent", IIf(strEDIDateSent = "", DBNull.Value, strEDIDateSent))
      .Add("@ManufacturerID", intManufacturerID)
      ' BeginDate and EndDate are both taken from strEventDate, so they carry the same value, and
      ' it is NULL for both when the event date is "".
      .Add("@BeginDate", IIf(strEventDate = "", DBNull.Value, strEventDate))
      .Add("@EndDate", IIf(strEventDate = "", DBNull.Value, strEventDate))
      ' ApplyHolds defaults to False; Operator and Driver are sent as given, so their default ""
      ' reaches the procedure as an empty string, not NULL.
      .Add("@ApplyHolds", blnApplyHolds)
      .Add("@Operator", strOperator)
      .Add("@Driver", strDriver)

    End With

    intEvent = SqlData.RunSql(APP_RALDERIA, _
     "spArriveVehicle", ht, CommandType.StoredProcedure)("@RETURN_VALUE")


    Return intEvent

  End Function

  ''' <summary>
  ''' Records a departure through spDepartVehicle; both hold flags default to True, so a caller
  ''' passing neither sends SkipOnHoldCheck and RaiseErrorIfOnHold as True.
  ''' </summary>
  Public Shared Function DepartVehicle(ByVal intVehicleID As Integer, _
                            ByVal intUserID As Integer, _
                            ByVal intLocationID As Integer, _
                            ByVal strWorkDate As String, _
                            ByVal intLoadID As Integer, _
                            ByVal intEventSourceID As Integer, _
                            ByVal intEventSourceRecordID As Integer, _
                            ByVal strEventDate As String, _
                            ByVal strShift As String, _
                            ByVal strOperator As String, _
                            ByVal strDriver As String, _
                            ByVal strComment As String, _
                            ByVal strEDIDateSent As String, _
                            Optional ByVal blnSkipOnholdcheck As Boolean = True,
                            Optional ByVal blnRaiseErrorIfOnHold As Boolean = True) As Integer

    Dim ht As Hashtable


    ht = New Hashtable

    ' Add the parameters to the Hashtable
    With ht
      .Add("@VehicleID", intVehicleID)
      .Add("@UserID", intUserID)
      .Add("@LocationID", intLocationID)
      .Add("@WorkDate", IIf(strWorkDate = "", DBNull.Value, strWorkDate))
      ' LoadID is sent as given, so 0 reaches the procedure as 0, unlike the load IDs in
      ' ArriveVehicle, which become NULL.
      .Add("@LoadID", intLoadID)
      .Add("@EventSourceID", intEventSourceID)
      .Add("@EventSourceRecordID", intEventSourceRecordID)
      .Add("@EventDate", IIf(strEventDate = "", DBNull.Value, strEventDate))
      ' Val reads the leading numeric part of the text and returns a Double: "2" gives 2, "2B"
      ' gives 2, and "" or "B" gives 0, so a missing shift arrives as 0, never as NULL or an
      ' error.
      .Add("@Shift", Val(strShift))
      .Add("@Operator", strOperator)
      .Add("@Driver", strDriver)
      ' A Nothing comment throws NullReferenceException at Trim; a blank one becomes NULL.
      .Add("@Comment", IIf(strComment.Trim.Length = 0, DBNull.Value, strComment))
      .Add("@EDIDateSent", IIf(strEDIDateSent = "", DBNull.Value, strEDIDateSent))
      .Add("@RaiseErrorIfOnHold", blnRaiseErrorIfOnHold)
      .Add("@SkipOnHoldCheck", blnSkipOnholdcheck)
    End With

    Return SqlData.RunSql(APP_RALDERIA, _
     "spDepartVehicle", ht, CommandType.StoredProcedure)("@RETURN_VALUE")


  End Function

  ''' <summary>
  ''' Creates a location row from vehicle inventory data; as a Sub it discards whatever RunSql
  ''' returns. All four values are sent unchanged with no NULL mapping, and the begin date is a
  ''' DateTime rather than text.
  ''' </summary>
  Public Shared Sub InsertByVehicleInventory(ByVal intVehicleInventoryID As Integer, ByVal intVehicleEventID As Integer, ByVal strComment As String, ByVal dtBeginDate As DateTime)


    Dim ht As Hashtable

    ht = New Hashtable

    ' Add the parameters to the Hashtable
    With ht
      .Add("@VehicleInventoryID", intVehicleInventoryID)
      .Add("@VehicleEventID", intVehicleEventID)
      .Add("@Comment", strComment)
      .Add("@BeginDate", dtBeginDate)
    End With

    SqlData.RunSql(APP_RALDERIA, _
     "spVehicleLocationInsertByVehicleInventoryInfo", ht, CommandType.StoredProcedure)


  End Sub



  ''' <summary>
  ''' Fetches vehicle locations, optionally by vehicle ID or VIN.
  ''' </summary>
  ''' <param name="intVehicleID">Vehicle ID, optional</param>
  Public Shared Function Fetch(Optional ByVal intVehicleID As Integer = 0, Optional ByVal strWholeVIN As String = "") As DataSet

    Dim ht As Hashtable

    ht = New Hashtable

    ' Both filters are optional: 0 and blank become NULL, so Fetch() sends two NULLs and the
    ' procedure decides what that returns. strWholeVIN must not be Nothing, because Trim is called
    ' on it.
    ht.Add("@VehicleID", IIf(intVehicleID = 0, DBNull.Value, intVehicleID))
    ht.Add("@WholeVIN", IIf(strWholeVIN.Trim.Length = 0, DBNull.Value, strWholeVIN))

    ' ResultSetType.DataSet asks GetData for a DataSet, which the declared return type relies on.
    Return SqlData.GetData(APP_RALDERIA, _
     "spVehicleLocationFetch", ht, ResultSetType.DataSet, CommandType.StoredProcedure, "")

  End Function


  ''' <summary>
  ''' Overloaded with the two-argument form below; this one adds the vehicle event to the lookup and
  ''' calls a different procedure. The ID comes back as the procedure's return value, not as a
  ''' result set.
  ''' </summary>
  Public Shared Function FetchID(
      ByVal intVehicleID As Integer,
      ByVal intVehicleEventID As Integer,
      ByVal intLocationID As Integer) As Integer
    Dim ht As Hashtable
    Dim objResult As Hashtable

    ht = New Hashtable
    ht.Add("@VehicleID", intVehicleID)
    ht.Add("@VehicleEventID", intVehicleEventID)
    ht.Add("@LocationID", intLocationID)

    objResult = SqlData.RunSql(APP_RALDERIA,
                         "spVehicleLocationFetchIDByVehicleIDVehicleEventIDLocationID", ht,
                           CommandType.StoredProcedure)

    Return objResult("@RETURN_VALUE")

  End Function

  ''' <summary>
  ''' Looks up by vehicle and location only, through spVehicleLocationFetchIDByVehicleIDLocationID.
  ''' </summary>
  Public Shared Function FetchID(
      ByVal intVehicleID As Integer,
      ByVal intLocationID As Integer) As Integer
    Dim ht As Hashtable
    Dim objResult As Hashtable

    ht = New Hashtable
    ht.Add("@VehicleID", intVehicleID)
    ht.Add("@LocationID", intLocationID)

    objResult = SqlData.RunSql(APP_RALDERIA,
                         "spVehicleLocationFetchIDByVehicleIDLocationID", ht,
                           CommandType.StoredProcedure)

    Return objResult("@RETURN_VALUE")

  End Function

  ''' <summary>
  ''' Returns an open SqlDataReader, so the caller must read and close it; the inventory date is
  ''' sent as a Date value.
  ''' </summary>
  Public Shared Function LocationsWithInventory(ByVal dtInventoryDate As Date) As SqlDataReader

    Dim ht As Hashtable

    ht = New Hashtable

    ht.Add("@InventoryDate", dtInventoryDate)

    Return SqlData.GetDataReader(APP_RALDERIA, _
     "spLocationsWithInventory", ht, CommandType.StoredProcedure)

  End Function

  Public Shared Function GetCurrentInventory(ByVal intLocationID As Integer) As DataSet


    Dim ht As Hashtable

    ht = New Hashtable

    ht.Add("@LocationID", intLocationID)


    ' Calls GetDataSet directly instead of GetData with a result type, so the result is always
    ' requested as a DataSet.
    Return SqlData.GetDataSet(APP_RALDERIA, "spVehicleLocationGetCurrentInventory", ht, CommandType.StoredProcedure, "")

  End Function

  Public Shared Function GetCurrentLocation( _
     ByVal strWholeVIN As String, _
     Optional ByVal ResultSetType As ResultSetType = ResultSetType.DataSet _
    ) As Object


    Dim ht As Hashtable

    ht = New Hashtable

    ht.Add("@WholeVIN", strWholeVIN)
    ht.Add("@ReturnLocationIDOnly", 0)


    ' The declared type is Object because the actual type follows ResultSetType, so the caller
    ' casts to the matching type, such as DataSet for the default.
    Return SqlData.GetData(APP_RALDERIA, _
     "spVehicleLocationSelectCurrentByWholeVIN", ht, _
      ResultSetType, CommandType.StoredProcedure, "")


  End Function


  ''' <summary>
  ''' Same pairing as the VIN overload, using spVehicleLocationFetchCurrentByVehicleID together with
  ''' GetCurrentLocationID(Integer).
  ''' </summary>
  Public Shared Function GetCurrentLocation( _
     ByVal intVehicleID As Integer, _
     Optional ByVal ResultSetType As ResultSetType = ResultSetType.DataSet _
    ) As Object

    Dim ht As Hashtable

    ht = New Hashtable


    ht.Add("@VehicleID", intVehicleID)
    ht.Add("@ReturnLocationIDOnly", 0)


    Return SqlData.GetData(APP_RALDERIA, _
     "spVehicleLocationFetchCurrentByVehicleID", ht, _
      ResultSetType, CommandType.StoredProcedure, "")


  End Function


  Public Shared Function GetCurrentLocationID(ByVal strWholeVIN As String) As Integer

    Dim ht As Hashtable
    Dim objResult As Hashtable


    ht = New Hashtable


    ht.Add("@WholeVIN", strWholeVIN)
    ' Sending 1 asks the procedure for the location ID alone; RunSql is used so the answer is read
    ' from @RETURN_VALUE instead of a result set.
    ht.Add("@ReturnLocationIDOnly", 1)

    objResult = SqlData.RunSql(APP_RALDERIA,
     "spVehicleLocationSelectCurrentByWholeVIN", ht,
    CommandType.StoredProcedure)

    Return objResult("@RETURN_VALUE")


  End Function


  Public Shared Function GetCurrentLocationID(ByVal intVehicleID As Integer) As Integer

    Dim ht As Hashtable
    Dim objResult As Hashtable


    ht = New Hashtable


    ht.Add("@VehicleID", intVehicleID)
    ' Same flag as the VIN overload, sent to the by-vehicle-ID procedure used by
    ' GetCurrentLocation(Integer).
    ht.Add("@ReturnLocationIDOnly", 1)

    objResult = SqlData.RunSql(APP_RALDERIA, _
     "spVehicleLocationFetchCurrentByVehicleID", ht, _
    CommandType.StoredProcedure)

    Return objResult("@RETURN_VALUE")


  End Function

  Public Shared Function VehicleOutgatedFromLocation(ByVal intVehicleID As Integer, ByVal intLocationID As Integer) As Boolean

    Dim ht As Hashtable
    Dim intReturn As Integer


    ht = New Hashtable

    With ht
      .Add("@VehicleID", intVehicleID)
      .Add("@LocationID", intLocationID)
    End With

    intReturn = SqlData.RunSql(APP_RALDERIA, _
     "spVehicleLocationFetchVehicleOutgatedFromLocation", ht, CommandType.StoredProcedure)("@RETURN_VALUE")

    ' CBool maps 0 to False and any other value to True, so a return of 1 or -1 both give True.
    Return CBool(intReturn)

  End Function

  Public Shared Function VehicleOutgatedFromLocationAfterEventDate(ByVal intVehicleID As Integer, ByVal intLocationID As Integer, ByVal dtmEventDate As Date) As Boolean

    Dim ht As Hashtable
    Dim intReturn As Integer


    ht = New Hashtable

    With ht
      .Add("@VehicleID", intVehicleID)
      .Add("@LocationID", intLocationID)
      .Add("@EventDate", dtmEventDate)
    End With

    intReturn = SqlData.RunSql(APP_RALDERIA, _
     "spVehicleLocationFetchVehicleOutgatedFromLocationAfterEventDate", ht, CommandType.StoredProcedure)("@RETURN_VALUE")

    Return CBool(intReturn)

  End Function

  Public Shared Function FetchAllCurrentInventory(
         Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader _
        ) As Object

    ' Takes no filter, so Nothing is passed in place of a parameter Hashtable; the default result
    ' type is SqlDataReader, unlike GetCurrentLocation, which defaults to DataSet.
    Return SqlData.GetData(APP_RALDERIA, _
     "spVehicleLocationFetchAllCurrentInventory", Nothing, _
      ResultSetType, CommandType.StoredProcedure, "")

  End Function

  Public Shared Function FetchCurrentInventoryByVehicle(
         ByVal strVIN As String, _
         Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader _
        ) As Object

    Dim ht As Hashtable

    ht = New Hashtable
    With ht
      ' The VIN is sent unchanged; no blank-to-NULL mapping is applied here.
      .Add("@VIN", strVIN)
    End With


    Return SqlData.GetData(APP_RALDERIA, _
     "spVehicleLocationFetchCurrentInventoryByVehicle", ht, _
      ResultSetType, CommandType.StoredProcedure, "")

  End Function

  Public Shared Function LocationswithStagedVehiclesNeedingLoadAdvice(ByVal strRegions As String) As SqlDataReader

    Dim ht As Hashtable

    ht = New Hashtable

    With ht
      ' strRegions goes as one string; any splitting of it is left to
      ' spLocationsWithStagedInventory.
      .Add("@Regions", strRegions)
    End With

    Return SqlData.GetDataReader(APP_RALDERIA, _
     "spLocationsWithStagedInventory", ht, CommandType.StoredProcedure)

  End Function

  Public Shared Function GetCurrentLocationIDByVehicleID(ByVal intVehicleID As Integer) As Integer


    Dim ht As Hashtable


    ht = New Hashtable
    ht.Add("@VehicleID", intVehicleID)

    Dim objResult As Hashtable

    objResult = SqlData.RunSql(APP_RALDERIA,
    "spVehicleLocationSelectCurrentByVehicleID", ht, CommandType.StoredProcedure)

    Return objResult("@RETURN_VALUE")

  End Function

    ''' <summary>
    ''' Sends the vehicle, location and a DateTime end date to spVehicleLocationClose and returns
    ''' its return value converted to Integer.
    ''' </summary>
    Public Shared Function VehicleLocationClose(ByVal intVehicleID As Integer, ByVal intLocationID As Integer, ByVal dtmEndDate As DateTime) As Integer


    Dim ht As Hashtable


    ht = New Hashtable
    ht.Add("@VehicleID", intVehicleID)
    ht.Add("@LocationID", intLocationID)
    ht.Add("@EndDate", dtmEndDate)

    Dim objResult As Hashtable

    objResult = SqlData.RunSql(APP_RALDERIA,
    "spVehicleLocationClose", ht, CommandType.StoredProcedure)

    Return objResult("@RETURN_VALUE")

  End Function

    Public Shared Function VechicleLocationFetchLocationAtEventDate(ByVal intVechicleID As Integer, ByVal dtmEventDate As Date) As Integer


        Dim ht As Hashtable


        ht = New Hashtable


        With ht
            .Add("@VehicleID", intVechicleID)
            .Add("@EventDate", dtmEventDate)
        End With

        ' The schema-qualified, bracketed name goes to RunSql as the command text, so the brackets
        ' are part of the name SQL Server parses.
        Return SqlData.RunSql(APP_RALDERIA,
       "[dbo].[spVehicleLocationFetchLocationAtEventDate]", ht, CommandType.StoredProcedure)("@RETURN_VALUE")


    End Function

    ''' <summary>
    ''' Filters inventory by three IDs sent unchanged, so 0 is passed as 0; the result type defaults
    ''' to SqlDataReader and the returned Object must be cast to match.
    ''' </summary>
    Public Shared Function CurrentInventoryByLocationCustomerAndManufacturer(
        ByVal locationID As Integer,
        ByVal customerID As Integer,
        ByVal manufacturerID As Integer,
        Optional ByVal resultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim ht As New Hashtable

        With ht
            .Add("@locationID", locationID)
            .Add("@customerID", customerID)
            .Add("@manufacturerID", manufacturerID)
        End With

        Return SqlData.GetData(APP_RALDERIA,
                               "[dbo].[spCurrentInventoryByLocationCustomerAndManufacturer]", ht,
                               resultSetType, CommandType.StoredProcedure, "")


    End Function

End Class
