' Reads and writes per-vehicle port delivery inspection items through stored procedures, one
' Shared method per procedure. Each method fills a Hashtable of named parameters and passes it
' with the APP_RALDERIA key. The select method returns GetData's result in the form that
' ResultSetType asks for. The four write methods return the "@RETURN_VALUE" entry of RunSql's
' result as an Integer. Insert and Update name the item by vehicle, inspection item and location
' stage IDs, InsertPDT names it by whole VIN, location ID and bar code, and UpdateCompleted
' changes only the completed flag and user of an existing row, found by its own ID.
Imports Melsabex.Data.SqlData

Public Class VehiclePortDeliveryInspectionItem
    ''' <summary>
    ''' This key is the first argument of every GetData and RunSql call in this class. It is
    ''' Protected, so derived classes can use it too.
    ''' </summary>
    Protected Const APP_RALDERIA As String = "RALDERIA"
    '--------------------------------------------------------------------------------
    Public Shared Function SelectPortDeliveryInspectionItemStatus(ByVal intWorkOrderItemID As Integer, _
                                                                  ByVal intLocationStageID As Integer, _
                                             Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim arParams As New Hashtable

        ' Parameters for stored procedure
        With arParams
            .Add("@WorkOrderItemID", intWorkOrderItemID)
            .Add("@LocationStageID", intLocationStageID)
        End With

        ' ResultSetType defaults to SqlDataReader, so a caller that wants another form must pass
        ' it explicitly. The result is typed Object, and the caller must cast it to match the form
        ' it asked for.
        Return GetData(APP_RALDERIA, _
                            "spVehiclePortDeliveryInspectionItemSelectPDIStatus", _
                             arParams, ResultSetType, CommandType.StoredProcedure, "")

    End Function
    '--------------------------------------------------------------------------------
    Public Shared Function Insert(ByVal intVehicleID As Integer, _
                                  ByVal intPortDeliveryInspectionItemID As Integer, _
                                  ByVal intVehicleLocationStageID As Integer, _
                                  ByVal blnCompleted As Boolean, _
                                  ByVal dteEventDate As Date, _
                                  Optional ByVal strComment As String = "", _
                                  Optional ByVal intUserID As Integer = 0, _
                                  Optional ByVal strWholeVIN As String = "" _
                                 ) As Integer

        Dim arParams As New Hashtable

        With arParams
            .Add("@VehicleID", intVehicleID)
            .Add("@PortDeliveryInspectionItemID", intPortDeliveryInspectionItemID)
            .Add("@VehicleLocationStageID", intVehicleLocationStageID)
            .Add("@Completed", blnCompleted)
            ' Here the event date is sent as a Date. Update and InsertPDT instead pass the date on
            ' as a string, for the procedure to interpret.
            .Add("@EventDate", dteEventDate)
            .Add("@Comment", IIf(strComment = "", DBNull.Value, strComment))
            ' A user ID of 0 means no user and is sent as DBNull, as are an empty comment and an
            ' empty VIN. A real user ID of 0 therefore can't be passed through this method.
            .Add("@UserID", IIf(intUserID = 0, DBNull.Value, intUserID))
            .Add("@WholeVIN", IIf(strWholeVIN = "", DBNull.Value, strWholeVIN))
        End With

        Return RunSql(APP_RALDERIA, "spVehiclePortDeliveryInspectionItemInsert", arParams, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function
    '--------------------------------------------------------------------------------
    Public Shared Function InsertPDT(ByVal strVIN As String, _
                                  ByVal intLocationID As Integer, _
                                  ByVal blnCompleted As Boolean, _
                                  ByVal strEventDate As String, _
                                  ByVal strBarCode As String, _
                                  ByVal strOperator As String) As Integer

        Dim arParams As New Hashtable

        With arParams
            ' All six values are sent unchanged, with no DBNull mapping. For example, an empty VIN
            ' or bar code is sent as "".
            .Add("@WholeVIN", strVIN)
            .Add("@Operator", strOperator)
            .Add("@LocationID", intLocationID)
            .Add("@Completed", blnCompleted)
            .Add("@EventDate", strEventDate)
            .Add("@BarCode", strBarCode)
        End With

        Return RunSql(APP_RALDERIA, "spVehiclePortDeliveryInspectionItemPDTInsert", arParams, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function
    '--------------------------------------------------------------------------------
    Public Shared Function Update(ByVal intVehiclePortDeliveryInspectionItemID As Integer, _
                                  ByVal intVehicleID As Integer, _
                                  ByVal intPortDeliveryInspectionItemID As Integer, _
                                  ByVal intVehicleLocationStageID As Integer, _
                                  ByVal blnCompleted As Boolean, _
                                  ByVal strEventDate As String) As Integer

        Dim arParams As New Hashtable

        With arParams
            ' Every field is required, including the row's own ID. Nothing is optional or mapped
            ' to DBNull, so callers must supply a value for each one.
            .Add("@VehiclePortDeliveryInspectionItemID", intVehiclePortDeliveryInspectionItemID)
            .Add("@VehicleID", intVehicleID)
            .Add("@PortDeliveryInspectionItemID", intPortDeliveryInspectionItemID)
            .Add("@VehicleLocationStageID", intVehicleLocationStageID)
            .Add("@Completed", blnCompleted)
            .Add("@EventDate", strEventDate)
        End With

        Return RunSql(APP_RALDERIA, "spVehiclePortDeliveryInspectionItemUpdate", arParams, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function
    ' -------------------------------------------------------------------------------
    Public Shared Function UpdateCompleted(ByVal intVehiclePortDeliveryInspectionItemID As Integer, _
                                           ByVal blnCompleted As Boolean, _
                                           ByVal intUserID As Integer) As Integer
        Dim arParams As New Hashtable

        With arParams
            .Add("@VehiclePortDeliveryInspectionItemID", intVehiclePortDeliveryInspectionItemID)
            .Add("@Completed", blnCompleted)
            ' Unlike Insert, a user ID of 0 is sent here as 0, not as DBNull.
            .Add("@UserID", intUserID)
        End With

        Return RunSql(APP_RALDERIA, "spVehiclePortDeliveryInspectionItemUpdateCompleted", arParams, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function
    '------------------------------------------------------------------------------------
End Class
