' Reads and writes the stages of a location, each with a description, stage number and takt time,
' plus the inspection items tied to a stage and manufacturer. Both reads return a DataSet directly
' through GetDataSet, and Insert and Update return the procedure's integer return value.
Imports System.Data.SqlClient
Imports Melsabex.Data

Public Class LocationStage
    Private Const APP_RALDERIA = "RALDERIA"

    Public Shared Function SelectByLocation(ByVal intLocationID As Integer, Optional ByVal strLocationCode As String = "") As DataSet

        Dim hshParams As New Hashtable()

        ' Add parameters
        With hshParams
            .Add("@LocationID", intLocationID)
            ' An empty code is sent as DBNull so the lookup uses the location ID alone; because
            ' Visual Basic treats Nothing as equal to "", a Nothing argument is also sent as
            ' DBNull.
            .Add("@LocationCode", IIf(strLocationCode = "", DBNull.Value, strLocationCode))
        End With

        ' Return the specified result set.
        Return SqlData.GetDataSet(APP_RALDERIA, "spLocationStageSelectByLocation", hshParams, CommandType.StoredProcedure)

    End Function
    ''' <summary>
    ''' The optional stage and manufacturer IDs default to 0 and are sent as 0, not DBNull, so what
    ''' 0 means is left to the procedure.
    ''' </summary>
    Public Shared Function SelectPDIItemsByLocationStageManufacturer(ByVal intLocationID As Integer, Optional ByVal intLocationStageID As Integer = 0, Optional ByVal intManufacturerID As Integer = 0) As DataSet
        Dim hshParams As New Hashtable()
        With hshParams
            .Add("@LocationID", intLocationID)
            .Add("@LocationStageID", intLocationStageID)
            .Add("@ManufacturerID", intManufacturerID)
        End With
        Return SqlData.GetDataSet(APP_RALDERIA, "spLocationStageFetchPDIItemsByLocationStageManufacturer", hshParams, CommandType.StoredProcedure)
    End Function
    ''' <summary>
    ''' Takes the same fields as Insert plus the stage ID that selects the row; the stage number
    ''' travels as a string and the takt time as an integer.
    ''' </summary>
    Public Shared Function Update(ByVal intLocationStageID As Integer, _
                                  ByVal intLocationID As Integer, _
                                  ByVal strDescription As String, _
                                  ByVal strStageNumber As String, ByVal intTaktTime As Integer) As Integer
        Dim hshParams As New Hashtable()
        With hshParams
            .Add("@LocationStageID", intLocationStageID)
            .Add("@LocationID", intLocationID)
            .Add("@Description", strDescription)
            .Add("@StageNumber", strStageNumber)
            .Add("@TaktTime", intTaktTime)
        End With
        Return CType(SqlData.RunSql(APP_RALDERIA, "spLocationStageUpdate", hshParams, CommandType.StoredProcedure)("@RETURN_VALUE"), Integer)
    End Function
    Public Shared Function Insert(ByVal intLocationID As Integer, _
                                  ByVal strDescription As String, _
                                  ByVal strStageNumber As String, ByVal intTaktTime As Integer) As Integer
        Dim hshParams As New Hashtable()
        With hshParams
            .Add("@LocationID", intLocationID)
            .Add("@Description", strDescription)
            .Add("@StageNumber", strStageNumber)
            .Add("@TaktTime", intTaktTime)
        End With
        Return CType(SqlData.RunSql(APP_RALDERIA, "spLocationStageInsert", hshParams, CommandType.StoredProcedure)("@RETURN_VALUE"), Integer)
    End Function
End Class
