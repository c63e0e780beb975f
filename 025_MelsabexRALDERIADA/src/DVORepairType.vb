' Reads and maintains per-manufacturer DVO repair types through stored procedures, and each call
' packs named parameters into a Hashtable for SqlData. Inserts, activation, deactivation and both
' update forms go through RunSql and return its @RETURN_VALUE entry. Reads go through GetData.
' GetCode instead reads a single value back through a parameter it places in the table before the
' call. Active state can be changed through the Activate/Deactivate pair or through the Update
' overload that takes a Boolean.
Imports System.Data.SqlClient
Imports Melsabex.Data
Imports Melsabex.Library
Public Class DVORepairType

    Private Const App_RALDERIA = "RALDERIA"

    ''' <summary>
    ''' The bracketed schema and procedure names are SQL Server quoting and are equivalent to the
    ''' unbracketed DVO.sp form used elsewhere.
    ''' </summary>
    Public Shared Function FetchByID(repairTypeID As Integer, Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader)

        Dim hshTable As New Hashtable

        With hshTable
            .Add("@RepairTypeID", repairTypeID)
        End With

        Return SqlData.GetData(App_RALDERIA, "[DVO].[spDVORepairTypeFetchByID]", hshTable, ResultSetType, CommandType.StoredProcedure, "")

    End Function

    Public Shared Function FetchAllByManufacturer(ManufacturerID As Integer, Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader)

        Dim hshTable As New Hashtable

        With hshTable
            .Add("@ManufacturerID", ManufacturerID)
        End With

        Return SqlData.GetData(App_RALDERIA, "DVO.spDVORepairTypeFetch", hshTable, ResultSetType, CommandType.StoredProcedure, "")

    End Function

    Public Shared Function Insert(ManufacturerID As Integer, RepairTypeCode As String, RepairTypeDescription As String) As Integer

        Dim hshTable As New Hashtable
        Dim intReturn As Integer

        With hshTable
            .Add("@ManufacturerID", ManufacturerID)
            .Add("@RepairTypeCode", RepairTypeCode)
            .Add("@RepairType", RepairTypeDescription)
        End With

        intReturn = SqlData.RunSql(App_RALDERIA, "DVO.spDVORepairTypeInsert", hshTable, CommandType.StoredProcedure)("@RETURN_VALUE")

        Return intReturn

    End Function

    ''' <summary>
    ''' Activate and Deactivate take only the ID and differ only in the procedure they call.
    ''' </summary>
    Public Shared Function Activate(RepairTypeID As Integer) As Integer

        Dim hshTable As New Hashtable
        Dim intReturn As Integer

        With hshTable
            .Add("@RepairTypeID", RepairTypeID)
        End With

        intReturn = SqlData.RunSql(App_RALDERIA, "DVO.spDVORepairTypeActivate", hshTable, CommandType.StoredProcedure)("@RETURN_VALUE")

        Return intReturn

    End Function

    Public Shared Function Deactivate(RepairTypeID As Integer) As Integer

        Dim hshTable As New Hashtable
        Dim intReturn As Integer

        With hshTable
            .Add("@RepairTypeID", RepairTypeID)
        End With

        intReturn = SqlData.RunSql(App_RALDERIA, "DVO.spDVORepairTypeDeactivate", hshTable, CommandType.StoredProcedure)("@RETURN_VALUE")

        Return intReturn

    End Function

    ''' <summary>
    ''' Changes the code and the description. The overload below is chosen when the third argument
    ''' is a Boolean, and it sets the active flag instead of the code.
    ''' </summary>
    Public Shared Function Update(intDVORepairTypeID As Integer, strRepairTypeCode As String, strRepairType As String) As Integer


        Dim hshTable As New Hashtable

        With hshTable
            .Add("@RepairTypeID", intDVORepairTypeID)
            .Add("@RepairTypeCode", strRepairTypeCode)
            .Add("@RepairType", strRepairType)
        End With

        Update = SqlData.RunSql(App_RALDERIA, "DVO.spDVORepairTypeUpdate", hshTable, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

    ''' <summary>
    ''' Sets the description and the active state through a separate procedure; no code is sent, so
    ''' this form cannot change it.
    ''' </summary>
    Public Shared Function Update(repairTypeID As Integer, repairType As String, active As Boolean) As Integer
        Dim hshTable As New Hashtable
        With hshTable
            .Add("@RepairTypeID", repairTypeID)
            .Add("@RepairType", repairType)
            .Add("@Active", active)
        End With
        Return SqlData.RunSql(App_RALDERIA, "[DVO].[spDVORepairTypeUpdateByID]", hshTable, CommandType.StoredProcedure)("@RETURN_VALUE")
    End Function

    Public Shared Function GetCode(ByVal intRepairTypeID As Integer) As String

        Dim hshTable As New Hashtable

        With hshTable

            .Add("@RepairTypeID", intRepairTypeID)
            ' DBNull.Value reserves the @RepairTypeCode entry. After the call, the code is read
            ' back from the result under this same key, so the key here and on the return line
            ' must stay identical.
            .Add("@RepairTypeCode", DBNull.Value)

        End With

        ' The value read back is converted to String with ToValue(Of String) from
        ' Melsabex.Library.
        Return SqlData.RunSql(App_RALDERIA, "[DVO].[spRepairTypeCodeFetch]", hshTable, CommandType.StoredProcedure)("@RepairTypeCode").ToValue(Of String)

    End Function


#Region "Maintenance"

    ''' <summary>
    ''' Takes the same manufacturer parameter as FetchAllByManufacturer but is served by a separate
    ''' maintenance procedure.
    ''' </summary>
    Public Shared Function FetchAllByManufacturerForMaintenance(ManufacturerID As Integer, Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader)

        Dim hshTable As New Hashtable

        With hshTable
            .Add("@ManufacturerID", ManufacturerID)
        End With

        Return SqlData.GetData(App_RALDERIA, "DVO.spDVORepairTypeFetchForMaintenance", hshTable, ResultSetType, CommandType.StoredProcedure, "")

    End Function

#End Region

End Class
