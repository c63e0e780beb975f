Imports Melsabex.Library
Imports System.Collections

''' <summary>
''' Wraps stored procedures in the RALDERIA database that update and look up VIN model names. Each
''' shared method packs its arguments into a Hashtable keyed by the procedures' parameter names and
''' passes it, with the APP_RALDERIA connection name, to Melsabex.Data.SqlData. The class holds no
''' state besides that constant, so methods can be called in any order. Read methods return Object,
''' shaped by ResultSetType and a SqlDataReader by default.
''' </summary>
Public Class VINModelName

    ''' <summary>
    ''' Connection name for the RALDERIA database.
    ''' </summary>
    Protected Const APP_RALDERIA As String = "RALDERIA"

    ''' <summary>
    ''' Sends the ID and manufacturer model code to spVINModelNameUpdate through RunSql; the sub
    ''' returns nothing to its caller.
    ''' </summary>
    Public Shared Sub Update(ByVal intVINModelID As Integer, _
                            ByVal strManufacturerModelCode As String)
        Dim hshItemParam As New Hashtable
        With hshItemParam
            .Add("@VINModelID", intVINModelID)
            .Add("@ManufacturerModelCode", strManufacturerModelCode)
        End With

        Melsabex.Data.SqlData.RunSql(APP_RALDERIA, "spVINModelNameUpdate", hshItemParam, CommandType.StoredProcedure)
    End Sub

    Public Shared Function Search(ByVal VINModelName As String, ByVal ManufacturerID As Integer, ByVal BeginsWith As Boolean, _
    Optional ByVal ShowInactive As Boolean = True, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim hshParam As New Hashtable

        ' An empty name returns Nothing without touching the database, so callers must test the
        ' result for Nothing before reading it.
        If VINModelName.Length > 0 Then
            hshParam.Add("@VINModelName", VINModelName)
            hshParam.Add("@ManufacturerID", ManufacturerID)
            ' All three search methods pass the same fixed @RowCount of 26.
            hshParam.Add("@RowCount", 26)
            ' BeginsWith travels as @Like; this flag is the only parameter Search sends that
            ' SearchUp and SearchDown do not.
            hshParam.Add("@Like", BeginsWith)
            hshParam.Add("@ShowInactive", ShowInactive)
        Else
            Return Nothing
        End If

        Return Melsabex.Data.SqlData.GetData(APP_RALDERIA, "spVINModelNameSearch", hshParam, ResultSetType, CommandType.StoredProcedure, "")

    End Function

    Public Shared Function SearchUp(ByVal VINModelName As String, ByVal ManufacturerID As Integer, _
    Optional ByVal ShowInactive As Boolean = True, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim hshParam As New Hashtable

        If VINModelName.Length > 0 Then
            hshParam.Add("@VINModelName", VINModelName)
            hshParam.Add("@ManufacturerID", ManufacturerID)
            hshParam.Add("@RowCount", 26)
            hshParam.Add("@ShowInactive", ShowInactive)
        Else
            Return Nothing
        End If

        Return Melsabex.Data.SqlData.GetData(APP_RALDERIA, "spVINModelNameSearchPageUp", hshParam, ResultSetType, CommandType.StoredProcedure, "")

    End Function

    Public Shared Function SearchDown(ByVal VINModelName As String, ByVal ManufacturerID As Integer, _
    Optional ByVal ShowInactive As Boolean = True, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim hshParam As New Hashtable

        If VINModelName.Length > 0 Then
            hshParam.Add("@VINModelName", VINModelName)
            hshParam.Add("@ManufacturerID", ManufacturerID)
            hshParam.Add("@RowCount", 26)
            hshParam.Add("@ShowInactive", ShowInactive)
        Else
            Return Nothing
        End If

        Return Melsabex.Data.SqlData.GetData(APP_RALDERIA, "spVINModelNameSearchPageDown", hshParam, ResultSetType, CommandType.StoredProcedure, "")

    End Function

    ''' <summary>
    ''' No guard here: any integer, zero included, is passed straight to the procedure.
    ''' </summary>
    Public Shared Function FetchByManufacturerID(ByVal intManufacturerID As Integer, _
     Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim hshParam As New Hashtable

        With hshParam
            .Add("@ManufacturerID", intManufacturerID)
        End With

        Return Melsabex.Data.SqlData.GetData(APP_RALDERIA, "spVINModelNameSelectByManufacturerID", hshParam, ResultSetType, CommandType.StoredProcedure, "")

    End Function

End Class
