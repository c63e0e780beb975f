' Lists, numbers and saves assembly records in the EnterpriseOptions data source. FetchAll returns
' every row in the caller's chosen shape. FetchNextAvailableID reads an integer from the
' "@RETURN_VALUE" entry of RunSql's hashtable. InsertUpdate writes one assembly row under the ID
' the caller passes.
Imports System.Data.SqlClient
Imports Melsabex.Data

Public Class Assembly

#Region " FetchAll "

    Public Shared Function FetchAll(Optional ByVal enmResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Return SqlData.GetData(Constants.SQL_APP_EO, _
                                    "spAssemblyFetchAll", _
                                    Nothing, _
                                    enmResultSetType, _
                                    CommandType.StoredProcedure, _
                                    "")
    End Function

#End Region

#Region " FetchNextAvailableID "

    Public Shared Function FetchNextAvailableID() As Integer
        ' hst is never assigned, so Nothing goes to RunSql as the parameter table.
        Dim hst As Hashtable
        Dim res As Hashtable

        res = SqlData.RunSql(Constants.SQL_APP_EO, _
                                    "spAssemblyFetchNextAvailableID", _
                                    hst, _
                                    CommandType.StoredProcedure)

        Return CInt(res.Item("@RETURN_VALUE"))

    End Function

#End Region

#Region " InsertUpdate "

    ''' <summary>
    ''' Sends all seven values in one call to a single procedure that covers both insert and update.
    ''' This method does not choose between the two.
    ''' </summary>
    Public Shared Sub InsertUpdate(ByVal intAssemblyID As Integer, _
                                    ByVal strAssemblyName As String, _
                                    ByVal blnUseAssemblyFile As Boolean, _
                                    ByVal strAssemblyFile As String, _
                                    ByVal strVersion As String, _
                                    ByVal strCulture As String, _
                                    ByVal strPublicKeyToken As String)
        Dim hst As New Hashtable

        hst.Add("@AssemblyID", intAssemblyID)
        hst.Add("@AssemblyName", strAssemblyName)
        hst.Add("@UseAssemblyFile", blnUseAssemblyFile)
        ' Only a Nothing string becomes DBNull.Value, and the same holds for the three lines
        ' below. An empty string is sent as an empty string. IIf returns Object, so the table
        ' holds either the string or DBNull.Value.
        hst.Add("@AssemblyFile", IIf(strAssemblyFile Is Nothing, DBNull.Value, strAssemblyFile))
        hst.Add("@Version", IIf(strVersion Is Nothing, DBNull.Value, strVersion))
        hst.Add("@Culture", IIf(strCulture Is Nothing, DBNull.Value, strCulture))
        hst.Add("@PublicKeyToken", IIf(strPublicKeyToken Is Nothing, DBNull.Value, strPublicKeyToken))

        SqlData.RunSql(Constants.SQL_APP_EO, _
                        "spAssemblyInsertUpdate", _
                        hst, _
                        CommandType.StoredProcedure)

    End Sub

#End Region

End Class
