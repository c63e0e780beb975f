' Handles data access for DVO locations: the location records, parent–child links between them,
' and per-manufacturer lists of location types kept separately for management and for repair.
' Every method builds a Hashtable of named procedure parameters and passes it with the RALDERIA
' key to SqlData. Inserts, updates and deletes use RunSql and return its @RETURN_VALUE entry as
' Integer. Reads use GetData and return Object in the shape chosen by ResultSetType. The
' management and repair type lists each have matching insert, fetch and delete methods keyed by
' the same manufacturer and location type pair, and no state is kept between calls.
Imports System.Data.SqlClient
Imports Melsabex.Data
Public Class DVOLocation

    ''' <summary>
    ''' Connection key shared by every SqlData call in this class.
    ''' </summary>
    Private Const App_RALDERIA = "RALDERIA"

    ''' <summary>
    ''' Creates the DVO record from a LocationID alone; the CarrierOperator value that Update sends
    ''' is not passed here.
    ''' </summary>
    Public Shared Function Insert(intLocationID As Integer) As Integer

        Dim hshTable As New Hashtable

        With hshTable
            .Add("@LocationID", intLocationID)
        End With

        Insert = SqlData.RunSql(App_RALDERIA, "DVO.spDVOLocationInsert", hshTable, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

    ''' <summary>
    ''' Links two DVO locations; the two IDs go to separate parent and child parameters, so swapping
    ''' the arguments reverses the link.
    ''' </summary>
    Public Shared Function InsertDVOChildLocation(intDVOParentLocationID As Integer, intDVOChildLocationID As Integer) As Integer

        InsertDVOChildLocation = -1


        Dim hshTable As New Hashtable

        With hshTable
            .Add("@DVOParentLocationID", intDVOParentLocationID)
            .Add("@DVOChildLocationID", intDVOChildLocationID)
        End With

        InsertDVOChildLocation = SqlData.RunSql(App_RALDERIA, "DVO.spDVOChildLocationInsert", hshTable, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

    ''' <summary>
    ''' Management location types are kept per manufacturer, and DeleteManagementLocationType
    ''' removes an entry using the same ManufacturerID and LocationTypeID pair.
    ''' </summary>
    Public Shared Function InsertManagementLocationType(intManufacturerID As Integer, intLocationTypeID As Integer) As Integer

        Dim hshTable As New Hashtable

        With hshTable
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@LocationTypeID", intLocationTypeID)
        End With

        InsertManagementLocationType = SqlData.RunSql(App_RALDERIA, "DVO.spDVOManagementLocationTypeInsert", hshTable, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

    ''' <summary>
    ''' Takes the same parameter pair as InsertManagementLocationType but calls the repair
    ''' procedure, so the two lists are maintained independently.
    ''' </summary>
    Public Shared Function InsertRepairLocationType(intManufacturerID As Integer, intLocationTypeID As Integer) As Integer

        Dim hshTable As New Hashtable

        With hshTable
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@LocationTypeID", intLocationTypeID)
        End With

        InsertRepairLocationType = SqlData.RunSql(App_RALDERIA, "DVO.spDVORepairLocationTypeInsert", hshTable, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

    ''' <summary>
    ''' Identifies the row by DVOLocationID, and can point it at a different LocationID in the same
    ''' call.
    ''' </summary>
    Public Shared Function Update(intDVOLocationID As Integer, intLocationID As Integer, intCarrierOperator As Integer) As Integer

        Dim hshTable As New Hashtable

        With hshTable
            .Add("@DVOLocationID", intDVOLocationID)
            .Add("@LocationID", intLocationID)
            .Add("@CarrierOperator", intCarrierOperator)
        End With

        Update = SqlData.RunSql(App_RALDERIA, "DVO.spDVOLocationUpdate", hshTable, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

    ''' <summary>
    ''' Looks up by DVOLocationID; FetchByLocationID serves callers that only know the general
    ''' LocationID.
    ''' </summary>
    Public Shared Function Fetch(intDVOLocationID As Integer, Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader)

        Dim hshTable As New Hashtable

        With hshTable
            .Add("@DVOLocationID", intDVOLocationID)
        End With

        Return SqlData.GetData(App_RALDERIA, "DVO.spDVOLocationFetch", hshTable, ResultSetType, CommandType.StoredProcedure, "")

    End Function

    Public Shared Function FetchByLocationID(intLocationID As Integer, Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader)

        Dim hshTable As New Hashtable

        With hshTable
            .Add("@LocationID", intLocationID)
        End With

        Return SqlData.GetData(App_RALDERIA, "DVO.spDVOLocationFetchByLocationID", hshTable, ResultSetType, CommandType.StoredProcedure, "")

    End Function

    ''' <summary>
    ''' Unlike the location type fetches further down, the location fetches send a UserID alongside
    ''' the manufacturer, so callers must supply the user as well.
    ''' </summary>
    Public Shared Function FetchManagementLocationByManufacturer(intUserID As Integer, intManufacturerID As Integer, Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader)

        Dim hshTable As New Hashtable

        With hshTable
            .Add("@UserID", intUserID)
            .Add("@ManufacturerID", intManufacturerID)
        End With

        Return SqlData.GetData(App_RALDERIA, "DVO.spDVOManagementLocationFetch", hshTable, ResultSetType, CommandType.StoredProcedure, "")

    End Function

    Public Shared Function FetchRepairLocationByManufacturer(intUserID As Integer, intManufacturerID As Integer, Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader)

        Dim hshTable As New Hashtable

        With hshTable
            .Add("@UserID", intUserID)
            .Add("@ManufacturerID", intManufacturerID)
        End With

        Return SqlData.GetData(App_RALDERIA, "DVO.spDVORepairLocationFetch", hshTable, ResultSetType, CommandType.StoredProcedure, "")

    End Function

    ''' <summary>
    ''' Reads the management type list for one manufacturer, the counterpart of
    ''' InsertManagementLocationType; no UserID is sent here.
    ''' </summary>
    Public Shared Function FetchManagementLocationsTypeByManufacturer(intManufacturerID As Integer, Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader)

        Dim hshTable As New Hashtable

        With hshTable
            .Add("@ManufacturerID", intManufacturerID)
        End With

        Return SqlData.GetData(App_RALDERIA, "DVO.spDVOManagementLocationTypeFetch", hshTable, ResultSetType, CommandType.StoredProcedure, "")

    End Function

    Public Shared Function FetchRepairLocationsTypeByManufacturer(intManufacturerID As Integer, Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader)

        Dim hshTable As New Hashtable

        With hshTable
            .Add("@ManufacturerID", intManufacturerID)
        End With

        Return SqlData.GetData(App_RALDERIA, "DVO.spDVORepairLocationTypeFetch", hshTable, ResultSetType, CommandType.StoredProcedure, "")

    End Function

    ''' <summary>
    ''' Sends the same UserID and ManufacturerID pair as the management and repair location fetches,
    ''' but calls its own procedure.
    ''' </summary>
    Public Shared Function FetchRampsByManufacturer(intUserID As Integer, intManufacturerID As Integer, Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader)

        Dim hshTable As New Hashtable

        With hshTable
            .Add("@UserID", intUserID)
            .Add("@ManufacturerID", intManufacturerID)
        End With

        Return SqlData.GetData(App_RALDERIA, "DVO.spDVORampLocationFetch", hshTable, ResultSetType, CommandType.StoredProcedure, "")

    End Function

    ''' <summary>
    ''' manufacturerID defaults to Nothing, which for an Integer parameter means 0.
    ''' </summary>
    Public Shared Function SelectChildLocations(intLocationID As Integer, Optional manufacturerID As Integer = Nothing, Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader)

        Dim hshTable As New Hashtable

        With hshTable
            .Add("@LocationID", intLocationID)
            ' Comparing an Integer with Nothing tests it against 0, so passing 0 and omitting the
            ' argument give the same call, with @ManufacturerID left out of the table. For
            ' example, (12) and (12, 0) both send only @LocationID = 12, while (12, 7) sends both
            ' parameters.
            If manufacturerID <> Nothing Then
                hshTable.Add("@ManufacturerID", manufacturerID)
            End If
        End With

        Return SqlData.GetData(App_RALDERIA, "DVO.spDVOLocationSelectChildLocations", hshTable, ResultSetType, CommandType.StoredProcedure, "")

    End Function

    ''' <summary>
    ''' Takes a LocationID, not the DVOLocationID that Fetch and Update use.
    ''' </summary>
    Public Shared Function Delete(intLocationID As Integer) As Integer

        Dim hshTable As New Hashtable

        With hshTable
            .Add("@LocationID", intLocationID)
        End With

        Delete = SqlData.RunSql(App_RALDERIA, "DVO.spDVOLocationDelete", hshTable, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

    ''' <summary>
    ''' Must receive the same manufacturer and location type pair that InsertManagementLocationType
    ''' stored.
    ''' </summary>
    Public Shared Function DeleteManagementLocationType(intManufacturerID As Integer, intLocationTypeID As Integer) As Integer

        Dim hshTable As New Hashtable
        With hshTable
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@LocationTypeID", intLocationTypeID)
        End With

        DeleteManagementLocationType = SqlData.RunSql(App_RALDERIA, "DVO.spDVOManagementLocationTypeDelete", hshTable, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

    ''' <summary>
    ''' Mirrors DeleteManagementLocationType but calls the repair procedure, so it leaves the
    ''' management list untouched.
    ''' </summary>
    Public Shared Function DeleteRepairLocationType(intManufacturerID As Integer, intLocationTypeID As Integer) As Integer

        Dim hshTable As New Hashtable
        With hshTable
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@LocationTypeID", intLocationTypeID)
        End With

        DeleteRepairLocationType = SqlData.RunSql(App_RALDERIA, "DVO.spDVORepairLocationTypeDelete", hshTable, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

End Class
