Imports Melsabex.Data

Public Class TransportationMode

#Region "Public Methods"

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' 	Fetches the requested transportation modes
    ''' </summary>
    ''' <param name="ResultSetType">SqlDataReader or DataSet</param>
    ''' <returns>SQLDataReader</returns>
    ''' <remarks>sp - spTransportationModeSelect</remarks>
    ''' -----------------------------------------------------------------------------
    Public Shared Function Fetch(Optional ByVal TransportationModeID As Integer = 0, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim ht As New Hashtable

        ' Only a positive ID is sent; 0 (the default) or a negative value calls the procedure with
        ' no @TransportationModeID at all.
        If TransportationModeID > 0 Then ht.Add("@TransportationModeID", TransportationModeID)
        ' The connection name is a literal here, matching the APP_RALDERIA constant used by the
        ' other classes.
        Return SqlData.GetData("RALDERIA", "spTransportationModeSelect", ht, ResultSetType, CommandType.StoredProcedure, "")
    End Function

#End Region 'Public Methods

End Class
