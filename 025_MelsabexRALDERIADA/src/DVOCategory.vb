' Wraps the DVO category stored procedures in shared methods, so callers never build SQL
' themselves. Each method packs its arguments into a Hashtable keyed by procedure parameter name
' and hands it to SqlData together with the RALDERIA connection key. Writes go through RunSql and
' return the entry it exposes under @RETURN_VALUE. Reads go through GetData and return whatever
' result shape the caller asks for. The class keeps no state, so the calls can come in any order.
Imports System.Data.SqlClient
Imports Melsabex.Data
Public Class DVOCategory

    ''' <summary>
    ''' Connection key passed as the first argument of every SqlData call in this class.
    ''' </summary>
    Private Const App_RALDERIA = "RALDERIA"

    Public Shared Function Insert(strDescription As String, intManufacturerID As Integer, strManufacturerCode As String) As Integer

        Dim hshTable As New Hashtable

        With hshTable
            .Add("@Description", strDescription)
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@ManufacturerCode", strManufacturerCode)
        End With

        ' The Integer result is read from the @RETURN_VALUE entry of what RunSql returns, and
        ' nothing here checks it before handing it back.
        Insert = SqlData.RunSql(App_RALDERIA, "DVO.spDVOCategoryInsert", hshTable, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

    Public Shared Function Update(intCategoryID As Integer, strDescription As String, intManufacturerID As Integer, strManufacturerCode As String) As Integer

        Dim hshTable As New Hashtable

        With hshTable
            .Add("@CategoryID", intCategoryID)
            .Add("@Description", strDescription)
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@ManufacturerCode", strManufacturerCode)
        End With

        Update = SqlData.RunSql(App_RALDERIA, "DVO.spDVOCategoryUpdate", hshTable, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

    ''' <summary>
    ''' No return type is declared, so the result reaches callers as Object; the caller picks its
    ''' shape through ResultSetType, which defaults to SqlDataReader.
    ''' </summary>
    Public Shared Function Fetch(intCategoryID As Integer, Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader)

        Dim hshTable As New Hashtable

        With hshTable
            .Add("@CategoryID", intCategoryID)
        End With

        Return SqlData.GetData(App_RALDERIA, "DVO.spDVOCategoryFetch", hshTable, ResultSetType, CommandType.StoredProcedure, "")

    End Function

    Public Shared Function FetchAllByManufacturer(ManufacturerID As Integer, Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader)

        Dim hshTable As New Hashtable

        With hshTable
            .Add("@ManufacturerID", ManufacturerID)
        End With

        Return SqlData.GetData(App_RALDERIA, "DVO.spDVOCategoryFetchByManufacturer", hshTable, ResultSetType, CommandType.StoredProcedure, "")

    End Function

    Public Shared Function Delete(intCategoryID As Integer) As Integer

        Dim hshTable As New Hashtable

        With hshTable
            .Add("@CategoryID", intCategoryID)
        End With

        Delete = SqlData.RunSql(App_RALDERIA, "DVO.spDVOCategoryDelete", hshTable, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function


End Class
