' Runs the spPreBayMonitor stored procedure for one location and returns the SqlDataReader from
' the shared data layer. The class holds nothing but its application-name constant.
Imports System.Data
Imports System.Data.SqlClient

Imports Melsabex.Library
Imports Melsabex.Data
Imports Melsabex.Data.SqlData

Public Class PreBayMonitor
    Private Const APP_RALDERIA As String = "RALDERIA"

    ''' <summary>
    ''' Fetches the pre bay monitor
    ''' </summary>
    ''' <param name="LocationID">location</param>
    ''' <returns>datareader</returns>
    Public Shared Function Fetch(ByVal LocationID As Integer) As SqlDataReader

        Dim htArguments As New Hashtable

        With htArguments
            .Add("@LocationID", LocationID)
        End With

        ' The reader comes back unread and open, so the caller must close it to release its
        ' connection.
        Return SqlData.GetDataReader(APP_RALDERIA, "spPreBayMonitor", htArguments, CommandType.StoredProcedure)


    End Function
End Class
