' Reads application-module and component rows for one application from the EnterpriseOptions data
' source. GetByApplicationID always returns a DataSet and makes its call inside a Using CnScope
' block. GetByApplicationCodesCustomerEtc lets the caller pick the result shape and makes its call
' without a scope.
Imports Melsabex.Data
Imports Melsabex.Transactions
Imports System.Data.SqlClient

Public Class ApplicationModule
    Inherits MarshalByRefObject


#Region " GetByApplicationID "

    Public Function GetByApplicationID(ByVal intApplicationID As Integer) As DataSet
        Dim ht As New Hashtable()
        Dim ds As DataSet

        ht.Add("@ApplicationID", intApplicationID)

        Using New CnScope()

            ds = SqlData.GetDataSet(Constants.SQL_APP_EO, _
                                        "spApplicationModuleSelectByApplicationID", _
                                        ht, _
                                        CommandType.StoredProcedure, _
                                        "")

        End Using

        Return ds
    End Function

#End Region

    Public Function GetByApplicationCodesCustomerEtc(ByVal strApplicationID As String, _
                        Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim hst As New Hashtable()
        Dim objData As SqlData = New SqlData

        Try

            hst.Add("@ApplicationID", strApplicationID)

            ' The literal "EnterpriseOptions" is the same string as Constants.SQL_APP_EO. The
            ' application ID is sent to the procedure as a string, not an integer.
            GetByApplicationCodesCustomerEtc = SqlData.GetData("EnterpriseOptions", _
                                "spComponentSelectByApplicationID", _
                                hst, ResultSetType, _
                                 CommandType.StoredProcedure, _
                                 "")

        Finally

            ' Runs whether or not GetData throws, and empties the parameter table.
            hst.Clear()

        End Try
    End Function

End Class
