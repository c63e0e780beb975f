' Creates, updates, looks up and cancels vehicle work order items by calling RALDERIA stored
' procedures through SqlData. Every method builds a Hashtable of procedure parameters. Queries
' return whatever shape ResultSetType asks for, while single-value lookups and Insert return the
' procedure's @RETURN_VALUE as an Integer. Most optional arguments left at their defaults (0 for
' numbers, empty or blank strings) are turned into DBNull so the procedure receives NULL, while
' Boolean flags are always sent as their value. Insert and Exists take vehicle, option and action
' IDs, while Update and the completion-event methods are keyed by the item ID.
Imports Melsabex.Data
Imports Melsabex.Library
Imports System.Collections
Imports System.Data.SqlClient

Public Class VehicleWorkOrderItem

    Const APP_RALDERIA As String = "RALDERIA"

    ''' <summary>
    ''' strWholeVIN is trimmed before the check, so it must not be Nothing. A blank or
    ''' whitespace-only VIN becomes NULL; otherwise the untrimmed text is sent.
    ''' </summary>
    Public Shared Function FetchByVehicleID(ByVal intVehicleID As Integer, Optional ByVal strWholeVIN As String = "", Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim hshParam As New Hashtable
        With hshParam
            .Add("@VehicleID", intVehicleID)
            .Add("@WholeVIN", IIf(strWholeVIN.Trim.Length = 0, DBNull.Value, strWholeVIN))
        End With

        Return SqlData.GetData(APP_RALDERIA, "spVehicleWorkOrderItemSelectByVehicleID", hshParam, ResultSetType, CommandType.StoredProcedure, "")
    End Function

    ''' <summary>
    ''' Pairs with FetchWorkItemCompletionVehicleEvent, which returns an event ID for the same item
    ''' ID through spVehicleWorkOrderFetchCompletionVehicleEventID.
    ''' </summary>
    Public Shared Sub UpdateCompletionVehicleEvent(ByVal intVehicleEventID As Integer, ByVal intVehicleWorkOrderItemID As Integer)
        Dim hshParam As New Hashtable
        With hshParam
            .Add("@VehicleEventID", intVehicleEventID)
            .Add("@VehicleWorkOrderItemID", intVehicleWorkOrderItemID)
        End With
        SqlData.RunSql(APP_RALDERIA, "spVehicleWorkOrderItemUpdateCompletionVehicleEvent", hshParam, CommandType.StoredProcedure)
    End Sub

    Public Shared Function FetchWorkItemCompletionVehicleEvent(ByVal intVehicleWorkOrderItemID As Integer) As Integer
        Dim hshParam As New Hashtable
        With hshParam
            .Add("@VehicleWorkOrderItemID", intVehicleWorkOrderItemID)
        End With
        Dim hshOutput As Hashtable = SqlData.RunSql(APP_RALDERIA, "spVehicleWorkOrderFetchCompletionVehicleEventID", hshParam, CommandType.StoredProcedure)
        Return CInt(hshOutput("@RETURN_VALUE"))
    End Function

    Public Shared Function FetchOpenWorkOrder(ByVal intLocationID As Integer, Optional ByVal intVehicleID As Integer = 0, Optional ByVal intLoadID As Integer = 0, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim hshParam As New Hashtable
        With hshParam
            .Add("@LocationID", intLocationID)
            ' A vehicle or load ID of 0 becomes NULL, but LocationID is always sent as given, even
            ' when it is 0.
            .Add("@VehicleID", IIf(intVehicleID = 0, DBNull.Value, intVehicleID))
            .Add("@LoadID", IIf(intLoadID = 0, DBNull.Value, intLoadID))
        End With

        Return SqlData.GetData(APP_RALDERIA, "spVehicleWorkOrderItemSelectOpenWorkOrder", hshParam, ResultSetType, CommandType.StoredProcedure, "")
    End Function

    ''' <summary>
    ''' Returns the procedure's integer return code rather than a Boolean. For example, calling with
    ''' intLocationID 0 and strWorkSite "  " sends NULL for both.
    ''' </summary>
    Public Shared Function Exists(ByVal intVehicleID As Integer, ByVal intCustomerOptionID As Integer, ByVal intCustomerOptionActionID As Integer, Optional ByVal intLocationID As Integer = 0, Optional ByVal strWorkSite As String = "") As Integer
        Dim hshParam As New Hashtable
        With hshParam
            .Add("@VehicleID", intVehicleID)
            .Add("@CustomerOptionID", intCustomerOptionID)
            .Add("@CustomerOptionActionID", intCustomerOptionActionID)
            .Add("@LocationID", IIf(intLocationID = 0, DBNull.Value, intLocationID))
            .Add("@WorkSite", IIf(strWorkSite.Trim.Length = 0, DBNull.Value, strWorkSite))
        End With

        Dim hshOutput As Hashtable = SqlData.RunSql(APP_RALDERIA, "spVehicleWorkOrderItemExists", hshParam, CommandType.StoredProcedure)
        Return CInt(hshOutput("@RETURN_VALUE"))
    End Function

    Public Shared Function Insert(ByVal intVehicleID As Integer, _
                                ByVal intEDIBatchID As Integer, _
                                ByVal intCustomerOptionID As Integer, _
                                ByVal intCustomerOptionActionID As Integer, _
                                Optional ByVal intLocationID As Integer = 0, _
                                Optional ByVal blnIsCancelled As Boolean = False, _
                                Optional ByVal strBeginWorkDate As String = "", _
                                Optional ByVal strEndWorkDate As String = "", _
                                Optional ByVal strInstallerName As String = "", _
                                Optional ByVal strQCName As String = "", _
                                Optional ByVal strQCDate As String = "", _
                                Optional ByVal strWorkSite As String = "", _
                                Optional ByVal intActualWorkHours As Integer = 0, _
                                Optional ByVal strComments As String = "", _
                                Optional ByVal blnCompleted As Boolean = False, _
                                Optional ByRef decReading As Decimal = 0) As Integer
        Dim hshParam As New Hashtable
        With hshParam
            .Add("@VehicleID", intVehicleID)
            ' The EDI batch ID goes to @BatchID, and a value of 0 becomes NULL.
            .Add("@BatchID", IIf(intEDIBatchID = 0, DBNull.Value, intEDIBatchID))
            .Add("@CustomerOptionID", intCustomerOptionID)
            .Add("@CustomerOptionActionID", intCustomerOptionActionID)
            ' Cancelled and Completed are always sent as True or False, never as NULL.
            .Add("@Cancelled", blnIsCancelled)
            .Add("@LocationID", IIf(intLocationID = 0, DBNull.Value, intLocationID))
            ' Only the begin date is trimmed before sending, and the other text values keep any
            ' surrounding spaces once they pass the blank check. Dates travel as strings, so
            ' converting them is left to the database.
            .Add("@BeginWorkDate", IIf(strBeginWorkDate.Trim.Length = 0, DBNull.Value, strBeginWorkDate.Trim))
            .Add("@EndWorkDate", IIf(strEndWorkDate.Trim.Length = 0, DBNull.Value, strEndWorkDate))
            .Add("@InstallerName", IIf(strInstallerName.Trim.Length = 0, DBNull.Value, strInstallerName))
            .Add("@QCName", IIf(strQCName.Trim.Length = 0, DBNull.Value, strQCName))
            .Add("@QCDate", IIf(strQCDate.Trim.Length = 0, DBNull.Value, strQCDate))
            .Add("@WorkSite", IIf(strWorkSite.Trim.Length = 0, DBNull.Value, strWorkSite))
            ' Exactly 0 hours becomes NULL, but a negative value such as -1 is sent as -1. Update
            ' differs here, turning anything at or below 0 into NULL.
            .Add("@ActualWorkHours", IIf(intActualWorkHours = 0, DBNull.Value, intActualWorkHours))
            .Add("@Comments", IIf(strComments.Trim.Length = 0, DBNull.Value, strComments))
            .Add("@Completed", blnCompleted)
            ' A reading of exactly 0 is sent as NULL, the same as no reading. decReading is ByRef
            ' but is never assigned here.
            .Add("@Reading", IIf(decReading = 0, DBNull.Value, decReading))

        End With

        Dim hshOutput As Hashtable = SqlData.RunSql(APP_RALDERIA, "spVehicleWorkOrderItemInsert", hshParam, CommandType.StoredProcedure)
        ' The return value is passed back as the caller's result, and its meaning is set by
        ' spVehicleWorkOrderItemInsert.
        Return CInt(hshOutput("@RETURN_VALUE"))
    End Function

    ''' <summary>
    ''' The optional arguments come in a different order from Insert, with LocationID, Completed and
    ''' WorkSite placed after Comments, so positional callers must not copy an Insert argument list.
    ''' Vehicle and option IDs are not sent; the item ID picks the record.
    ''' </summary>
    Public Shared Sub Update(ByVal intVehicleWorkOrderItemID As Integer, _
                            ByVal intCustomerOptionActionID As Integer, _
                            Optional ByVal blnIsCancelled As Boolean = False, _
                            Optional ByVal strBeginWorkDate As String = "", _
                            Optional ByVal strEndWorkDate As String = "", _
                            Optional ByVal strInstallerName As String = "", _
                            Optional ByVal strQCName As String = "", _
                            Optional ByVal strQCDate As String = "", _
                            Optional ByVal intActualWorkHours As Integer = 0, _
                            Optional ByVal strComments As String = "", _
                            Optional ByVal intLocationID As Integer = 0, _
                            Optional ByVal blnCompleted As Boolean = False, _
                            Optional ByVal strWorkSite As String = "", _
                            Optional ByRef decReading As Decimal = 0)

        Dim hshParam As New Hashtable
        With hshParam
            .Add("@VehicleWorkOrderItemID", intVehicleWorkOrderItemID)
            .Add("@CustomerOptionActionID", intCustomerOptionActionID)
            .Add("@Cancelled", blnIsCancelled)
            ' Unlike Insert, the begin date is sent untrimmed when it is not blank.
            .Add("@BeginWorkDate", IIf(strBeginWorkDate.Trim.Length = 0, DBNull.Value, strBeginWorkDate))
            .Add("@EndWorkDate", IIf(strEndWorkDate.Trim.Length = 0, DBNull.Value, strEndWorkDate))
            .Add("@InstallerName", IIf(strInstallerName.Trim.Length = 0, DBNull.Value, strInstallerName))
            .Add("@QCName", IIf(strQCName.Trim.Length = 0, DBNull.Value, strQCName))
            .Add("@QCDate", IIf(strQCDate.Trim.Length = 0, DBNull.Value, strQCDate))
            ' Zero or negative hours are sent as NULL.
            .Add("@ActualWorkHours", IIf(intActualWorkHours <= 0, DBNull.Value, intActualWorkHours))
            .Add("@Comments", IIf(strComments.Trim.Length = 0, DBNull.Value, strComments))
            .Add("@LocationID", IIf(intLocationID = 0, DBNull.Value, intLocationID))
            .Add("@Completed", blnCompleted)
            .Add("@WorkSite", IIf(strWorkSite.Trim.Length = 0, DBNull.Value, strWorkSite))
            .Add("@Reading", IIf(decReading = 0, DBNull.Value, decReading))
        End With

        ' Every optional field is sent on each call, so an omitted argument passes its NULL or
        ' False default to the procedure rather than being left out.
        SqlData.RunSql(APP_RALDERIA, "spVehicleWorkOrderItemUpdateByWorkOrderID", hshParam, CommandType.StoredProcedure)

    End Sub

    Public Shared Sub InsertDefaultOptions(ByVal intVehicleID As Integer, ByVal intLocationID As Integer)
        Dim hshParam As New Hashtable
        With hshParam
            .Add("@VehicleID", intVehicleID)
            ' LocationID is passed as given, with no turning of 0 into NULL.
            .Add("@LocationID", intLocationID)
        End With

        SqlData.RunSql(APP_RALDERIA, "spVehicleWorkOrderItemInsertDefaultOptions", hshParam, CommandType.StoredProcedure)
    End Sub

    Public Shared Function PendingCreationSelectByLocationID(ByVal intLocationID As Integer, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim hshParam As New Hashtable
        With hshParam
            ' A value of 0 becomes NULL, and this is the only parameter the query sends.
            .Add("@LocationID", IIf(intLocationID = 0, DBNull.Value, intLocationID))
        End With

        Return SqlData.GetData(APP_RALDERIA, "spVehicleWorkOrderItemPendingCreationSelectByLocationID", hshParam, ResultSetType, CommandType.StoredProcedure, "")
    End Function

    ''' <summary>
    ''' Looks up by vehicle and customer option only, without the action, location or work site that
    ''' Exists also takes.
    ''' </summary>
    Public Shared Function FetchVehicleWorkOrderItemIDByVechileIDCustomerOptionID(ByVal intVehicleID As Integer, ByVal intCustomerOptionID As Integer) As Integer
        Dim hshParam As New Hashtable
        With hshParam
            .Add("@VehicleID", intVehicleID)
            .Add("@CustomerOptionID", intCustomerOptionID)
        End With
        Dim hshOutput As Hashtable = SqlData.RunSql(APP_RALDERIA, "spVehicleWorkOrderItemIDFetchByVechileIDCustomerOptionID", hshParam, CommandType.StoredProcedure)
        Return CInt(hshOutput("@RETURN_VALUE"))
    End Function

    Public Shared Sub CancelAllNonQCedByVehicleID(ByVal intVehicleID As Integer)
        Dim hshParam As New Hashtable
        With hshParam
            .Add("@VehicleID", intVehicleID)
        End With
        ' Sends only the vehicle ID, so the procedure alone decides which items count as not QC'd.
        SqlData.RunSql(APP_RALDERIA, "spVehicleWorkOrderItemCancelAllNonQCByVehicleID", hshParam, CommandType.StoredProcedure)
    End Sub
End Class
