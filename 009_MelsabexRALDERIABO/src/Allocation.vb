' Records and reverses vehicle allocations to dealers, ship-to locations and carriers by passing
' cleaned-up values to Vehicle.UpdateAllocation and related Vehicle calls, mostly inside a TxScope
' opened with TransactionScopeOption.Required. GetNewAllocationsDataSet builds the table shape
' that the DataSet overload of Save walks row by row. HISNAAllocate and HISNADeallocate each
' handle one import record from start to finish: they find the vehicle by whole VIN, resolve
' locations, call Save or Deallocate on this class, and append HTML table rows to the ByRef
' operator log for cases a person must handle. HISNAStopSale adds or cancels the EH hold, linked
' to a customer request it inserts first.
Imports Melsabex.Library
Imports Melsabex.RALDERIA.DA
Imports System.Transactions
Imports Melsabex.Transactions
Imports System.Data.SqlClient
Imports Melsabex.Common

Public Class Allocation

#Region " Local Constants "
    Const APP_RALDERIA As String = "RALDERIA"
#End Region

#Region " Methods "

    ''' <summary>
    ''' Builds an empty DataSet with one table, tbAllocations, whose columns are the ones the
    ''' DataSet overload of Save reads. When blnEnablePK is True, an auto-numbered fdRowID column
    ''' starting at 1 is added and made the primary key, so callers can locate rows with Rows.Find.
    ''' </summary>
    Public Overridable Function GetNewAllocationsDataSet(Optional ByVal blnEnablePK As Boolean = False) As DataSet

        Dim dstAllocations As New DataSet("NewOrdersDataSet")

        dstAllocations.Tables.Add("tbAllocations")
        Dim dttSchema As DataTable

        With dstAllocations.Tables("tbAllocations").Columns
            .Add("fdVehicleID", GetType(Integer))
            .Add("fdWholeVIN", GetType(String))
            .Add("fdCarrierID", GetType(Integer))
            .Add("fdDealerID", GetType(Integer))
            .Add("fdShipToLocationID", GetType(Integer))
            .Add("fdEventDate", GetType(Date))
            .Add("fdPriority", GetType(String))

            If blnEnablePK Then
                'Set up a PK on the fdRowID column
                .Add("fdRowID", GetType(Integer))
                .Item("fdRowID").AutoIncrement = True
                .Item("fdRowID").AutoIncrementSeed = 1
                dstAllocations.Tables("tbAllocations").PrimaryKey = _
                    New DataColumn() {.Item("fdRowID")}
            End If
        End With

        'Set the default values
        For Each dttSchema In dstAllocations.Tables
            ' Defaults keep new rows out of DBNull for text and dates: strings get an empty string
            ' and dates get 1/1/1900. The Boolean branch matches none of these columns. Integer
            ' columns get no default, so callers must fill fdVehicleID, fdDealerID,
            ' fdShipToLocationID and fdCarrierID before calling Save, because its CInt and CType
            ' conversions throw on DBNull.
            For Each col As DataColumn In dttSchema.Columns
                If col.DataType Is GetType(String) Then
                    col.DefaultValue = ""
                ElseIf col.DataType Is GetType(Boolean) Then
                    col.DefaultValue = False
                ElseIf col.DataType Is GetType(Date) Then
                    col.DefaultValue = #1/1/1900#
                End If
            Next
        Next

        Return dstAllocations

    End Function
    ''' <summary>
    ''' Writes each tbAllocations row as an allocation with event source 1, transportation mode 1
    ''' and zero or empty values in the remaining slots. Every row gets its own TxScope rather than
    ''' one scope for the whole table. The True result only means that no row threw.
    ''' </summary>
    Public Overridable Function Save(ByVal dstAllocations As DataSet, ByVal UserID As Integer) As Boolean

        Dim drwDetail As DataRow
        Dim objVehicle As New Vehicle

        For Each drwDetail In dstAllocations.Tables("tbAllocations").Rows
            Using _
                scpTransaction As New Melsabex.Transactions.TxScope(TransactionScopeOption.Required)
                ' fdEventDate is turned into text by CType instead of being passed as a Date. An
                ' unset row therefore sends the 1/1/1900 default as text.
                objVehicle.UpdateAllocation(CInt(drwDetail.Item("fdVehicleID")) _
                                        , UserID _
                                        , 1 _
                                        , CType(drwDetail.Item("fdPriority"), String) _
                                        , CType(drwDetail.Item("fdDealerID"), Integer) _
                                        , CType(drwDetail.Item("fdShipToLocationID"), Integer) _
                                        , CType(drwDetail.Item("fdCarrierID"), Integer) _
                                        , CType(drwDetail.Item("fdEventDate"), String) _
                                        , 0 _
                                        , 1 _
                                        , "" _
                                        , 0 _
                                        , "")
                scpTransaction.Complete()
            End Using

        Next
        Return True

    End Function

    ''' <summary>
    ''' Same call shape as the single-vehicle Save, but the event source is fixed at 1 and the event
    ''' source record and location are fixed at 0. The caller's transportation mode and carrier
    ''' allocation date (converted to text) fill the slots that Save sets to 1 and an empty string.
    ''' </summary>
    Public Overridable Function SaveAllocation(ByVal VehicleID As Integer _
                                        , ByVal DealerID As Integer _
                                        , ByVal Priority As String _
                                        , ByVal ShipToLocationID As Integer _
                                        , ByVal CarrierID As Integer _
                                        , ByVal EventDate As Date _
                                        , ByVal UserID As Integer _
                                        , ByVal intTransportationMode As Integer _
                                        , ByVal dteCarrierAllocationDate As Date) As Boolean

        Dim objVehicle As New Vehicle

        ' Negative IDs are clamped to 0, so callers may pass -1 for "none". For example, CarrierID
        ' = -1 reaches UpdateAllocation as 0.
        If DealerID < 0 Then DealerID = 0
        If ShipToLocationID < 0 Then ShipToLocationID = 0
        If CarrierID < 0 Then CarrierID = 0
        If intTransportationMode < 0 Then intTransportationMode = 0

        Using _
                scpTransaction As New Melsabex.Transactions.TxScope(TransactionScopeOption.Required)
            objVehicle.UpdateAllocation(VehicleID _
                                           , UserID _
                                           , 1 _
                                           , Priority _
                                           , DealerID _
                                           , ShipToLocationID _
                                           , CarrierID _
                                           , EventDate _
                                           , 0 _
                                           , intTransportationMode _
                                           , dteCarrierAllocationDate.ToString _
                                           , 0 _
                                           , "")
            scpTransaction.Complete()
        End Using
        Return True

    End Function

    ''' <summary>
    ''' Single-vehicle allocation with caller-supplied event source, event source record and
    ''' optional location; the transportation mode is fixed at 1. HISNAAllocate calls it with event
    ''' source 2 and the import record ID.
    ''' </summary>
    Public Overridable Function Save(ByVal VehicleID As Integer _
                                        , ByVal DealerID As Integer _
                                        , ByVal Priority As String _
                                        , ByVal ShipToLocationID As Integer _
                                        , ByVal CarrierID As Integer _
                                        , ByVal EventDate As Date _
                                        , ByVal UserID As Integer _
                                        , ByVal intEventSourceID As Integer _
                                        , ByVal intEventSourceRecordID As Integer _
                                        , Optional ByVal intLocationID As Integer = 0) As Boolean

        Dim objVehicle As New Vehicle

        ' HISNAAllocate passes -1 for a blank dealer code and always passes -1 for the carrier;
        ' both arrive at UpdateAllocation as 0.
        If DealerID < 0 Then DealerID = 0
        If ShipToLocationID < 0 Then ShipToLocationID = 0
        If CarrierID < 0 Then CarrierID = 0

        Using _
                scpTransaction As New Melsabex.Transactions.TxScope(TransactionScopeOption.Required)
            objVehicle.UpdateAllocation(VehicleID _
                                           , UserID _
                                           , intEventSourceID _
                                           , Priority _
                                           , DealerID _
                                           , ShipToLocationID _
                                           , CarrierID _
                                           , EventDate _
                                           , intEventSourceRecordID _
                                           , 1 _
                                           , "" _
                                           , intLocationID _
                                           , "")
            scpTransaction.Complete()
        End Using
        Return True
    End Function
    ''' <summary>
    ''' Changes only the carrier assignment, through Vehicle.UpdateCarrierAllocation with event
    ''' source 1. No TxScope is opened here, unlike the allocation methods. A negative carrier ID
    ''' becomes 0.
    ''' </summary>
    Public Function UpdateCarrierAllocation(ByVal intVehicleID As Integer _
                                           , ByVal intCarrierID As Integer _
                                           , ByVal dteEventDate As Date _
                                           , ByVal intUserID As Integer _
                                           , Optional ByVal intTransportationModeID As Integer = 1) As Boolean
        Dim objVehicle As New Vehicle

        If intCarrierID < 0 Then intCarrierID = 0
        objVehicle.UpdateCarrierAllocation(intVehicleID, intUserID, 1, intCarrierID, dteEventDate, intTransportationModeID)
        Return True
    End Function
    ''' <summary>
    ''' Uses the same fixed argument pattern as the DataSet Save: event source 1, transportation
    ''' mode 1, and zeros or empty strings elsewhere. No TxScope is opened here. HISNADeallocate
    ''' calls it with 0 for dealer, ship-to, carrier and user.
    ''' </summary>
    Public Overridable Function Deallocate(ByVal VehicleID As Integer _
                                        , ByVal DealerID As Integer _
                                        , ByVal Priority As String _
                                        , ByVal ShipToLocationID As Integer _
                                        , ByVal CarrierID As Integer _
                                        , ByVal EventDate As Date _
                                        , ByVal UserID As Integer) As Boolean

        Dim objVehicle As New Vehicle

        If DealerID < 0 Then DealerID = 0
        If ShipToLocationID < 0 Then ShipToLocationID = 0
        If CarrierID < 0 Then CarrierID = 0

        objVehicle.UpdateAllocation(VehicleID _
                                           , UserID _
                                           , 1 _
                                           , Priority _
                                           , DealerID _
                                           , ShipToLocationID _
                                           , CarrierID _
                                           , EventDate _
                                           , 0 _
                                           , 1 _
                                           , "" _
                                           , 0 _
                                           , "")
        Return True

    End Function
    ''' <summary>
    ''' Applies one import allocation record in this order: make sure a vehicle exists for the VIN,
    ''' resolve the manufacturer and locations, store the group number, allocate through Save with
    ''' event source 2, store the model and year and the ship-to notes, turn each PIO code into a
    ''' work order item, possibly place the AH hold, and finally put the vehicle in process. Any
    ''' failed lookup throws. The Finally block only closes the location reader.
    ''' </summary>
    Public Function HISNAAllocate(ByVal intEDIImportAllocateID As Integer _
                                  , ByVal strShipNameType As String _
                                  , ByVal strWholeVIN As String _
                                  , ByVal strCaseNumber As String _
                                  , ByVal strModel As String _
                                  , ByVal strExteriorColor As String _
                                  , ByVal strInteriorColor As String _
                                  , ByVal strModelYear As String _
                                  , ByVal strPriority As String _
                                  , ByVal strDealerCode As String _
                                  , ByVal strShipToDealerCode As String _
                                  , ByVal strPIO As String _
                                  , ByVal strProductionDate As String _
                                  , ByVal strAccessoryGroupCode As String _
                                  , ByVal strGroupNumber As String _
                                  , ByVal strRegion As String _
                                  , ByVal strShipToAddress1 As String _
                                  , ByVal strShipToAddress2 As String _
                                  , ByVal strShipToAddress3 As String _
                                  , ByRef strOperatorLog As String) As Boolean
        Dim intVehicleID As Integer
        Dim intManufacturerID As Integer
        Dim intCustomerOptionID As Integer
        Dim intCurrentLocationID As Integer
        Dim intShipToLocationID As Integer
        Dim intDealerLocationID As Integer
        Dim intQuantity As Integer
        Dim drdCurrentLocation As SqlDataReader
        Dim dstHolds As DataSet
        Dim objAccessorization As Accessorization
        Dim objVehicle As Vehicle
        Dim enmWorkOrderItemResult As Accessorization.NewWorkOrderItemResult = New Accessorization.NewWorkOrderItemResult()
        Dim strCurrentLocation As String

        Try
            'Check to see if a user entered the model year where a 2 digit model year was used
            If strModelYear.Trim().Length = 2 Then
                ' A two-character model year gets "20" in front; for example " 19 " becomes
                ' "2019". Other lengths pass through untouched.
                strModelYear = "20" + strModelYear.Trim()
            End If

            'INSERT FVS VEHICLE RECORD AS NECESSARY
            intVehicleID = Melsabex.RALDERIA.DA.Vehicle.VehicleIDSelectByWholeVIN(strWholeVIN)
            ' VehicleIDSelectByWholeVIN returns 0 for an unknown VIN. In that case a vehicle row
            ' is inserted and its ID is taken from Insert.
            If intVehicleID = 0 Then
                'Create new vehicle
                Try
                    Dim objNewVehicle As New Vehicle
                    intVehicleID = objNewVehicle.Insert(strWholeVIN, 0, True, True, "", 0, "", "", "", "", "", "", 0, 0, "", "", "", #12:00:00 AM#, 0, 0)
                Catch
                    'Insert statement will clear and complete process if records already exists, no need to catch error.  do nothing.
                End Try
            End If

            'SET VEHICLE MANUFACTURERID
            intManufacturerID = Melsabex.RALDERIA.DA.Vehicle.FetchManufacturerID(strWholeVIN)
            ' Option, dealer and hold lookups below all key on the manufacturer. A value below 1
            ' stops the method before anything except the vehicle insert has been written.
            If intManufacturerID < 1 Then
                Throw New Exception("The Vehicle Manufacturer was not found.")
            End If

            'SET LOCATIONS
            intCurrentLocationID = Melsabex.RALDERIA.DA.VehicleLocation.GetCurrentLocationID(strWholeVIN)
            ' The location name is used only in operator log text. If no row is read,
            ' strCurrentLocation stays Nothing and the log cell comes out empty. The reader is
            ' closed right away, so the Finally block usually finds it already closed.
            drdCurrentLocation = CType(Melsabex.RALDERIA.DA.Location.FetchWithoutPrivilege(intCurrentLocationID, ResultSetType.DataReader), SqlDataReader)
            If drdCurrentLocation.Read Then
                strCurrentLocation = CStr(drdCurrentLocation.Item("fdLocationName"))
            End If
            If Not drdCurrentLocation.IsClosed Then
                drdCurrentLocation.Close()
            End If
            ' A blank dealer code gives -1, which Save clamps to 0. A code that is given but not
            ' found aborts the record.
            If Not strDealerCode.Trim() = "" Then
                intDealerLocationID = Melsabex.RALDERIA.DA.LocationDealerManufacturer.FetchLocationID(intManufacturerID, strDealerCode)
                If intDealerLocationID < 1 Then
                    Throw New Exception("The Dealer Code was not found:  " & strDealerCode & ".")
                End If
            Else
                intDealerLocationID = -1
            End If
            If Not strDealerCode.Trim() = "" Then
                intShipToLocationID = Melsabex.RALDERIA.DA.LocationDealerManufacturer.FetchLocationID(intManufacturerID, strShipToDealerCode)
                If intShipToLocationID < 1 Then
                    Throw New Exception("The Ship-To Dealer Code was not found: " & strShipToDealerCode & ".")
                End If
            Else
                ' Like the dealer case, -1 becomes 0 inside Save.
                intShipToLocationID = -1
            End If

            ' Every option found in PIO is added as a work order item with quantity 1.
            intQuantity = 1

            Dim objVehicleGroupNumber As New VehicleGroupNumber
            ' A blank group number is stored as "0". HISNADeallocate later compares incoming
            ' grouping numbers against this stored value.
            If strGroupNumber.Trim() = "" Then
                strGroupNumber = "0"
            End If
            objVehicleGroupNumber.Insert(intVehicleID, strGroupNumber)
            ' Allocates inside Save's TxScope with these arguments: dealer and ship-to locations,
            ' carrier -1 (clamped to 0), the current time as event date, user 0, event source 2,
            ' the import record ID as the source record, and the current location.
            Save(intVehicleID, intDealerLocationID, strPriority, intShipToLocationID, -1, Date.Now(), 0, 2, intEDIImportAllocateID, intCurrentLocationID)

            'INSERT FVS VEHICLE MODEL XREF (MODEL, MODEL YEAR)
            Melsabex.RALDERIA.DA.VehicleManufacturerModelXRef.InsertUpdate(intVehicleID, intManufacturerID, strModel, strModelYear)

            'INSERT FVS VEHICLE NOTES (SHIP NAME 1 (CASE))
            If Not strShipToAddress1.Trim() = "" OrElse Not strShipToAddress2.Trim() = "" OrElse Not strShipToAddress3.Trim() = "" Then
                ' Notes are written only when at least one of the three address lines is
                ' non-blank, and each line is trimmed first.
                Melsabex.RALDERIA.DA.VehicleNotes.InsertUpdate(intVehicleID, strShipToAddress1.Trim(), strShipToAddress2.Trim(), strShipToAddress3.Trim())
            End If

            'VEHICLE OBJECT USED FOR HOLD PROCESSING
            objVehicle = New Vehicle

            strPIO = strPIO.Trim()
            ' Option and hold work runs only when PIO has text after trimming. Otherwise the
            ' method goes straight to putting the vehicle in process.
            If strPIO.Length > 0 Then
                'ACCESSORIZATION OBJECT USED FOR APPLYING OPTIONS AND PARTS
                objAccessorization = New Accessorization

                ' Codes are split on single spaces, so "A  B" gives "A", "" and "B", and the empty
                ' entry is looked up like any other code.
                Dim astrPIO As Array = Split(strPIO, " ")
                Dim strEachOption As String
                For Each strEachOption In astrPIO
                    intCustomerOptionID = Melsabex.RALDERIA.DA.CustomerOption.FetchID(strEachOption, strModel, strModelYear, intManufacturerID)
                    If intCustomerOptionID < 1 Then
                        If Melsabex.RALDERIA.DA.CustomerOptionIgnore.FetchCount(intManufacturerID, strEachOption) = 0 Then
                            intCustomerOptionID = 0
                            ' SaveOptions is handed 0 as the option ID, and its return value
                            ' becomes the ID used for the work order item.
                            intCustomerOptionID = objAccessorization.SaveOptions(intCustomerOptionID, intManufacturerID, strEachOption, "", "UNKNOWN: Auto-Generated", True, strModelYear, strModel)
                            objAccessorization.NewWorkOrderItem(strWholeVIN, intCurrentLocationID, intCustomerOptionID, intQuantity, "", enmWorkOrderItemResult, 0)

                            strOperatorLog &= "<tr><td>" & strWholeVIN & "</td><td>" & strCurrentLocation & "</td><td>" & strEachOption & _
                                "</td><td>" & strModelYear & "</td><td>" & strModel & "</td><td>Customer Option Added.  Please Update option in Option Maint and Accessory Rate Maint</td></tr>"
                        End If
                    Else
                        objAccessorization.NewWorkOrderItem(strWholeVIN, intCurrentLocationID, intCustomerOptionID, intQuantity, "", enmWorkOrderItemResult, 0)
                    End If
                Next

                'OPTIONS AND PARTS MUST BE APPLIED BEFORE HOLD PROCESSING AND HOLD CODE "AH" MUST BE IN VEHICLE NOTES
                dstHolds = CType(Melsabex.RALDERIA.DA.VehicleHoldDetails.GetVehicleHolds(intVehicleID, intManufacturerID, ResultSetType.DataSet), DataSet)
                ' Both tables come from one GetVehicleHolds result. AH is placed only when
                ' Tables(0) has no AH row and Tables(1) has at least one. The hold code ID is
                ' taken from the first column of the first matching row in Tables(1).
                If dstHolds.Tables(0).Select("fdHoldCode='AH'").Length = 0 AndAlso dstHolds.Tables(1).Select("fdHoldCode='AH'").Length > 0 Then

                    objVehicle.PutVehicleOnOneHold(CInt(dstHolds.Tables(1).Select("fdHoldCode='AH'").GetValue(0)(0)), _
                                                    Now, _
                                                    CType("1/1/2010", Date), _
                                                    0, _
                                                    intVehicleID, _
                                                    0, _
                                                    0, _
                                                    0)
                End If
            End If

            'PUT VEHICLE IN PROCESS
            objVehicle.PutVehicleInProcess(intVehicleID, 0, 2, DateTime.Now.ToString)
            ' Reached only when every step above succeeded. Any exception travels to the caller
            ' once the Finally block has run.
            Return True
        Finally
            ' Errors while closing, including a reader that was never assigned because an earlier
            ' step threw, are swallowed. This way they cannot replace the exception already
            ' propagating.
            Try
                If Not drdCurrentLocation.IsClosed Then
                    drdCurrentLocation.Close()
                End If
            Catch
            End Try
        End Try
    End Function
    ''' <summary>
    ''' Applies one import deallocation record only when the incoming grouping number equals the one
    ''' stored for the vehicle. In that case it deallocates the vehicle, removes the carrier and
    ''' stores the incoming number. A mismatch appends an explanatory log row and throws before any
    ''' change, leaving the case for a person to resolve.
    ''' </summary>
    Public Function HISNADeallocate(ByVal intEDIImportDeallocateID As Integer _
                                  , ByVal strWholeVIN As String _
                                  , ByVal strDealerCode As String _
                                  , ByVal strDistributionCode As String _
                                  , ByVal strPriority As String _
                                  , ByVal strGroupingNumber As String _
                                  , ByRef strOperatorLog As String) As Boolean
        Dim intVehicleID As Integer
        Dim intAssignedGroupNumber As Integer
        Dim drdCurrentLocation As SqlDataReader
        Dim drdVehicleGroupNumber As SqlDataReader
        Try
            ' Blank becomes "0", matching how HISNAAllocate stores a blank group number, so a
            ' blank record still matches a blank allocation. Text that is not numeric makes the
            ' CInt calls below throw before anything is changed.
            If strGroupingNumber.Trim() = "" Then
                strGroupingNumber = "0"
            End If

            'GET VEHICLE ID
            intVehicleID = Melsabex.RALDERIA.DA.Vehicle.VehicleIDSelectByWholeVIN(strWholeVIN)
            ' 0 means no vehicle has this VIN. Unlike HISNAAllocate, no vehicle is created here.
            If intVehicleID = 0 Then
                Throw New Exception("The VehicleID was not found.")
            End If

            'GET CURRENT LOCATION
            Dim intCurrentLocationID As Integer = Melsabex.RALDERIA.DA.VehicleLocation.GetCurrentLocationID(strWholeVIN)
            Dim strCurrentLocation As String = ""
            ' A current location of 0 or less is treated as an error here, whereas HISNAAllocate
            ' goes on with whatever GetCurrentLocationID returns.
            If intCurrentLocationID > 0 Then
                drdCurrentLocation = CType(Melsabex.RALDERIA.DA.Location.FetchWithoutPrivilege(intCurrentLocationID, ResultSetType.DataReader), SqlDataReader)
                If drdCurrentLocation.Read Then
                    strCurrentLocation = CStr(drdCurrentLocation.Item("fdLocationName"))
                End If
                If Not drdCurrentLocation.IsClosed Then
                    drdCurrentLocation.Close()
                End If
            Else
                Throw New Exception("The Current Location of the Vehicle can not be found.")
            End If

            'DEALLOCATE ONLY IF NEW GROUPING NUMBER = EXISTING GROUPING NUMBER
            '    IF NEW GROUPING NUMBER < EXISTING NUMBER, THIS INDICATES POSSIBLE RE-ALLOCATION 
            '    IF NEW GROUPING NUMBER > EXISTING NUMBER, THIS INDICATES POSSIBLE OUT-OF-ORDER ARRIVAL
            '    DO NOT DEALLOCATE UNLESS USER MANUALLY CONFIRMS THIS IS GOOD DEALLOCATION
            drdVehicleGroupNumber = Melsabex.RALDERIA.DA.VehicleGroupNumber.Fetch(intVehicleID)
            ' With no stored group number, the assigned value is 0. A "0" or blank record then
            ' deallocates, and any positive grouping number takes the greater-than branch.
            If drdVehicleGroupNumber.Read Then
                intAssignedGroupNumber = CInt(drdVehicleGroupNumber.Item("fdGroupNumber"))
            Else
                intAssignedGroupNumber = 0
            End If

            ' Example: with 3 stored, an incoming "3" deallocates, while "2" or "4" logs a row and
            ' throws. Deallocate keeps the incoming priority and passes the current time.
            If CInt(strGroupingNumber) = intAssignedGroupNumber Then
                'DEALLOCATE VEHICLE -- MANUFACTURER MAY HAVE A SEPARATE DEALLOCATION PRIORITY - LETS KEEP ORIGINAL PRIORITY
                Deallocate(intVehicleID, 0, strPriority, 0, 0, Date.Now(), 0)

                'DEALLOCATE CARRIER
                Dim objVehicle As New Vehicle
                ' Calls Vehicle.DeallocateCarrier directly with user 0, event source 2 and the
                ' current time as text.
                objVehicle.DeallocateCarrier(intVehicleID, 0, 2, DateTime.Now.ToString)

                'INSERT FVS VEHICLE GROUP NUMBER
                Dim objVehicleGroupNumber As New VehicleGroupNumber
                ' Storing the incoming number keeps the saved value equal to the last processed
                ' record for the next comparison.
                objVehicleGroupNumber.Insert(intVehicleID, strGroupingNumber)

            ElseIf CInt(strGroupingNumber) < intAssignedGroupNumber Then
                'NEW GROUP NUMBER IS LESS THAN EXISTING GROUP NUMBER
                strOperatorLog &= "<tr><td>" & strWholeVIN & "</td><td>" & strCurrentLocation & "</td><td>Decommit Error: New group number is less than existing group number, indicating a possible re-allocation happened before the decommit. Decommit must be manually verified and deallocated.</td></tr>"
                ' The log row is appended before the throw. A caller that passes a plain variable
                ' ByRef can read both the exception and the log row.
                Throw New Exception("Warning:  New group number is less than existing group number.  VehicleID: " & intVehicleID)
            ElseIf CInt(strGroupingNumber) > intAssignedGroupNumber Then
                'NEW GROUP NUMBER IS GREATER THAN EXISTING GROUP NUMBER 
                strOperatorLog &= "<tr><td>" & strWholeVIN & "</td><td>" & strCurrentLocation & "</td><td>Decommit Error: New group number exceeds existing group, indicating that an allocation may not have processed.  Decommit and allocation must be manually verified and deallocated.</td></tr>"
                'User individually deallocates, re-enters new group number in VehicleGroupNumber table.
                Throw New Exception("Warning: New group number exceeds existing group number.  VehicleID: " & intVehicleID)
            End If
            Return True
        Finally
            ' Either reader may be unassigned or already closed when an earlier step threw. Close
            ' errors are swallowed so that the original exception is the one that propagates.
            Try
                If Not drdVehicleGroupNumber.IsClosed Then
                    drdVehicleGroupNumber.Close()
                End If
                If Not drdCurrentLocation.IsClosed Then
                    drdCurrentLocation.Close()
                End If
            Catch
            End Try
        End Try
    End Function
    ''' <summary>
    ''' Passes straight through to Vehicle.DeallocateCarrier and returns True whenever that call
    ''' does not throw.
    ''' </summary>
    Public Function DeallocateCarrier(ByVal intVehicleID As Integer _
                                      , ByVal intUserID As Integer _
                                      , ByVal intEventSourceID As Integer _
                                      , ByVal dteEventDate As Date) As Boolean
        Dim objVehicle As New Vehicle

        objVehicle.DeallocateCarrier(intVehicleID, intUserID, intEventSourceID, dteEventDate)
        Return True
    End Function
    ''' <summary>
    ''' Adds or cancels the EH hold for one import hold record. Once the vehicle is found, a
    ''' customer request is inserted first, and its ID is linked to the hold change.
    ''' </summary>
    Public Function HISNAStopSale(ByVal intEDIImportHoldID As Integer _
                                  , ByVal intCustomerID As Integer _
                                  , ByVal strWholeVIN As String _
                                  , ByVal blnCancelHold As Boolean _
                                  , ByVal strHoldNumber As String _
                                  , ByVal strHoldNumberDescription As String _
                                  , ByVal intUserID As Integer _
                                  , ByVal intEventSourceID As Integer _
                                  , ByVal dteEventDate As Date) As Boolean

        Dim objVehicle As New Vehicle
        Dim intVehicleID As Integer
        ' The reader is closed on both branches. An unknown VIN throws before the customer request
        ' is created.
        Dim drdVehicle As SqlDataReader = CType(Melsabex.RALDERIA.DA.Vehicle.Fetch(strWholeVIN, ResultSetType.DataReader), SqlDataReader)
        If drdVehicle.Read Then
            intVehicleID = CInt(drdVehicle.Item("fdVehicleID"))
            drdVehicle.Close()
        Else
            drdVehicle.Close()
            Throw New Exception("Unable to find VehicleID:  " & strWholeVIN)
        End If

        Dim intCustomerRequestID As Integer
        Dim strAddCancelHoldPart As String
        ' The request title is the hold number plus this suffix; for example, "123" with
        ' blnCancelHold True gives "123 - Cancel".
        If blnCancelHold Then
            strAddCancelHoldPart = " - Cancel"
        Else
            strAddCancelHoldPart = " - Add"
        End If
        'Create customer request
        intCustomerRequestID = Melsabex.RALDERIA.DA.CustomerRequest.Insert(intCustomerID, dteEventDate.ToString, "SYSTEM EDI", intUserID, strHoldNumber & strAddCancelHoldPart, strHoldNumberDescription, "", "")

        ' Adding deallocates the carrier first, then places EH from dteEventDate to Date.MaxValue,
        ' linked to the customer request and the import hold ID. Cancelling releases EH only when
        ' the vehicle currently has it.
        If blnCancelHold Then
            'CANCEL HOLD (Remove Hold)
            Dim intHoldCodeID As Integer = Melsabex.RALDERIA.DA.HoldCode.FetchID(strWholeVIN, "EH")
            If intHoldCodeID > 0 Then
                Dim drdCurrentHolds As SqlDataReader = CType(Melsabex.RALDERIA.DA.VehicleHoldCode.SelectCurrentHolds(intVehicleID, intHoldCodeID, ResultSetType.DataReader), SqlDataReader)
                ' A cancel for a vehicle that does not currently hold EH releases nothing.
                If drdCurrentHolds.Read Then
                    objVehicle.ReleaseIndividualHoldFromVehicle(intVehicleID, intUserID, CStr(intHoldCodeID), intCustomerRequestID, CStr(dteEventDate), 0)
                End If
                If Not drdCurrentHolds.IsClosed Then
                    drdCurrentHolds.Close()
                End If
            End If
        Else
            'DEALLOCATE CARRIER
            If Not DeallocateCarrier(intVehicleID, intUserID, intEventSourceID, dteEventDate) Then
                Throw New Exception("Unable to Deallocate Carrier; VIN: " & strWholeVIN)
            End If

            'PUT ON HOLD
            objVehicle.PutVehicleOnOneHold("EH", dteEventDate, Date.MaxValue, intCustomerRequestID, strWholeVIN, intUserID, intEventSourceID, intEDIImportHoldID)
        End If
        Return True

    End Function

#End Region

End Class
