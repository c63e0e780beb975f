' Reads and records a vehicle's general status through three stored procedures that share the
' APP_RALDERIA key. GetCurrentStatus returns a DataSet looked up by vehicle ID, by VIN or by both.
' GetCurrentStatusID and Insert return the "@RETURN_VALUE" entry of RunSql's result as an Integer.
Imports Melsabex.Data.SqlData

Public Class VehicleStatus

#Region " Members "

    Private Const APP_RALDERIA As String = "RALDERIA"

#End Region

#Region " Public Methods "

#Region " GetCurrentStatus "

    Public Shared Function GetCurrentStatus( _
                             Optional ByVal intVehicleID As Integer = 0, _
                             Optional ByVal strWholeVIN As String = "" _
                            ) As DataSet
        ' Stored procedure parameters
        Dim arParams As New Hashtable
        With arParams
            ' A vehicle ID of 0, the default, is sent as 0 rather than DBNull. A VIN that is empty
            ' or only spaces, such as "  ", becomes DBNull, so a call with no arguments sends 0
            ' and DBNull.
            .Add("@VehicleID", intVehicleID)
            .Add("@WholeVIN", IIf(strWholeVIN.Trim.Length = 0, DBNull.Value, strWholeVIN))
        End With

        ' Execute stored procedure
        Return GetDataSet( _
                    APP_RALDERIA, _
                    "spVehicleStatusGetLatestStatus", _
                    arParams, _
                    CommandType.StoredProcedure, "")

    End Function

    '-----------------------------------------------------------------------------------
#End Region
#Region " GetCurrentStatusID "

    Public Shared Function GetCurrentStatusID(ByVal intVehicleID As Integer) As Integer
        ' Stored procedure parameters
        Dim arParams As New Hashtable
        With arParams
            .Add("@VehicleID", intVehicleID)
            ' @StatusID is always sent with the value -1. The method reads only "@RETURN_VALUE"
            ' and ignores anything returned under @StatusID.
            .Add("@StatusID", -1)
        End With

        ' Execute stored procedure
        Return RunSql( _
                    APP_RALDERIA, _
                    "spVehicleStatusSelectCurrentStatusID", _
                    arParams, _
                    CommandType.StoredProcedure)("@RETURN_VALUE")
    End Function
    '-----------------------------------------------------------------------------------
#End Region
#Region " Insert "

    Public Shared Function Insert( _
                             ByVal intVehicleID As Integer, _
                             ByVal intVehicleEventID As Integer, _
                             ByVal intStatusID As Integer _
                            ) As Integer
        ' Stored procedure parameters
        Dim arParams As New Hashtable
        With arParams
            .Add("@VehicleID", intVehicleID)
            .Add("@VehicleEventID", intVehicleEventID)
            ' All three IDs are passed unchanged, so a 0 is sent as 0 and not as DBNull.
            .Add("@StatusID", intStatusID)
        End With

        Return RunSql( _
                    APP_RALDERIA, _
                    "spVehicleStatusInsert", _
                    arParams, _
                    CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

#End Region

#End Region


End Class
