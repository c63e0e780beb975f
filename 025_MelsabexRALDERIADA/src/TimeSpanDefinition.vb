' Fetches, inserts, updates and deactivates time-span definitions through stored procedures, with
' each call building a Hashtable of named parameters for SqlData. Insert and Update handle the
' upper control limit the same way. Every write returns the procedure's @RETURN_VALUE, converted
' implicitly to Integer.
Imports Melsabex.Data
Imports Melsabex.Data.SqlData
Imports System.Collections


''' <summary>
''' Time-span definitions live in the reporting database (RALDERIAReports).
''' </summary>
Public Class TimeSpanDefinition
    Private Const APP_RALDERIAReports As String = "RALDERIAReports"

    ''' <summary>
    ''' The ID defaults to 0 and is always sent, even when omitted; the result type follows
    ''' ResultSetType.
    ''' </summary>
    Public Shared Function Fetch(Optional ByVal intTimeSpanDefinitionID As Integer = 0, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim ht As New Hashtable
        ht.Add("@TimeSpanDefinitionID", intTimeSpanDefinitionID)
        Return SqlData.GetData(APP_RALDERIAReports, "spTimeSpanDefinitionFetchByID", ht, ResultSetType, CommandType.StoredProcedure)
    End Function

    Public Shared Function FetchByManufacturerID(Optional ByVal intManufacturerID As Integer = 0, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim ht As New Hashtable
        ht.Add("@ManufacturerID", intManufacturerID)
        Return SqlData.GetData(APP_RALDERIAReports, "spTimeSpanDefinitionFetchByManufacturerID", ht, ResultSetType, CommandType.StoredProcedure)
    End Function

    ''' <summary>
    ''' strUpperControlLimit must not be Nothing, because Trim is called on it; all other values are
    ''' sent unchanged.
    ''' </summary>
    Public Shared Function Insert(ByVal intBeginEventID As Integer, ByVal intEndEventId As Integer, ByVal intTimeSpanOwnerTypeID As Integer, ByVal strDescription As String, _
                                  ByVal intBeginLocationID As Integer, ByVal intEndLocationID As Integer, _
                                  ByVal strUpperControlLimit As String, ByVal intManufacturerID As Integer) As Integer


        Dim ht As New Hashtable
        ht.Add("@BeginEventID", intBeginEventID)
        ht.Add("@EndEventID", intEndEventId)
        ht.Add("@TimeSpanOwnerTypeID", intTimeSpanOwnerTypeID)
        ht.Add("@Description", strDescription)
        ht.Add("@BeginLocationID", intBeginLocationID)
        ht.Add("@EndLocationID", intEndLocationID)
        ' A blank or whitespace-only limit becomes DBNull.Value, and anything else is sent as the
        ' original untrimmed string: "  " gives DBNull, while " 4.5" stays " 4.5".
        ht.Add("@UpperControlLimit", IIf(strUpperControlLimit.Trim.Length = 0, DBNull.Value, strUpperControlLimit))
        ht.Add("@ManufacturerID", intManufacturerID)
        Return SqlData.RunSql(APP_RALDERIAReports, "spTimeSpanDefinitionInsert", ht, CommandType.StoredProcedure).Item("@RETURN_VALUE")
    End Function

    ''' <summary>
    ''' Only the description and the upper control limit can change. The limit follows the same
    ''' blank-to-DBNull rule, and the same rule against Nothing, as in Insert.
    ''' </summary>
    Public Shared Function Update(ByVal intTimeSpanDefinitionID As Integer, ByVal strDescription As String, ByVal strUpperControlLimit As String) As Integer

        Dim ht As New Hashtable
        ht.Add("@TimeSpanDefinitionID", intTimeSpanDefinitionID)
        ht.Add("@Description", strDescription)
        ht.Add("@UpperControlLimit", IIf(strUpperControlLimit.Trim.Length = 0, DBNull.Value, strUpperControlLimit))
        Return SqlData.RunSql(APP_RALDERIAReports, "spTimeSpanDefinitionUpdate", ht, CommandType.StoredProcedure).Item("@RETURN_VALUE")
    End Function

    ''' <summary>
    ''' Sends only the definition ID and returns the procedure's return value.
    ''' </summary>
    Public Shared Function DeactivateTimeSpan(ByVal intTimeSpanDefinitionID As Integer) As Integer
        Dim ht As New Hashtable
        ht.Add("@TimeSpanDefinitionID", intTimeSpanDefinitionID)
        Return SqlData.RunSql(APP_RALDERIAReports, "spTimeSpanDefinitionDeactivate", ht, CommandType.StoredProcedure).Item("@RETURN_VALUE")
    End Function

End Class
