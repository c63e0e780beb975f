' Runs three RALDERIA stored procedures and returns each result as a SqlDataReader: decoding a
' full VIN, listing VIN structures for a model year, and fetching one structure's attributes. The
' caller receives each reader and is responsible for closing it.
Imports Melsabex.Data
Imports Melsabex.Library
Imports System.Collections
Imports System.Data.SqlClient

Public Class VINDecoder

    Public Shared Function Decode(ByVal VIN As String) As SqlClient.SqlDataReader

        Dim hshInput As New Hashtable
        hshInput.Add("@VINNumber", VIN)
        Return SqlData.GetDataReader("RALDERIA", "spVINDecoder", hshInput, CommandType.StoredProcedure)

    End Function

    Public Shared Function GetMakes(ByVal Year As String) As SqlClient.SqlDataReader
        Dim hshInput As New Hashtable

        ' A four-character value is taken as a full year, so "2005" goes to @Year. Anything else,
        ' such as a single character, goes to @VINYearCharacter, and the unused parameter is sent
        ' as NULL.
        If Len(Year) = 4 Then
            hshInput.Add("@VINYearCharacter", DBNull.Value)
            hshInput.Add("@Year", Year)
        Else
            hshInput.Add("@VINYearCharacter", Year)
            hshInput.Add("@Year", DBNull.Value)
        End If

        Return SqlData.GetDataReader("RALDERIA", "spVINStructureSelectByYear", hshInput, CommandType.StoredProcedure)
    End Function

    Public Shared Function GetVINStructureAttributes(ByVal VINStructureID As String) As SqlClient.SqlDataReader
        Dim hshInput As New Hashtable
        hshInput.Add("@VINStructureID", VINStructureID)
        Return SqlData.GetDataReader("RALDERIA", "spVINStructureAttributes", hshInput, CommandType.StoredProcedure)
    End Function
End Class
