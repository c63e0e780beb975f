' Wraps stored procedures that keep per-field data-authority rules. Each rule is keyed by
' location, optional carrier, event and event source, and holds a field name plus writable and
' active flags. Insert, Update and Delete change single rules, the two Fetch overloads read one
' rule by its ID or the field list for a key, and IsWritable reduces a lookup to a yes-or-no
' answer. Every method builds a Hashtable of named parameters and hands it to SqlData under the
' RALDERIA connection name, and every method treats a carrier ID of zero as no carrier.
Option Strict On
Option Explicit On

Imports System.Data.SqlClient
Imports Melsabex.Data
Imports System


Public Class VehicleDataAuthority

#Region " Code Scope "

#Region " Private/Protected "
    '** Constants
    Private Const App_RALDERIA As String = "RALDERIA"

#End Region

#End Region

#Region " Shared Methods "

#Region " INSERT "
    Public Shared Function Insert(ByVal intLocationID As Integer, _
                    ByVal intCarrierID As Integer, _
                    ByVal intEventID As Integer, _
                    ByVal intEventSourceID As Integer, _
                    ByVal strFieldName As String, _
                    ByVal blnWritable As Boolean, _
                    ByVal blnActive As Boolean) As Integer

        Dim objParams As New Hashtable

        With objParams
            .Add("@LocationID", intLocationID)
            ' A zero carrier ID leaves @CarrierID out of the list altogether rather than sending
            ' DBNull, so the procedure falls back on whatever default it declares for that
            ' parameter. Update, the key-based Fetch and IsWritable follow the same rule.
            If intCarrierID <> 0 Then .Add("@CarrierID", intCarrierID)
            .Add("@EventID", intEventID)
            .Add("@EventSourceID", intEventSourceID)
            .Add("@FieldName", strFieldName)
            .Add("@Writable", blnWritable)
            .Add("@Active", blnActive)
        End With
        '** Execute the stored procedure.
        Return CInt(SqlData.RunSql(App_RALDERIA, "spVehicleDataAuthorityInsert", _
         objParams, CommandType.StoredProcedure)("@RETURN_VALUE"))

    End Function
#End Region
#Region " UPDATE "
    Public Shared Function Update(ByVal intVehicleDataAuthorityID As Integer, _
                                    ByVal intLocationID As Integer, _
                                    ByVal intCarrierID As Integer, _
                                    ByVal intEventID As Integer, _
                                    ByVal intEventSourceID As Integer, _
                                    ByVal strFieldName As String, _
                                    ByVal blnWritable As Boolean, _
                                    ByVal blnActive As Boolean) As Integer

        Dim objParams As New Hashtable

        With objParams
            .Add("@VehicleDataAuthorityID", intVehicleDataAuthorityID)
            .Add("@LocationID", intLocationID)
            If intCarrierID <> 0 Then .Add("@CarrierID", intCarrierID)
            .Add("@EventID", intEventID)
            .Add("@EventSourceID", intEventSourceID)
            .Add("@FieldName", strFieldName)
            .Add("@Writable", blnWritable)
            .Add("@Active", blnActive)

        End With
        '** Execute the stored procedure
        Return CInt(SqlData.RunSql(App_RALDERIA, "spVehicleDataAuthorityUpdate", _
         objParams, CommandType.StoredProcedure)("@RETURN_VALUE"))

    End Function
#End Region


#Region " FETCH "
    ''' <summary>
    ''' Returns Object because the shape follows ResultSetType, which defaults to an SqlDataReader,
    ''' so callers cast to the type they asked for and dispose a reader when done.
    ''' </summary>
    Public Shared Function Fetch(ByVal intVehicleDataAuthorityID As Integer, _
        Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        '** Create the parameter list.
        Dim objParams As New Hashtable

        With objParams
            .Add("@VehicleDataAuthorityID", intVehicleDataAuthorityID)

        End With
        Return SqlData.GetData(App_RALDERIA, "spVehicleDataAuthorityFetch", objParams, ResultSetType, CommandType.StoredProcedure)
    End Function

    ''' <summary>
    ''' Unlike the by-ID Fetch, this one passes the extra argument
    ''' "DataAuthorityFields,DistinctFields" to GetData, so callers reading this result depend on
    ''' those two names and should change together with them.
    ''' </summary>
    Public Shared Function Fetch(ByVal intLocationID As Integer, _
                                    ByVal intCarrierID As Integer, _
                                    ByVal intEventID As Integer, _
                                    ByVal intEventSourceID As Integer, _
        Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        '********************************************************************************************************
        '** Purpose:     Calls a stored procedure to fetch all fields for a specific Vehicle event
        '********************************************************************************************************

        Dim objParams As New Hashtable

        With objParams
            .Add("@LocationID", intLocationID)
            If intCarrierID <> 0 Then .Add("@CarrierID", intCarrierID)
            .Add("@EventID", intEventID)
            .Add("@EventSourceID", intEventSourceID)

        End With
        '** Execute the stored procdeure
        Return SqlData.GetData(App_RALDERIA, "spVehicleDataAuthorityFetchFields", _
        objParams, ResultSetType, CommandType.StoredProcedure, "DataAuthorityFields,DistinctFields")

    End Function
    ''' <summary>
    ''' Answers whether a field may be written for a given event, source, location and carrier, and
    ''' defaults to writable whenever no rule says otherwise. Trace: no matching row gives True, a
    ''' row whose fdWritable is NULL gives True, and a row with fdWritable = 0 gives False. Only the
    ''' first row returned is examined.
    ''' </summary>
    Public Shared Function IsWritable(ByVal strFieldName As String, _
                                      ByVal intEventID As Integer, _
                                      ByVal intEventSourceID As Integer, _
                                      ByVal intLocationID As Integer, _
                                      ByVal intCarrierID As Integer) As Boolean

        Dim objParams As New Hashtable
        With objParams
            .Add("@FieldName", strFieldName)
            .Add("@LocationID", intLocationID)
            If intCarrierID <> 0 Then .Add("@CarrierID", intCarrierID)
            .Add("@EventID", intEventID)
            .Add("@EventSourceID", intEventSourceID)

        End With

        ' The Using block disposes the reader on every return path, including the early Return
        ' statements inside it.
        Using drWritable As SqlDataReader = CType(SqlData.GetData(App_RALDERIA, "spVehicleDataAuthorityFetchWritable", _
            objParams, ResultSetType.SqlDataReader, CommandType.StoredProcedure), SqlDataReader)
            ' Read moves to the first row before fdWritable is read, and HasRows then tells
            ' whether the procedure returned anything at all.
            drWritable.Read()
            If drWritable.HasRows Then
                If IsDBNull(drWritable("fdWritable")) Then
                    Return True
                End If
                Return CBool(drWritable("fdWritable"))
            Else
                Return True
            End If
        End Using

    End Function


#End Region

#Region " DELETE "
    Public Shared Function Delete(ByVal intVehicleDataAuthorityID As Integer) As Integer

        '** Create the parameter list.
        Dim objParams As New Hashtable

        With objParams
            .Add("@VehicleDataAuthorityID", intVehicleDataAuthorityID)

        End With

        '** Execute the stored procedure.
        Return CInt(SqlData.RunSql(App_RALDERIA, "spVehicleDataAuthorityDelete", objParams, _
        CommandType.StoredProcedure)("@RETURN_VALUE"))

    End Function

#End Region

#End Region

End Class
