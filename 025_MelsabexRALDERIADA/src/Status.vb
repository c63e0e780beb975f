' Reads status rows from the RALDERIA connection by ID and group, active rows only, or by code.
' Each method returns whatever type the ResultSetType argument asks for.
Imports System
Imports System.Collections
Imports System.Data.SqlDataReader
Imports Melsabex.Data
Imports Melsabex.Data.SqlData

Public Class Status

    Public Shared Function Fetch(ByVal ResultSetType As ResultSetType) As Object
        ' Passes 0 for both IDs, so no @StatusID is sent and @StatusGroupID is 0.
        Return Fetch(0, 0, ResultSetType)
    End Function

    Public Shared Function Fetch(ByVal StatusID As Integer, ByVal GroupID As Integer, ByVal ResultSetType As ResultSetType) As Object
        ' Create Hashtable of parameters
        Dim ht As New Hashtable

        ' @StatusID is added only when positive, so zero or a negative value leaves the parameter
        ' out. The group ID is always sent, even when it is 0.
        If StatusID > 0 Then ht.Add("@StatusID", StatusID)
        ht.Add("@StatusGroupID", GroupID)

        ' Get data
        Return SqlData.GetData("RALDERIA", "spStatusSelect", ht, ResultSetType, CommandType.StoredProcedure)
    End Function


    Public Shared Function FetchAll(ByVal ResultSetType As ResultSetType) As Object
        ' Create Hashtable of parameters
        Dim ht As New Hashtable

        ' Get data
        Return SqlData.GetData("RALDERIA", "spStatusSelectActive", ht, ResultSetType, CommandType.StoredProcedure)
    End Function

    Public Shared Function FetchByCode(ByVal strStatusCode As String, ByVal ResultSetType As ResultSetType) As Object
        ' Create Hashtable of parameters
        Dim ht As New Hashtable
        ht.Add("@StatusCode", strStatusCode)

        ' Get data
        Return SqlData.GetData("RALDERIA", "dbo.spStatusSelectByCode", ht, ResultSetType, CommandType.StoredProcedure)
    End Function

End Class
