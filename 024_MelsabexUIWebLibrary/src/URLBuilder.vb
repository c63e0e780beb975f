Imports Melsabex.Library
Imports Melsabex.EnterpriseOptions.Library
Imports Melsabex.EnterpriseOptions.UI.Web.Library
Public Class URLBuilder

    ''' <summary>
    ''' Returns an absolute VIN detail link on the configured HTTP server. VIN and PageURL are
    ''' percent-escaped, with &amp; "" turning Nothing into an empty string, then "%2F" is turned
    ''' back into "/" so the return path keeps its slashes.
    ''' </summary>
    Public Shared Function VINDetailGetURL(ByVal VIN As String, ByVal Mode As PageMode, ByVal PageURL As String) As String
        Return (Config.GetConfig("MELSABEX/Melsabex.RALDERIA", "HTTPServer", False) & "/VINDetail/VINDetail.aspx?VIN=" & Uri.EscapeDataString(VIN & "") & "&Mode=" & Mode & "&PageURL=" & Uri.EscapeDataString(PageURL & "").Replace("%2F", "/"))
    End Function

    ''' <summary>
    ''' These builders return site-relative paths, with the numeric IDs appended as they are.
    ''' </summary>
    Public Shared Function LoadMaintenanceGetURL(ByVal LoadID As Long) As String
        Return ("/RALDERIA/LoadMaintenance.aspx?LoadID=" & LoadID)
    End Function

    Public Shared Function LoadMaintenanceGetLoadArriveDepartURL(ByVal LoadID As Long, ByVal PageMode As Short) As String
        Return ("/RALDERIA/LoadArriveDepart.aspx?LoadID=" & LoadID & "&PageMode=" & PageMode)
    End Function

    Public Shared Function LocationMaintenanceGetURL(ByVal LocationID As Long) As String
        Return ("/RALDERIA/LocationMaintenance.aspx?LocationID=" & LocationID)
    End Function

End Class
