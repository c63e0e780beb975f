' Looks up deployment data for one application code in the EnterpriseOptions data source and
' returns a DataSet each time. GetDeploymentFolderByApplicatonCode reads the module deployment
' folder and GetAssembliesByApplicatonCode reads the assemblies. Both methods send the single
' @ApplicationCode parameter to the private APP_NAME source.
Imports System.Data.SqlClient
Imports Melsabex.Data

Public Class Deployment

    ''' <summary>
    ''' Holds the same string as Constants.SQL_APP_EO but is a separate private copy, so changing
    ''' one does not change the other.
    ''' </summary>
    Private Const APP_NAME As String = "EnterpriseOptions"

#Region " GetDeploymentFolderByApplicatonCode "

    Public Shared Function GetDeploymentFolderByApplicatonCode(ByVal strApplicationCode As String) As DataSet

        Dim hst As New Hashtable()

        hst.Add("@ApplicationCode", strApplicationCode)

        GetDeploymentFolderByApplicatonCode = SqlData.GetDataSet(APP_NAME, _
                                                            "spApplicationModuleSelectDeploymentFolderByApplicatonCode", _
                                                            hst, _
                                                            CommandType.StoredProcedure, _
                                                            "")


    End Function

#End Region

#Region " GetAssembliesByApplicatonCode "

    Public Shared Function GetAssembliesByApplicatonCode(ByVal strApplicationCode As String) As DataSet

        Dim hst As New Hashtable()

        hst.Add("@ApplicationCode", strApplicationCode)

        GetAssembliesByApplicatonCode = SqlData.GetDataSet(APP_NAME, _
                                                            "spApplicationGetAssembliesByApplicatonCode", _
                                                            hst, _
                                                            CommandType.StoredProcedure, _
                                                            "")


    End Function

#End Region

End Class
