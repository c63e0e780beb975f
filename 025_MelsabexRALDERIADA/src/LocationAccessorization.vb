' Wraps four stored procedures that link locations to manufacturers. Two reads return whatever
' shape ResultSetType asks for, a SqlDataReader by default. A delete and an insert report success
' through the procedure return value. Each method builds a fresh Hashtable of named parameters and
' passes it to SqlData with the RALDERIA application name, so no state is shared between calls.
Imports System.Data.SqlClient
Imports Melsabex.Data
Imports Melsabex.Library

Public Class LocationAccessorization
    Private Const APP_NAME As String = "RALDERIA"

    Public Shared Function FetchByUserPrivilege(ByVal intUserID As Integer, ByVal intManufacturerID As Integer, Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader) As Object
        Dim hshParams As New Hashtable()

        With hshParams
            .Add("@UserID", intUserID)
            .Add("@ManufacturerID", intManufacturerID)
        End With

        Return SqlData.GetData(APP_NAME, "spLocationAccessorizationSelectByUserPrivilege", hshParams, ResultSetType, System.Data.CommandType.StoredProcedure)
    End Function

    Public Shared Function FetchByLocation(ByVal intLocationID As Integer, Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader) As Object
        Dim hshParams As New Hashtable()

        With hshParams
            ' The key carries the fd prefix, unlike the lookup by user privilege, and it must
            ' match the procedure's parameter name exactly.
            .Add("@fdLocationID", intLocationID)
        End With

        Return SqlData.GetData(APP_NAME, "spLocationAccessorizationSelectByLocation", hshParams, ResultSetType, System.Data.CommandType.StoredProcedure)
    End Function

    Public Shared Function Delete(ByVal intLocationID As Integer) As Boolean
        Dim hshParams As New Hashtable()

        With hshParams
            .Add("@fdLocationID", intLocationID)
        End With

        ' The integer return value is converted with CType, so 0 yields False and any other number
        ' yields True; only the location ID is sent, so no manufacturer narrows the call.
        Return CType(SqlData.RunSql(APP_NAME, "spLocationAccessorizationDelete", hshParams, CommandType.StoredProcedure)("@RETURN_VALUE"), Boolean)
    End Function

    Public Shared Function Insert(ByVal intLocationID As Integer, ByVal intManufacturerID As Integer) As Boolean
        Dim hshParams As New Hashtable()

        With hshParams
            .Add("@fdLocationID", intLocationID)
            .Add("@fdManufacturerID", intManufacturerID)
        End With

        Return CType(SqlData.RunSql(APP_NAME, "spLocationAccessorizationInsert", hshParams, CommandType.StoredProcedure)("@RETURN_VALUE"), Boolean)
    End Function
End Class
