' Wraps stored procedures that read and maintain VIN header and VIN history records. Each method
' packs its arguments into a Hashtable keyed by procedure parameter name and hands it to SqlData.
' Reads go through GetData. Lookups, inserts and updates go through RunSql, and the Hashtable it
' returns supplies the procedure's @RETURN_VALUE as the Integer result. Fetch uses the RALDERIA
' connection name and every other method uses IDM, and no state is kept between calls.
Imports System.Data.SqlClient
Imports System.Collections
Imports Melsabex.Data

Public Class IDMVINDetails

    ''' <summary>
    ''' Connection names passed as the first argument to SqlData. Fetch reads through RALDERIA,
    ''' while the header and history methods go through IDM.
    ''' </summary>
    Const APP_RALDERIA As String = "RALDERIA"
    Const APP_IDM As String = "IDM"

    'Fetches all VIN details to pass to the work order view systems
    ' Tables:
    ' 0 - VIN Header Information
    ' 1 - Shipment History
    ' 2 - Possesors
    ' 3 - Inspections
    ' 4 - Delivery EDI Partners
    Public Shared Function Fetch(ByVal strVIN As String, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim hshParam As New Hashtable
        hshParam.Add("@VIN", strVIN)

        ' The comma-separated list holds five names, one for each result set listed above and in
        ' the same order.
        Return SqlData.GetData(APP_RALDERIA, "spIDMDetailsGetByVIN", hshParam, ResultSetType, CommandType.StoredProcedure, "VINHeader,ShipmentHistory,Possessors,Inspections,EDIPartners")
    End Function

    'Function to get the VINHeaderID given the VIN and CompanyID
    Public Shared Function VINHeaderIDGetByVIN(ByVal strVin As String, ByVal intCompanyID As Integer) As Integer
        Dim hshParam As New Hashtable

        hshParam.Add("@VIN", strVin)
        hshParam.Add("@CompanyID", intCompanyID)
        Dim hshResults As Hashtable = SqlData.RunSql(APP_IDM, "spVinHeaderIDGetByVin", hshParam, CommandType.StoredProcedure)

        ' Only the procedure's integer return value is read, and CInt converts it from the boxed
        ' Object held in the output Hashtable.
        VINHeaderIDGetByVIN = CInt(hshResults.Item("@RETURN_VALUE"))
    End Function

    Public Shared Function VINHeaderAddByVIN(ByVal strVin As String, ByVal intCompanyID As Integer, ByVal blnAddModel As Boolean) As Integer
        Dim hshParam As New Hashtable

        hshParam.Add("@CompanyID", intCompanyID)
        hshParam.Add("@VIN", strVin)
        hshParam.Add("@AddModel", blnAddModel)
        Dim hshResults As Hashtable = SqlData.RunSql(APP_IDM, "spVinHeaderAdd", hshParam, CommandType.StoredProcedure)

        VINHeaderAddByVIN = CInt(hshResults.Item("@RETURN_VALUE"))
    End Function

    Public Shared Function VINHeaderAddByVIN(ByVal strVin As String, ByVal intCompanyID As Integer, ByVal blnAddModel As Boolean, ByVal strDealerCode As String) As Integer
        Dim hshParam As New Hashtable

        hshParam.Add("@CompanyID", intCompanyID)
        hshParam.Add("@VIN", strVin)
        hshParam.Add("@AddModel", blnAddModel)
        hshParam.Add("@DealerCode", strDealerCode)
        Dim hshResults As Hashtable = SqlData.RunSql(APP_IDM, "spVinHeaderAdd", hshParam, CommandType.StoredProcedure)

        VINHeaderAddByVIN = CInt(hshResults.Item("@RETURN_VALUE"))
    End Function

    Public Shared Function VINHistoryIDGetByOriginDestinationVINHeaderID(ByVal intOriginID As Integer, ByVal intDestinationID As Integer, ByVal intVINHeaderID As Integer) As Integer
        Dim hshParam As New Hashtable

        hshParam.Add("@OriginID", intOriginID)
        hshParam.Add("@DestinationID", intDestinationID)
        hshParam.Add("@VINHeaderID", intVINHeaderID)
        ' The origin, destination and header IDs together pick the history record, whose ID comes
        ' back as the return value rather than as a result set.
        Dim hshResults As Hashtable = SqlData.RunSql(APP_IDM, "spVinHistoryGetByOriginDestinationVINHeaderID", hshParam, CommandType.StoredProcedure)

        VINHistoryIDGetByOriginDestinationVINHeaderID = CInt(hshResults.Item("@RETURN_VALUE"))
    End Function

    Public Shared Sub UpdateVINHistoryUnitPosition(ByVal intVINHistoryID As Integer, ByVal strUnitPosition As String)
        Dim hshParam As New Hashtable

        hshParam.Add("@VINHistoryID", intVINHistoryID)
        hshParam.Add("@UnitPosition", strUnitPosition)
        ' The output Hashtable is discarded, so the caller gets no return code from this update.
        SqlData.RunSql(APP_IDM, "spVinHistoryUpdateUnitPositionByVINHistoryID", hshParam, CommandType.StoredProcedure)

    End Sub
End Class
