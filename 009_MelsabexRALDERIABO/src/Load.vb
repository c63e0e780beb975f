' Holds the fields of one load (names, mode, carrier, customer, driver, custom text, cost,
' trailer, equipment, linked vehicle and park zone row) and writes them through DA.Load calls, and
' moves the vehicles attached to a load through adding, removing, arriving, departing and
' deleting. Instance methods such as Insert, Update, Delete, Arrive and Depart work on the fields,
' which are filled by a constructor or the property setters and, in Arrive and Depart, reloaded
' from the database. Argument-driven methods such as LoadMaintenanceSave, ArriveLoad and
' DepartLoad ignore the fields and read load info from the first result set or table and the
' vehicles from the second. Multi-step writes sit inside TxScope blocks opened with
' TransactionScopeOption.Required and are completed only after their last step returns. A load ID
' of 0 counts as unset, and every instance method that needs an existing load throws while it is
' 0.
Imports Melsabex.Library
Imports Melsabex.RALDERIA.DA
Imports Melsabex.Transactions
Imports System.Transactions
Imports Melsabex.Common
Public Class Load

#Region " Member Variables"
    ''' <summary>
    ''' Key of the load row. It stays 0 until a constructor, the ID property or Insert sets it, and
    ''' Update, Delete, DeleteVehicleFromLoad, Arrive and Depart all refuse to run while it is 0.
    ''' </summary>
    Dim mintLoadID As Int32
    Dim mstrTransportationName As String
    Dim mintTransportationModeID As Int32
    ''' <summary>
    ''' Stored by Insert and Update. DepartLoad does not read this field; it reads the fdDummy
    ''' column of the load it queries to decide whether departing vehicles are taken off the load.
    ''' </summary>
    Dim mblnIsDummy As Boolean
    Dim mintCarrierID As Int32
    Dim mstrTransportationName2 As String
    Dim mstrDriver As String
    Dim mintCustomerID As Int32
    Dim mstrBillOfLading As String
    Dim mstrComments As String
    Dim mstrCustom1 As String
    Dim mstrCustom2 As String
    Dim mstrCustom3 As String
    Dim mstrCustom4 As String
    Dim mstrTrailerNumber As String
    Dim mdcmCost As Decimal
    Dim mintEquipmentID As String
    ''' <summary>
    ''' When nonzero, Insert links this vehicle to the newly inserted load and Delete removes that
    ''' link; 0 means there is no link to write or remove.
    ''' </summary>
    Dim mintDVOVehicleID As Int32
    ''' <summary>
    ''' When nonzero, Insert passes it with the new load ID to DA.ParkZoneRow.Update. Delete does
    ''' not read it: it calls DA.ParkZoneRow.EmptyLoad with the load ID whatever this holds.
    ''' </summary>
    Dim m_intParkZoneRowID As Int32
    ''' <summary>
    ''' Sent by Insert and Update together with the waybill and mode identifier; LoadInfoUpdate
    ''' sends empty strings in those three positions instead of any field values.
    ''' </summary>
    Dim m_strInvoiceException As String
    Dim m_strWayBill As String
    Dim m_strModeIdentifier As String
#End Region

#Region " Default Constructor and Referenced Constructors "

    ''' <summary>
    ''' Leaves every field at its type default: 0 for the IDs and cost, False for the dummy flag and
    ''' Nothing for the strings. Name and TransportationModeID must be set before Insert or Update,
    ''' because both validate them first.
    ''' </summary>
    Public Sub New()


    End Sub 'New


    ''' <summary>
    ''' Enough for Delete, DeleteVehicleFromLoad, Arrive and Depart, which need only mintLoadID;
    ''' Arrive and Depart reload the other load fields from the database before using them.
    ''' </summary>
    Public Sub New(ByVal intLoadID As Int32)
        Me.New()
        mintLoadID = intLoadID
    End Sub

    ''' <summary>
    ''' Adding the DVO vehicle ID lets Delete remove that vehicle's link as well as the load and its
    ''' vehicle records.
    ''' </summary>
    Public Sub New(ByVal intLoadID As Int32, _
                ByVal intDVOVehicleID As Int32)
        Me.New()
        mintLoadID = intLoadID
        mintDVOVehicleID = intDVOVehicleID
    End Sub 'New

    ''' <summary>
    ''' Sets only the two fields ValidateRequiredFields checks plus the dummy flag, which is enough
    ''' for Insert; the load ID stays 0 until Insert returns the new key.
    ''' </summary>
    Public Sub New(ByVal strTransportationName As String, _
                   ByVal intTransportationModeID As Int32, _
                    ByVal blnIsDummy As Boolean)
        Me.New()
        mstrTransportationName = strTransportationName
        mintTransportationModeID = intTransportationModeID
        mblnIsDummy = blnIsDummy
    End Sub 'New

    ''' <summary>
    ''' Sets the full field set except the load ID, park zone row, invoice exception, waybill and
    ''' mode identifier, so the three text fields stay Nothing and the park zone row stays 0. A
    ''' nonzero DVO vehicle ID here makes Insert write the vehicle link.
    ''' </summary>
    Public Sub New(ByVal strTransportationName As String, _
                    ByVal intTransportationModeID As Int32, _
                    ByVal blnIsDummy As Boolean, _
                    ByVal intCarrierID As Int32, _
                    ByVal strLoadDriver As String, _
                    ByVal intCustomerID As Int32, _
                    ByVal strBillOfLading As String, _
                    ByVal strTransportationName2 As String, _
                    ByVal strComments As String, _
                    ByVal strCustom1 As String, _
                    ByVal strCustom2 As String, _
                    ByVal strCustom3 As String, _
                    ByVal strCustom4 As String, _
                    ByVal strTrailerNumber As String, _
                    ByVal dcmCost As Decimal, _
                    ByVal intEquipmentID As Int32, _
                    ByVal intDVOVehicleID As Int32)


        Me.New()

        mstrTransportationName = strTransportationName
        mintTransportationModeID = intTransportationModeID
        mblnIsDummy = blnIsDummy
        mintCarrierID = intCarrierID
        mstrDriver = strLoadDriver
        mintCustomerID = intCustomerID
        mstrBillOfLading = strBillOfLading
        mstrTransportationName2 = strTransportationName2
        mstrComments = strComments
        mstrCustom1 = strCustom1
        mstrCustom2 = strCustom2
        mstrCustom3 = strCustom3
        mstrCustom4 = strCustom4
        mstrTrailerNumber = strTrailerNumber
        mdcmCost = dcmCost
        mintEquipmentID = intEquipmentID
        mintDVOVehicleID = intDVOVehicleID

    End Sub 'New

    ''' <summary>
    ''' Adds the park zone row and invoice exception to the 17-argument form; the waybill and mode
    ''' identifier are set to empty strings rather than left Nothing.
    ''' </summary>
    Public Sub New(ByVal strTransportationName As String, _
                ByVal intTransportationModeID As Int32, _
                ByVal blnIsDummy As Boolean, _
                ByVal intCarrierID As Int32, _
                ByVal strLoadDriver As String, _
                ByVal intCustomerID As Int32, _
                ByVal strBillOfLading As String, _
                ByVal strTransportationName2 As String, _
                ByVal strComments As String, _
                ByVal strCustom1 As String, _
                ByVal strCustom2 As String, _
                ByVal strCustom3 As String, _
                ByVal strCustom4 As String, _
                ByVal strTrailerNumber As String, _
                ByVal dcmCost As Decimal, _
                ByVal intEquipmentID As Int32, _
                ByVal intDVOVehicleID As Int32, _
                ByVal intParkZoneRowID As Int32, _
                ByVal strInvoiceException As String)


        Me.New()

        mstrTransportationName = strTransportationName
        mintTransportationModeID = intTransportationModeID
        mblnIsDummy = blnIsDummy
        mintCarrierID = intCarrierID
        mstrDriver = strLoadDriver
        mintCustomerID = intCustomerID
        mstrBillOfLading = strBillOfLading
        mstrTransportationName2 = strTransportationName2
        mstrComments = strComments
        mstrCustom1 = strCustom1
        mstrCustom2 = strCustom2
        mstrCustom3 = strCustom3
        mstrCustom4 = strCustom4
        mstrTrailerNumber = strTrailerNumber
        mdcmCost = dcmCost
        mintEquipmentID = intEquipmentID
        mintDVOVehicleID = intDVOVehicleID
        m_intParkZoneRowID = intParkZoneRowID
        m_strInvoiceException = strInvoiceException
        m_strWayBill = ""
        m_strModeIdentifier = ""
    End Sub

    ''' <summary>
    ''' The most complete overload: every field except the load ID comes from the arguments, so an
    ''' instance built here is ready for Insert without any setter calls.
    ''' </summary>
    Public Sub New(ByVal strTransportationName As String, _
                ByVal intTransportationModeID As Int32, _
                ByVal blnIsDummy As Boolean, _
                ByVal intCarrierID As Int32, _
                ByVal strLoadDriver As String, _
                ByVal intCustomerID As Int32, _
                ByVal strBillOfLading As String, _
                ByVal strTransportationName2 As String, _
                ByVal strComments As String, _
                ByVal strCustom1 As String, _
                ByVal strCustom2 As String, _
                ByVal strCustom3 As String, _
                ByVal strCustom4 As String, _
                ByVal strTrailerNumber As String, _
                ByVal dcmCost As Decimal, _
                ByVal intEquipmentID As Int32, _
                ByVal intDVOVehicleID As Int32, _
                ByVal intParkZoneRowID As Int32, _
                ByVal strInvoiceException As String, _
                ByVal strWayBill As String, _
                ByVal strModeIdentifier As String)

        Me.New()

        mstrTransportationName = strTransportationName
        mintTransportationModeID = intTransportationModeID
        mblnIsDummy = blnIsDummy
        mintCarrierID = intCarrierID
        mstrDriver = strLoadDriver
        mintCustomerID = intCustomerID
        mstrBillOfLading = strBillOfLading
        mstrTransportationName2 = strTransportationName2
        mstrComments = strComments
        mstrCustom1 = strCustom1
        mstrCustom2 = strCustom2
        mstrCustom3 = strCustom3
        mstrCustom4 = strCustom4
        mstrTrailerNumber = strTrailerNumber
        mdcmCost = dcmCost
        mintEquipmentID = intEquipmentID
        mintDVOVehicleID = intDVOVehicleID
        m_intParkZoneRowID = intParkZoneRowID
        m_strInvoiceException = strInvoiceException

        m_strWayBill = strWayBill
        m_strModeIdentifier = strModeIdentifier
    End Sub

    ''' <summary>
    ''' Takes the park zone row but no invoice exception; the invoice exception and waybill are set
    ''' to empty strings.
    ''' </summary>
    Public Sub New(ByVal strTransportationName As String, _
                    ByVal intTransportationModeID As Int32, _
                    ByVal blnIsDummy As Boolean, _
                    ByVal intCarrierID As Int32, _
                    ByVal strLoadDriver As String, _
                    ByVal intCustomerID As Int32, _
                    ByVal strBillOfLading As String, _
                    ByVal strTransportationName2 As String, _
                    ByVal strComments As String, _
                    ByVal strCustom1 As String, _
                    ByVal strCustom2 As String, _
                    ByVal strCustom3 As String, _
                    ByVal strCustom4 As String, _
                    ByVal strTrailerNumber As String, _
                    ByVal dcmCost As Decimal, _
                    ByVal intEquipmentID As Int32, _
                    ByVal intDVOVehicleID As Int32, _
                    ByVal intParkZoneRowID As Int32)


        Me.New()

        mstrTransportationName = strTransportationName
        mintTransportationModeID = intTransportationModeID
        mblnIsDummy = blnIsDummy
        mintCarrierID = intCarrierID
        mstrDriver = strLoadDriver
        mintCustomerID = intCustomerID
        mstrBillOfLading = strBillOfLading
        mstrTransportationName2 = strTransportationName2
        mstrComments = strComments
        mstrCustom1 = strCustom1
        mstrCustom2 = strCustom2
        mstrCustom3 = strCustom3
        mstrCustom4 = strCustom4
        mstrTrailerNumber = strTrailerNumber
        mdcmCost = dcmCost
        mintEquipmentID = intEquipmentID
        mintDVOVehicleID = intDVOVehicleID
        m_intParkZoneRowID = intParkZoneRowID
        m_strInvoiceException = ""
        m_strWayBill = ""
    End Sub

    
