Imports Melsabex.Data

''' <summary>
''' Thin wrappers over stored procedures. RALDERIA-side procedures go through APP_RALDERIA, while the
''' dealer-code and SPLC lookups use the IDM connection. Each Hashtable key must match a procedure
''' parameter name. Adding the same key twice throws ArgumentException.
''' </summary>
Public Class IDMLocation
    Const APP_RALDERIA As String = "RALDERIA"
    Const APP_IDM As String = "IDM"

    'Procedure Name:		FetchAll
    'Description:  	        Returns all data from IDMLocation into a SqlDataReader
    'Procedures referenced:   spIDMLocationFetchAll
    'Tables referenced:		IDMLocation
    '----------------------------------------------------------------------------------
    'Date	    Reason
    ' 1/29/2008  Initial release.
    '----------------------------------------------------------------------------------
    Public Shared Function FetchAll(Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        ' Nothing means no parameters are sent. With the default SqlDataReader result, the caller
        ' owns the reader and must close it, because it holds its connection open until then.
        Return SqlData.GetData(APP_RALDERIA, "spIDMLocationFetchAll", Nothing, ResultSetType)
    End Function

    'Procedure Name:		FetchByRalderiaLocationID
    'Description:  	        Fetches all data from IDMLocation for a given RalderiaLocationID
    'Procedures referenced:   [dbo].[spIDMLocationFetchByRalderiaLocationID]
    'Tables referenced:		IDMLocation
    'Parameters:			@RalderiaLocationID
    '----------------------------------------------------------------------------------
    'Date	    Reason
    ' 08/20/13   Initial release.
    '----------------------------------------------------------------------------------    
    Public Shared Function FetchByRalderiaLocationID(ByVal intRalderiaLocationID As Integer, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim hshSql As New Hashtable
        With hshSql
            .Add("@RalderiaLocationID", intRalderiaLocationID)
        End With

        ' Keyed by the RALDERIA location id, not by the IDMLocation id that Update takes.
        Return SqlData.GetData(APP_RALDERIA, "spIDMLocationFetchByRalderiaLocationID", hshSql, ResultSetType)

    End Function

    'Procedure Name:		Insert
    'Description:  	        Inserts a new location from RALDERIA into IDMLocation - extension of spRALDERIALocationInsert
    'Procedures referenced:   spIDMLocationInsert
    'Tables referenced:		IDMLocation
    'Parameters:			@RalderiaLocationID, @SiteID, @CompanyID, @LocationName, @SPLC, @LocationCode (IDM 2.0 sFinneyCode), @DealerCode, @YardCode
    '                       @RailEDICode, @AutoYardArrive, @AutoYardDepart, @PossNeedOrigInsp, @PossNeedDestInsp, @PossInspDefaultToTrue
    '                       @PDTCreatePoss, @ClearCustoms, @AutoAssignSCACToInspection, @RequireOutgateCarrierSCAC, @RequireIngateCarrierSCAC
    '----------------------------------------------------------------------------------
    'Date	    Reason
    ' 08/20/13   Initial release.
    '----------------------------------------------------------------------------------    
    Public Shared Function Insert(ByVal intRalderiaLocationID As Integer,
                                  ByVal intSiteID As Integer,
                                  ByVal intCompanyID As Integer,
                                  ByVal strLocationName As String,
                                  ByVal strSPLC As String,
                                  ByVal strLocationCode As String,
                                  ByVal strDealerCode As String,
                                  ByVal strYardCode As String,
                                  ByVal strRailEDICode As String,
                                  ByVal blnAutoYardArrive As Boolean,
                                  ByVal blnAutoYardDepart As Boolean,
                                  ByVal blnPossNeedOrigInsp As Boolean,
                                  ByVal blnPossNeedDestInsp As Boolean,
                                  ByVal blnPossInspDefaultToTrue As Boolean,
                                  ByVal blnPDTCreatePoss As Boolean,
                                  ByVal blnClearCustoms As Boolean,
                                  ByVal blnAutoAssignSCACToInspection As Boolean,
                                  ByVal blnRequireOutgateCarrierSCAC As Boolean,
                                  ByVal blnRequireIngateCarrierSCAC As Boolean) As Integer
        ' The new row is tied to an RALDERIA location and a company here. Update keys on the
        ' IDMLocation id and takes no company, so CompanyID cannot be changed later through this
        ' class.
        Dim hshSql As New Hashtable

        With hshSql
            .Add("@RalderiaLocationID", intRalderiaLocationID)
            .Add("@SiteID", intSiteID)
            .Add("@CompanyID", intCompanyID)
            .Add("@LocationName", strLocationName)
            .Add("@SPLC", strSPLC)
            .Add("@LocationCode", strLocationCode)
            .Add("@DealerCode", strDealerCode)
            .Add("@YardCode", strYardCode)
            .Add("@RailEDICode", strRailEDICode)
            .Add("@AutoYardArrive", blnAutoYardArrive)
            .Add("@AutoYardDepart", blnAutoYardDepart)
            .Add("@PossNeedOrigInsp", blnPossNeedOrigInsp)
            .Add("@PossNeedDestInsp", blnPossNeedDestInsp)
            .Add("@PossInspDefaultToTrue", blnPossInspDefaultToTrue)
            .Add("@PDTCreatePoss", blnPDTCreatePoss)
            .Add("@ClearCustoms", blnClearCustoms)
            .Add("@AutoAssignSCACToInspection", blnAutoAssignSCACToInspection)
            .Add("@RequireOutgateCarrierSCAC", blnRequireOutgateCarrierSCAC)
            .Add("@RequireIngateCarrierSCAC", blnRequireIngateCarrierSCAC)
        End With

        ' The result is the procedure's RETURN value, converted from Object to Integer on return.
        ' A value that cannot convert throws InvalidCastException.
        Return SqlData.RunSql(APP_RALDERIA, "spIDMLocationInsert", hshSql)("@RETURN_VALUE")

    End Function

    'Procedure Name:		Update
    'Description:  	        Updates an IDMLocation
    'Procedures referenced:   spIDMLocationUpdate
    'Tables referenced:		IDMLocation
    'Parameters:			@IdmLocationID, @SiteID, @LocationName, @SPLC, @LocationCode (IDM 2.0 sFinneyCode), @DealerCode, @YardCode
    '                       @RailEDICode, @AutoYardArrive, @AutoYardDepart, @PossNeedOrigInsp, @PossNeedDestInsp, @PossInspDefaultToTrue
    '                       @PDTCreatePoss, @ClearCustoms, @AutoAssignSCACToInspection, @RequireOutgateCarrierSCAC, @RequireIngateCarrierSCAC
    '----------------------------------------------------------------------------------
    'Date	    Reason
    ' 08/20/13   Initial release.
    '----------------------------------------------------------------------------------    
    Public Shared Sub Update(ByVal intIdmLocationID As Integer,
                             ByVal intSiteID As Integer,
                             ByVal strLocationName As String,
                             ByVal strSPLC As String,
                             ByVal strLocationCode As String,
                             ByVal strDealerCode As String,
                             ByVal strYardCode As String,
                             ByVal strRailEDICode As String,
                             ByVal blnAutoYardArrive As Boolean,
                             ByVal blnAutoYardDepart As Boolean,
                             ByVal blnPossNeedOrigInsp As Boolean,
                             ByVal blnPossNeedDestInsp As Boolean,
                             ByVal blnPossInspDefaultToTrue As Boolean,
                             ByVal blnPDTCreatePoss As Boolean,
                             ByVal blnClearCustoms As Boolean,
                             ByVal blnAutoAssignSCACToInspection As Boolean,
                             ByVal blnRequireOutgateCarrierSCAC As Boolean,
                             ByVal blnRequireIngateCarrierSCAC As Boolean)
        ' Every column is sent on each call. Callers must pass the current values for any fields
        ' they mean to keep, because there is no way to leave a column out.
        Dim hshSql As New Hashtable

        With hshSql
            .Add("@IdmLocationID", intIdmLocationID)
            .Add("@SiteID", intSiteID)
            .Add("@LocationName", strLocationName)
            .Add("@SPLC", strSPLC)
            .Add("@LocationCode", strLocationCode)
            .Add("@DealerCode", strDealerCode)
            .Add("@YardCode", strYardCode)
            .Add("@RailEDICode", strRailEDICode)
            .Add("@AutoYardArrive", blnAutoYardArrive)
            .Add("@AutoYardDepart", blnAutoYardDepart)
            .Add("@PossNeedOrigInsp", blnPossNeedOrigInsp)
            .Add("@PossNeedDestInsp", blnPossNeedDestInsp)
            .Add("@PossInspDefaultToTrue", blnPossInspDefaultToTrue)
            .Add("@PDTCreatePoss", blnPDTCreatePoss)
            .Add("@ClearCustoms", blnClearCustoms)
            .Add("@AutoAssignSCACToInspection", blnAutoAssignSCACToInspection)
            .Add("@RequireOutgateCarrierSCAC", blnRequireOutgateCarrierSCAC)
            .Add("@RequireIngateCarrierSCAC", blnRequireIngateCarrierSCAC)
        End With

        SqlData.RunSql(APP_RALDERIA, "spIDMLocationUpdate", hshSql)

    End Sub

    'Procedure Name:		UpdateByRalderiaLocation
    'Description:  	        Update all records in IDMLocation for a given RalderiaLocationID
    'Procedures referenced:   spIDMLocationUpdateByRalderiaLocation
    'Tables referenced:		IDMLocation
    'Parameters:			@RalderiaLocationID, @Dealer, @Yard, @Plant, @RailEDI
    '----------------------------------------------------------------------------------
    'Date	    Reason
    ' 08/20/13   Initial release.
    '----------------------------------------------------------------------------------    
    Public Shared Sub UpdateByRalderiaLocation(ByVal intRalderiaLocationID As Integer, ByVal blnDealer As Boolean, ByVal blnYard As Boolean, ByVal blnPlant As Boolean, ByVal blnRailEDI As Boolean)
        ' The four flags are applied by RALDERIA location id rather than by IDMLocation id. Which
        ' rows change, and how, is up to the procedure.
        Dim hshSql As New Hashtable
        With hshSql
            .Add("@RalderiaLocationID", intRalderiaLocationID)
            .Add("@Dealer", blnDealer)
            .Add("@Yard", blnYard)
            .Add("@Plant", blnPlant)
            .Add("@RailEDI", blnRailEDI)
        End With

        SqlData.RunSql(APP_RALDERIA, "spIDMLocationUpdateByRalderiaLocation", hshSql)

    End Sub

    ''' <summary>
    ''' Looks up against IDM, not RALDERIA. The id comes back as the procedure's RETURN value, so it
    ''' is always an int. What an unmatched dealer code yields is set by the procedure.
    ''' </summary>
    Public Shared Function FetchLocationIDByDealerCodeCompanyID(ByVal strDealerCode As String, ByVal intCompanyID As Integer) As Integer
        Const APP_IDM As String = "IDM"

        Dim hshSql As New Hashtable
        With hshSql
            .Add("@Dealercode", strDealerCode)
            .Add("@CompanyID", intCompanyID)
        End With

        FetchLocationIDByDealerCodeCompanyID = SqlData.RunSql(APP_IDM, "spLocationIDGetByDealerCodeCompanyID", hshSql)("@RETURN_VALUE")
    End Function

    ''' <summary>
    ''' Same pattern as the dealer-code lookup, keyed by SPLC instead.
    ''' </summary>
    Public Shared Function FetchLocationIDBySPLCCompanyID(ByVal strSPLC As String, ByVal intCompanyID As Integer) As Integer
        Const APP_IDM As String = "IDM"

        Dim hshSql As New Hashtable
        With hshSql
            .Add("@SPLC", strSPLC)
            .Add("@CompanyID", intCompanyID)
        End With

        FetchLocationIDBySPLCCompanyID = SqlData.RunSql(APP_IDM, "spLocationIDGetBySPLCCompanyID", hshSql)("@RETURN_VALUE")
    End Function

End Class
