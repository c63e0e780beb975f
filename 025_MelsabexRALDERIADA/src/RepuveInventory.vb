' Wraps the Repuve tag-inventory procedures on the RALDERIA connection: a filtered search, a
' lookup by FCI, record insertion, and EDI calls that list pending records for a customer, update
' a record's EDI date and read that date back. Every method builds a Hashtable of named parameters
' and calls SqlData. Reads return a DataSet or a reader, and writes return the procedure's
' @RETURN_VALUE. No state is shared beyond the connection key.
Imports System.Data
Imports System.Data.SqlDataReader
Imports Melsabex.Data
Imports Melsabex.Library

Public Class RepuveInventory

    ''' <summary>
    ''' Declared Protected rather than Private, so derived classes can reuse the connection key.
    ''' </summary>
    Protected Const APP_RALDERIA As String = "RALDERIA"

    ''' <summary>
    ''' The text filters and the location go through the ReNull helpers with "" and 0 as defaults,
    ''' but the status uses -1, so a status of 0 and a location of 0 are checked against different
    ''' defaults. Both dates go through Utility.ReNullDateTime with no default argument. The
    ''' customer ID and the record count are sent unchanged. GetData is asked for a DataSet, and its
    ''' result is returned as one.
    ''' </summary>
    Public Shared Function Fetch(ByVal intCustomerID As Integer _
                                 , ByVal strFCI As String _
                                 , ByVal strVIN As String _
                                 , ByVal strTID As String _
                                 , ByVal intStatusID As Integer _
                                 , ByVal dtmEventDateStart As DateTime _
                                 , ByVal dtmEventDateEnd As DateTime _
                                 , ByVal intLocationID As Integer _
                                 , ByVal intShowRecords As Integer _
                                 ) As DataSet

        Dim ht As New Hashtable
        With ht
            .Add("@CustomerID", intCustomerID)
            .Add("@FCI", Utility.ReNullString(strFCI, ""))
            .Add("@VIN", Utility.ReNullString(strVIN, ""))
            .Add("@TID", Utility.ReNullString(strTID, ""))
            .Add("@StatusID", Utility.ReNullInteger(intStatusID, -1))
            .Add("@EventDateStart", Utility.ReNullDateTime(dtmEventDateStart))
            .Add("@EventDateEnd", Utility.ReNullDateTime(dtmEventDateEnd))
            .Add("@LocationID", Utility.ReNullInteger(intLocationID, 0))
            .Add("@ShowRecords", intShowRecords)
        End With

        Return SqlData.GetData(APP_RALDERIA _
                               , "Repuve.spTagInventorySelect" _
                               , ht _
                               , ResultSetType.DataSet _
                               , CommandType.StoredProcedure _
                               )

    End Function

    ''' <summary>
    ''' The ID comes back inside a DataSet rather than as a return value, and the FCI is sent
    ''' unchanged.
    ''' </summary>
    Public Shared Function GetTagInventoryIDByFCI(ByVal strFCI As String) As DataSet

        Dim ht As New Hashtable
        With ht
            .Add("@FCI", strFCI)
        End With

        Return SqlData.GetData(APP_RALDERIA _
                               , "Repuve.spGetTagInventoryIDByFCI" _
                               , ht _
                               , ResultSetType.DataSet _
                               , CommandType.StoredProcedure _
                               )

    End Function

    ''' <summary>
    ''' Returns an Object holding the SqlDataReader that GetData was asked for; the caller must cast
    ''' it and close it when done reading.
    ''' </summary>
    Public Shared Function GetPendingEDIRecords(ByVal intCustomerID As Integer) As Object

        Dim ht As New Hashtable
        With ht
            .Add("@CustomerID", intCustomerID)
        End With

        Return SqlData.GetData(APP_RALDERIA _
                               , "Repuve.spGetPendingEDIRecords" _
                               , ht _
                               , ResultSetType.SqlDataReader _
                               , CommandType.StoredProcedure _
                               )

    End Function

    ''' <summary>
    ''' The ID arrives as a String, unlike the Integer IDs elsewhere in the class, and is added to
    ''' the parameters unchanged.
    ''' </summary>
    Public Shared Function TagInventoryUpdateEDIDate(ByVal strTagInventoryID As String) As Integer

        Dim ht As New Hashtable
        With ht
            .Add("@TagInventoryID", strTagInventoryID)
        End With
        Return CInt(SqlData.RunSql(APP_RALDERIA _
                                   , "Repuve.spTagInventoryUpdateEDIDate" _
                                   , ht _
                                   , CommandType.StoredProcedure _
                                   ).Item("@RETURN_VALUE"))

    End Function

    Public Shared Function GetEDISentDate(ByVal intTagInventoryID As Integer) As DateTime

        Dim objEDISentDate As Object
        Dim dtmEDISentDate As DateTime

        Dim ht As New Hashtable
        With ht
            .Add("@TagInventoryID", intTagInventoryID)
        End With
        objEDISentDate = SqlData.RunSql(APP_RALDERIA _
                             , "Repuve.fnGetEDISentDate" _
                             , ht _
                             , CommandType.StoredProcedure _
                             ).Item("@RETURN_VALUE")

        ' A DBNull result maps to Nothing, which for a DateTime is Date.MinValue. Callers test for
        ' Nothing or Date.MinValue to tell an unset EDI date from a real one, and any other value
        ' is converted with CDate.
        If IsDBNull(objEDISentDate) Then
            dtmEDISentDate = Nothing
        Else
            dtmEDISentDate = CDate(objEDISentDate)
        End If

        Return dtmEDISentDate

    End Function

    Public Shared Function RepuveInventoryRecordInsert(ByVal intCustomeID As Integer, ByVal strTID As String, _
                                                       ByVal strFCI As String, ByVal intEventSourceID As Integer, _
                                                       ByVal intEventSourceRecordID As Integer) As Integer

        Dim ht As New Hashtable
        With ht
            .Add("@CustomerID", intCustomeID)
            .Add("@TID", Utility.ReNullString(strTID, ""))
            .Add("@FCI", strFCI)
            .Add("@EventSourceID", intEventSourceID)
            .Add("@EventSourceRecordID", Utility.ReNullInteger(intEventSourceRecordID, -1))
        End With

        Return CInt(SqlData.RunSql(APP_RALDERIA _
                                   , "Repuve.spTagInventoryInsert" _
                                   , ht _
                                   , CommandType.StoredProcedure _
                                   ).Item("@RETURN_VALUE"))
    End Function

End Class
