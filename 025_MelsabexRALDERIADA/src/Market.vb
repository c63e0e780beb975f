Imports Melsabex.Data
Imports Melsabex.Data.SqlData

''' <summary>
''' Shared wrappers over the market stored procedures. Each method builds a fresh parameter
''' table per call, so calls share no state.
''' </summary>
Public Class Market

#Region "Declarations"
    Private Const APP_RALDERIA As String = "RALDERIA"
#End Region

#Region "Methods"

    Public Shared Function Fetch(ByVal intCustomerID As Integer, ByVal intManufacturerID As Integer, _
                                 Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader) As Object

        Dim ht As Hashtable = New Hashtable
        With ht
            .Add("@CustomerID", intCustomerID)
            .Add("@ManufacturerID", intManufacturerID)
        End With

        Return GetData(APP_RALDERIA, "spMarketSelectByCustomerIDManufacturerID", ht, ResultSetType, CommandType.StoredProcedure)
    End Function

    ''' <summary>
    ''' Argument order is manufacturer, customer, market code. Fetch takes customer first. Both
    ''' IDs are Integer, so a swapped call still compiles and simply queries the wrong pair.
    ''' </summary>
    Public Shared Function FetchID(ByVal intManufacturerID As Integer, ByVal intCustomerID As Integer, ByVal strMarketCode As String) As Integer
        Dim marketID As Integer
        Dim ht As Hashtable = New Hashtable
        With ht
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@CustomerID", intCustomerID)
            .Add("@MarketCode", strMarketCode)
        End With

        ht = RunSql(APP_RALDERIA, "spMarketFetchID", ht, CommandType.StoredProcedure)

        ' The procedure's return value becomes the market ID. The assignment from the
        ' hashtable entry is an implicit conversion to Integer, which needs Option Strict to
        ' be off.
        marketID = ht.Item("@RETURN_VALUE")

        Return marketID
    End Function

    ''' <summary>
    ''' The manufacturer is not passed here. The procedure receives the complete VIN string
    ''' instead, plus the same customer and market code as FetchID.
    ''' </summary>
    Public Shared Function FetchIDWithVIN(ByVal strVIN As String, ByVal intCustomerID As Integer, ByVal strMarketCode As String) As Integer
        Dim marketID As Integer
        Dim ht As Hashtable = New Hashtable
        With ht
            .Add("@WholeVIN", strVIN)
            .Add("@CustomerID", intCustomerID)
            .Add("@MarketCode", strMarketCode)
        End With

        ht = RunSql(APP_RALDERIA, "spMarketFetchIDWithVIN", ht, CommandType.StoredProcedure)

        marketID = ht.Item("@RETURN_VALUE")

        Return marketID
    End Function
    Public Shared Function FetchAll(Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader) As Object

        ' Nothing is passed as the parameter table because this procedure is called without
        ' arguments.
        Return GetData(APP_RALDERIA, "spMarketFetchAll", Nothing, ResultSetType, CommandType.StoredProcedure)
    End Function

    ''' <summary>
    ''' Fetch Markets By Customer ID. This is to populate the drop down when selecting the vin
    ''' </summary>
    ''' <param name="intCustomerID">Customer Identifier</param>
    ''' <param name="ResultSetType">Resultset Type (SqlDataReader, DataSet, Scalar)</param>
    ''' <returns>Markets based on the customer identifier</returns>
    ''' <remarks>
    ''' This Method is intended to be used in selecting a Markets from the Customer's Market. It is
    ''' also used to cross-reference a Customer's Market with the Manufacturer's Market
    ''' </remarks>
    Public Shared Function FetchMarketByCustomerID(ByVal intCustomerID As Integer, Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader) As Object
        Dim ht As Hashtable = New Hashtable
        With ht
            .Add("@CustomerID", intCustomerID)
        End With

        Return GetData(APP_RALDERIA, "spMarketFetchByCustomerID", ht, ResultSetType, CommandType.StoredProcedure)
    End Function

    ''' <summary>
    ''' Fetch the market by providing the market ID
    ''' </summary>
    ''' <param name="intMarketID">Market Identifier</param>
    ''' <param name="ResultSetType">Resultset (SqlDataReader, DataSet, Scalar)</param>
    ''' <returns>Markets based on the provided Market ID</returns>
    ''' <remarks>
    ''' This Method is intended to fetch the existing selected Market 
    ''' </remarks>
    Public Shared Function FetchMarketByID(ByVal intMarketID As Integer, Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader) As Object
        Dim ht As Hashtable = New Hashtable
        With ht
            .Add("@MarketID", intMarketID)
        End With

        Return GetData(APP_RALDERIA, "spFetchMarketByID", ht, ResultSetType, CommandType.StoredProcedure)
    End Function

    ''' <summary>
    ''' Unlike the other fetches in this class, the default result type is DataSet, not
    ''' SqlDataReader.
    ''' </summary>
    Public Shared Function FetchForInventoryRPT(ByVal intCustomerID As Integer, ByVal intManufacturerID As Integer, Optional ByVal ResultSetType As ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.DataSet) As Object
        Dim ht As Hashtable = New Hashtable
        With ht
            .Add("@CustomerID", intCustomerID)
            .Add("@ManufacturerID", intManufacturerID)
        End With
        Return GetData(APP_RALDERIA, "spMarketFetch", ht, ResultSetType, CommandType.StoredProcedure)
    End Function

#End Region

End Class
