Imports Melsabex.Data

''' <summary>
''' Reads damage claims and records the date each one was sent by EDI.
''' </summary>
Public Class IDMDamage

    Private Const APP_RALDERIA As String = "RALDERIA"

    ''-- Fetch unsent damage claims -------------------------------------------------

    Public Shared Function FetchEDIUnsent(Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        'get data into supplied structure
        Return SqlData.GetData(APP_RALDERIA, "spIDMDamageFetchEDIUnsent", Nothing, ResultSetType, CommandType.StoredProcedure, "")
    End Function

    ''-- Fetch new damaged claims closed out last time with an inspection -------------

    Public Shared Function FetchByPreviousInspection(ByVal intInspectionID As Integer, _
                                Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        'create arguments hashtable for SqlData()
        Dim arParams As New Hashtable
        With arParams
            ' Takes the earlier inspection's ID, not a damage ID.
            .Add("@InspectionID", intInspectionID)
        End With

        'get data into supplied structure
        Return SqlData.GetData(APP_RALDERIA, "spIDMDamageFetchByPreviousInspection", arParams, ResultSetType, CommandType.StoredProcedure, "")
    End Function

    ''-- Re-flag EDI Send status -------------------------------------------------
    Public Shared Sub UpdateEDIDateSent(ByVal intDamageID As Integer, ByVal dtmSent As Date)
        ' use named variables
        Dim args As New Hashtable

        ' define variables
        With args
            .Add("@DamageID", intDamageID)
            ' Date is a value type, so this always sends a date and cannot set the column back to
            ' NULL.
            .Add("@EDIDateSent", dtmSent)
        End With

        ' The procedure's return value is not read.
        SqlData.RunSql(APP_RALDERIA, "spIDMDamageUpdateEDIDateSent", args, CommandType.StoredProcedure)
    End Sub


End Class
