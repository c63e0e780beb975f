' Maps a location and manufacturer pair to a dealer code in both directions and maintains those
' mappings. Lookups by location or customer return a result set, a SqlDataReader unless another
' ResultSetType is passed. The single-value lookups read either the procedure return value, as an
' Integer location ID, or a returned dealer code string. InsertUpdate writes one mapping and
' returns the procedure's code, while Delete removes a mapping by its own ID and discards what
' RunSql returns.
Imports System.Data.SqlClient
Imports Melsabex.Data

Public Class LocationDealerManufacturer
    Private Const APP_RALDERIA = "RALDERIA"

    Public Shared Function FetchByLocation(ByVal intLocationID As Integer, Optional ByVal enmResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim hshParams As New Hashtable()

        ' Add parameters
        With hshParams
            .Add("@LocationID", intLocationID)
        End With

        ' Return the specified result set.
        Return SqlData.GetData(APP_RALDERIA, "spLocationDealerManufacturerFetchByLocation", hshParams, enmResultSetType, CommandType.StoredProcedure)

    End Function

    ''' <summary>
    ''' Both location-ID lookups take the same manufacturer and dealer code pair but run different
    ''' procedures, the second one named for customer locations; the ID comes back as the return
    ''' value and is converted with CInt.
    ''' </summary>
    Public Shared Function FetchLocationID(ByVal intManufacturerID As Integer, _
    ByVal strDealerCode As String) As Integer

        Dim hshParams As New Hashtable
        Dim hshReturn As Hashtable

        With hshParams
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@DealerCode", strDealerCode)
        End With

        hshReturn = SqlData.RunSql(APP_RALDERIA, "spLocationDealerManufacturerFetchLocationID", hshParams, CommandType.StoredProcedure)
        Return CInt(hshReturn("@RETURN_VALUE"))

    End Function

    Public Shared Function FetchCustomerLocationID(ByVal intManufacturerID As Integer, _
    ByVal strDealerCode As String) As Integer

        Dim hshParams As New Hashtable
        Dim hshReturn As Hashtable

        With hshParams
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@DealerCode", strDealerCode)
        End With

        hshReturn = SqlData.RunSql(APP_RALDERIA, "spCustomerLocationDealerManufacturerFetchLocationID", hshParams, CommandType.StoredProcedure)
        Return CInt(hshReturn("@RETURN_VALUE"))

    End Function


    Public Shared Function FetchDealerCode(ByVal intLocationID As Integer, _
    ByVal intManufacturerID As Integer) As String
        Dim hshParams As New Hashtable
        Dim hshReturn As Hashtable

        With hshParams
            .Add("@LocationID", intLocationID)
            .Add("@ManufacturerID", intManufacturerID)
            ' Seeded as DBNull.Value so the key is present; after the call, the value under this
            ' key is passed to DeNullString with an empty string as its second argument.
            .Add("@DealerCode", DBNull.Value)
        End With
        hshReturn = SqlData.RunSql(APP_RALDERIA, "spLocationDealerManufacturerFetchDealerCode", _
        hshParams, CommandType.StoredProcedure)
        Return Melsabex.Library.Utility.DeNullString(hshReturn("@DealerCode"), "")
    End Function

    ''' <summary>
    ''' One call covers both insert and update for a location and manufacturer; only the integer
    ''' return code comes back, converted with CInt.
    ''' </summary>
    Public Shared Function InsertUpdate(ByVal intLocationID As Integer, _
    ByVal intManufacturerID As Integer, ByVal strDealerCode As String) As Integer
        Dim hshParams As New Hashtable
        Dim hshReturn As Hashtable

        With hshParams
            .Add("@LocationID", intLocationID)
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@DealerCode", strDealerCode)
        End With

        hshReturn = SqlData.RunSql(APP_RALDERIA, "spLocationDealerManufacturerInsertUpdate", _
        hshParams, CommandType.StoredProcedure)
        Return CInt(hshReturn("@RETURN_VALUE"))

    End Function

    ''' <summary>
    ''' This is a Sub, so any return value from the procedure is dropped and the caller learns
    ''' nothing about whether a row matched.
    ''' </summary>
    Public Shared Sub Delete(ByVal intDealerManufacturerID As Integer)
        Dim hshParams As New Hashtable

        With hshParams
            .Add("@DealerManufacturerID", intDealerManufacturerID)
        End With

        SqlData.RunSql(APP_RALDERIA, "spLocationDealerManufacturerDelete", _
        hshParams, CommandType.StoredProcedure)

    End Sub

    Public Shared Function FetchByCustomerID(ByVal intCustomerID As Integer, Optional ByVal enmResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim hshParams As New Hashtable()

        ' Add parameters
        hshParams.Add("@CustomerID", intCustomerID)

        ' Return the specified result set.
        Return SqlData.GetData(APP_RALDERIA, "spLocationDealerManufacturerSelectByCustomerID", hshParams, enmResultSetType, CommandType.StoredProcedure)

    End Function
End Class
