' Thin wrappers over the ParkZoneRowBay stored procedures: each Shared method packs its arguments
' into a Hashtable keyed by SQL parameter name and passes it to SqlData, together with the
' APP_RALDERIA constant. Writes (insert, both updates, both empty calls, delete and the prebay
' sync) go through SqlData.RunSql and return the entry found under @RETURN_VALUE, converted to
' Integer. Reads go through SqlData.GetData and return an Object whose type follows the
' ResultSetType argument, which is SqlDataReader by default. The class keeps no state beyond one
' constant, so its calls need no particular order.
Imports Microsoft.VisualBasic
Imports Melsabex.Data
Imports Melsabex.Library

Public Class ParkZoneRowBay
    ''' <summary>
    ''' Passed as the first argument of every SqlData call in this class, so changing it affects all
    ''' of them at once; Plant declares its own constant with the same text.
    ''' </summary>
    Protected Const APP_RALDERIA As String = "RALDERIA"

    ''' <summary>
    ''' Builds the parameter set for spParkZoneRowBayInsert and returns that procedure's return
    ''' value, whose meaning is set by the procedure. Optional columns are handled three different
    ''' ways: the vehicle location is left out when 0, the lot group name becomes DBNull when blank,
    ''' and the status is always sent.
    ''' </summary>
    Public Shared Function Insert(ByVal intParkZoneRowID As Integer, _
                                  ByVal strBay As String, _
                                  ByVal intVehicleLocationID As Integer, _
                                  ByVal intOrder As Integer, _
                                  ByVal blnActive As Boolean, _
                                  ByVal blnBlocked As Boolean, _
                                  ByVal strLotGroupName As String, _
                                  ByVal intParkZoneRowBayStatusID As Integer) As Integer
        ' Each key is added once; Hashtable.Add throws ArgumentException on a repeated key, so no
        ' parameter can be sent twice.
        Dim ht As Hashtable = New Hashtable
        With ht
            .Add("@ParkZoneRowID", intParkZoneRowID)
            .Add("@Bay", strBay)
            ' Comparing an Integer with Nothing compares it with 0, so a location ID of 0 leaves
            ' @VehicleLocationID out of the call entirely rather than sending 0 or DBNull; e.g. 0
            ' gives no parameter, 57 gives @VehicleLocationID = 57.
            If intVehicleLocationID <> Nothing Then
                .Add("@VehicleLocationID", intVehicleLocationID)
            End If
            .Add("@Order", intOrder)
            .Add("@Active", blnActive)
            .Add("@Blocked", blnBlocked)
            ' A Nothing, empty or all-space name becomes DBNull; any other name is sent untrimmed,
            ' so " B1 " goes as " B1 " while "   " goes as DBNull. AndAlso keeps Trim from running
            ' on Nothing, and IIf evaluates both result branches, neither of which touches the
            ' string.
            .Add("@LotGroupName", IIf(Not IsNothing(strLotGroupName) AndAlso strLotGroupName.Trim.Length > 0, strLotGroupName, DBNull.Value))
            ' An Integer passed to IsNothing is boxed and is never Nothing, so this test is always
            ' true and @ParkZoneRowBayStatusID is sent even when it is 0, unlike the vehicle
            ' location above.
            If Not IsNothing(intParkZoneRowBayStatusID) OrElse intParkZoneRowBayStatusID <> Nothing Then
                .Add("@ParkZoneRowBayStatusID", intParkZoneRowBayStatusID)
            End If
        End With

        ' Only the @RETURN_VALUE entry of the Hashtable that RunSql returns is read; the Object
        ' found there is converted to Integer implicitly on return.
        Dim htReturn As Hashtable = SqlData.RunSql(APP_RALDERIA, "spParkZoneRowBayInsert", ht, CommandType.StoredProcedure)
        Return htReturn("@RETURN_VALUE")

    End Function
 
    ''' <summary>
    ''' Same parameter rules as Insert, with the bay's own ID added first; a vehicle location of 0
    ''' is again left out and the status is always sent.
    ''' </summary>
    Public Shared Function Update(ByVal intParkZoneRowBayID As Integer, _
                                     ByVal intParkZoneRowID As Integer, _
                                      ByVal strBay As String, _
                                      ByVal intVehicleLocationID As Integer, _
                                      ByVal intOrder As Integer, _
                                      ByVal blnActive As Boolean, _
                                      ByVal blnBlocked As Boolean, _
                                      ByVal strLotGroupName As String, _
                                      ByVal intParkZoneRowBayStatusID As Integer) As Integer
        Dim ht As Hashtable = New Hashtable
        With ht
            .Add("@ParkZoneRowBayID", intParkZoneRowBayID)
            .Add("@ParkZoneRowID", intParkZoneRowID)
            .Add("@Bay", strBay)
            If intVehicleLocationID <> Nothing Then
                .Add("@VehicleLocationID", intVehicleLocationID)
            End If
            .Add("@Order", intOrder)
            .Add("@Active", blnActive)
            .Add("@Blocked", blnBlocked)
            .Add("@LotGroupName", IIf(Not IsNothing(strLotGroupName) AndAlso strLotGroupName.Trim.Length > 0, strLotGroupName, DBNull.Value))
            If Not IsNothing(intParkZoneRowBayStatusID) OrElse intParkZoneRowBayStatusID <> Nothing Then
                .Add("@ParkZoneRowBayStatusID", intParkZoneRowBayStatusID)
            End If
        End With

        Dim htReturn As Hashtable = SqlData.RunSql(APP_RALDERIA, "spParkZoneRowBayUpdate", ht, CommandType.StoredProcedure)
        Return htReturn("@RETURN_VALUE")

    End Function
    ''' <summary>
    ''' Narrower overload that sends only the bay ID, vehicle location and status, and calls a
    ''' different procedure. Unlike the full Update, it sends a vehicle location of 0 as DBNull
    ''' instead of leaving it out, so the procedure always receives the parameter.
    ''' </summary>
    Public Shared Function Update(ByVal intParkZoneRowBayID As Integer, _
                                 ByVal intVehicleLocationID As Integer, _
                                 ByVal intParkZoneRowBayStatusID As Integer) As Integer

        Dim ht As Hashtable = New Hashtable
        With ht
            .Add("@ParkZoneRowBayID", intParkZoneRowBayID)
            .Add("@VehicleLocationID", _
                 IIf(IsNothing(intVehicleLocationID) OrElse intVehicleLocationID = Nothing, DBNull.Value, intVehicleLocationID))
            ' The status goes as given, 0 included, with no null mapping.
            .Add("@ParkZoneRowBayStatusID", intParkZoneRowBayStatusID)
        End With

        Dim htReturn As Hashtable = SqlData.RunSql(APP_RALDERIA, _
                                           "spParkZoneRowBayUpdateStatusAndVehicleLocationID", _
                                           ht, _
                                           CommandType.StoredProcedure)
        Return htReturn("@RETURN_VALUE")

    End Function

    ''' <summary>
    ''' Keyed by vehicle location rather than by bay ID, as the counterpart of Empty below. The ID
    ''' is sent as given, 0 included, and the procedure's return value is passed back.
    ''' </summary>
    Public Shared Function EmptyByVehicleLocationID(ByVal intVehicleLocationID As Integer) As Integer

        Dim ht As Hashtable = New Hashtable
        With ht
            .Add("@VehicleLocationID", intVehicleLocationID)
        End With

        Dim htReturn As Hashtable = SqlData.RunSql(APP_RALDERIA, _
                                           "spParkZoneRowBayUpdateStatusAndVehicleLocationIDToEmptyByVehicleLocationID", _
                                           ht, _
                                           CommandType.StoredProcedure)
        Return htReturn("@RETURN_VALUE")

    End Function

    ''' <summary>
    ''' Counterpart of EmptyByVehicleLocationID, keyed by the bay's own ID; this one parameter is
    ''' all the procedure receives.
    ''' </summary>
    Public Shared Function Empty(ByVal intParkZoneRowBayID As Integer) As Integer

        Dim ht As Hashtable = New Hashtable
        With ht
            .Add("@ParkZoneRowBayID", intParkZoneRowBayID)
        End With

        Dim htReturn As Hashtable = SqlData.RunSql(APP_RALDERIA, _
                                           "spParkZoneRowBayUpdateStatusAndVehicleLocationIDToEmpty", _
                                           ht, _
                                           CommandType.StoredProcedure)
        Return htReturn("@RETURN_VALUE")

    End Function

    ''' <summary>
    ''' The ID is not checked here, so 0 or an unknown ID reaches spParkZoneRowBayDelete unchanged,
    ''' and its return value is passed back.
    ''' </summary>
    Public Shared Function Delete(ByVal intParkZoneRowBayID As Integer) As Integer
        Dim ht As Hashtable = New Hashtable
        With ht
            .Add("@ParkZoneRowBayID", intParkZoneRowBayID)
        End With

        Dim htReturn As Hashtable = SqlData.RunSql(APP_RALDERIA, "spParkZoneRowBayDelete", ht, CommandType.StoredProcedure)
        Return htReturn("@RETURN_VALUE")

    End Function

    ''' <summary>
    ''' Sends a vehicle's location, event and event-source details, plus the bay location text, to
    ''' spPrebaySyncParkZoneRowBayVehicleLocation in a single call. All eight keys are always added.
    ''' </summary>
    Public Shared Function SyncVehicleLocationWithPrebay(ByVal intVehicleID As Integer, _
                                           ByVal intLocationID As Integer, _
                                           ByVal intEventID As Integer, _
                                           ByVal strBayLocation As String, _
                                           ByVal intVehicleLocationID As Integer, _
                                           ByVal intVehicleEventID As Integer, _
                                           ByVal intEventSourceID As Integer, _
                                           ByVal intEventSourceRecordID As Integer) As Integer

        Dim ht As Hashtable = New Hashtable
        With ht
            .Add("@VehicleID", intVehicleID)
            .Add("@LocationID", intLocationID)
            .Add("@EventID", intEventID)
            .Add("@BayLocation", strBayLocation)
            .Add("@VehicleLocationID", intVehicleLocationID)
            .Add("@VehicleEventID", intVehicleEventID)
            .Add("@EventSourceID", intEventSourceID)
            ' This value alone goes through the ToDBNull extension method before it is added; the
            ' other seven are added as passed in.
            .Add("@EventSourceRecordID", intEventSourceRecordID.ToDBNull)
        End With

        Dim htReturn As Hashtable = SqlData.RunSql(APP_RALDERIA, _
                                           "spPrebaySyncParkZoneRowBayVehicleLocation", _
                                           ht, _
                                           CommandType.StoredProcedure)
        Return htReturn("@RETURN_VALUE")

    End Function


    ''' <summary>
    ''' Reads one bay by ID. For a DataSet the first table is renamed before return, and every other
    ''' result type is returned exactly as GetData gives it, from the same procedure and parameters.
    ''' </summary>
    Public Shared Function Fetch(ByVal intParkZoneRowBayID As Integer, _
                            Optional ByVal ResultSetType As DA.ResultSetType = DA.ResultSetType.SqlDataReader) As Object
        Dim strProcName As String = "spParkZoneRowBayFetch"

        Dim ht As Hashtable = New Hashtable
        With ht
            .Add("@ParkZoneRowBayID", intParkZoneRowBayID)
        End With

        Select Case ResultSetType
            Case DA.ResultSetType.DataSet

                Using ds As DataSet = _
                            SqlData.GetData(APP_RALDERIA, _
                                        strProcName, _
                                        ht, _
                                        ResultSetType, _
                                        CommandType.StoredProcedure, _
                                        "")


                    ' The table is renamed only when GetData returned a DataSet with at least one
                    ' table; a Nothing or table-less result is returned unchanged. After the
                    ' rename, callers can use ds.Tables("ParkZoneRowBay") as well as ds.Tables(0).
                    If Not IsNothing(ds) AndAlso ds.Tables.Count > 0 Then
                        With ds
                            .Tables(0).TableName = "ParkZoneRowBay"
                        End With
                    End If

                    Return ds
                End Using


            Case Else
                ' Nothing in this method closes a returned reader, so closing it is left to the
                ' caller.
                Return SqlData.GetData(APP_RALDERIA, _
                                    strProcName, _
                                    ht, _
                                    ResultSetType, _
                                    CommandType.StoredProcedure, _
                                    "")
        End Select

    End Function

    ''' <summary>
    ''' Reads the bays of one park zone row. This method and the Fetch methods below it share one
    ''' pattern: parameters passed by name, StoredProcedure as the command type, an empty last
    ''' argument to GetData, and no table renaming.
    ''' </summary>
    Public Shared Function FetchByParkZoneRowID(ByVal intParkZoneRowID As Integer, _
                             Optional ByVal ResultSetType As DA.ResultSetType = DA.ResultSetType.SqlDataReader) As Object

        Dim ht As Hashtable = New Hashtable
        With ht
            .Add("@ParkZoneRowID", intParkZoneRowID)
        End With
        Return SqlData.GetData(APP_RALDERIA, _
                            "spParkZoneRowBayFetchByParkZoneRowID", _
                            ht, _
                            ResultSetType, _
                            CommandType.StoredProcedure, _
                            "")


    End Function
    ''' <summary>
    ''' Same as FetchByParkZoneRowID, but keyed by park zone ID instead of row ID.
    ''' </summary>
    Public Shared Function FetchByParkZoneID(ByVal intParkZoneID As Integer, _
                            Optional ByVal ResultSetType As DA.ResultSetType = DA.ResultSetType.SqlDataReader) As Object

        Dim ht As Hashtable = New Hashtable
        With ht
            .Add("@ParkZoneID", intParkZoneID)
        End With
        Return SqlData.GetData(APP_RALDERIA, _
                            "spParkZoneRowBayFetchByParkZoneID", _
                            ht, _
                            ResultSetType, _
                            CommandType.StoredProcedure, _
                            "")


    End Function

    Public Shared Function FetchByParkZoneIDAndRowID(ByVal intParkZoneID As Integer, _
                                          ByVal intRowID As Integer, _
                            Optional ByVal ResultSetType As DA.ResultSetType = DA.ResultSetType.SqlDataReader) As Object

        Dim ht As Hashtable = New Hashtable
        With ht
            .Add("@ParkZoneID", intParkZoneID)
            .Add("@RowID", intRowID)
        End With
        Return SqlData.GetData(APP_RALDERIA, _
                        "spParkZoneRowBayFetchByParkZoneIDRowID", _
                        ht, _
                        ResultSetType, _
                        CommandType.StoredProcedure, _
                        "")


    End Function

    Public Shared Function FetchByPrebayRuleID(ByVal intPrebayRuleID As Integer, _
                                                        Optional ByVal ResultSetType As DA.ResultSetType = DA.ResultSetType.SqlDataReader) As Object

        Dim ht As Hashtable = New Hashtable
        With ht
            .Add("@PrebayRuleID", intPrebayRuleID)
        End With
        Return SqlData.GetData(APP_RALDERIA, _
                            "spParkZoneRowBayFetchByPrebayRuleID", _
                            ht, _
                            ResultSetType, _
                            CommandType.StoredProcedure, _
                            "")


    End Function

    ''' <summary>
    ''' This method and FetchAllByParkZoneIDAndPrebayRuleID send the same two keys and differ only
    ''' in the procedure they call.
    ''' </summary>
    Public Shared Function FetchByPrebayRuleIDAndParkZoneID(ByVal intPrebayRuleID As Integer, _
                                                                ByVal intParkZoneID As Integer, _
                                                                Optional ByVal ResultSetType As DA.ResultSetType = DA.ResultSetType.SqlDataReader) As Object

        Dim ht As Hashtable = New Hashtable
        With ht
            .Add("@PrebayRuleID", intPrebayRuleID)
            .Add("@ParkZoneID", intParkZoneID)
        End With
        Return SqlData.GetData(APP_RALDERIA, _
                            "spParkZoneRowBayFetchByPrebayRuleIDParkZoneID", _
                            ht, _
                            ResultSetType, _
                            CommandType.StoredProcedure, _
                            "")


    End Function

    ''' <summary>
    ''' Sends the same keys as FetchAllByPrebayRuleIDAndRowID; only the procedure differs.
    ''' </summary>
    Public Shared Function FetchByPrebayRuleIDAndRowID(ByVal intPrebayRuleID As Integer, _
                                                                ByVal intRowID As Integer, _
                                               Optional ByVal ResultSetType As DA.ResultSetType = DA.ResultSetType.SqlDataReader) As Object

        Dim ht As Hashtable = New Hashtable
        With ht
            .Add("@PrebayRuleID", intPrebayRuleID)
            .Add("@RowID", intRowID)
        End With
        Return SqlData.GetData(APP_RALDERIA, _
                            "spParkZoneRowBayFetchByPrebayRuleIDRowID", _
                            ht, _
                            ResultSetType, _
                            CommandType.StoredProcedure, _
                            "")


    End Function


    Public Shared Function FetchAllByPrebayRuleIDAndRowID(ByVal intPrebayRuleID As Integer, _
                                                                ByVal intRowID As Integer, _
                                               Optional ByVal ResultSetType As DA.ResultSetType = DA.ResultSetType.SqlDataReader) As Object

        Dim ht As Hashtable = New Hashtable
        With ht
            .Add("@PrebayRuleID", intPrebayRuleID)
            .Add("@RowID", intRowID)
        End With
        Return SqlData.GetData(APP_RALDERIA, _
                            "spParkZoneRowBayFetchAllByPrebayRuleIDRowID", _
                            ht, _
                            ResultSetType, _
                            CommandType.StoredProcedure, _
                            "")


    End Function


    Public Shared Function FetchAllByParkZoneIDAndPrebayRuleID(ByVal intPrebayRuleID As Integer, _
                                                                ByVal intParkZoneID As Integer, _
                                                                Optional ByVal ResultSetType As DA.ResultSetType = DA.ResultSetType.SqlDataReader) As Object

        Dim ht As Hashtable = New Hashtable
        With ht
            .Add("@PrebayRuleID", intPrebayRuleID)
            .Add("@ParkZoneID", intParkZoneID)
        End With
        Return SqlData.GetData(APP_RALDERIA, _
                            "spParkZoneRowBayFetchAllByPrebayRuleIDParkZoneID", _
                            ht, _
                            ResultSetType, _
                            CommandType.StoredProcedure, _
                            "")


    End Function

    Public Shared Function FetchAllByLocationIDAndPrebayRuleID(ByVal intLocationID As Integer, _
                                                                 ByVal intPrebayRuleID As Integer?, _
                                                                 Optional ByVal ResultSetType As DA.ResultSetType = DA.ResultSetType.SqlDataReader) As Object

        Dim ht As Hashtable = New Hashtable
        With ht
            .Add("@LocationID", intLocationID)
            .Add("@PrebayRuleID", intPrebayRuleID)
        End With
        Return SqlData.GetData(APP_RALDERIA, _
                            "spParkZoneRowBayFetchAllByLocationIDPrebayRuleID", _
                            ht, _
                            ResultSetType, _
                            CommandType.StoredProcedure, _
                            "")


    End Function

    ''' <summary>
    ''' Takes only a location ID; the shape of the counts that come back is set by the procedure.
    ''' </summary>
    Public Shared Function FetchBayCountsByLocationID(ByVal intLocationID As Integer, _
                            Optional ByVal ResultSetType As DA.ResultSetType = DA.ResultSetType.SqlDataReader) As Object

        Dim ht As Hashtable = New Hashtable
        With ht
            .Add("@LocationID", intLocationID)
        End With
        Return SqlData.GetData(APP_RALDERIA, _
                            "spParkZoneRowBayFetchBayCountsByLocationID", _
                            ht, _
                            ResultSetType, _
                            CommandType.StoredProcedure, _
                            "")


    End Function

    ''' <summary>
    ''' Unlike the other reads, ResultSetType has no default here, so every caller must name the
    ''' result type. The procedure called, spParkZoneRowBayFetchAvailableToAssignByRuleID, has a
    ''' name that differs from the method's.
    ''' </summary>
    Public Shared Function FetchAvailableByPrebayRuleID(ByVal intPrebayRuleID As Integer, _
                                            ByVal ResultSetType As DA.ResultSetType) As Object

        Dim ht As Hashtable = New Hashtable
        With ht
            .Add("@PrebayRuleID", intPrebayRuleID)
        End With
        Return SqlData.GetData(APP_RALDERIA, _
                            "spParkZoneRowBayFetchAvailableToAssignByRuleID", _
                            ht, _
                            ResultSetType, _
                            CommandType.StoredProcedure, _
                            "")


    End Function
End Class
