' Wraps stored procedures that record and read a vehicle's progress through location stages. They
' insert a stage entry by IDs or by VIN and stage number, update it, and read complete status for
' a work order item. Each method builds a Hashtable of named parameters and passes it to SqlData
' with a procedure name and the class's APP_RALDERIA key. It returns either GetData's result or
' RunSql's "@RETURN_VALUE" entry. No state is kept between calls.
Imports Melsabex.Data
Imports System.Data.SqlClient

Public Class VehicleLocationStage

    Protected Const APP_RALDERIA As String = "RALDERIA"


    ''' <summary>
    ''' The result type defaults to SqlDataReader, so the Object returned must be cast to match
    ''' whatever ResultSetType was asked for.
    ''' </summary>
    Public Shared Function SelectLocationStageCompleteStatus(
                            ByVal intWorkOrderItemID As Integer,
                            Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object


        Dim htParams As Hashtable

        htParams = New Hashtable
        With htParams
            .Add("@WorkOrderItemID", intWorkOrderItemID)
        End With


        Return SqlData.GetData(APP_RALDERIA,
                               "spCustomerOptionLocationStageXRefSelectLocationStageCompleteStatus",
                               htParams, ResultSetType, CommandType.StoredProcedure, "")

    End Function



    ''' <summary>
    ''' Inserts a Vehicle Location Stage entry
    ''' </summary>
    Public Shared Function Insert(ByVal intVehicleWorkOrderItemID As Integer,
                ByVal intVehicleID As Integer, ByVal intLocationStageID As Integer,
                ByVal bolCompleted As Boolean,
                ByVal dtEventDate As Date,
                Optional ByVal strOperator As String = "",
                Optional ByVal intUserID As Integer = 0,
                Optional ByVal strWholeVin As String = "") As Integer

        Dim ht As Hashtable

        ht = New Hashtable
        With ht
            .Add("@VehicleWorkOrderItemID", intVehicleWorkOrderItemID)
            .Add("@VehicleID", intVehicleID)
            .Add("@LocationStageID", intLocationStageID)
            .Add("@Completed", bolCompleted)
            .Add("@EventDate", dtEventDate)
            ' Operator, UserID and WholeVIN are optional: "" or 0 goes as NULL, while the required
            ' IDs, the Completed flag and the event date are sent as given.
            .Add("@Operator", IIf(strOperator = "", DBNull.Value, strOperator))
            .Add("@UserID", IIf(intUserID = 0, DBNull.Value, intUserID))
            .Add("@WholeVIN", IIf(strWholeVin = "", DBNull.Value, strWholeVin))
        End With

        Return SqlData.RunSql(APP_RALDERIA,
                              "spVehicleLocationStageInsert", ht,
                              CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

    ''' <summary>
    ''' Identifies the vehicle by VIN and the stage by its number text together with a location ID,
    ''' instead of by IDs. Every value is sent unchanged, so an empty string reaches the procedure
    ''' as an empty string.
    ''' </summary>
    Public Shared Function InsertPDT(ByVal strVIN As String,
                                       ByVal strStageNumber As String,
                                       ByVal intLocationID As Integer,
                                       ByVal bolCompleted As Boolean,
                                       ByVal strEventDate As String,
                                       ByVal strOperator As String) As Integer

        Dim ht As Hashtable

        ht = New Hashtable
        With ht
            .Add("@WholeVIN", strVIN)
            .Add("@StageNumber", strStageNumber)
            .Add("@LocationID", intLocationID)
            .Add("@Completed", bolCompleted)
            .Add("@EventDate", strEventDate)
            .Add("@Operator", strOperator)
        End With

        Return SqlData.RunSql(APP_RALDERIA,
                              "spVehicleLocationStagePDTInsert", ht,
                              CommandType.StoredProcedure)("@RETURN_VALUE")


    End Function

    ''' <summary>
    ''' Sends the stage row's values, with Completed as an Integer and the event date as text, both
    ''' without NULL mapping.
    ''' </summary>
    Public Shared Function Update(ByVal intVehicleLocationStageID As Integer,
               ByVal intVehicleID As Integer, ByVal intLocationStageID As Integer,
               ByVal intCompleted As Integer, ByVal strEventDate As String) As Integer

        Dim ht As Hashtable

        ht = New Hashtable
        With ht
            .Add("@VehicleLocationStageID", intVehicleLocationStageID)
            .Add("@VehicleID", intVehicleID)
            .Add("@LocationStageID", intLocationStageID)
            .Add("@Completed", intCompleted)
            .Add("@EventDate", strEventDate)
        End With


        Return SqlData.RunSql(APP_RALDERIA,
                              "spVehicleLocationStageUpdate", ht,
                              CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

    Public Shared Function Update(ByVal intVehicleLocationStageID As Integer,
               ByVal blnLocationStageCompleted As Boolean, intUserID As Integer) As Boolean

        Dim ht As Hashtable


        ht = New Hashtable
        With ht
            .Add("@VehicleLocationStageID", intVehicleLocationStageID)
            .Add("@Completed", blnLocationStageCompleted)
            .Add("@UserID", intUserID)
        End With

        Return SqlData.RunSql(APP_RALDERIA,
                       "spVehicleLocationStageUpdateCompleted", ht,
                       CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function
End Class
