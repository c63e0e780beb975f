Imports Melsabex.Data

Public Class IDMParkZone
    Const APP_RALDERIA As String = "RALDERIA"

    'Procedure Name:		UpdateByRalderiaLocation
    'Description:  	        Update all records in IDMParkZone for a given RalderiaLocationID
    'Procedures referenced:   spIDMParkZoneUpdateByRalderiaLocation
    'Tables referenced:		IDMParkZone
    'Parameters:			@RalderiaLocationID
    '----------------------------------------------------------------------------------
    'Date	    Reason
    ' 07/25/13   Initial release.
    '----------------------------------------------------------------------------------    
    Public Shared Sub UpdateByRalderiaLocation(ByVal intRalderiaLocationID As Integer)
        ' Only the RALDERIA location id is passed. Which IDMParkZone rows change, and to what, is
        ' decided by the procedure, and nothing is returned to the caller.
        Dim hshSql As New Hashtable
        With hshSql
            .Add("@RalderiaLocationID", intRalderiaLocationID)
        End With

        SqlData.RunSql(APP_RALDERIA, "spIDMParkZoneUpdateByRalderiaLocation", hshSql)

    End Sub

End Class
