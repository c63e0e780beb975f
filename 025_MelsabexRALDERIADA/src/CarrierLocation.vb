Imports Melsabex.Data

''' <summary>
''' Links carriers to locations.
''' </summary>
Public Class CarrierLocation

    Private Const APP_RALDERIA As String = "RALDERIA"

    ''' <summary>
    ''' The carriers linked to the location.
    ''' </summary>
    Public Shared Function FetchByLocation(ByVal intLocationID As Integer, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim params As New Hashtable
        params.Add("@LocationID", intLocationID)

        ' ResultSetType defaults to SqlDataReader, so by default the caller receives an open
        ' reader and has to close it.
        Return SqlData.GetData(APP_RALDERIA, "spCarrierSelectSelectedByLocation", params, ResultSetType, CommandType.StoredProcedure)

    End Function

    ''' <summary>
    ''' objTransaction is not used: the caller's TxScope carries the transaction.
    ''' </summary>
    Public Shared Function Insert(ByVal intCarrierID As Integer, ByVal intLocationID As Integer, Optional ByVal objTransaction As Object = Nothing) As Integer
        ' The return value is read from RunSql's result under @RETURN_VALUE and converted to
        ' Integer.
        Return SqlData.RunSql(APP_RALDERIA, "spCarrierLocationInsert", LinkParams(intCarrierID, intLocationID), CommandType.StoredProcedure)("@RETURN_VALUE")
    End Function

    ''' <summary>
    ''' Delete takes the same carrier and location pair as Insert, so the pair alone identifies a
    ''' link.
    ''' </summary>
    Public Shared Function Delete(ByVal intCarrierID As Integer, ByVal intLocationID As Integer, Optional ByVal objTransaction As Object = Nothing) As Integer
        Return SqlData.RunSql(APP_RALDERIA, "spCarrierLocationDelete", LinkParams(intCarrierID, intLocationID), CommandType.StoredProcedure)("@RETURN_VALUE")
    End Function

    ''' <summary>
    ''' Insert and Delete share this builder, so both procedures see identical parameter names.
    ''' </summary>
    Private Shared Function LinkParams(ByVal intCarrierID As Integer, ByVal intLocationID As Integer) As Hashtable
        Dim params As New Hashtable
        With params
            .Add("@CarrierID", intCarrierID)
            .Add("@LocationID", intLocationID)
        End With
        Return params
    End Function

End Class
