' Creates, deletes and locates file-path records in the EnterpriseOptions data source, always
' through RunSql. FilePathFetchNew and the two fetch methods return RunSql's whole hashtable and
' leave it to the caller to read the values. FilePathDelete extracts the integer under
' "@RETURN_VALUE" instead. After creation, each of the other three methods addresses a record by
' its FilePathID.
Imports System.Data.SqlClient
Imports Melsabex.Data

Public Class FilePath
    ''' <summary>
    ''' Holds the same text as Constants.SQL_APP_EO.
    ''' </summary>
    Private Const APP_ENTERPRISEOPTIONS As String = "EnterpriseOptions"

#Region " FilePathFetchNew "
    ''' <summary>
    ''' Runs the insert procedure spFilePathInsert for a user and file extension and returns
    ''' RunSql's hashtable unchanged.
    ''' </summary>
    Public Shared Function FilePathFetchNew(ByVal intUserID As Integer, _
                                            ByVal strFileExtension As String) As Hashtable

        Dim hst As New Hashtable()

        hst.Add("@UserID", intUserID)
        hst.Add("@FileExtension", strFileExtension)

        FilePathFetchNew = SqlData.RunSql(APP_ENTERPRISEOPTIONS, _
                                                               "spFilePathInsert", _
                                                               hst, _
                                                               CommandType.StoredProcedure)

    End Function
#End Region

#Region " FilePathDelete "
    Public Shared Function FilePathDelete(ByVal intFilePathID As Integer) As Integer

        Dim hst As New Hashtable()
        Dim res As Hashtable

        hst.Add("@FilepathID", intFilePathID)

        res = SqlData.RunSql(APP_ENTERPRISEOPTIONS, _
                                               "spFilePathDelete", _
                                               hst, _
                                               CommandType.StoredProcedure)

        Return CInt(res.Item("@RETURN_VALUE"))

    End Function
#End Region

#Region " FetchByFilePathID "
    Public Shared Function FetchByFilePathID(ByVal intFilePathID As Integer) As Hashtable

        Dim hst As New Hashtable()

        hst.Add("@FilePathID", intFilePathID)

        ' Returns RunSql's whole hashtable rather than a single value. FetchURLByFilePathID below
        ' does the same with the schema-qualified fnGetFileLocationURL.
        Return SqlData.RunSql(APP_ENTERPRISEOPTIONS, _
                                               "[fnGetFileLocation]", _
                                               hst, _
                                               CommandType.StoredProcedure)

    End Function
#End Region

#Region " FetchURLByFilePathID "
    Public Shared Function FetchURLByFilePathID(ByVal intFilePathID As Integer) As Hashtable

        Dim hst As New Hashtable()

        hst.Add("@FilePathID", intFilePathID)

        Return SqlData.RunSql(APP_ENTERPRISEOPTIONS, _
                                               "[dbo].[fnGetFileLocationURL]", _
                                               hst, _
                                               CommandType.StoredProcedure)

    End Function
#End Region

End Class
