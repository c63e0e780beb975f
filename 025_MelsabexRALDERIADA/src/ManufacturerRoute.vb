' Packs arguments into a Hashtable keyed by procedure parameter name and passes it to the shared
' data layer. The two fetches go through GetData and return an Object shaped by the requested
' ResultSetType. Save and InsertRouteCodeDiversion go through RunSQL and read an output value from
' the table it returns. Nothing is kept between calls.
Imports Melsabex.Data
Imports Melsabex.Data.SqlData

''' <summary>
''' Shared, stateless wrappers over the route code stored procedures. Every call goes to the
''' connection named by APP_RALDERIA.
''' </summary>
Public Class ManufacturerRoute

#Region "Declarations"
    Private Const APP_RALDERIA As String = "RALDERIA"
#End Region

#Region "Methods"

    ''' <summary>
    ''' With the default SqlDataReader the caller gets a reader, not a DataSet, so it must cast the
    ''' returned Object to match the ResultSetType it passed.
    ''' </summary>
    Public Shared Function Fetch(ByVal intManufacturerID As Integer, ByVal intPlantID As Integer, Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader) As Object

        Dim ht As Hashtable = New Hashtable
        With ht
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@PlantID", intPlantID)
        End With

        Return GetData(APP_RALDERIA, "spManufacturerRouteCodeFetch", ht, ResultSetType, CommandType.StoredProcedure)

    End Function

    Public Shared Function Save(ByVal strRouteCode As String, ByVal intPlantID As Integer, ByVal intIntermediateLocationID As Integer, _
                                ByVal intFinalLocationID As Integer, ByVal intYardDivertedLocationID As Integer, _
                                ByVal intDivertedIntermediateLocationID As Integer, ByVal blnActive As Boolean, _
                                ByVal intManufacturerID As Integer, ByVal intManufacturerRouteID As Integer, _
                                ByVal intOldYardDivertedID As Integer, _
                                ByVal intOldDivertedIntermediateLocationID As Integer) As String
        Dim strError As String = ""
        Dim ht As New Hashtable

        With ht
            ' Zero means no location: IIf sends DBNull instead, so the procedure receives NULL
            ' rather than ID 0. The same applies to the diverted intermediate and route IDs below.
            .Add("@YardDivertedLocationID", IIf(intYardDivertedLocationID = 0, DBNull.Value, intYardDivertedLocationID))
            .Add("@DivertedIntermediateLocationID", IIf(intDivertedIntermediateLocationID = 0, DBNull.Value, intDivertedIntermediateLocationID))
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@ManufacturerRouteID", IIf(intManufacturerRouteID = 0, DBNull.Value, intManufacturerRouteID))
            .Add("@RouteCode", strRouteCode)
            .Add("@PlantID", intPlantID)
            .Add("@IntermediateLocationID", intIntermediateLocationID)
            .Add("@FinalLocationID", intFinalLocationID)
            .Add("@Active", blnActive)
            .Add("@ErrorMsg", strError)
            ' The old diversion IDs are not mapped to DBNull, unlike the new ones above, so a zero
            ' here reaches the procedure as 0.
            .Add("@OldYardDivertedLocationID", intOldYardDivertedID)
            .Add("@OldDivertedIntermediateLocationID", intOldDivertedIntermediateLocationID)
        End With

        ht = RunSQL(APP_RALDERIA, "spManufacturerRouteInsertUpdate", ht, CommandType.StoredProcedure)
        ' Convert.ToString yields String.Empty when the entry is Nothing or DBNull, so Save
        ' returns a string rather than throwing.
        strError = Convert.ToString(ht.Item("@ErrorMsg"))

        Return strError
    End Function

    Public Shared Function InsertRouteCodeDiversion(ByVal strLocationIDs As String, _
                                                    ByVal intDivertedIntermediateLocationID As Integer, _
                                                    ByVal strManufacturerIDs As String, _
                                                    ByVal strPlantIDs As String) As String
        Dim ht As New Hashtable
        Dim strRouteIDs As String
        With ht
            .Add("@LocationIDs", strLocationIDs)
            ' Only the diverted ID is mapped from zero to DBNull. The three ID lists go through
            ' unparsed, so their format is set by the procedure.
            .Add("@DivertedIntermediateLocationID", IIf(intDivertedIntermediateLocationID = 0, DBNull.Value, intDivertedIntermediateLocationID))
            .Add("@ManufacturerIDs", strManufacturerIDs)
            .Add("@PlantIDs", strPlantIDs)
        End With

        ht = SqlData.RunSql(APP_RALDERIA, "spRouteCodeDiversionInsert", ht, CommandType.StoredProcedure)
        ' The procedure's return value is assigned to a String by implicit conversion, so the
        ' caller receives its text form.
        strRouteIDs = ht.Item("@RETURN_VALUE")


        Return strRouteIDs
    End Function

    Public Shared Function FetchByMultiPlantManufacturerIDs(ByVal strManufacturerIDs As String, _
                                                             ByVal strPlantIDs As String, _
                                                             Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader) As Object

        Dim ht As Hashtable = New Hashtable
        With ht
            .Add("@ManufacturerIDs", strManufacturerIDs)
            .Add("@PlantIDs", strPlantIDs)
        End With

        Return GetData(APP_RALDERIA, "spManufacturerRouteCodeFetchByMultiIDs", ht, ResultSetType, CommandType.StoredProcedure)
    End Function

#End Region

End Class
