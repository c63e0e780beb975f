' Maintains alert settings for a location and an optional customer, each with a distribution list,
' and looks up the list a given alert should go to. Writes return the procedure's integer return
' value, and reads return a result set in the shape the caller chooses. Of the three
' FetchDistributionList overloads, the one keyed by alert type code is current. The ID-based
' overload and the one without a customer are marked obsolete, and the customer-less one delegates
' to the code-based one with customer 0. A manufacturer variant resolves the list by manufacturer
' instead of customer.
Imports System.Data.SqlClient
Imports Melsabex.Data
Imports Melsabex.Library.Extensions

Public Class LocationAlert
    Private Const App_RALDERIA = "RALDERIA"

    Public Shared Function Insert(ByVal intAlertTypeID As Integer, _
                                  ByVal intLocationID As Integer, _
                                  ByVal intCustomerID As Integer, _
                                  ByVal strDistributionList As String) As Integer

        Dim intReturnValue As Integer
        Dim hshParams As New Hashtable

        ' Add parameters
        With hshParams
            .Add("@AlertTypeID", intAlertTypeID)
            .Add("@LocationID", intLocationID)
            ' Customer is optional for an alert, so the ID goes through ToDBNull rather than
            ' straight in; Update and the code-based distribution-list lookup handle it the same
            ' way.
            .Add("@CustomerID", intCustomerID.ToDBNull)
            .Add("@DistributionList", strDistributionList)
        End With

        ' Execute the Command object
        intReturnValue = CType(SqlData.RunSql(App_RALDERIA, "spLocationAlertInsert", hshParams, CommandType.StoredProcedure)("@RETURN_VALUE"), Integer)

        Return intReturnValue
    End Function

    Public Shared Function Update(ByVal intLocationAlertID As Integer, _
                         ByVal intAlertTypeID As Integer, _
                         ByVal intLocationID As Integer, _
                         ByVal intCustomerID As Integer, _
                         ByVal strDistributionList As String) As Integer

        Dim intReturnValue As Integer
        Dim hshParams As New Hashtable

        ' Add parameters
        With hshParams
            .Add("@LocationAlertID", intLocationAlertID)
            .Add("@AlertTypeID", intAlertTypeID)
            .Add("@LocationID", intLocationID)
            .Add("@CustomerID", intCustomerID.ToDBNull)
            .Add("@DistributionList", strDistributionList)
        End With

        ' Execute the Command object
        intReturnValue = CType(SqlData.RunSql(App_RALDERIA, "spLocationAlertUpdate", hshParams, CommandType.StoredProcedure)("@RETURN_VALUE"), Integer)

        Return intReturnValue
    End Function

    ''' <summary>
    ''' Deletes by the alert's own ID and passes the return code back unchanged for the caller to
    ''' interpret.
    ''' </summary>
    Public Shared Function Delete(ByVal intLocationAlertID As Integer) As Integer

        Dim intReturnValue As Integer
        Dim hshParams As New Hashtable

        ' Add parameters
        With hshParams
            .Add("@LocationAlertID", intLocationAlertID)
        End With

        ' Execute the Command object
        intReturnValue = CType(SqlData.RunSql(App_RALDERIA, "spLocationAlertDelete", hshParams, CommandType.StoredProcedure)("@RETURN_VALUE"), Integer)

        Return intReturnValue
    End Function


    ''' <summary>
    ''' The user ID is sent with each fetch, so the procedure receives who is asking along with the
    ''' location.
    ''' </summary>
    Public Shared Function FetchByLocationID(ByVal intLocationID As Integer, ByVal intUserID As Integer, ByVal ResultSetType As ResultSetType) As Object
        Dim hshParams As New Hashtable

        ' Add parameters
        With hshParams
            .Add("@LocationID", intLocationID)
            .Add("@UserID", intUserID)
        End With

        ' Return the specified result set.
        Return SqlData.GetData(App_RALDERIA, "spLocationAlertFetchByLocationID", hshParams, ResultSetType, CommandType.StoredProcedure)
    End Function

    Public Shared Function FetchByCustomerID(ByVal intCustomerID As Integer, ByVal intUserID As Integer, ByVal ResultSetType As ResultSetType) As Object
        Dim hshParams As New Hashtable

        ' Add parameters
        With hshParams
            .Add("@CustomerID", intCustomerID.ToDBNull)
            .Add("@UserID", intUserID)
        End With

        ' Return the specified result set.
        Return SqlData.GetData(App_RALDERIA, "[dbo].[spLocationAlertFetchByCustomerID]", hshParams, ResultSetType, CommandType.StoredProcedure)
    End Function
    ''' <summary>
    ''' Older lookup keyed by the numeric alert type ID; unlike the current overload, it passes the
    ''' customer ID as given, without ToDBNull.
    ''' </summary>
    <Obsolete("08/29/2009 KTW: Use the overload that accepts a string AlertCODE value instead of the ID.")> _
    Public Shared Function FetchDistributionList(ByVal intLocationID As Integer, ByVal intCustomerID As Integer, ByVal intAlertTypeID As Integer) As String
        Dim hshParams As New Hashtable
        Dim objReturn As Hashtable

        With hshParams
            .Add("@AlertTypeID", intAlertTypeID)
            .Add("@LocationID", intLocationID)
            .Add("@CustomerID", intCustomerID)
            ' The key is seeded with DBNull.Value so the parameter exists; after the call the same
            ' key is read from the returned hashtable and converted to String with ToValue.
            .Add("@DistributionList", DBNull.Value)
        End With

        objReturn = SqlData.RunSql(App_RALDERIA, "spLocationAlertFetchDistributionList", hshParams, CommandType.StoredProcedure)
        Return objReturn("@DistributionList").ToValue(Of String)

    End Function

    ''' <summary>
    ''' Current lookup: the alert type is identified by its code string, and the call runs a
    ''' different procedure from the ID-based overload.
    ''' </summary>
    Public Shared Function FetchDistributionList(ByVal intLocationID As Integer, ByVal intCustomerID As Integer, ByVal strAlertTypeCode As String) As String
        Dim hshParams As New Hashtable
        Dim objReturn As Hashtable

        With hshParams
            .Add("@AlertTypeCode", strAlertTypeCode)
            .Add("@LocationID", intLocationID)
            .Add("@CustomerID", intCustomerID.ToDBNull)
            .Add("@DistributionList", DBNull.Value)
        End With

        objReturn = SqlData.RunSql(App_RALDERIA, "spLocationAlertSelectDistributionList", hshParams, CommandType.StoredProcedure)
        Return objReturn("@DistributionList").ToValue(Of String)

    End Function

    <Obsolete("08/21/2009 KTW: Deprecated. CustomerID is now required.")> _
    Public Shared Function FetchDistributionList(ByVal intLocationID As Integer, ByVal strAlertTypeCode As String) As String
        ' Forwards with customer ID 0, so the result depends on how ToDBNull and the procedure
        ' treat 0 in the code-based overload.
        Return FetchDistributionList(intLocationID, 0, strAlertTypeCode)
    End Function

    ''' <summary>
    ''' Uses the same output-read pattern as the code-based lookup, but sends the manufacturer ID as
    ''' given and involves no customer.
    ''' </summary>
    Public Shared Function FetchDistributionListByManufacturerID(ByVal intLocationID As Integer, ByVal intManufacturerID As Integer, ByVal strAlertTypeCode As String) As String
        Dim hshParams As New Hashtable
        Dim objReturn As Hashtable

        With hshParams
            .Add("@AlertTypeCode", strAlertTypeCode)
            .Add("@LocationID", intLocationID)
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@DistributionList", DBNull.Value)
        End With

        objReturn = SqlData.RunSql(App_RALDERIA, "[dbo].[spLocationAlertSelectDistributionListByManufacturerID]", hshParams, CommandType.StoredProcedure)
        Return objReturn("@DistributionList").ToValue(Of String)

    End Function

    ''' <summary>
    ''' Select is bracketed because it is a Visual Basic keyword; it fetches one alert by its ID and
    ''' again passes the requesting user.
    ''' </summary>
    Public Shared Function [Select](ByVal intLocationAlertID As Integer, ByVal intUserID As Integer, ByVal ResultSetType As ResultSetType) As Object
        Dim hshParams As New Hashtable

        ' Add parameters
        With hshParams
            .Add("@LocationAlertID", intLocationAlertID)
            .Add("@UserID", intUserID)
        End With

        ' Return the specified result set.
        Return SqlData.GetData(App_RALDERIA, "[dbo].[spLocationAlertSelect]", hshParams, ResultSetType, CommandType.StoredProcedure)
    End Function

End Class
