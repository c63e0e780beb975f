' Reads and writes park zones through stored procedures on the connection named by APP_RALDERIA,
' with one shared function per procedure. Fetches by zone, location or prebay rule go through
' GetData and return an Object whose form follows the ResultSetType argument, defaulting to
' SqlDataReader. FetchIDByLocationIDParkZone and Insert return the procedure's return value, read
' from the hashtable RunSQL gives back. Update calls RunSQL and discards its result.
Imports Melsabex.Data
Imports Melsabex.Data.SqlData

Public Class ParkZone

#Region "ParkZone Declarations"

    ''' <summary>
    ''' Protected rather than Private, so classes derived from ParkZone can name the same
    ''' connection.
    ''' </summary>
    Protected Const APP_RALDERIA As String = "RALDERIA"

#End Region

#Region " Core API Methods "

    Public Shared Function Fetch(ByVal intParkZoneID As Integer, _
                                 Optional ByVal ResultSetType As ResultSetType = _
                                    Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader) As Object
        Dim ht As Hashtable

        ht = New Hashtable
        ht.Add("@ParkZoneID", intParkZoneID)

        Return GetData(APP_RALDERIA, "spParkZoneFetch", ht, ResultSetType, CommandType.StoredProcedure)
    End Function

    ''' <summary>
    ''' The three location fetches differ only in the procedure they call, and which zones each
    ''' returns is decided in that procedure.
    ''' </summary>
    Public Shared Function FetchByLocationID(ByVal intLocationID As Integer, _
                                 Optional ByVal ResultSetType As ResultSetType = _
                                    Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader) As Object
        Dim ht As Hashtable

        ht = New Hashtable
        ht.Add("@LocationID", intLocationID)

        Return GetData(APP_RALDERIA, "spParkZoneSelectByLocationID", ht, ResultSetType, CommandType.StoredProcedure)
    End Function

    Public Shared Function FetchAnyByLocationID(ByVal intLocationID As Integer, _
                                 Optional ByVal ResultSetType As ResultSetType = _
                                    Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader) As Object
        Dim ht As Hashtable

        ht = New Hashtable
        ht.Add("@LocationID", intLocationID)

        Return GetData(APP_RALDERIA, "spParkZoneFetchAnyByLocationID", ht, ResultSetType, CommandType.StoredProcedure)
    End Function

    Public Shared Function FetchAllByLocationID(ByVal intLocationID As Integer, _
                                 Optional ByVal ResultSetType As ResultSetType = _
                                    Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader) As Object
        Dim ht As Hashtable

        ht = New Hashtable
        ht.Add("@LocationID", intLocationID)

        Return GetData(APP_RALDERIA, "spParkZoneFetchAllByLocationID", ht, ResultSetType, CommandType.StoredProcedure)
    End Function

    Public Shared Function FetchIDByLocationIDParkZone(ByVal intLocationID As Integer, ByVal strParkZone As String) As Integer
        Dim ht As New Hashtable

        ht.Add("@LocationID", intLocationID)
        ht.Add("@ParkZone", strParkZone)

        ht = RunSQL(APP_RALDERIA, "spParkZoneIDSelectByLocationIDParkZone", ht, CommandType.StoredProcedure)

        ' The Object return value is converted implicitly to Integer on return, so a Nothing entry
        ' would become 0.
        Return ht.Item("@RETURN_VALUE")
    End Function

    Public Shared Function FetchByPrebayRuleID(ByVal intPrebayRuleID As Integer, _
                                 Optional ByVal ResultSetType As ResultSetType = _
                                    Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader) As Object
        Dim ht As Hashtable

        ht = New Hashtable
        ht.Add("@PrebayRuleID", intPrebayRuleID)

        Return GetData(APP_RALDERIA, "spParkZoneFetchByPrebayRuleID", ht, ResultSetType, CommandType.StoredProcedure)
    End Function

    Public Shared Function Insert(ByVal intLocationID As Integer, _
                                  ByVal intZoneID As Integer, _
                                  ByVal strDescription As String) As Integer
        Dim ht As Hashtable = New Hashtable
        With ht
            .Add("@LocationID", intLocationID)
            .Add("@ZoneID", intZoneID)
            .Add("@Description", strDescription)
        End With

        ' Whatever the procedure returns under @RETURN_VALUE is handed back as an Integer by
        ' implicit conversion.
        ht = RunSQL(APP_RALDERIA, "spParkZoneInsert", ht, CommandType.StoredProcedure)

        Return ht.Item("@RETURN_VALUE")
    End Function

    Public Shared Sub Update(ByVal intParkZoneID As Integer, _
                             ByVal strDescription As String, _
                             ByVal blnActive As Boolean)
        ' Unlike the route wrappers, no zero-to-DBNull mapping is done here, and each argument
        ' goes to the procedure as given.
        Dim ht As Hashtable = New Hashtable
        With ht
            .Add("@ParkZoneID", intParkZoneID)
            .Add("@Description", strDescription)
            .Add("@Active", blnActive)
        End With

        ' RunSQL's returned table is ignored, so Update gives the caller no return value or output
        ' to inspect.
        RunSQL(APP_RALDERIA, "spParkZoneUpdate", ht, CommandType.StoredProcedure)
    End Sub

#End Region

End Class
