' Checks and lists location qualifiers in the EnterpriseOptions data source. Validate returns True
' when the first table of the DataSet for the given code has at least one row.
' FetchAllLocationQualifier returns that first table from the unfiltered procedure. Both are
' instance methods and read only Tables(0), so a DataSet without tables makes them throw.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Melsabex.Data

Public Class LocationQualifier

    Private Const APP_NAME As String = "EnterpriseOptions"

#Region " Validate "

    Public Function Validate(ByVal strLocationQualifierCode As String) As Boolean
        Dim objData As SqlData = New SqlData
        Dim ds As DataSet
        Dim hst As New Hashtable()

        Try

            hst.Add("@LocationQualifierCode", strLocationQualifierCode)

            ds = SqlData.GetDataSet(APP_NAME, _
                                "spLocationQualifierSelectByCode", _
                                hst, _
                                CommandType.StoredProcedure, _
                                "")

            ' Any number of matching rows counts as valid. Zero rows, for example for an unknown
            ' code, returns False.
            If ds.Tables(0).Rows.Count > 0 Then
                Validate = True
            Else
                Validate = False
            End If

        Finally
            If Not hst Is Nothing Then
                hst.Clear()
            End If

        End Try

    End Function

#End Region

#Region " FetchAllLocationQualifier "

    Public Function FetchAllLocationQualifier() As DataTable
        Dim objData As SqlData = New SqlData
        Dim ds As DataSet

        ds = SqlData.GetDataSet(APP_NAME, _
                                    "spLocationQualifierFetchAll", _
                                    Nothing, _
                                    CommandType.StoredProcedure, _
                                    "")

        Return ds.Tables(0)

    End Function

#End Region

End Class