#End Region

#Region " Properties "

    ''' <summary>
    ''' Setting ID to an existing key before Update, Delete, DeleteVehicleFromLoad, Arrive or Depart
    ''' chooses the row those methods act on. Insert replaces whatever is here with the value
    ''' DA.Load.Insert returns.
    ''' </summary>
    Public Property ID() As Int32
        Get
            Return mintLoadID
        End Get

        Set(ByVal Value As Int32)
            mintLoadID = Value
        End Set
    End Property


    ''' <summary>
    ''' Read back from fdTransportationName1 by Arrive and Depart; ValidateRequiredFields rejects a
    ''' value that is empty after trimming.
    ''' </summary>
    Public Property Name() As String
        Get
            Return mstrTransportationName
        End Get

        Set(ByVal Value As String)
            mstrTransportationName = Value
        End Set
    End Property
    ''' <summary>
    ''' Must be nonzero for Insert and Update to pass validation; Arrive and Depart reload it from
    ''' fdTransportationModeID.
    ''' </summary>
    Public Property TransportationModeID() As Int32
        Get
            Return mintTransportationModeID
        End Get

        Set(ByVal Value As Int32)
            mintTransportationModeID = Value
        End Set
    End Property

    Public Property IsDummy() As Boolean
        Get
            Return mblnIsDummy
        End Get

        Set(ByVal Value As Boolean)
            mblnIsDummy = Value
        End Set
    End Property

    Public Property CarrierID() As Int32
        Get
            Return mintCarrierID
        End Get

        Set(ByVal Value As Int32)
            mintCarrierID = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored in the second transportation name column and reloaded from fdTransportationName2 by
    ''' Arrive and Depart.
    ''' </summary>
    Public Property Name2() As String
        Get
            Return mstrTransportationName2
        End Get

        Set(ByVal Value As String)
            mstrTransportationName2 = Value
        End Set
    End Property

    Public Property Driver() As String
        Get
            Return mstrDriver
        End Get

        Set(ByVal Value As String)
            mstrDriver = Value
        End Set
    End Property

    Public Property CustomerID() As Int32
        Get
            Return mintCustomerID
        End Get

        Set(ByVal Value As Int32)
            mintCustomerID = Value
        End Set
    End Property

    Public Property BillOfLading() As String
        Get
            Return mstrBillOfLading
        End Get

        Set(ByVal Value As String)
            mstrBillOfLading = Value
        End Set
    End Property

    Public Property Comments() As String
        Get
            Return mstrComments
        End Get

        Set(ByVal Value As String)
            mstrComments = Value
        End Set
    End Property

    Public Property Custom1() As String
        Get
            Return mstrCustom1
        End Get

        Set(ByVal Value As String)
            mstrCustom1 = Value
        End Set
    End Property

    Public Property Custom2() As String
        Get
            Return mstrCustom2
        End Get

        Set(ByVal Value As String)
            mstrCustom2 = Value
        End Set
    End Property

    Public Property Custom3() As String
        Get
            Return mstrCustom3
        End Get

        Set(ByVal Value As String)
            mstrCustom3 = Value
        End Set
    End Property

    Public Property Custom4() As String
        Get
            Return mstrCustom4
        End Get

        Set(ByVal Value As String)
            mstrCustom4 = Value
        End Set
    End Property

    Public Property TrailerNumber() As String
        Get
            Return mstrTrailerNumber
        End Get

        Set(ByVal Value As String)
            mstrTrailerNumber = Value
        End Set
    End Property

    Public Property Cost() As Decimal
        Get
            Return mdcmCost
        End Get

        Set(ByVal Value As Decimal)
            mdcmCost = Value
        End Set
    End Property

    Public Property EquipmentID() As String
        Get
            Return mintEquipmentID
        End Get

        Set(ByVal Value As String)
            mintEquipmentID = Value
        End Set
    End Property

    ''' <summary>
    ''' Read only by Insert and Delete; Update leaves the vehicle link unchanged even if this value
    ''' changes.
    ''' </summary>
    Public Property DVOVehicleID() As Int32
        Get
            Return mintDVOVehicleID
        End Get

        Set(ByVal Value As Int32)
            mintDVOVehicleID = Value
        End Set
    End Property

    ''' <summary>
    ''' Read only by Insert, so changing it after the load has been inserted does not move the load
    ''' to another park zone row.
    ''' </summary>
    Public Property ParkZoneRowID() As Int32
        Get
            Return m_intParkZoneRowID
        End Get

        Set(ByVal Value As Int32)
            m_intParkZoneRowID = Value
        End Set

    End Property

    ''' <summary>
    ''' Sent with Insert and Update; Arrive and Depart do not reload it, so it keeps whatever value
    ''' the instance already had.
    ''' </summary>
    Public Property InvoiceException() As String
        Get
            Return m_strInvoiceException
        End Get
        Set(ByVal value As String)
            m_strInvoiceException = value
        End Set
    End Property

    Public Property WayBill() As String
        Get
            Return m_strWayBill
        End Get
        Set(ByVal value As String)
            m_strWayBill = value
        End Set
    End Property

    Public Property ModeIdentifier() As String
        Get
            Return m_strModeIdentifier
        End Get
        Set(ByVal value As String)
            m_strModeIdentifier = value
        End Set
    End Property

    

#End Region

#Region " Public Generic Methods "

    ''' <summary>
    ''' Validates name and mode before the scope opens, so an invalid instance throws before any
    ''' write. Inside the scope the load row is inserted first and its key stored in mintLoadID,
    ''' because the two link calls need that key. Example: with DVOVehicleID 15 and ParkZoneRowID 0,
    ''' the load is inserted, a link between vehicle 15 and the new load ID is written, and the park
    ''' zone step is skipped.
    ''' </summary>
    Public Function Insert() As Int32
        'Validate required fields.
        ValidateRequiredFields()

        Using txscope As New Transactions.TxScope(TransactionScopeOption.Required)

            mintLoadID = DA.Load.Insert(mintCarrierID, mstrTransportationName, mintTransportationModeID, mintCustomerID, _
                                                mblnIsDummy, mstrDriver, mstrBillOfLading, mstrTransportationName2, mstrComments, _
                                                mstrTrailerNumber, mdcmCost, mintEquipmentID, mstrCustom1, mstrCustom2, mstrCustom3, mstrCustom4, m_strInvoiceException, m_strWayBill, m_strModeIdentifier)


            ' Comparing an Int32 with Nothing compares it with 0, so this runs only for a nonzero
            ' vehicle ID.
            If mintDVOVehicleID <> Nothing Then
                DA.DVOVehicleLoad.Insert(mintDVOVehicleID, mintLoadID)
            End If

            ' Same zero test: a park zone row ID of 0 means the load is not placed in any row.
            If m_intParkZoneRowID <> Nothing Then
                DA.ParkZoneRow.Update(m_intParkZoneRowID, mintLoadID)
            End If

            ' Complete is reached only after the insert and both optional link writes returned; an
            ' exception in any step leaves the scope uncompleted when Using disposes it, and the
            ' method then returns nothing.
            txscope.Complete()
            'Return newly generated primary key.
            Return mintLoadID
        End Using

    End Function

    ''' <summary>
    ''' Writes the current field values over the row keyed by mintLoadID and returns the value
    ''' DA.Load.Update gave back, held in rows. The DVO vehicle link and park zone row are not
    ''' touched here, so changes to those two IDs after Insert are not persisted.
    ''' </summary>
    Public Function Update() As Int32
        'Validate required fields.  
        ValidateRequiredFields()

        ' Guards an instance that was neither inserted nor given an ID; validation has already
        ' passed by this point, so a bad name or mode is reported before a missing ID.
        If mintLoadID = 0 Then
            Throw New NullReferenceException("Load ID " & mintLoadID & " does not exist.")
        End If
        Dim rows As Int32 = Nothing
        Using txscope As New Transactions.TxScope(TransactionScopeOption.Required)
            rows = DA.Load.Update(mintLoadID, mblnIsDummy, mintCarrierID, mstrTransportationName, mintTransportationModeID, _
                            mintCustomerID, mstrBillOfLading, mstrTransportationName2, mstrComments, mstrDriver, mstrCustom1, mstrCustom2, mstrCustom3, mstrCustom4, mstrTrailerNumber, mdcmCost, mintEquipmentID, m_strInvoiceException, m_strWayBill, m_strModeIdentifier)
            txscope.Complete()
        End Using
        Return rows
    End Function

   

    ''' <summary>
    ''' Inserts a load straight from the arguments without reading or changing the instance fields,
    ''' and returns the value from DA.Load.Insert as a Long. The invoice exception, waybill and mode
    ''' identifier are not passed. LoadMaintenanceSave uses it for new loads with blnIsDummy set to
    ''' False.
    ''' </summary>
    Public Function CreateLoad(ByVal intCarrierID As Integer, ByVal strTransportationName As String, _
                                ByVal intTransportationModeID As Integer, ByVal blnIsDummy As Boolean, Optional ByVal strLoadDriver As String = "", _
                                Optional ByVal intCustomerID As Integer = 0, Optional ByVal strBillOfLading As String = "", Optional ByVal strTransportationName2 As String = "", _
                                Optional ByVal strComments As String = "", Optional ByVal strCustom1 As String = "", Optional ByVal strCustom2 As String = "", _
                                Optional ByVal strCustom3 As String = "", Optional ByVal strCustom4 As String = "", Optional ByVal strTrailerNumber As String = "", _
                                Optional ByVal dcmCost As Decimal = 0, Optional ByVal intEquipmentID As Integer = 0) As Long

        Dim dstLoad As New DataSet

        ' The name is checked first and the mode only when the name is non-blank, so a blank name
        ' with mode 0 reports the name error.
        If strTransportationName.Trim.Length = 0 Then
            Throw New ValidationException("Invalid Load Name1")
        Else
            ' Nothing for an Integer is 0, so a mode ID of 0 is rejected while any other value,
            ' negative included, passes.
            If intTransportationModeID = Nothing Then
                Throw New ValidationException("Invalid Transportation Mode")
            End If
        End If

        Return DA.Load.Insert(intCarrierID, strTransportationName, intTransportationModeID, intCustomerID, blnIsDummy, strLoadDriver, strBillOfLading, strTransportationName2, strComments, strTrailerNumber, dcmCost, intEquipmentID)

    End Function

    ''' <summary>
    ''' Refuses to run when DeleteLoadValidation finds a departed vehicle, then takes each vehicle
    ''' off the load through RemoveVehicleFromLoad inside one scope. The load row itself stays.
    ''' Returns True after every removal reported success.
    ''' </summary>
    Public Overridable Function DeleteLoad(ByVal intLoadID As Int32, ByVal intUserID As Int32, Optional ByVal strWorkDate As String = "", Optional ByVal strOperator As String = "") As Boolean
        Dim drwLoad As DataRow
        Dim dstLoad As New DataSet


        ' The check runs before the load is read and before the scope opens, so a departed vehicle
        ' stops the call with no writes at all.
        If DeleteLoadValidation(intLoadID) = False Then
            Throw New ValidationException(CStr(intLoadID) & ": can not be deleted. Vehicle(s) on this load has been departed.")
        End If

        ' The result holds load info in its first table and the load's vehicles in its second;
        ' renaming them lets the loop address the vehicle table by name.
        dstLoad = Melsabex.RALDERIA.DA.Load.SelectByLoadID(intLoadID, 0, 0, "", "", False, Melsabex.RALDERIA.DA.ResultSetType.DataSet, 0)
        dstLoad.Tables(0).TableName = "tbLoadInfo"
        dstLoad.Tables(1).TableName = "tbVehiclesInLoad"


        Using txscope As New Transactions.TxScope(TransactionScopeOption.Required)

            ' Each removal logs a RemoveLoad event for the vehicle before its link to the load is
            ' ended.
            For Each drwLoad In dstLoad.Tables("tbVehiclesInLoad").Rows


                If RemoveVehicleFromLoad(drwLoad("fdVehicleID"), intLoadID, intUserID, IIf(strWorkDate.Trim.Length = 0, DBNull.Value, strWorkDate.Trim), IIf(strOperator.Trim.Length = 0, DBNull.Value, strOperator.Trim)) = False Then
                    ' Returning from inside the Using skips Complete, so an override of
                    ' RemoveVehicleFromLoad that reports False leaves the removals already done in
                    ' an uncompleted scope. The base version always returns True, so with it this
                    ' branch is never taken.
                    Return False
                End If

            Next

            txscope.Complete()

        End Using
        Return True
    End Function

    ''' <summary>
    ''' Returns False as soon as one vehicle on the load has a non-null fdActualDepartureDate, and
    ''' True when none has, including when the load has no vehicles. Unlike
    ''' HasAnyVehicleDepartedOrEnded it ignores fdEndDate, so a vehicle with only an end date does
    ''' not block DeleteLoad.
    ''' </summary>
    Public Overridable Function DeleteLoadValidation(ByVal intLoadID As Int32) As Boolean
        Dim drwLoadVehicle As DataRow
        Dim dstLoadVehicle As DataSet

        Try

            dstLoadVehicle = New DataSet

            dstLoadVehicle = Melsabex.RALDERIA.DA.LoadVehicle.GetVehicleFromLoadID(intLoadID)

            For Each drwLoadVehicle In dstLoadVehicle.Tables(0).Rows

                If IsDBNull(drwLoadVehicle("fdActualDepartureDate")) = False Then
                    'vehicle already departed return false 
                    Return False
                End If

            Next

            'all vehicles in load is okay to be deleted 
            Return True

        Finally

            ' Runs whether the loop returned or threw; the Nothing test covers
            ' GetVehicleFromLoadID returning Nothing, since the variable already holds a new
            ' DataSet before that call.
            If dstLoadVehicle Is Nothing = False Then
                dstLoadVehicle.Dispose()
            End If

        End Try

    End Function

    ''' <summary>
    ''' Updates a load from arguments after an optional name check that runs only when a name is
    ''' given. The write happens only for a positive load ID, and passes empty strings in the three
    ''' trailing positions where Update passes the invoice exception, waybill and mode identifier,
    ''' so callers cannot set those three through this method.
    ''' </summary>
    Public Overridable Sub LoadInfoUpdate(ByVal intLoadID As Int32, ByVal blnIsDummy As Boolean, Optional ByVal intCarrierID As Integer = 0, Optional ByVal strTransportationName1 As String = "", Optional ByVal intTransportationModeID As Integer = 0, Optional ByVal intCustomerID As Integer = 0, Optional ByVal strBillOfLading As String = "", Optional ByVal strTransportationName2 As String = "", Optional ByVal strComments As String = "", Optional ByVal strLoadDriver As String = "", Optional ByVal strCustom1 As String = "", Optional ByVal strCustom2 As String = "", Optional ByVal strCustom3 As String = "", Optional ByVal strCustom4 As String = "", Optional ByVal strTrailerNumber As String = "", Optional ByVal dcmCost As Decimal = 0, Optional ByVal intEquipmentID As Int32 = 0)

        Dim dstLoadInfo As DataSet
        Try

            dstLoadInfo = New DataSet

            'Check for duplicate Load Name
            If strTransportationName1.Trim.Length > 0 Then
                dstLoadInfo = DA.Load.FetchByTransportationName1(strTransportationName1)
                If dstLoadInfo.Tables(0).Select("fdLoadID=" & intLoadID).Length = 0 Then
                    Throw New ValidationException("Transportation Name has already been used, Please pick another one")
                End If
            End If

            ' A load ID of 0 or less turns the method into the name check alone, with nothing
            ' written.
            If intLoadID > 0 Then

                DA.Load.Update(intLoadID, blnIsDummy, intCarrierID, strTransportationName1, intTransportationModeID, intCustomerID, strBillOfLading, strTransportationName2, strComments, strLoadDriver, strCustom1, strCustom2, strCustom3, strCustom4, strTrailerNumber, dcmCost, intEquipmentID, "", "", "")

            End If

        Finally

            ' Disposal failures are swallowed so they cannot replace an exception raised earlier
            ' in the outer Try.
            Try
                If dstLoadInfo IsNot Nothing Then
                    dstLoadInfo.Dispose()
                End If
            Catch
            End Try

        End Try

    End Sub

    ''' <summary>
    ''' Logs a RemoveLoad event for the vehicle through Vehicle.LogEvent, with the work date in both
    ''' its date position and its last position, and passes the returned event ID and the end date
    ''' to the link removal. It always returns True; overrides may return False, which DeleteLoad
    ''' checks.
    ''' </summary>
    Public Overridable Function RemoveVehicleFromLoad(ByVal lngVehicleID As Int64, ByVal lngLoadID As Int64, ByVal lngUserID As Int64, ByVal strWorkDate As String, Optional ByVal strOperator As String = "", Optional ByVal strEndDate As String = "") As Boolean

        Dim intEventID As Int32

        'Remove Loads
        intEventID = Vehicle.LogEvent(EnumEvent.RemoveLoad, lngVehicleID, lngUserID, 1, strWorkDate, strOperator, "", "", 0, 0, 0, strWorkDate)

        ' strEndDate defaults to an empty string. ArriveLoad and DepartLoad pass one timestamp
        ' captured at the start of their call, so every vehicle they handle gets the same end
        ' date.
        DA.LoadVehicle.RemoveVehicleFromLoad(lngVehicleID, lngLoadID, intEventID, strEndDate)

        Return True

    End Function

    ''' <summary>
    ''' Logs an AddLoad event for the vehicle, then inserts the load-vehicle link carrying that
    ''' event ID and the current time. The event date is Now when strWorkDate is empty and the work
    ''' date otherwise; IIf evaluates both branches, which has no effect here since neither has side
    ''' effects. Origin, destination, dealer, unit position, securement, comment and scheduled dates
    ''' go to the insert, and arguments the caller omits arrive as 0 or an empty string.
    ''' </summary>
    Public Overridable Function AddVehicleToLoad(ByVal lngLoadID As Int64, ByVal lngVehicleID As Int64, ByVal intUserID As Int32, Optional ByVal strOperator As String = "", Optional ByVal strUnitPosition As String = "", Optional ByVal strActualArrivalDate As String = "", Optional ByVal strActualDepartureDate As String = "", Optional ByVal intOriginID As Int32 = 0, Optional ByVal intDestinationID As Int32 = 0, Optional ByVal lngDealerID As Int64 = 0, Optional ByVal strSecurement As String = "", Optional ByVal strComment As String = "", Optional ByVal strScheduledArrivalDate As String = "", Optional ByVal strScheduledDepartureDate As String = "", Optional ByVal strWorkDate As String = "") As Int64

        Dim lngLoadVehicleID As Int64
        Dim lngEventID As Int64
        Dim lngBillOfLadingID As Int64

        'Log the Add to Load event
        'Add Loads

        lngEventID = Vehicle.LogEvent(EnumEvent.AddLoad, lngVehicleID, intUserID, 1, IIf(strWorkDate = "", Now, strWorkDate), strOperator, "", strComment, 0, 0, 0, strWorkDate)

        ' Now() is read again here, separately from the event's date, so the link's timestamp can
        ' differ slightly from the logged event's.
        DA.LoadVehicle.Insert(lngLoadID, lngVehicleID, "", intDestinationID, strComment, "", intOriginID, strUnitPosition, lngDealerID, strSecurement, lngEventID, Now(), 0L, "", strScheduledArrivalDate, strScheduledDepartureDate, 0L, "")

        Return lngLoadVehicleID
    End Function

    ''' <summary>
    ''' Reads the load and its vehicles through one shared data reader: the first result set
    ''' supplies the load name, the second the vehicles. Before any vehicle is touched the location
    ''' is resolved: a missing location throws, and a non-dealer location needs a park zone. Each
    ''' vehicle is then validated and, in its own scope, taken off the load and arrived. With
    ''' blnArriveInGroup the location and scheduled arrival date go to the query as well.
    ''' </summary>
    Public Function ArriveLoad(ByVal lngLoadID As Int64, ByVal lngUserID As Int64, ByVal lngLocationID As Int64, ByVal strWorkDate As String, ByVal strOperator As String, Optional ByVal intEventSourceID As Integer = 0, Optional ByVal intEventSourceRecordID As Integer = 0, Optional ByVal strScheduledArrivalDate As String = "", Optional ByVal blnArriveInGroup As Boolean = False, Optional ByVal strEventDate As String = "", Optional ByVal strDriver As String = "", Optional ByVal blnApplyHolds As Boolean = False, Optional ByVal intParkZoneID As Int32 = 0, Optional ByVal strBayLocation As String = "") As Int32

        Dim dtrLoadInfo As SqlClient.SqlDataReader
        Dim strLoadName As String
        Dim objLoad As BO.Load
        Dim strNowDate As String

        ' Assigning Now() to a String converts it with the current culture; this one value becomes
        ' the end date of every link removed in this call.
        strNowDate = Now()

        Try

            ' A new base Load carries out the removals, so an override of RemoveVehicleFromLoad on
            ' the current instance's own type is not used by this method.
            objLoad = New Load

            If blnArriveInGroup = True Then
                dtrLoadInfo = DA.Load.SelectByLoadID(lngLoadID, 0, lngLocationID, "", strScheduledArrivalDate, False, DA.ResultSetType.SharedDataReader, 0)
            Else
                dtrLoadInfo = DA.Load.SelectByLoadID(lngLoadID, 0, 0, "", "", False, DA.ResultSetType.SharedDataReader, 0)
            End If

            ' No row in the first result set means no load matched the query, which is reported as
            ' missing load information.
            If dtrLoadInfo.Read Then
                strLoadName = dtrLoadInfo("fdTransportationName1")
                ' Moves the reader to the vehicle result set, so HasRows below reflects the
                ' vehicles; an empty set is reported as the load already arrived.
                dtrLoadInfo.NextResult()

                'Arrive each Vehicle in the Load
                If dtrLoadInfo.HasRows Then
                    Dim dtrLocation As SqlClient.SqlDataReader

                    dtrLocation = DA.Location.FetchWithoutPrivilege(lngLocationID, DA.ResultSetType.SharedDataReader)
                    If dtrLocation.Read Then
                        ' Dealer locations skip the park zone lookup and keep intParkZoneID as
                        ' passed, which may be 0.
                        If Not dtrLocation("fdLocationTypeID") = EnumLocationType.Dealer Then
                            ' Example: location 7 is not a dealer and the caller passes 0, so the
                            ' "D" zone of location 7 is fetched; if that also yields 0 the next
                            ' check throws. A caller value such as 12 is kept as given and no
                            ' lookup runs.
                            intParkZoneID = If(intParkZoneID = 0, DA.ParkZone.FetchIDByLocationIDParkZone(lngLocationID, "D"), intParkZoneID)

                            If intParkZoneID = 0 Then
                                Throw New ValidationException("Location ID(" + CStr(lngLocationID) + ") ' does not have zone D - Drop Zone")
                            End If
                        End If
                    Else
                        Throw New ValidationException("Location ID(" + CStr(lngLocationID) + ") ' does not exist.")
                    End If

                    ' Each iteration validates the vehicle before opening its own scope, and each
                    ' scope completes before the next row is read, so a failure on the third
                    ' vehicle is raised after the first two vehicles' scopes have already
                    ' completed.
                    While dtrLoadInfo.Read

                        '***** Validation ******
                        If lngLocationID <> dtrLoadInfo("fdDestinationID") Then
                            Throw New ValidationException(dtrLoadInfo("fdWholeVIN") & " is attempting to be arrived at a location (" & lngLocationID & ") other than the one specified on the load(" & dtrLoadInfo("fdDestinationID") & ").")

                        End If

                        ' The sequence check uses strEventDate, which is an empty string when the
                        ' caller omits it.
                        If DA.Vehicle.VehicleActionValidateArrivalInSequence(dtrLoadInfo("fdVehicleID"), strEventDate) < 1 Then
                            Throw New ValidationException(dtrLoadInfo("fdWholeVIN") & ". Arrival must not precede an existing outgate.")
                        End If

                        ' Removal comes before arrival inside one scope, and the removal passes
                        ' strNowDate as the link's end date.
                        Using txscope As New Transactions.TxScope(TransactionScopeOption.Required)
                            'Remove Load
                            objLoad.RemoveVehicleFromLoad(dtrLoadInfo("fdVehicleID"), lngLoadID, lngUserID, strWorkDate, strOperator, strNowDate)

                            'Arrive Vehicle
                            DA.VehicleLocation.ArriveVehicle(dtrLoadInfo("fdVehicleID"), lngLocationID, strWorkDate, intParkZoneID, strBayLocation, "", "", lngLoadID, intEventSourceRecordID, intEventSourceID, strEventDate, "", dtrLoadInfo("fdManufacturerID"), lngUserID, blnApplyHolds, strOperator, strDriver)
                            ' Complete is reached only when both the removal and the arrival for
                            ' this vehicle returned.
                            txscope.Complete()
                        End Using

                    End While

                Else
                    Throw New ValidationException("Vehicle(s) that belong to Load # " & strLoadName & " are already arrived.")
                End If


            Else
                Throw New ValidationException("No load information provided.")

            End If

        Finally
            Try
                ' Close sits in its own Try because dtrLoadInfo is still unassigned when
                ' SelectByLoadID throws; the failure from Close is swallowed so the original
                ' exception keeps propagating.
                dtrLoadInfo.Close()

            Catch
            End Try

        End Try

    End Function

    ''' <summary>
    ''' Loads the load and its vehicles as a DataSet, choosing the query by argument: one vehicle
    ''' when intVehicleID is positive, otherwise the whole load, or with blnDepartInGroup the
    ''' location and scheduled departure date go to the query too. IsWorkOrderOpen must return True
    ''' before anything else. Each vehicle must still be at the departure location and pass the
    ''' outgate sequence check; then, in its own scope, it is taken off the load when the load's
    ''' fdDummy is true and departed through Vehicle.DepartVehicle.
    ''' </summary>
    Public Overridable Function DepartLoad(ByVal lngLoadID As Int64, ByVal lngUserID As Int64, ByVal lngLocationID As Int64, ByVal strWorkDate As String, Optional ByVal strOperator As String = "", Optional ByVal intEventSourceID As Integer = 0, Optional ByVal intEventSourceRecordID As Integer = 0, Optional ByVal strScheduledDepartureDate As String = "", Optional ByVal blnDepartInGroup As Boolean = False, Optional ByVal strEventDate As String = "", Optional ByVal intVehicleID As Int32 = 0) As Int32

        Dim dstLoadInfo As DataSet
        Dim drwVehicleInLoad As DataRow
        Dim dtrVehicleLocation As DataSet
        Dim lngEventID As Int64
        Dim strErrorMsg As String
        Dim strLoadName As String
        Dim objVehicle As BO.Vehicle
        Dim objLoad As BO.Load
        Dim strNowDate As String

        ' One timestamp string, captured once, serves as the end date of every link removed in
        ' this call.
        strNowDate = Now()

        Try

            objVehicle = New Vehicle
            dstLoadInfo = New DataSet

            'Get the Load List
            objLoad = New Load

            ' The vehicle ID goes in the query's last argument where the other branches pass 0,
            ' and the work order check is then made for that vehicle rather than the whole load.
            If intVehicleID > 0 Then
                dstLoadInfo = Melsabex.RALDERIA.DA.Load.SelectByLoadID(lngLoadID, 0, 0, "", "", False, Melsabex.RALDERIA.DA.ResultSetType.DataSet, intVehicleID)
                ' strErrorMsg receives the message thrown when the work order check returns False.
                If Not (IsWorkOrderOpen(lngLocationID, strErrorMsg, intVehicleID)) Then
                    ' strErrorMsg is filled only through IsWorkOrderOpen's ByRef parameter; the
                    ' base IsWorkOrderOpen always returns True, so this throw happens only with an
                    ' override.
                    Throw New ValidationException(strErrorMsg)
                End If
            Else
                If blnDepartInGroup = False Then
                    dstLoadInfo = Melsabex.RALDERIA.DA.Load.SelectByLoadID(lngLoadID, 0, 0, "", "", False, Melsabex.RALDERIA.DA.ResultSetType.DataSet, 0)
                Else
                    dstLoadInfo = Melsabex.RALDERIA.DA.Load.SelectByLoadID(lngLoadID, lngLocationID, 0, strScheduledDepartureDate, "", False, Melsabex.RALDERIA.DA.ResultSetType.DataSet, 0)
                End If
                ' For a whole or grouped load the check receives 0 for the vehicle and the load ID
                ' instead.
                If Not (IsWorkOrderOpen(lngLocationID, strErrorMsg, 0, lngLoadID)) Then
                    Throw New ValidationException(strErrorMsg)
                End If
            End If
            ' Naming the tables lets later steps address them by name; a result with fewer than
            ' two tables throws here, before any vehicle is checked.
            dstLoadInfo.Tables(0).TableName = "tbLoadInfo"
            dstLoadInfo.Tables(1).TableName = "tbVehicleInLoad"

            'Validate Load info
            If dstLoadInfo.Tables("tbLoadInfo").Rows.Count = 0 Then
                Throw New ValidationException("No load information provided.")
            End If

            ' An empty vehicle table is reported as the load already departed, using the first
            ' load row's fdTransportationName1 in the message.
            If dstLoadInfo.Tables("tbVehicleInLoad").Rows.Count = 0 Then
                Throw New ValidationException("Vehicle(s) that belong to Load # " & dstLoadInfo.Tables(0).Rows(0).Item("fdTransportationName1") & " already Departed")
            End If

            '***** Validation ****** 
            'Depart each Vehicle in the Load
            For Each drwVehicleInLoad In dstLoadInfo.Tables("tbVehicleInLoad").Rows
                ' The first table of the fetched vehicle locations is filtered for rows at
                ' lngLocationID with a null fdEndDate. Example: for location 42 the filter is
                ' "fdLocationID = 42 and fdEndDate is null", and no match stops the whole call at
                ' this vehicle.
                dtrVehicleLocation = DA.VehicleLocation.Fetch(drwVehicleInLoad("fdVehicleID"), "")
                If dtrVehicleLocation.Tables(0).Select("fdLocationID = " & lngLocationID & " and fdEndDate is null ").Length = 0 Then
                    Throw New ValidationException(drwVehicleInLoad("fdWholeVIN") & " is not at departure location.")
                End If

                ' A result below 1 rejects the outgate; the check uses strEventDate, empty when
                ' the caller omits it.
                If DA.Vehicle.VehicleActionValidateOutgateInSequence(drwVehicleInLoad("fdVehicleID"), strEventDate) < 1 Then
                    Throw New ValidationException(drwVehicleInLoad("fdWholeVIN") & ". Outgate must not precede an existing vehicle event.")
                End If

                'Begin transaction.
                Using transaction As New Transactions.TxScope(TransactionScopeOption.Required)
                    'Remove the vehicle(s) from the load.
                    If dstLoadInfo.Tables("tbLoadInfo").Rows(0).Item("fdDummy") Then
                        ' Only loads whose fdDummy is true lose the vehicle link on departure; on
                        ' other loads the link stays after the vehicle departs.
                        objLoad.RemoveVehicleFromLoad(drwVehicleInLoad("fdVehicleID"), lngLoadID, lngUserID, strWorkDate, strOperator, strNowDate)
                    End If

                    'Depart Vehicle
                    objVehicle.DepartVehicle(drwVehicleInLoad("fdVehicleID"), lngUserID, lngLocationID, strWorkDate, lngLoadID, intEventSourceID, intEventSourceRecordID, strEventDate, "", strOperator, "", "")

                    ' Complete is reached only when the optional removal and the departure both
                    ' returned; earlier vehicles have already completed their own scopes.
                    transaction.Complete()
                End Using

            Next

        Finally
            Try
                ' Disposal errors are swallowed so they do not hide an exception from the
                ' validation or departure steps.
                If dstLoadInfo Is Nothing = False Then
                    dstLoadInfo.Dispose()

                End If
            Catch
            End Try

        End Try

    End Function

    ''' <summary>
    ''' Saves a load edited as a DataSet with a single-row "tbLoadInfo" table and a
    ''' "tbVehiclesInLoad" table, inside one scope, and returns the load ID. A new load is created
    ''' through CreateLoad, its ID written back into the caller's dataset, vehicles flagged
    ''' fdIsNewVIN = 1 inserted, and every vehicle attached. An existing load is updated through
    ''' LoadInfoUpdate and its vehicle list reconciled through ConsolidateVehicleInLoad, which adds,
    ''' deletes or updates links as the dataset differs from the stored load.
    ''' </summary>
    Public Overridable Function LoadMaintenanceSave(ByRef dstNewLoadData As DataSet, ByVal intUserID As Int32, ByVal blnIsNewLoad As Boolean, Optional ByVal strOperatorName As String = "") As Int32

        Dim objVehicle As Vehicle
        Dim drwVehiclein As DataRow
        Dim lngLoadID As Int32

        objVehicle = New Vehicle

        Using txscope As New Transactions.TxScope(TransactionScopeOption.Required)
            'Update Existing Load Info
            If blnIsNewLoad = True Then
                Dim dtbLoadInfo As DataTable
                dtbLoadInfo = dstNewLoadData.Tables("tbLoadInfo")
                ' Reads only row 0 of tbLoadInfo, and the dummy flag is fixed at False whatever
                ' the table holds.
                lngLoadID = CreateLoad(dtbLoadInfo.Rows(0).Item("fdCarrierID"), dtbLoadInfo.Rows(0).Item("fdTransportationName1"), dtbLoadInfo.Rows(0).Item("fdTransportationModeID"), False, dtbLoadInfo.Rows(0).Item("fdLoadDriver"), dtbLoadInfo.Rows(0).Item("fdCustomerID"), dtbLoadInfo.Rows(0).Item("fdBillOfLading"), dtbLoadInfo.Rows(0).Item("fdTransportationName2"), dtbLoadInfo.Rows(0).Item("fdComments"), dtbLoadInfo.Rows(0).Item("fdCustom1"), dtbLoadInfo.Rows(0).Item("fdCustom2"), dtbLoadInfo.Rows(0).Item("fdCustom3"), dtbLoadInfo.Rows(0).Item("fdCustom4"), dtbLoadInfo.Rows(0).Item("fdTrailerNumber"), dtbLoadInfo.Rows(0).Item("fdCost"), dtbLoadInfo.Rows(0).Item("fdEquipmentID"))
                dtbLoadInfo = Nothing
                ' Writing the key back through the ByRef dataset lets the caller see the new
                ' load's ID in its own row.
                dstNewLoadData.Tables("tbLoadInfo").Rows(0).Item("fdLoadID") = lngLoadID

                For Each drwVehiclein In dstNewLoadData.Tables("tbVehiclesInLoad").Rows
                    ' A new VIN gets its vehicle row first and the resulting ID is stored in the
                    ' dataset row, so the AddVehicleToLoad call just below reads the new ID.
                    If drwVehiclein("fdIsNewVIN") = 1 Then
                        drwVehiclein("fdVehicleID") = objVehicle.Insert(drwVehiclein("fdWholeVIN"), intUserID)
                    End If
                    ' The two empty argument slots leave the dealer ID at 0 and the comment empty,
                    ' and no work date is passed, so AddVehicleToLoad logs each AddLoad event with
                    ' Now as its date.
                    AddVehicleToLoad(lngLoadID, drwVehiclein("fdVehicleID"), intUserID, IIf(IsDBNull(dstNewLoadData.Tables("tbLoadInfo").Rows(0).Item("fdOperator")) = True, "", dstNewLoadData.Tables("tbLoadInfo").Rows(0).Item("fdOperator")), IIf(IsDBNull(drwVehiclein("fdUnitPosition")) = True, "", drwVehiclein("fdUnitPosition")), IIf(IsDBNull(drwVehiclein("fdActualArrivalDate")) = True, "", drwVehiclein("fdActualArrivalDate")), IIf(IsDBNull(drwVehiclein("fdActualDepartureDate")) = True, "", drwVehiclein("fdActualDepartureDate")), IIf(IsDBNull(drwVehiclein("fdOriginID")) = True, "", drwVehiclein("fdOriginID")), IIf(IsDBNull(drwVehiclein("fdDestinationID")) = True, "", drwVehiclein("fdDestinationID")), , IIf(IsDBNull(drwVehiclein("fdSecurement")) = True, "", drwVehiclein("fdSecurement")), , IIf(IsDBNull(drwVehiclein("fdScheduledArrivalDate")) = True, "", drwVehiclein("fdScheduledArrivalDate")), IIf(IsDBNull(drwVehiclein("fdScheduledDepartureDate")) = True, "", drwVehiclein("fdScheduledDepartureDate")))
                Next


            Else
                Dim dtbLoadInfo As DataTable
                dtbLoadInfo = dstNewLoadData.Tables("tbLoadInfo")
                ' For an existing load the returned ID is the one the dataset already carries.
                lngLoadID = dtbLoadInfo.Rows(0).Item("fdLoadID")
                ' LoadInfoUpdate runs its name check and write inside the scope opened here, with
                ' the dummy flag fixed at False.
                LoadInfoUpdate(dtbLoadInfo.Rows(0).Item("fdLoadID"), False, dtbLoadInfo.Rows(0).Item("fdCarrierID"), dtbLoadInfo.Rows(0).Item("fdTransportationName1"), dtbLoadInfo.Rows(0).Item("fdTransportationModeID"), dtbLoadInfo.Rows(0).Item("fdCustomerID"), dtbLoadInfo.Rows(0).Item("fdBillOfLading"), dtbLoadInfo.Rows(0).Item("fdTransportationName2"), dtbLoadInfo.Rows(0).Item("fdComments"), dtbLoadInfo.Rows(0).Item("fdLoadDriver"), dtbLoadInfo.Rows(0).Item("fdCustom1"), dtbLoadInfo.Rows(0).Item("fdCustom2"), dtbLoadInfo.Rows(0).Item("fdCustom3"), dtbLoadInfo.Rows(0).Item("fdCustom4"), dtbLoadInfo.Rows(0).Item("fdTrailerNumber"), dtbLoadInfo.Rows(0).Item("fdCost"), dtbLoadInfo.Rows(0).Item("fdEquipmentID"))
                dtbLoadInfo = Nothing
                'Replacement for AddVehicleToLoad and RemoveVehicleFromLoad
                'Only flag the record in the new data set
                ConsolidateVehicleInLoad(dstNewLoadData, intUserID, strOperatorName)

            End If
            ' Complete runs only after every create, insert, update and consolidation step
            ' returned; an exception anywhere in either branch leaves the scope uncompleted.
            txscope.Complete()
        End Using
        Return lngLoadID
    End Function

    ''' <summary>
    ''' Reads the stored load and its vehicles by the dataset's fdLoadID, then makes two passes. The
    ''' first adds vehicles present in the dataset but not stored, skipping any whose
    ''' fdActualArrivalDate is set. The second walks the stored vehicles: one absent from the
    ''' dataset has its link deleted, one matched exactly once has its link updated from the dataset
    ''' row, and more matches leave it alone. Example: stored 10 and 11, dataset 11 and 12 with no
    ''' arrival date, so 12 is added, 10 deleted and 11 updated.
    ''' </summary>
    Public Overridable Sub ConsolidateVehicleInLoad(ByRef dstNewLoadData As DataSet, ByVal intUserID As Int32, Optional ByVal strOperatorName As String = "")
        Dim dstLoadInfo As DataSet
        Dim drwVehiclein As DataRow
        Dim drwLoadIN As DataRow
        Dim drwLoadVehicleOUT() As DataRow
        Dim objLoadVehicle As LoadVehicle
        Dim strOperator As String
        Try
            dstLoadInfo = New DataSet
            objLoadVehicle = New LoadVehicle

            ' The stored copy is read once before any change, so vehicles added in the first pass
            ' are not in it and the second pass neither deletes nor updates them.
            dstLoadInfo = Melsabex.RALDERIA.DA.Load.SelectByLoadID(dstNewLoadData.Tables("tbLoadInfo").Rows(0).Item("fdLoadID"), 0, 0, "", "", False, Melsabex.RALDERIA.DA.ResultSetType.DataSet, 0)
            dstLoadInfo.Tables(0).TableName = "tbLoadInfo"
            dstLoadInfo.Tables(1).TableName = "tbVehiclesInLoad"
            '*** ADD NEW VEHICLE ***
            For Each drwLoadIN In dstNewLoadData.Tables("tbVehiclesInLoad").Rows
                'Get the matching vehicle in the database record
                dstLoadInfo.Tables("tbVehiclesInLoad").DefaultView.RowFilter = "fdVehicleID=" & drwLoadIN("fdVehicleID")
                ' A count of 0 through the filtered view means this vehicle has no stored link on
                ' the load.
                If dstLoadInfo.Tables("tbVehiclesInLoad").DefaultView.Count = 0 Then
                    ' OrElse keeps CStr away from a DBNull value, and an arrival date that is
                    ' blank after trimming counts as absent.
                    If IsDBNull(drwLoadIN("fdActualArrivalDate")) OrElse CStr(drwLoadIN("fdActualArrivalDate")).Trim.Length = 0 Then
                        ' Here missing origin and destination become 0, the actual dates are
                        ' passed as empty strings, and as in LoadMaintenanceSave the dealer ID and
                        ' comment slots are left empty.
                        AddVehicleToLoad(dstLoadInfo.Tables("tbLoadInfo").Rows(0).Item("fdLoadID"), drwLoadIN("fdVehicleID"), intUserID, IIf(IsDBNull(dstNewLoadData.Tables("tbLoadInfo").Rows(0).Item("fdOperator")) = True, "", dstNewLoadData.Tables("tbLoadInfo").Rows(0).Item("fdOperator")), IIf(IsDBNull(drwLoadIN("fdUnitPosition")) = True, "", drwLoadIN("fdUnitPosition")), "", "", IIf(IsDBNull(drwLoadIN("fdOriginID")) = True, 0, drwLoadIN("fdOriginID")), IIf(IsDBNull(drwLoadIN("fdDestinationID")) = True, 0, drwLoadIN("fdDestinationID")), , IIf(IsDBNull(drwLoadIN("fdSecurement")) = True, "", drwLoadIN("fdSecurement")), , IIf(IsDBNull(drwLoadIN("fdScheduledArrivalDate")) = True, "", drwLoadIN("fdScheduledArrivalDate")), IIf(IsDBNull(drwLoadIN("fdScheduledDepartureDate")) = True, "", drwLoadIN("fdScheduledDepartureDate")))
                    End If
                End If
                ' Clearing the filter leaves the view unfiltered after each iteration; the second
                ' pass enumerates Rows directly, which a view filter does not restrict.
                dstLoadInfo.Tables("tbVehiclesInLoad").DefaultView.RowFilter = ""
            Next

            '*** REMOVE VEHICLE ***
            For Each drwVehiclein In dstLoadInfo.Tables("tbVehiclesInLoad").Rows
                ' Select returns every dataset row with this vehicle ID, and their count decides
                ' between delete, update and nothing.
                drwLoadVehicleOUT = dstNewLoadData.Tables("tbVehiclesInLoad").Select("fdVehicleID=" & drwVehiclein("fdVehicleID"))
                If drwLoadVehicleOUT.Length = 0 Then
                    DA.LoadVehicle.DeleteVehicleFromLoad(dstNewLoadData.Tables("tbLoadInfo").Rows(0).Item("fdLoadID"), drwVehiclein("fdVehicleID"))
                ElseIf drwLoadVehicleOUT.Length = 1 Then
                    ' The update is keyed by the dataset row's fdLoadVehicleID and sends its unit
                    ' position, scheduled departure and arrival dates, origin, destination, route,
                    ' dealer and securement, with DBNull replaced by 0 or an empty string; the
                    ' last two values are always empty strings.
                    DA.LoadVehicle.UpdateLoadVehicle(drwLoadVehicleOUT.GetValue(0).Item("fdLoadVehicleID"), IIf(IsDBNull(drwLoadVehicleOUT.GetValue(0).Item("fdUnitPosition")) = True, "", drwLoadVehicleOUT.GetValue(0).Item("fdUnitPosition")), IIf(IsDBNull(drwLoadVehicleOUT.GetValue(0).Item("fdScheduledDepartureDate")) = True, "", drwLoadVehicleOUT.GetValue(0).Item("fdScheduledDepartureDate")), IIf(IsDBNull(drwLoadVehicleOUT.GetValue(0).Item("fdScheduledArrivalDate")) = True, "", drwLoadVehicleOUT.GetValue(0).Item("fdScheduledArrivalDate")), IIf(IsDBNull(drwLoadVehicleOUT.GetValue(0).Item("fdOriginID")) = True, 0, drwLoadVehicleOUT.GetValue(0).Item("fdOriginID")), IIf(IsDBNull(drwLoadVehicleOUT.GetValue(0).Item("fdDestinationID")) = True, 0, drwLoadVehicleOUT.GetValue(0).Item("fdDestinationID")), IIf(IsDBNull(drwLoadVehicleOUT.GetValue(0).Item("fdRouteID")) = True, 0, drwLoadVehicleOUT.GetValue(0).Item("fdRouteID")), IIf(IsDBNull(drwLoadVehicleOUT.GetValue(0).Item("fdDealerID")) = True, 0, drwLoadVehicleOUT.GetValue(0).Item("fdDealerID")), IIf(IsDBNull(drwLoadVehicleOUT.GetValue(0).Item("fdSecurement")) = True, "", drwLoadVehicleOUT.GetValue(0).Item("fdSecurement")), "", "")
                End If
            Next

        Finally
            Try
                ' Disposal errors are swallowed so they do not replace an exception from either
                ' pass.
                If dstLoadInfo Is Nothing = False Then
                    dstLoadInfo.Dispose()

                End If
            Catch
            End Try

        End Try

    End Sub

    ''' <summary>
    ''' Checked by DepartLoad before any vehicle is departed; this version returns True without
    ''' setting strErrorMsg. An override that returns False with a message makes DepartLoad throw
    ''' that message as a ValidationException.
    ''' </summary>
    Public Overridable Function IsWorkOrderOpen(ByVal intLocationID As Int32, ByRef strErrorMsg As String, Optional ByVal intVehicleID As Int32 = 0, Optional ByVal intLoadID As Int32 = 0) As Boolean

        Return True

    End Function

#End Region

#Region " Public Instance Methods (to be deprecated) "

    ''' <summary>
    ''' Arrives a load through LoadVehicle objects. It reloads the instance fields from the first
    ''' result set of DA.Load.Select, overwriting values set earlier; fields not read there, such as
    ''' the waybill, keep their values. It then builds one LoadVehicle per row of the second result
    ''' set and adds each vehicle's Arrive result to the returned collection. No scope is opened
    ''' here. An unknown load throws InvalidOperationException, a load without vehicles
    ''' ValidationException.
    ''' </summary>
    Public Function Arrive(ByVal dtmEventDate As DateTime, ByVal strOperator As String, ByVal intShift As Int32, ByVal dtmWorkDate As DateTime, ByVal intEventSourceID As Int32, ByVal intEventSourceRecordID As Int32, ByVal intUserID As Int32) As Load.LocationChangedEventResults

        ' Nothing compared with an Int32 is 0, so an unset load ID stops the call before any
        ' query.
        If mintLoadID = Nothing Then
            Throw New InvalidOperationException("A Load ID must be specified.")
        End If

        Dim objResults As Load.LocationChangedEventResults = Nothing

        'Populate the load information.
        Using drLoad As SqlClient.SqlDataReader = DirectCast(DA.Load.Select(mintLoadID, Melsabex.RALDERIA.DA.ResultSetType.SharedDataReader), SqlClient.SqlDataReader)
            ' IsNothing guards the DirectCast of a Nothing result, which yields Nothing rather
            ' than throwing.
            If Not IsNothing(drLoad) AndAlso drLoad.HasRows Then
                'Create the results collection.
                objResults = New Load.LocationChangedEventResults

                'Populate the load.
                drLoad.Read()
                With drLoad
                    ' ReplaceNull is called on the reader as an extension, and its value for each
                    ' column overwrites the matching field.
                    mstrTransportationName = .ReplaceNull(Of String)("fdTransportationName1")
                    mintTransportationModeID = .ReplaceNull(Of Int32)("fdTransportationModeID")
                    mblnIsDummy = .ReplaceNull(Of Boolean)("fdDummy")
                    mintCarrierID = .ReplaceNull(Of Int32)("fdCarrierID")
                    mstrDriver = .ReplaceNull(Of String)("fdLoadDriver")
                    mintCustomerID = .ReplaceNull(Of Int32)("fdCustomerID")
                    mstrBillOfLading = .ReplaceNull(Of String)("fdBillOfLading")
                    mstrTransportationName2 = .ReplaceNull(Of String)("fdTransportationName2")
                    mstrComments = .ReplaceNull(Of String)("fdComments")
                    mstrCustom1 = .ReplaceNull(Of String)("fdCustom1")
                    mstrCustom2 = .ReplaceNull(Of String)("fdCustom2")
                    mstrCustom3 = .ReplaceNull(Of String)("fdCustom3")
                    mstrCustom4 = .ReplaceNull(Of String)("fdCustom4")
                    mstrTrailerNumber = .ReplaceNull(Of String)("fdTrailerNumber")
                    mdcmCost = .ReplaceNull(Of Decimal)("fdCost")
                    mintEquipmentID = .ReplaceNull(Of Int32)("fdEquipmentID")
                End With
                'Move to the results.
                If Not drLoad.NextResult() OrElse Not drLoad.HasRows Then
                    'Throw an exception.
                    Throw New ValidationException("Load ID " & mintLoadID & " does not have any vehicles on it.")
                End If

                'Arrive the load by arriving each vehicle.
                With drLoad
                    While drLoad.Read

                        ' Each load-vehicle object is built with this instance, whose fields were
                        ' just reloaded, and the row's vehicle, origin and destination IDs.
                        Dim objLoadVehicle As LoadVehicle = New LoadVehicle(Me, .ReplaceNull(Of Int32)("fdVehicleID"), .ReplaceNull(Of Int32)("fdOriginID"), .ReplaceNull(Of Int32)("fdDestinationID"))
                        ' Nothing goes in the first and sixth positions of each vehicle's Arrive;
                        ' the dates, operator, shift, event source and user come from this
                        ' method's arguments.
                        objResults.Add(objLoadVehicle.Arrive(Nothing, dtmEventDate, strOperator, intShift, dtmWorkDate, Nothing, intEventSourceID, intEventSourceRecordID, intUserID))

                    End While
                End With
            Else
                'Throw an exception.
                Throw New InvalidOperationException("Load ID " & mintLoadID & " does not exist in the database.")
            End If

            'Close the data reader.
            drLoad.Close()
        End Using

        Return objResults

    End Function

    ''' <summary>
    ''' Mirrors Arrive but departs vehicles, skipping any whose LoadVehicle has an OriginLocationID
    ''' of 0, so the returned collection can hold fewer entries than the load has vehicles. After
    ''' the loop ParkZoneRow.EmptyByLoad is called with this load's ID. As in Arrive, the fields are
    ''' reloaded from the database and no scope is opened.
    ''' </summary>
    Public Function Depart(ByVal dtmEventDate As DateTime, ByVal strOperator As String, ByVal intShift As Int32, ByVal dtmWorkDate As DateTime, ByVal intEventSourceID As Int32, ByVal intEventSourceRecordID As Int32, ByVal intUserID As Int32) As Load.LocationChangedEventResults

        ' An unset load ID, 0, stops the call before any query.
        If mintLoadID = Nothing Then
            Throw New InvalidOperationException("A Load ID must be specified.")
        End If

        Dim objResults As Load.LocationChangedEventResults = Nothing

        'Populate the load information.
        Using drLoad As SqlClient.SqlDataReader = DirectCast(DA.Load.Select(mintLoadID, Melsabex.RALDERIA.DA.ResultSetType.SharedDataReader), SqlClient.SqlDataReader)
            ' IsNothing guards a Nothing reader returned through DirectCast before HasRows is
            ' read.
            If Not IsNothing(drLoad) AndAlso drLoad.HasRows Then
                'Create the results collection.
                objResults = New Load.LocationChangedEventResults

                'Populate the load.
                drLoad.Read()
                With drLoad
                    mstrTransportationName = .ReplaceNull(Of String)("fdTransportationName1")
                    mintTransportationModeID = .ReplaceNull(Of Int32)("fdTransportationModeID")
                    mblnIsDummy = .ReplaceNull(Of Boolean)("fdDummy")
                    mintCarrierID = .ReplaceNull(Of Int32)("fdCarrierID")
                    mstrDriver = .ReplaceNull(Of String)("fdLoadDriver")
                    mintCustomerID = .ReplaceNull(Of Int32)("fdCustomerID")
                    mstrBillOfLading = .ReplaceNull(Of String)("fdBillOfLading")
                    mstrTransportationName2 = .ReplaceNull(Of String)("fdTransportationName2")
                    mstrComments = .ReplaceNull(Of String)("fdComments")
                    mstrCustom1 = .ReplaceNull(Of String)("fdCustom1")
                    mstrCustom2 = .ReplaceNull(Of String)("fdCustom2")
                    mstrCustom3 = .ReplaceNull(Of String)("fdCustom3")
                    mstrCustom4 = .ReplaceNull(Of String)("fdCustom4")
                    mstrTrailerNumber = .ReplaceNull(Of String)("fdTrailerNumber")
                    mdcmCost = .ReplaceNull(Of Decimal)("fdCost")
                    mintEquipmentID = .ReplaceNull(Of Int32)("fdEquipmentID")
                End With

                'Move to the results.
                If Not drLoad.NextResult() OrElse Not drLoad.HasRows Then
                    'Throw an exception.
                    Throw New ValidationException("Load ID " & mintLoadID & " does not have any vehicles on it.")
                End If

                'Depart the load by departing each vehicle.
                With drLoad
                    While drLoad.Read

                        Dim objLoadVehicle As LoadVehicle = New LoadVehicle(Me, .ReplaceNull(Of Int32)("fdVehicleID"), .ReplaceNull(Of Int32)("fdOriginID"), .ReplaceNull(Of Int32)("fdDestinationID"))
                        'Check if the load vehicle (Origin location) is dropped into the drop zone location or not
                        If objLoadVehicle.OriginLocationID <> Nothing Then
                            ' Only vehicles with a nonzero origin are departed and contribute a
                            ' result to the collection.
                            objResults.Add(objLoadVehicle.Depart(Nothing, dtmEventDate, strOperator, intShift, dtmWorkDate, Nothing, intEventSourceID, intEventSourceRecordID, intUserID))
                        End If
                    End While
                End With
                'Delete From Parkzone Row
                ParkZoneRow.EmptyByLoad(ID)

            Else
                'Throw an exception.
                Throw New InvalidOperationException("Load ID " & mintLoadID & " does not exist in the database.")
            End If

            'Close the data reader.
            drLoad.Close()
        End Using

        Return objResults

    End Function

#End Region

#Region " Public Instance Methods "

    ''' <summary>
    ''' Deletes a load. Each load vehicle is removed from the load, along with each load vehicle record itself.
    ''' </summary>
    Public Sub Delete()

        ' An unset load ID, 0, stops the delete before any scope opens.
        If mintLoadID = Nothing Then
            Throw New InvalidOperationException("A Load ID must be specified to delete a load.")
        End If

        'Use a transaction to ensure everything is deleted, or nothing is deleted.
        Using txscope As New Transactions.TxScope(TransactionScopeOption.Required)

            'Get the vehicles to remove from the load.
            Using dstVehiclesInLoad As DataSet = DA.LoadVehicle.GetVehicleFromLoadID(mintLoadID)
                ' A missing dataset or one with no tables skips the vehicle step, and the DVO
                ' link, park zone row and load are still removed.
                If Not IsNothing(dstVehiclesInLoad) AndAlso dstVehiclesInLoad.Tables.Count > 0 Then
                    ' If any vehicle on the load has a departure or end date, the
                    ' ValidationException is thrown inside the scope, so nothing after it in the
                    ' block runs.
                    Using dtbVehiclesInLoad As DataTable = dstVehiclesInLoad.Tables(0)
                        'Verify that none of the vehicles on the load have already departed.
                        If HasAnyVehicleDepartedOrEnded(dtbVehiclesInLoad) Then
                            Throw New ValidationException("Load ID " & mintLoadID & " cannot be deleted. Vehicle(s) on this load have already departed.")
                        Else
                            'Delete each vehicle and the vehicle event records associated with it.
                            Dim drVehiclesInLoad As DataRow
                            ' Each link is removed through the protected overload, which deletes
                            ' the link and its begin event and, when nonzero, its end event in its
                            ' own nested scope.
                            For Each drVehiclesInLoad In dtbVehiclesInLoad.Rows
                                DeleteVehicleFromLoad(drVehiclesInLoad("fdVehicleID"), drVehiclesInLoad.ReplaceNull(Of Int32)("fdBeginVehicleEventID"), drVehiclesInLoad.ReplaceNull(Of Int32)("fdEndVehicleEventID"))
                            Next
                        End If
                    End Using
                End If
            End Using
            'Delete the connection to the DVO vehicle (if it exists).
            If mintDVOVehicleID <> Nothing Then
                ' Runs only when this instance's DVO vehicle ID is nonzero, so an instance built
                ' with the load ID alone skips the DVO link.
                DA.DVOVehicleLoad.Delete(mintDVOVehicleID, mintLoadID)
            End If

            'Delete the connection to the park zone row (if it exists).

            DA.ParkZoneRow.EmptyLoad(mintLoadID)

            'Delete the load.
            DA.Load.Delete(mintLoadID)

            ' The load row is deleted only after the vehicle links, DVO link and park zone row
            ' handled for this load ID; Complete follows only when all those steps returned.
            txscope.Complete()
        End Using

    End Sub

    ''' <summary>
    ''' Removes a vehicle from a load and takes the load vehicle record out of the database.
    ''' </summary>
    ''' <param name="intLoadVehicleID">The ID of the load vehicle record to be removed.</param>
    ''' <remarks>This action also deletes the departure event for the vehicle.</remarks>
    ''' <exception cref="InvalidOperationException"></exception>
    Public Sub DeleteVehicleFromLoad(ByVal intLoadVehicleID As Int32)

        ' An unset load ID, 0, stops the call before any query.
        If mintLoadID = Nothing Then
            Throw New InvalidOperationException("A Load ID must be specified to delete a load vehicle record.")
        End If

        'Get the vehicle info to remove.
        Using dstVehiclesInLoad As DataSet = DA.LoadVehicle.GetVehicleFromLoadID(mintLoadID)
            If Not IsNothing(dstVehiclesInLoad) AndAlso dstVehiclesInLoad.Tables.Count > 0 Then
                ' Any departed or ended vehicle on the load blocks the removal of every vehicle,
                ' not only the one requested.
                Using dtbVehiclesInLoad As DataTable = dstVehiclesInLoad.Tables(0)
                    'Verify that none of the vehicles on the load have already departed.
                    If HasAnyVehicleDepartedOrEnded(dtbVehiclesInLoad) Then
                        Throw New ValidationException("Load ID " & mintLoadID & " cannot be deleted. Vehicle(s) on this load have already departed.")
                    Else
                        'Delete each vehicle and the vehicle event records associated with it.
                        Dim drVehiclesInLoad As DataRow
                        For Each drVehiclesInLoad In dtbVehiclesInLoad.Rows
                            ' Matches on fdLoadVehicleID; when no row matches the given ID the
                            ' method returns without any change or error. No scope is opened here,
                            ' since the protected overload opens its own.
                            If drVehiclesInLoad("fdLoadVehicleID") = intLoadVehicleID Then
                                DeleteVehicleFromLoad(drVehiclesInLoad("fdVehicleID"), drVehiclesInLoad.ReplaceNull(Of Int32)("fdBeginVehicleEventID"), drVehiclesInLoad.ReplaceNull(Of Int32)("fdEndVehicleEventID"))
                            End If
                        Next
                    End If
                End Using
            End If
        End Using

    End Sub

    ''' <summary>
    ''' Removes a vehicle from a load and takes the load vehicle record out of the database.
    ''' </summary>
    ''' <param name="intVehicleID">The ID of the vehicle to be removed.</param>
    ''' <param name="intBeginVehicleEventID">The ID of the vehicle event that is the begin event for this relationship between load and vehicle.</param>
    ''' <param name="intEndVehicleEventID">The ID of the vehicle event that is the end event for this relationship between load and vehicle.</param>
    ''' <remarks>Both the begin (add) and end (departure) events are deleted by this process.</remarks>
    ''' <exception cref="InvalidOperationException"></exception>
    Protected Sub DeleteVehicleFromLoad(ByVal intVehicleID As Int32, ByVal intBeginVehicleEventID As Int32, ByVal intEndVehicleEventID As Int32)

        ' An unset load ID, 0, stops the call before any delete.
        If mintLoadID = Nothing Then
            Throw New InvalidOperationException("A Load ID must be specified to delete a load vehicle record.")
        End If

        'Use a transaction to ensure that everything is deleted, or nothing is deleted.
        Using txscope As New Transactions.TxScope(TransactionScopeOption.Required)

            'Delete the load vehicle.
            DA.LoadVehicle.DeleteVehicleFromLoad(mintLoadID, intVehicleID)

            'Delete the vehicle events.
            DA.VehicleEvent.Delete(intBeginVehicleEventID)
            ' The begin event is deleted in every case, the end event only when its ID is nonzero,
            ' so a link whose end event ID is 0 loses only its begin event.
            If intEndVehicleEventID <> Nothing Then
                DA.VehicleEvent.Delete(intEndVehicleEventID)
            End If

            ' Complete follows the link delete and the event deletes, so an exception in any of
            ' them leaves this scope uncompleted.
            txscope.Complete()
        End Using

    End Sub

    ''' <summary>
    ''' Inspects a load vehicle's information to determine if a vehicle has a departure date or an end date.
    ''' </summary>
    ''' <param name="dtbLoadVehicles">A data table containing load vehicle information.</param>
    ''' <returns><b>true</b> if the load vehicle information contains a record with either a departure date or an end
    ''' date, <b>false</b> otherwise.</returns>
    Public Shared Function HasAnyVehicleDepartedOrEnded(ByVal dtbLoadVehicles As DataTable) As Boolean

        Dim drLoadVehicle As DataRow
        For Each drLoadVehicle In dtbLoadVehicles.Rows
            ' Either column being non-null is enough; DeleteLoadValidation checks only the
            ' departure date. The loop returns at the first such row, and an empty table gives
            ' False.
            If Not IsDBNull(drLoadVehicle("fdActualDepartureDate")) OrElse Not IsDBNull(drLoadVehicle("fdEndDate")) Then
                'Found one. No reason to look further; return true.
                Return True
            End If
        Next

        'Didn't find one. Return false.
        Return False

    End Function

#End Region

#Region " Private and Protected Methods "
    ''' <summary>
    ''' Called first by Insert and Update, before any scope opens. Example: a mode ID of 0 produces
    ''' "0 is an invalid Transportation Mode."; a name of only spaces trims to empty and is
    ''' rejected, the message then starting with those spaces.
    ''' </summary>
    Private Sub ValidateRequiredFields()

        If String.IsNullOrEmpty(mstrTransportationName.Trim()) Then
            Throw New ValidationException(mstrTransportationName + " is an invalid Load Name.")
        End If

        ' Nothing for an Int32 is 0, so only a mode ID of 0 is rejected here.
        If mintTransportationModeID = Nothing Then
            Throw New ValidationException(mintTransportationModeID & " is an invalid Transportation Mode.")
        End If

    End Sub
#End Region

#Region " Nested Collection Classes "

    ''' <summary>
    ''' Returned by Arrive and Depart with one element per vehicle processed; it adds nothing to
    ''' List(Of Vehicle.LocationChangedEventResults).
    ''' </summary>
    Public Class LocationChangedEventResults
        Inherits List(Of Vehicle.LocationChangedEventResults)

    End Class

#End Region

End Class
