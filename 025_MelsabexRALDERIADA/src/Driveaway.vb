' Wraps six read-only stored procedures under the RALDERIA application name and exposes each one
' as a shared function, so no instance or state is kept between calls. Each function passes the
' procedure name, any parameters and a command type to SqlData. The three FetchDistinct functions
' go through SqlData.GetData, and the caller's ResultSetType decides the shape of the returned
' Object. The other three go through SqlData.GetDataReader and return a SqlDataReader.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Melsabex.Data

Public Class Driveaway

#Region "Declarations"

    ''' <summary>
    ''' Passed first to every SqlData call in the class, so changing it retargets all six procedures
    ''' at once.
    ''' </summary>
    Public Const APP_RALDERIA As String = "RALDERIA"

#End Region

    Public Shared Function FetchDistinctOriginsByPriv(ByVal intUserID As Integer, _
ByVal ResultSetType As ResultSetType) As Object

        ' Keys are the stored procedure's parameter names, including the @ prefix, and must match
        ' them exactly.
        Dim hshParameters As New Hashtable()
        With hshParameters
            .Add("@UserID", intUserID)
        End With
        ' Callers must cast the Object result to whatever form their ResultSetType selects.
        Return SqlData.GetData( _
        APP_RALDERIA, _
        "spDriveawayFetchDistinctOrigin", _
        hshParameters, _
        ResultSetType, _
        CommandType.StoredProcedure, _
        "")

    End Function

    Public Shared Function FetchDistinctDestinationsByPriv(ByVal intUserID As Integer, _
    ByVal ResultSetType As ResultSetType) As Object

        Dim hshParameters As New Hashtable()
        With hshParameters
            .Add("@UserID", intUserID)
        End With
        Return SqlData.GetData( _
        APP_RALDERIA, _
        "spDriveawayFetchDistinctDestination", _
        hshParameters, _
        ResultSetType, _
        CommandType.StoredProcedure, _
        "")

    End Function

    Public Shared Function FetchDistinctCarriers( _
    ByVal ResultSetType As ResultSetType) As Object

        ' This procedure takes no parameters, so Nothing goes where the other functions pass a
        ' Hashtable.
        Return SqlData.GetData( _
        APP_RALDERIA, _
        "spDriveawayFetchDistinctCarrier", _
        Nothing, _
        ResultSetType, _
        CommandType.StoredProcedure, _
        "")

    End Function

    Public Shared Function FetchDriveawayEvents(ByVal intVehicleID As Integer) As SqlDataReader

        Dim hshParameters As New Hashtable()
        hshParameters.Add("@VehicleID", intVehicleID)
        ' Returns the reader itself rather than an Object.
        Return SqlData.GetDataReader(APP_RALDERIA, _
                                    "[dbo].[spDriveawayEventsFetchByVehicleID]", _
                                    hshParameters, _
                                    CommandType.StoredProcedure)

    End Function

    Public Shared Function FetchDriveawayOrigins() As SqlDataReader

        Return SqlData.GetDataReader(APP_RALDERIA, _
                                    "[dbo].[spDriveawayOriginsFetch]", _
                                    Nothing, _
                                    CommandType.StoredProcedure)

    End Function

    Public Shared Function FetchDriveawayDestinations() As SqlDataReader

        Return SqlData.GetDataReader(APP_RALDERIA, _
                                    "[dbo].[spDriveawayDestinationsFetch]", _
                                    Nothing, _
                                    CommandType.StoredProcedure)

    End Function

End Class
