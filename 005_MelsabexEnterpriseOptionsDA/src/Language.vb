' Returns the languages configured for one application as a DataSet from
' spApplicationLanguagesSelect on the EnterpriseOptions data source. The application ID is taken
' and sent as a string.
Imports Melsabex.Data
Imports System.Data.SqlClient

#Region " Language "

Public Class Language


#Region " Fetch "
    Public Shared Function Fetch(ByVal strAppID As String) As DataSet

        Dim hst As New Hashtable

        'Set the parameter values.
        hst.Add("@ApplicationID", strAppID)

        Return SqlData.GetDataSet(Constants.SQL_APP_EO, _
                                        "spApplicationLanguagesSelect", _
                                         hst, _
                                         CommandType.StoredProcedure, _
                                         "")

    End Function
#End Region

End Class

#End Region
