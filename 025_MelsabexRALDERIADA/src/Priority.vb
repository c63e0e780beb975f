' Reads priorities for a manufacturer and works with a temporary priority maintenance table.
' InsertTempPriority writes one VIN's priority value under a batch ID. FetchFromTemp reads rows
' back by that same batch ID, and PriorityMaintTempUpdate writes an error message onto one temp
' row chosen by its own ID.
Imports Melsabex.Data
Imports Melsabex.Data.SqlData

Public Class Priority
    Protected Const APP_RALDERIA As String = "RALDERIA"

    Public Shared Function Fetch(ByVal intManufacturerID As Integer, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim htArguments As New Hashtable

        'set the arguments
        With htArguments
            .Add("@ManufacturerID", intManufacturerID)
        End With

        Return SqlData.GetData(APP_RALDERIA, "spPriorityFetch", htArguments, ResultSetType, CommandType.StoredProcedure)

    End Function

    ''' <summary>
    ''' The priority value is sent as a string, and RunSql's result is discarded, so this returns
    ''' nothing to the caller.
    ''' </summary>
    Public Shared Sub InsertTempPriority( _
    ByVal strWholeVIN As String, _
    ByVal intManufacturerID As Integer, _
    ByVal strPriorityValue As String, _
    ByVal strBatchID As String _
    )

        Dim htArguments As New Hashtable

        'set the arguments
        With htArguments
            .Add("@WholeVIN", strWholeVIN)
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@PriorityValue", strPriorityValue)
            .Add("@BatchID", strBatchID)
        End With

        SqlData.RunSql(APP_RALDERIA, "spPriorityInsert", htArguments, CommandType.StoredProcedure)

    End Sub

    Public Shared Function FetchFromTemp(ByVal strBatchID As String) As DataSet

        Dim ht As New Hashtable()

        ht.Add("@BatchID", strBatchID)

        Return (SqlData.GetDataSet(APP_RALDERIA, "spPriorityMaintTempFetchByBatchID", ht, CommandType.StoredProcedure))

	 End Function

	''' <summary>
	''' Targets a single temp row by its ID rather than by batch.
	''' </summary>
	Public Shared Sub PriorityMaintTempUpdate(ByVal strErrorMsg As String, ByVal intPriorityMaintTempID As Integer)

		Dim ht As New Hashtable()

		'set the arguments
		With ht
			.Add("@ErrorMsg", strErrorMsg)
			.Add("@PriorityMaintTempID", intPriorityMaintTempID)
		End With

		SqlData.RunSql(APP_RALDERIA, "spPriorityMaintTempUpdate", ht, CommandType.StoredProcedure)

	End Sub
End Class
