Imports Melsabex.Data

Public Class IDMSite
    Const APP_RALDERIA As String = "RALDERIA"

    'Procedure Name:		Insert
    'Description:  	        Inserts a new SiteID into IDMSite
    'Procedures referenced:   spIDMSiteInsertWithRalderiaLocation
    'Tables referenced:		IDMSite
    'Parameters:			@SiteID, @RalderiaLocationID
    '----------------------------------------------------------------------------------
    'Date	    Reason
    ' 08/20/13   Initial release.
    ' 12/18/17   Replace @LocationID with @RALDERIALocationID
    '----------------------------------------------------------------------------------    
    Public Shared Function Insert(ByVal intSiteID As Integer, ByVal intRalderiaLocationID As Integer) As Integer
        ' Links a site to an RALDERIA location. The returned Integer is the procedure's RETURN value
        ' converted from Object. Both ids are sent exactly as given.
        Dim hshSql As New Hashtable

        With hshSql
            .Add("@SiteID", intSiteID)
            .Add("@RalderiaLocationID", intRalderiaLocationID)
        End With

        Return SqlData.RunSql(APP_RALDERIA, "spIDMSiteInsertWithRalderiaLocation", hshSql)("@RETURN_VALUE")

    End Function

End Class
