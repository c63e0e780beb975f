' Wraps the stored procedures that read and change vehicle hold records in the RALDERIA database.
' Each method fills a Hashtable keyed by the procedure's parameter names and passes it to SqlData.
' Reads go through GetData and return whatever form the ReturnType argument asks for, a DataSet
' unless told otherwise. Writes go through RunSql, and the "@RETURN_VALUE" entry of its result
' supplies any integer result. The class keeps no state besides constants, so calls need no set
' order, and only some ID parameters have a 0 turned into DBNull.
Option Strict On
Option Explicit On

Imports Microsoft.VisualBasic
Imports Melsabex.Data

''' <summary>
''' Database access class for the VehicleHoldDetails table (managed by Web Service).
''' </summary>

Public Class VehicleHoldDetails

    '-- Current Active Holds
    Public Const HOLD_CODE_Accessorization As String = "AH"
    Public Const HOLD_CODE_Dealer As String = "HH"
    ''' <summary>
    ''' Application key passed as the first argument to every SqlData call in this class; being
    ''' Protected, it is also visible to derived classes.
    ''' </summary>
    Protected Const APP_RALDERIA As String = "RALDERIA"

    ''' <summary>
    ''' GetVehicleHolds check if is there any vehicle holds.
    ''' </summary>
    Public Shared Function GetVehicleHolds(ByVal intVehicleID As Integer, ByVal intManufacturerID As Integer, Optional ByVal ReturnType As ResultSetType = ResultSetType.DataSet) As Object
        Dim htbParams As New Hashtable
        With htbParams
            .Add("@VehicleID", intVehicleID)
            .Add("@ManufacturerID", intManufacturerID)
        End With

        ' ReturnType is passed straight through, so the caller chooses the result form, and both
        ' IDs are sent as given, with no zero-to-null mapping.
        GetVehicleHolds = SqlData.GetData(APP_RALDERIA, "spVehicleHoldCodeSelectByVehicleID", htbParams, ReturnType, CommandType.StoredProcedure)
    End Function

    ''' <summary>
    ''' The user ID is sent to the procedure as a string. The result is the procedure's return
    ''' value.
    ''' </summary>
    Public Shared Function InsertHolds(ByVal intVehicleID As Integer, ByVal strUserID As String, ByVal intVehicleEventID As Integer, ByVal intLocationID As Integer, ByVal intManfacturerID As Integer) As Integer
        Dim intReturnValue As Integer

        Dim htbParams As New Hashtable
        With htbParams
            .Add("@VehicleID", intVehicleID)
            .Add("@UserID", strUserID)
            .Add("@VehicleEventID", intVehicleEventID)
            .Add("@LocationID", intLocationID)
            .Add("@ManufacturerID", intManfacturerID)
        End With
        ' CInt converts the procedure's return value into the result; unlike Insert, all five
        ' arguments are sent as given, so a zero ID reaches the procedure as 0.
        intReturnValue = CInt(SqlData.RunSql(APP_RALDERIA, "spVehicleHoldCodeInsertCurrentHolds", htbParams, CommandType.StoredProcedure).Item("@RETURN_VALUE"))

        InsertHolds = intReturnValue

    End Function

    ''' <summary>
    ''' Add a new hold codes.
    ''' </summary>
    Public Shared Function Insert _
    (ByVal intVehicleID As Integer, _
    ByVal strScheduledStartDate As String, _
    ByVal intHoldCodeID As Integer, _
    Optional ByVal strScheduledEndDate As String = "", _
    Optional ByVal intEffectiveCustomerRequestID As Integer = 0, _
    Optional ByVal intTerminateCustomerRequestID As Integer = 0, _
    Optional ByVal intEffectiveVehicleEventID As Integer = 0, _
    Optional ByVal intTerminateVehicleEventID As Integer = 0, _
    Optional ByVal intEffectiveEDIDateSent As Integer = 0, _
    Optional ByVal intTerminateEDIDateSent As Integer = 0, _
    Optional ByVal intEffectiveSourceFileID As Integer = 0, _
    Optional ByVal intTerminateSourceFileID As Integer = 0 _
    ) _
    As Integer
        Dim intVehicleHoldCodeID As Integer

        Dim htbParams As New Hashtable
        With htbParams
            .Add("@VehicleID", intVehicleID)
            .Add("@HoldCodeID", intHoldCodeID)
            ' IIf returns Object, so a blank or whitespace start date is sent as the current local
            ' time as a DateTime, while any other text is sent as the string itself; the argument
            ' must not be Nothing, since Trim is called on it.
            .Add("@ScheduledStartDate", IIf(strScheduledStartDate.Trim.Length = 0, Now(), strScheduledStartDate))
            ' A blank end date is sent as the fixed text "2599-12-30 23:59"; for example,
            ' Insert(5, "", 3) sends the current time as the start and this text as the end.
            .Add("@ScheduledEndDate", IIf(strScheduledEndDate.Trim.Length = 0, "2599-12-30 23:59", strScheduledEndDate))
            ' Each optional ID left at its default of 0 is sent as DBNull, so Insert(5, "", 3)
            ' sends DBNull for all eight of these, and a real value of 0 cannot be passed through.
            .Add("@EffectiveCustomerRequestID", IIf(intEffectiveCustomerRequestID = 0, DBNull.Value, intEffectiveCustomerRequestID))
            .Add("@TerminateCustomerRequestID", IIf(intTerminateCustomerRequestID = 0, DBNull.Value, intTerminateCustomerRequestID))
            .Add("@EffectiveVehicleEventID", IIf(intEffectiveVehicleEventID = 0, DBNull.Value, intEffectiveVehicleEventID))
            .Add("@TerminateVehicleEventID", IIf(intTerminateVehicleEventID = 0, DBNull.Value, intTerminateVehicleEventID))
            .Add("@EffectiveEDIDateSent", IIf(intEffectiveEDIDateSent = 0, DBNull.Value, intEffectiveEDIDateSent))
            .Add("@TerminateEDIDateSent", IIf(intTerminateEDIDateSent = 0, DBNull.Value, intTerminateEDIDateSent))
            .Add("@EffectiveSourceFileID", IIf(intEffectiveSourceFileID = 0, DBNull.Value, intEffectiveSourceFileID))
            .Add("@TerminateSourceFileID", IIf(intTerminateSourceFileID = 0, DBNull.Value, intTerminateSourceFileID))
        End With

        intVehicleHoldCodeID = CInt(SqlData.RunSql(APP_RALDERIA, "spVehicleHoldCodeInsert", htbParams, CommandType.StoredProcedure).Item("@RETURN_VALUE"))

        Insert = intVehicleHoldCodeID

    End Function

    ''' <summary>
    ''' Get active Hold ID by VIN and Hold Code ID.
    ''' </summary>
    Public Shared Function FetchActiveHoldIDByVINandHoldCodeID _
    (ByVal intVehicleID As Integer, _
    ByVal intHoldCodeID As Integer, _
    Optional ByVal ReturnType As ResultSetType = ResultSetType.DataSet _
    ) _
    As Object
        Dim htbParams As New Hashtable
        With htbParams
            .Add("@VehicleID", intVehicleID)
            ' The hold code ID is sent under the name "@HoldID", not "@HoldCodeID" as in the other
            ' methods.
            .Add("@HoldID", intHoldCodeID)
        End With
        FetchActiveHoldIDByVINandHoldCodeID = SqlData.GetData(APP_RALDERIA, "spVehicleHoldFetchActiveByVehicleIDandHoldID", htbParams, ReturnType, CommandType.StoredProcedure)
    End Function

    ''' <summary>
    ''' Release the hold code from a vin.
    ''' </summary>
    Public Shared Sub Release _
    (ByVal intVehicleID As Integer, _
    ByVal intTerminateVehicleEventID As Integer, _
    ByVal intTerminateCustomerRequestID As Integer, _
    ByVal strScheduledEndDate As String, _
    ByVal intHoldCodeID As Integer, _
    Optional ByVal intVehicleHoldCodeID As Integer = 0 _
    )
        Dim htbParams As New Hashtable
        With htbParams
            .Add("@VehicleID", intVehicleID)
            .Add("@HoldCodeID", intHoldCodeID)
            ' Only the customer request ID gets the zero-to-DBNull mapping here; a zero vehicle
            ' event ID, the end date text (with no blank check) and the default VehicleHoldCodeID
            ' of 0 are sent as given.
            .Add("@TerminateCustomerRequestID", IIf(intTerminateCustomerRequestID = 0, DBNull.Value, intTerminateCustomerRequestID))
            .Add("@TerminateVehicleEventID", intTerminateVehicleEventID)
            .Add("@ScheduledEndDate", strScheduledEndDate)
            .Add("@VehicleHoldCodeID", intVehicleHoldCodeID)
        End With
        SqlData.RunSql(APP_RALDERIA, "spVehicleHoldCodeRelease", htbParams, CommandType.StoredProcedure)
    End Sub

    ''' <summary>
    ''' Update Schedule of Hold Code Applied Now
    ''' </summary>
    Public Shared Sub UpdateSchedule(ByVal intVehicleHoldCodeID As Integer, _
                                     ByVal strScheduledStartDate As String, _
                                     ByVal strScheduledEndDate As String, _
                                     ByVal intModifiedByUserID As Integer, _
                                     ByVal intTerminateCustomerRequestID As Integer, _
                                     ByVal intTerminateVehicleEventID As Integer)

        Dim htbParams As New Hashtable
        With htbParams
            .Add("@VehicleHoldCodeID", intVehicleHoldCodeID)
            .Add("@ScheduledStartDate", strScheduledStartDate)
            .Add("@ScheduledEndDate", strScheduledEndDate)
            ' As in Release, a zero customer request ID becomes DBNull, while a zero vehicle event
            ' ID is sent as 0 and both dates are sent as raw strings.
            .Add("@TerminateCustomerRequestID", IIf(intTerminateCustomerRequestID = 0, DBNull.Value, intTerminateCustomerRequestID))
            .Add("@TerminateVehicleEventID", intTerminateVehicleEventID)
            .Add("@ModifiedByUserID", intModifiedByUserID)
        End With
        SqlData.RunSql(APP_RALDERIA, "spVehicleHoldCodeUpdateSchedule", htbParams, CommandType.StoredProcedure)

    End Sub

    Public Shared Sub CancelScheduledHold(ByVal intTerminateVehicleEventID As Integer, _
                                          ByVal intReleaseCustomerRequestID As Integer, _
                                          ByVal intVehicleHoldCodeID As Integer, _
                                          ByVal intUserID As Integer)
        Dim htbParams As New Hashtable
        With htbParams
            .Add("@VehicleHoldCodeID", intVehicleHoldCodeID)
            .Add("@TerminateCustomerRequestID", intReleaseCustomerRequestID)
            .Add("@TerminateVehicleEventID", intTerminateVehicleEventID)
            .Add("@CancelledByUserID", intUserID)
            .Add("@CancelledDateTime", Date.Now())
        End With

        SqlData.RunSql(APP_RALDERIA, "spVehicleHoldCodeCancelScheduled", htbParams, CommandType.StoredProcedure)
    End Sub

    Public Shared Function VehicleHoldCodeIDGetByVehicleIDHoldCodeID(ByVal vehicleID As Integer, ByVal holdCodeID As Integer) As Integer
        Dim htbParams As New Hashtable
        With htbParams
            .Add("@VehicleID", vehicleID)
            .Add("@HoldCodeID", holdCodeID)
        End With

        ' The ID comes back as the procedure's return value rather than as a result set, and CInt
        ' converts it into the result.
        VehicleHoldCodeIDGetByVehicleIDHoldCodeID = CInt(SqlData.RunSql(APP_RALDERIA, "spVehicleHoldCodeFetchOpenbyVehicleIDHoldCodeID", htbParams, CommandType.StoredProcedure).Item("@RETURN_VALUE"))
    End Function

End Class
