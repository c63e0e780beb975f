' Reads damage severity records through spDamageSeveritySelect, with one overload for a single ID
' and one that sends no ID.
Imports Melsabex.Data
Imports System
Imports System.Data.SqlClient

Public Class DamageSeverity
    Public Shared Function Fetch(ByVal ResultSetType As ResultSetType) As Object
        Return (Fetch(0, ResultSetType))
    End Function
    ''This function is used to select records from the damage severity table
    Public Shared Function Fetch(ByVal DamageSeverityID As Integer, ByVal ResultSetType As ResultSetType) As Object

        Dim hshParams As New Hashtable()
        ' Any ID of 0 or less, including the 0 passed by the one-argument overload, leaves
        ' @DamageSeverityID out of the call entirely.
        If DamageSeverityID > 0 Then
            hshParams.Add("@DamageSeverityID", DamageSeverityID)

        End If
        Fetch = SqlData.GetData("RALDERIA", "spDamageSeveritySelect", hshParams, ResultSetType, CommandType.StoredProcedure)
    End Function
End Class
