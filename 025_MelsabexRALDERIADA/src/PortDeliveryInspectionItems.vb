Imports Microsoft.VisualBasic
Imports Melsabex.Data

''' <summary>
''' Reads and writes port delivery inspection items. All fetches return DataSets.
''' </summary>
Public Class PortDeliveryInspectionItems
    ''' <summary>
    ''' Passed as the first argument to every SqlData call in this class, so changing it redirects
    ''' all six reads and writes at once.
    ''' </summary>
    Private Const APP_RALDERIA As String = "RALDERIA"


    ''' <summary>
    ''' Wraps the single ID in a Hashtable keyed by the procedure's parameter name, with the @
    ''' prefix included. It returns the DataSet that SqlData.GetDataSet builds from that stored
    ''' procedure, and every fetch here passes an empty string as the final argument.
    ''' </summary>
    Public Shared Function FetchManufacturerByLocationStageID(ByVal intLocationStageID As Integer) As DataSet

        Dim ht As New Hashtable
        With ht
            .Add("@LocationStageID", intLocationStageID)
        End With
        Return SqlData.GetDataSet(APP_RALDERIA, _
                               "spPortDeliveryInspectionItemsFetchManufacturerByLocationStageID", _
                               ht, _
                                CommandType.StoredProcedure, _
                                "")

    End Function

    ''' <summary>
    ''' Defaults to 0 and is passed through as given. The meaning of each value is left to the
    ''' procedure.
    ''' </summary>
    Public Shared Function Fetch(Optional ByVal intActiveOnly As Integer = 0) As DataSet
        ' Only one parameter is added, so calling Fetch() with no argument sends @ActiveOnly = 0.
        Dim ht As New Hashtable
        With ht
            .Add("@ActiveOnly", intActiveOnly)
        End With
        Return SqlData.GetDataSet(APP_RALDERIA, _
                               "spPortDeliveryInspectionItemsFetch", _
                               ht, _
                                CommandType.StoredProcedure, _
                                "")
    End Function

    Public Shared Function Update(ByVal intPortDeliveryInspectionItemID As Integer, _
                                    ByVal strDescription As String, _
                                    ByVal intManufacturerID As Integer, _
                                    ByVal strBeginDate As String, _
                                    ByVal strEndDate As String) As Integer
        Dim ht As New Hashtable
        With ht
            ' The ID picks the row to change; the other four values are its new contents.
            .Add("@PortDeliveryInspectionItemID", intPortDeliveryInspectionItemID)
            .Add("@Description", strDescription)
            .Add("@ManufacturerID", intManufacturerID)
            ' The begin date is sent as given, even when empty.
            .Add("@BeginDate", strBeginDate)
            ' VB treats Nothing as equal to "", so both Nothing and an empty string become DBNull.
            ' A whitespace-only string is sent unchanged.
            .Add("@EndDate", IIf(strEndDate = "", DBNull.Value, strEndDate))
        End With

        ' The @RETURN_VALUE entry is converted to Integer on return to match the function's
        ' declared type, and what the number means is left to the procedure.
        Return SqlData.RunSql(APP_RALDERIA, "spPortDeliveryInspectionItemsUpdate", ht, CommandType.StoredProcedure).Item("@RETURN_VALUE")

    End Function

    Public Shared Function Insert(ByVal strDescription As String, _
                                  ByVal intManufacturerID As Integer, _
                                  ByVal strBeginDate As String, _
                                  ByVal strEndDate As String) As Integer

        Dim ht As New Hashtable
        With ht
            .Add("@Description", strDescription)
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@BeginDate", strBeginDate)
            ' Same rule as in Update: Nothing or "" becomes DBNull, while @BeginDate is never
            ' replaced.
            .Add("@EndDate", IIf(strEndDate = "", DBNull.Value, strEndDate))
        End With

        Return SqlData.RunSql(APP_RALDERIA, "spPortDeliveryInspectionItemsInsert", ht, CommandType.StoredProcedure).Item("@RETURN_VALUE")
    End Function

    Public Shared Function FetchManufacturerByLocationID(ByVal intLocationID As Integer) As DataSet
        ' Same pattern as FetchManufacturerByLocationStageID, but it calls the procedure that
        ' takes a location rather than a location stage.
        Dim ht As New Hashtable
        With ht
            .Add("@LocationID", intLocationID)
        End With
        Return SqlData.GetDataSet(APP_RALDERIA, _
                       "spPortDeliveryInspectionItemsFetchManufacturerByLocationID", _
                       ht, _
                        CommandType.StoredProcedure, _
                        "")
    End Function


    
    ''' <summary>
    ''' Both IDs are required and sent as given, 0 included.
    ''' </summary>
    Public Shared Function FetchUsageByManufacturerStage(ByVal intManufacturerID As Integer, _
                                                         ByVal intLocationStageID As Integer) As DataSet

        ' Both keys go into one Hashtable, so each call sends exactly two parameters.
        Dim ht As New Hashtable
        With ht
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@LocationStageID", intLocationStageID)
        End With
        Return SqlData.GetDataSet(APP_RALDERIA, _
                               "spPortDeliveryInspectionItemsFetchUsageByManufacturerStage", _
                                ht, _
                                CommandType.StoredProcedure, _
                                "")

    End Function

End Class
