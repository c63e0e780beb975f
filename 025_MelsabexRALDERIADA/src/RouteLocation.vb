' Reads route locations, by type or all at once, and adds or renames them through stored
' procedures, with each call building a Hashtable for SqlData. The shorter AddRouteLocation and
' UpdateRouteLocation overloads forward to the longer ones with a location ID of 0, so both paths
' share one parameter set.
Imports System.Collections
Imports System.Data.SqlClient
Imports System.Data.SqlDataReader
Imports Melsabex.Data
Imports Melsabex.Library

''' <summary>
''' Reads and writes route locations on the RALDERIA connection.
''' </summary>
Public Class RouteLocation
    Private Const APP_RALDERIA As String = "RALDERIA"

    ''' <summary>
    ''' The return type is Object because its actual type follows the ResultSetType argument. By
    ''' default it is a SqlDataReader, which the caller must close.
    ''' </summary>
    Public Shared Function Fetch(ByVal intRouteLocationTypeID As Integer, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim ht As New Hashtable
        ht.Add("@RouteLocationTypeID", intRouteLocationTypeID)
        Return SqlData.GetData(APP_RALDERIA, "spRouteLocationFetch", ht, ResultSetType, CommandType.StoredProcedure)
    End Function

    ''' <summary>
    ''' Asks GetData for a reader and casts it, so the caller gets a typed SqlDataReader that it
    ''' must close.
    ''' </summary>
    Public Shared Function FetchIntermediateLocationsByManufacturer(ByVal intManufacturerID As Integer) As SqlDataReader
        Dim ht As New Hashtable
        ht.Add("@ManufacturerID", intManufacturerID)
        Return CType(SqlData.GetData(APP_RALDERIA, "spIntermediateLocationSelectByManufacturer", ht, _
                              ResultSetType.SqlDataReader, CommandType.StoredProcedure), SqlDataReader)
    End Function

    ''' <summary>
    ''' Passes Nothing as the parameters; as in Fetch, the result type follows ResultSetType.
    ''' </summary>
    Public Shared Function FetchAll(Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Return SqlData.GetData(APP_RALDERIA, "spRouteLocationFetchAll", Nothing, ResultSetType, CommandType.StoredProcedure)
    End Function

    Public Shared Function AddRouteLocation(ByVal intRouteLocationTypeID As Integer, ByVal strLocationName As String) As Integer
        Return (AddRouteLocation(intRouteLocationTypeID, strLocationName, 0))
    End Function

    Public Shared Function AddRouteLocation(ByVal intRouteLocationTypeID As Integer, ByVal strLocationName As String, ByVal intLocationID As Integer) As Integer
        Dim ht As New Hashtable
        ht.Add("@RouteLocationTypeID", intRouteLocationTypeID)
        ht.Add("@RouteLocationName", strLocationName)
        ' The location ID goes through ToDBNull with 0, which is the same value the shorter
        ' overload supplies.
        ht.Add("@LocationID", intLocationID.ToDBNull(0))

        ' The @RETURN_VALUE entry is returned as an Integer through implicit conversion, without
        ' CInt.
        Return SqlData.RunSql(APP_RALDERIA, "spRouteLocationAdd", ht, CommandType.StoredProcedure).Item("@RETURN_VALUE")
    End Function

    Public Shared Sub UpdateRouteLocation(ByVal intRouteLocationID As Integer, ByVal strLocationName As String, _
                                          ByVal intRouteLocationTypeID As Integer)

        UpdateRouteLocation(intRouteLocationID, strLocationName, intRouteLocationTypeID, 0)

    End Sub

    Public Shared Sub UpdateRouteLocation(ByVal intRouteLocationID As Integer, ByVal strLocationName As String, _
                                          ByVal intRouteLocationTypeID As Integer, ByVal intLocationID As Integer)

        Dim ht As New Hashtable
        ht.Add("@RouteLocationID", intRouteLocationID)
        ht.Add("@RouteLocationName", strLocationName)
        ht.Add("@RouteLocationTypeID", intRouteLocationTypeID)
        ht.Add("@LocationID", intLocationID.ToDBNull(0))

        ' The procedure's output is discarded, and nothing is returned to the caller.
        SqlData.RunSql(APP_RALDERIA, "spRouteLocationUpdate", ht, CommandType.StoredProcedure)

    End Sub


End Class
