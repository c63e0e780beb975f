' Links location stages to port delivery inspection items. Insert adds one pair of stage and item,
' and DeleteByLocationStageManufacturerID removes links for one stage and manufacturer pair. Both
' return the procedure's integer return value, converted with CType.
Imports System.Data.SqlClient
Imports Melsabex.Data

Public Class LocationStagePortDeliveryInspectionItemXref
    Private Const APP_RALDERIA = "RALDERIA"
    Public Shared Function Insert(ByVal intLocationStageID As Integer, _
                                  ByVal intPortDeliveryInspectionItemID As Integer) As Integer
        Dim hshParams As New Hashtable()
        With hshParams
            .Add("@LocationStageID", intLocationStageID)
            .Add("@PortDeliveryInspectionItemID", intPortDeliveryInspectionItemID)
        End With
        Return CType(SqlData.RunSql(APP_RALDERIA, "spLocationStagePortDeliveryInspectionItemXrefInsert", hshParams, CommandType.StoredProcedure)("@RETURN_VALUE"), Integer)
    End Function
    ''' <summary>
    ''' Sends both the stage ID and the manufacturer ID, so a single call is scoped to that pair
    ''' rather than to the whole stage.
    ''' </summary>
    Public Shared Function DeleteByLocationStageManufacturerID(ByVal intLocationStageID As Integer, _
    ByVal intManufacturerID As Integer) As Integer
        Dim hshParams As New Hashtable()
        With hshParams
            .Add("@LocationStageID", intLocationStageID)
            .Add("@ManufacturerID", intManufacturerID)
        End With
        Return CType(SqlData.RunSql(APP_RALDERIA, "spLocationStagePortDeliveryInspectionItemXrefDeleteByLocationStageIDManufacturerID", hshParams, CommandType.StoredProcedure)("@RETURN_VALUE"), Integer)
    End Function
End Class
