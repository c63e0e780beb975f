' Manages page controls and their label text per language. Application and page lists come from
' the SecurityBase data source, while controls, labels and languages are read and written in
' EnterpriseOptions. The parameters chain from application ID to page ID, then to page-control ID
' and language ID, and ControlTextUpdate writes the text for that last pair. Reads return
' DataSets. ControlInsert and ControlUpdate return the integer under "@RETURN_VALUE".
Imports System.Data.SqlClient
Imports Melsabex.Data

Public Class PageControlLanguage

    ''' <summary>
    ''' Name of the second data source, used only by GetAllApps and GetPagesByAppID. Every other
    ''' method here uses Constants.SQL_APP_EO.
    ''' </summary>
    Private Const SECURITY As String = "SecurityBase"

#Region " GetAllApps "

    ''' <summary>
    ''' Takes no parameters and reads from SecurityBase, not EnterpriseOptions.
    ''' </summary>
    Public Shared Function GetAllApps() As DataSet

        Return SqlData.GetDataSet(SECURITY, _
                                    "GetAllApps", _
                                    Nothing, _
                                    CommandType.StoredProcedure, _
                                    "")

    End Function

#End Region

#Region " GetPagesByAppID "

    Public Shared Function GetPagesByAppID(ByVal intApplicationID As Integer) As DataSet
        Dim hst As New Hashtable()

        hst.Add("@ApplicationID", intApplicationID)

        Return SqlData.GetDataSet(SECURITY, _
                                    "spPageSelectByAppID", _
                                    hst, _
                                    CommandType.StoredProcedure, _
                                    "")
    End Function

#End Region

#Region " GetControlsByPageID "

    Public Shared Function GetControlsByPageID(ByVal intPageID As Integer) As DataSet
        Dim hst As New Hashtable()

        hst.Add("@PageID", intPageID)

        Return SqlData.GetDataSet(Constants.SQL_APP_EO, _
                                    "spPageControlGetByPageID", _
                                    hst, _
                                    CommandType.StoredProcedure, _
                                    "")
    End Function

#End Region

#Region " GetLabelsByID "

    Public Shared Function GetLabelsByID(ByVal intPageControlID As Integer) As DataSet
        Dim hst As New Hashtable()

        hst.Add("@PageControlID", intPageControlID)

        Return SqlData.GetDataSet(Constants.SQL_APP_EO, _
                                    "spPageControlGetLabelsByControlID", _
                                    hst, _
                                    CommandType.StoredProcedure, _
                                    "")
    End Function

#End Region

#Region " GetLabelByID "

    Public Shared Function GetLabelByID(ByVal intPageControlID As Integer, ByVal intLanguageID As Integer) As DataSet
        Dim hst As New Hashtable()

        hst.Add("@PageControlID", intPageControlID)
        hst.Add("@LanguageID", intLanguageID)

        Return SqlData.GetDataSet(Constants.SQL_APP_EO, _
                                    "spPageControlGetLabelByID", _
                                    hst, _
                                    CommandType.StoredProcedure, _
                                    "")
    End Function

#End Region

#Region " ControlTextUpdate "

    ''' <summary>
    ''' Takes the same control and language IDs as GetLabelByID, plus the new text.
    ''' </summary>
    Public Shared Sub ControlTextUpdate(ByVal intPageControlID As Integer, _
                                        ByVal intLanguageID As Integer, _
                                        ByVal strText As String)
        Dim hst As New Hashtable()

        hst.Add("@PageControlID", intPageControlID)
        hst.Add("@LanguageID", intLanguageID)
        hst.Add("@Text", strText)

        SqlData.RunSql(Constants.SQL_APP_EO, _
                       "spPageControlLanguageUpdate", _
                       hst, _
                       CommandType.StoredProcedure)
    End Sub

#End Region


#Region " DeleteControl "

    ''' <summary>
    ''' Takes only the control ID, with no language argument.
    ''' </summary>
    Public Shared Sub DeleteControl(ByVal intPageControlID As Integer)
        Dim hst As New Hashtable()

        hst.Add("@PageControlID", intPageControlID)

        SqlData.RunSql(Constants.SQL_APP_EO, _
                       "spPageControlDelete", _
                       hst, _
                       CommandType.StoredProcedure)
    End Sub

#End Region


#Region " GetControlByID "

    Public Shared Function GetControlByID(ByVal intPageControlID As Integer) As DataSet
        Dim hst As New Hashtable()

        hst.Add("@PageControlID", intPageControlID)

        Return SqlData.GetDataSet(Constants.SQL_APP_EO, _
                        "spPageControlGetControlByID", _
                        hst, _
                        CommandType.StoredProcedure, _
                        "")
    End Function


#End Region


#Region " ControlInsert "

    Public Shared Function ControlInsert(ByVal intPageID As Integer, ByVal strControlName As String) As Integer
        Dim hst As New Hashtable()
        Dim res As Hashtable

        hst.Add("@PageID", intPageID)
        hst.Add("@ControlName", strControlName)

        res = SqlData.RunSql(Constants.SQL_APP_EO, _
                        "spPageControlInsert", _
                        hst, _
                        CommandType.StoredProcedure)

        Return CInt(res.Item("@RETURN_VALUE"))
    End Function

#End Region

#Region " ControlUpdate "

    Public Shared Function ControlUpdate(ByVal intPageControlID As Integer, ByVal strControlName As String) As Integer
        Dim hst As New Hashtable()

        hst.Add("@PageControlID", intPageControlID)
        hst.Add("@ControlName", strControlName)

        Dim res As Hashtable = SqlData.RunSql(Constants.SQL_APP_EO, _
                        "spPageControlUpdate", _
                        hst, _
                        CommandType.StoredProcedure)

        Return CInt(res.Item("@RETURN_VALUE"))
    End Function

#End Region

#Region " GetLanguages "

    ''' <summary>
    ''' Takes no parameters and reads from EnterpriseOptions, not SecurityBase.
    ''' </summary>
    Public Shared Function GetLanguages() As DataSet

        Return SqlData.GetDataSet(Constants.SQL_APP_EO, _
                        "spPageControlGetLanguages", _
                        Nothing, _
                        CommandType.StoredProcedure, _
                        "")
    End Function

#End Region

End Class
