' Looks up one system option by name and location and returns it as a String.
Imports Melsabex.Data

Public Class GlobalOption
    Public Const APP_RALDERIA As String = "RALDERIA"

    Public Shared Function GetGlobalOption(ByVal strOptionName As String, Optional ByVal LocationID As Integer = 0) As String
        Dim arParams As New Hashtable
        With arParams
            .Add("@OptionName", strOptionName)
            .Add("@LocationID", LocationID)
        End With
        ' The "@RETURN_VALUE" entry is converted to String implicitly. LocationID is sent even
        ' when it keeps its default of 0.
        Return SqlData.RunSql(APP_RALDERIA, "fnSystemOptionSelectByOptionNameLocationID", arParams, CommandType.StoredProcedure)("@RETURN_VALUE")
    End Function


End Class
