' Manages the link between a customer and a location through stored procedures on the 'RALDERIA'
' source. Reads select by customer with an optional location, by customer and location with extra
' location detail, or by the customer's own location code. Writes turn omitted optional values
' into DBNull before calling RunSql. Insert and the pair-keyed Delete return '@RETURN_VALUE',
' while Update and the ID-keyed Delete discard RunSql's result. Rows are addressed either by their
' own CustomerLocationID or by the CustomerID/LocationID pair, so callers need to know which key
' they hold.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Melsabex.Data

Public Class CustomerLocation

#Region "Fetch"

    '---------------------------------------------------------------------------
    Public Shared Function Fetch(ByVal intCustomerID As Integer, Optional ByVal intLocationID As Integer = 0, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim params As New Hashtable
        With params
            .Add("@CustomerID", intCustomerID)
            ' A location ID of 0 (the default) is sent as DBNull, so Fetch(5) sends @LocationID
            ' DBNull while Fetch(5, 12) sends 12.
            .Add("@LocationID", IIf(intLocationID = 0, DBNull.Value, intLocationID))
        End With

        Return SqlData.GetData("RALDERIA", "spCustomerLocationSelect", params, ResultSetType, CommandType.StoredProcedure)

    End Function

    '---------------------------------------------------------------------------
    Public Shared Function FetchWithLocationInfo(ByVal intCustomerID As Integer, ByVal intLocationID As Integer, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim params As New Hashtable
        With params
            .Add("@CustomerID", intCustomerID)
            ' Both IDs are sent as given; here a location of 0 is not turned into DBNull as it is
            ' in Fetch.
            .Add("@LocationID", intLocationID)
        End With

        Return SqlData.GetData("RALDERIA", "spCustomerLocationFetchWithLocationInfo", params, ResultSetType, CommandType.StoredProcedure)

    End Function

    '---------------------------------------------------------------------------
    Public Shared Function FetchByCustomerLocationCode(ByVal intCustomerID As Integer, ByVal strCustomerLocationCode As String, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim params As New Hashtable
        With params
            .Add("@CustomerID", intCustomerID)
            .Add("@CustomerLocationCode", strCustomerLocationCode)
        End With

        Return SqlData.GetData("RALDERIA", "spCustomerLocationSelectByCustomerLocationCode", params, ResultSetType, CommandType.StoredProcedure)

    End Function

    '-------------------------------------------------------------------------------
    Public Shared Function Insert(ByVal intCustomerID As Integer, ByVal intLocationID As Integer, Optional ByVal strCustomerLocationCode As String = Nothing, Optional ByVal strCustomerSPLC As String = Nothing, Optional ByVal strCustomerLocationCode2 As String = Nothing, Optional ByVal strRampCode As String = Nothing, Optional ByVal objAutoYardArrive As Object = Nothing) As Integer

        Dim params As New Hashtable
        With params
            .Add("@CustomerID", intCustomerID)
            .Add("@LocationID", intLocationID)
            ' Each optional string left as Nothing becomes DBNull; an empty string is not Nothing,
            ' so it is sent as an empty value.
            .Add("@CustomerLocationCode", IIf(strCustomerLocationCode Is Nothing, DBNull.Value, strCustomerLocationCode))
            .Add("@CustomerSPLC", IIf(strCustomerSPLC Is Nothing, DBNull.Value, strCustomerSPLC))
            .Add("@CustomerLocationCode2", IIf(strCustomerLocationCode2 Is Nothing, DBNull.Value, strCustomerLocationCode2))
            .Add("@RampCode", IIf(strRampCode Is Nothing, DBNull.Value, strRampCode))
            ' IIf evaluates both branches, so CBool runs even when the argument is Nothing.
            ' CBool(Nothing) is False and does not throw, but a value such as the string "abc"
            ' throws InvalidCastException before any call is made.
            .Add("@AutoYardArrive", IIf(objAutoYardArrive Is Nothing, DBNull.Value, CBool(objAutoYardArrive)))
        End With

        Return SqlData.RunSql("RALDERIA", "spCustomerLocationInsert", params, CommandType.StoredProcedure).Item("@RETURN_VALUE")

    End Function

    '-------------------------------------------------------------------------------
    Public Shared Sub Update(ByVal intCustomerLocationID As Integer, Optional ByVal strCustomerLocationCode As String = Nothing, Optional ByVal strCustomerSPLC As String = Nothing, Optional ByVal strCustomerLocationCode2 As String = Nothing, Optional ByVal strRampCode As String = Nothing, Optional ByVal objAutoYardArrive As Object = Nothing)

        ' Keyed only by CustomerLocationID, so the row's customer and location are not sent and
        ' cannot be changed here; any optional field left out is sent as DBNull.
        Dim params As New Hashtable
        With params
            .Add("@CustomerLocationID", intCustomerLocationID)
            .Add("@CustomerLocationCode", IIf(strCustomerLocationCode Is Nothing, DBNull.Value, strCustomerLocationCode))
            .Add("@CustomerSPLC", IIf(strCustomerSPLC Is Nothing, DBNull.Value, strCustomerSPLC))
            .Add("@CustomerLocationCode2", IIf(strCustomerLocationCode2 Is Nothing, DBNull.Value, strCustomerLocationCode2))
            .Add("@RampCode", IIf(strRampCode Is Nothing, DBNull.Value, strRampCode))
            .Add("@AutoYardArrive", IIf(objAutoYardArrive Is Nothing, DBNull.Value, CBool(objAutoYardArrive)))
        End With

        ' RunSql's result is discarded, so callers get no return value from the update.
        SqlData.RunSql("RALDERIA", "spCustomerLocationUpdate", params, CommandType.StoredProcedure)

    End Sub

    '-------------------------------------------------------------------------------
    Public Shared Sub Delete(ByVal intCustomerLocationID As Integer)

        Dim params As New Hashtable
        With params
            .Add("@CustomerLocationID", intCustomerLocationID)
        End With

        ' Deletes by row ID and returns nothing, whereas the customer/location overload below
        ' returns '@RETURN_VALUE'.
        SqlData.RunSql("RALDERIA", "spCustomerLocationDelete", params, CommandType.StoredProcedure)

    End Sub

    '-------------------------------------------------------------------------------
    Public Shared Function Delete(ByVal intCustomerID As Integer, ByVal intLocationID As Integer) As Integer

        Dim params As New Hashtable
        With params
            .Add("@CustomerID", intCustomerID)
            .Add("@LocationID", intLocationID)
        End With

        Return SqlData.RunSql("RALDERIA", "spCustomerLocationDeleteByCustomerIDLocationID", params, CommandType.StoredProcedure).Item("@RETURN_VALUE")

    End Function

#End Region

End Class
