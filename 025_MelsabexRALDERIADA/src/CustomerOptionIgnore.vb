Imports System
Imports System.Collections
Imports System.Data.SqlClient
Imports Melsabex.Data

Public Class CustomerOptionIgnore
#Region " Constants "
    ''' <summary>
    ''' Application key given to SqlData as the first argument of the call below, which picks the
    ''' database the stored procedure runs against.
    ''' </summary>
    Private Const APP_RALDERIA As String = "RALDERIA"
#End Region
#Region " Fetch Count "
    Public Shared Function FetchCount(ByVal intManufacturerID As Integer, ByVal strOptionCode As String) As Integer


        Dim hshParams As Hashtable = Nothing
        hshParams = New Hashtable()
        With hshParams
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@OptionCode", strOptionCode)


        End With

        ' The count is the stored procedure's return value, read from the RunSQL result by its
        ' "@RETURN_VALUE" key and converted with CInt; the hashtable keys must match the
        ' procedure's parameter names.
        FetchCount = CInt(SqlData.RunSQL(APP_RALDERIA, "spCustomerOptionIgnoreFetchCount", hshParams, CommandType.StoredProcedure)("@RETURN_VALUE"))

    End Function
#End Region
End Class
