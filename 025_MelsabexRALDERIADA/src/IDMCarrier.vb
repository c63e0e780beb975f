Imports Melsabex.Data

Public Class IDMCarrier

    Private Const APP_RALDERIA As String = "RALDERIA"
    ''' <summary>
    ''' Only CarrierAdd uses the IDM connection name. The reads run under RALDERIA.
    ''' </summary>
    Private Const APP_IDM As String = "IDM"

    ''-- List all carriers -------------------------------------------------
    Public Shared Function FetchAll(Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        'get data into supplied structure
        Return SqlData.GetData(APP_RALDERIA, "spIDMCarrierFetchAll", Nothing, ResultSetType, CommandType.StoredProcedure, "")
    End Function
    ''' <summary>
    ''' The new carrier is written through the IDM connection, not RALDERIA, and the procedure's
    ''' return code is passed back.
    ''' </summary>
    Public Shared Function CarrierAdd(ByVal strSCAC As String, ByVal intEDIPartnerID As Integer) As Integer
        'create argument hashtable for SqlData()
        Dim arParams As New Hashtable
        With arParams
            .Add("@SCAC", strSCAC)
            .Add("@EDIPartnerID", intEDIPartnerID)
        End With

        Return SqlData.RunSql(APP_IDM, "spCarrierAdd", arParams, CommandType.StoredProcedure)("@RETURN_VALUE")
    End Function

End Class
