' Handles data access for DVO statuses: insert, update, single fetch, full list, per-manufacturer
' list and delete. Each method is a thin call into a DVO stored procedure through SqlData with the
' RALDERIA key. Arguments are packed into a Hashtable keyed by parameter name. Writes return
' RunSql's @RETURN_VALUE entry, and reads return GetData's result as Object, shaped by
' ResultSetType.
Imports System.Data.SqlClient
Imports Melsabex.Data

Public Class DVOStatus
    Private Const App_RALDERIA = "RALDERIA"

    ''' <summary>
    ''' The signature lists the manufacturer first while the table receives the description first. A
    ''' Hashtable keeps no insertion order, so only the keys tie each value to its parameter.
    ''' </summary>
    Public Shared Function Insert(intManufacturerID As Integer, strDescription As String) As Integer

        Dim hshTable As New Hashtable

        With hshTable
            .Add("@Description", strDescription)
            .Add("@ManufacturerID", intManufacturerID)
        End With

        Insert = SqlData.RunSql(App_RALDERIA, "DVO.spDVOStatusInsert", hshTable, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

    ''' <summary>
    ''' The manufacturer is not sent, so an update can change only the description of an existing
    ''' status.
    ''' </summary>
    Public Shared Function Update(intDVOStatusID As Integer, strDescription As String) As Integer

        Dim hshTable As New Hashtable

        With hshTable
            .Add("@DVOStatusID", intDVOStatusID)
            .Add("@Description", strDescription)
        End With

        Update = SqlData.RunSql(App_RALDERIA, "DVO.spDVOStatusUpdate", hshTable, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

    Public Shared Function Fetch(intDVOStatusID As Integer, Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader)

        Dim hshTable As New Hashtable

        With hshTable
            .Add("@DVOStatusID", intDVOStatusID)
        End With

        Return SqlData.GetData(App_RALDERIA, "DVO.spDVOStatusSelect", hshTable, ResultSetType, CommandType.StoredProcedure, "")

    End Function

    ''' <summary>
    ''' Passes Nothing instead of a parameter table, so no parameters are sent.
    ''' </summary>
    Public Shared Function SelectAll(Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader)

        Return SqlData.GetData(App_RALDERIA, "DVO.spDVOStatusSelectAll", Nothing, ResultSetType, CommandType.StoredProcedure, "")

    End Function

    Public Shared Function SelectByManufacturerID(intManufacturerID As Integer, Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader)

        Dim hshTable As New Hashtable

        With hshTable
            ' This key carries an int prefix, unlike the @ManufacturerID used elsewhere, and it
            ' has to match the procedure's own parameter name.
            .Add("@intManufacturerID", intManufacturerID)
        End With

        Return SqlData.GetData(App_RALDERIA, "DVO.spDVOStatusFetchByManufacturer", hshTable, ResultSetType, CommandType.StoredProcedure, "")

    End Function

    Public Shared Function Delete(intDVOStatusID As Integer) As Integer

        Dim hshTable As New Hashtable

        With hshTable
            .Add("@DVOStatusID", intDVOStatusID)
        End With

        Delete = SqlData.RunSql(App_RALDERIA, "DVO.spDVOStatusDelete", hshTable, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

End Class
