' Links customers to manufacturers through three stored procedures on the 'RALDERIA' source: a
' filtered select, an insert, and a delete keyed by the customer/manufacturer pair. Both writes
' return the procedure's '@RETURN_VALUE', converted to Integer.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Melsabex.Data

Public Class CustomerManufacturer

#Region "Fetch"

    '---------------------------------------------------------------------------
    Public Shared Function Fetch(ByVal intCustomerID As Integer, Optional ByVal intManufacturerID As Integer = 0, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim params As New Hashtable
        With params
            .Add("@CustomerID", intCustomerID)
            ' A manufacturer ID of 0, the default, becomes DBNull; e.g. Fetch(7) sends
            ' @ManufacturerID DBNull, while Fetch(7, 3) sends 3.
            .Add("@ManufacturerID", IIf(intManufacturerID = 0, DBNull.Value, intManufacturerID))
        End With

        Return SqlData.GetData("RALDERIA", "spCustomerManufacturerSelect", params, ResultSetType, CommandType.StoredProcedure)

    End Function

#End Region

#Region "Insert/Update/Delete"

    '-------------------------------------------------------------------------------
    Public Shared Function Insert(ByVal intCustomerID As Integer, ByVal intManufacturerID As Integer) As Integer

        Dim params As New Hashtable
        With params
            .Add("@CustomerID", intCustomerID)
            .Add("@ManufacturerID", intManufacturerID)
        End With

        ' Both IDs are sent as given, with none of the 0-to-DBNull mapping that Fetch uses.
        Return SqlData.RunSql("RALDERIA", "spCustomerManufacturerInsert", params, CommandType.StoredProcedure).Item("@RETURN_VALUE")

    End Function

    '-------------------------------------------------------------------------------
    Public Shared Function Delete(ByVal intCustomerID As Integer, ByVal intManufacturerID As Integer) As Integer

        Dim params As New Hashtable
        With params
            .Add("@CustomerID", intCustomerID)
            .Add("@ManufacturerID", intManufacturerID)
        End With

        ' Deletes by the customer/manufacturer pair, not by a row ID; this class has no overload
        ' keyed on a single link ID.
        Return SqlData.RunSql("RALDERIA", "spCustomerManufacturerDeleteByCustomerIDManufacturerID", params, CommandType.StoredProcedure).Item("@RETURN_VALUE")

    End Function

#End Region

End Class
