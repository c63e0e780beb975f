' Maintains region-to-destination-location links through five stored procedures, each called by
' schema-qualified name on the connection named by APP_NAME. Insert, Delete and Exists read the
' procedure's return value from the hashtable that RunSQL hands back. The two fetches always
' return a DataSet through GetDataSet.
Imports Melsabex.Data
Imports Melsabex.Data.SqlData

Public Class NextDestinationLocation

#Region "Declarations"

    Private Const APP_NAME As String = "RALDERIA"

#End Region

#Region "Methods"

    Public Shared Function Insert(ByVal intRegionID As Integer, ByVal intDestinationLocationID As Integer) As Integer
        Dim ht As Hashtable = New Hashtable
        Dim recordIdentity As Integer

        With ht
            .Add("@RegionID", intRegionID)
            .Add("@DestinationLocationID", intDestinationLocationID)
        End With

        ' ht now refers to the table RunSQL returns, and the return value is read from that table,
        ' not from the one built above.
        ht = RunSQL(APP_NAME, "[dbo].[spNextDestinationLocationInsert]", ht, CommandType.StoredProcedure)

        ' The Object return value is converted implicitly to Integer. Delete reads the same key in
        ' the same way.
        recordIdentity = ht.Item("@RETURN_VALUE")

        Return recordIdentity

    End Function

    Public Shared Function Delete(ByVal intRegionID As Integer, ByVal intDestinationLocationID As Integer) As Integer
        Dim ht As Hashtable = New Hashtable
        Dim recordIdentity As Integer

        With ht
            .Add("@RegionID", intRegionID)
            .Add("@DestinationLocationID", intDestinationLocationID)
        End With

        ht = RunSQL(APP_NAME, "[dbo].[spNextDestinationLocationDelete]", ht, CommandType.StoredProcedure)

        recordIdentity = ht.Item("@RETURN_VALUE")

        Return recordIdentity
    End Function

    Public Shared Function Fetch(ByVal intRegionID As Integer) As DataSet
        Dim ht As Hashtable = New Hashtable

        With ht
            .Add("@RegionID", intRegionID)
        End With

        Return GetDataSet(APP_NAME, "[dbo].[spNextDestinationLocationSelectByRegionID]", ht, CommandType.StoredProcedure)
    End Function

    Public Shared Function FetchByLocation(ByVal intLocationID As Integer) As DataSet
        Dim ht As Hashtable = New Hashtable

        With ht
            .Add("@LocationID", intLocationID)
        End With

        Return GetDataSet(APP_NAME, "[dbo].[spNextDestinationLocationSelectByLocationID]", ht, CommandType.StoredProcedure)
    End Function

    Public Shared Function Exists(ByVal intRegionID As Integer, ByVal intDestinationLocationID As Integer) As Boolean
        Dim ht As Hashtable = New Hashtable
        Dim recordCount As Integer
        Dim result As Boolean

        With ht
            .Add("@RegionID", intRegionID)
            .Add("@DestinationLocationID", intDestinationLocationID)
        End With

        ht = RunSQL(APP_NAME, "[dbo].[spNextDestinationLocationSearch]", ht, CommandType.StoredProcedure)

        ' Exists relies on the procedure returning a count. result stays at its default False
        ' unless the value is above zero, so 0 or any negative return gives False and 3 gives
        ' True.
        recordCount = ht.Item("@RETURN_VALUE")

        If recordCount > 0 Then result = True

        Return result

    End Function

#End Region

End Class
