' Reads the required fields for one manufacturer by sending its ID as the only parameter to
' spCustomerOptionRequiredFieldsSelect through SqlData.GetData. The returned object's type follows
' ResultSetType, which defaults to a SqlDataReader, so callers cast it to the type they requested.
Imports System
Imports System.Collections
Imports System.Data.SqlClient
Imports Melsabex.Data

''' -----------------------------------------------------------------------------
''' Class:		CustomerOptionRequiredFields
''' 
''' -----------------------------------------------------------------------------
Public Class CustomerOptionRequiredFields
#Region " Constants "
    Private Const APP_RALDERIA As String = "RALDERIA"
#End Region
#Region "Public Shared Methods"

    Public Shared Function Fetch(ByVal intManufacturerID As Integer, Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader) As Object

        Dim hshParams As Hashtable = New Hashtable()
        With hshParams
            .Add("@ManufacturerID", intManufacturerID)

        End With

        Fetch = SqlData.GetData(APP_RALDERIA, "spCustomerOptionRequiredFieldsSelect", hshParams, ResultSetType, CommandType.StoredProcedure)
    End Function
#End Region
End Class
