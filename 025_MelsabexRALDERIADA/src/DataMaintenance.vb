Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Melsabex.Data

''' <summary>
''' Shared wrappers around the screen-definition procedures. Each method builds a hashtable of
''' procedure parameters and hands it to SqlData under the RALDERIA application name.
''' </summary>
Public Class DataMaintenance

#Region "Declarations"

    ''' <summary>
    ''' Driveaway declares its own copy of this constant, so changing one does not change the other.
    ''' </summary>
    Public Const APP_RALDERIA As String = "RALDERIA"

#End Region

    ''' <summary>
    ''' Sends the user ID along with the screen ID. The result type decides what kind of object is
    ''' returned, so callers must cast to match it.
    ''' </summary>
    Public Shared Function FetchDataMaintenance( _
    ByVal intUserID As Integer, _
    ByVal intDataMaintenanceID As Integer, _
    ByVal ResultSetType As ResultSetType) As Object

        ' The keys carry the leading @ and must match the procedure's parameter names exactly,
        ' because the hashtable key is the only thing that ties each value to its parameter.
        Dim hshParameters As New Hashtable()
        With hshParameters
            .Add("@UserID", intUserID)
            .Add("@DataMaintenanceID", intDataMaintenanceID)
        End With
        ' The caller's ResultSetType is passed straight through, so the caller receives whatever
        ' object GetData builds for that type. The trailing empty string is the same in every
        ' GetData call in this class.
        Return SqlData.GetData( _
        APP_RALDERIA, _
        "spDataMaintenanceFetch", _
        hshParameters, _
        ResultSetType, _
        CommandType.StoredProcedure, _
        "")

    End Function

    Public Shared Function DataMaintenanceFetchWithoutPrivilege( _
    ByVal intDataMaintenanceID As Integer, _
    ByVal ResultSetType As ResultSetType) As Object

        ' Only one key is added here, so the With block has the same effect as a single Add call.
        Dim hshParameters As New Hashtable()
        With hshParameters
            .Add("@DataMaintenanceID", intDataMaintenanceID)
        End With
        ' ResultSetType has no default here, so every caller must choose the shape of the result
        ' and cast the returned Object to match it.
        Return SqlData.GetData( _
        APP_RALDERIA, _
        "spDataMaintenanceFetchWithoutPrivilege", _
        hshParameters, _
        ResultSetType, _
        CommandType.StoredProcedure, _
        "")

    End Function

    ''' <summary>
    ''' Returns the field rows of one screen through spDataMaintenanceFieldFetchByDataMaintenanceID.
    ''' FetchDataMaintenanceFieldForPivot and
    ''' DataMaintenanceFieldsFetchByDataMaintenanceIDFieldTypeID send the same ID key to different
    ''' procedures for the same screen.
    ''' </summary>
    Public Shared Function FetchDataMaintenanceFields(ByVal intDataMaintenanceID As Integer, _
                                                ByVal ResultSetType As ResultSetType) As Object

        Dim hshParameters As New Hashtable()
        hshParameters.Add("@DataMaintenanceID", intDataMaintenanceID)
        Return SqlData.GetData(APP_RALDERIA, _
                                "spDataMaintenanceFieldFetchByDataMaintenanceID", _
                                hshParameters, _
                                ResultSetType, _
                                CommandType.StoredProcedure, _
                                "")

    End Function

    ''' <summary>
    ''' Records one edit to a row of a maintained table. The original and new values are passed as
    ''' single strings, unchanged, so their format is set by the caller.
    ''' </summary>
    Public Shared Function DataMaintenanceAuditInsert( _
    ByVal intDataMaintenanceID As Integer, _
    ByVal intUserID As Integer, _
    ByVal intRecordID As Integer, _
    ByVal strOriginalValues As String, _
    ByVal strNewValues As String) As Integer

        ' @UserID and @RecordID are sent as plain integers with no zero-to-null conversion, so a
        ' record ID of 0 reaches the procedure as 0, not as NULL.
        Dim hshParameters As New Hashtable()
        With hshParameters
            .Add("@DataMaintenanceID", intDataMaintenanceID)
            .Add("@UserID", intUserID)
            .Add("@RecordID", intRecordID)
            ' Both value strings are added as given. A Nothing argument is stored in the hashtable
            ' as Nothing, not as DBNull.Value, unlike the IIf-wrapped strings in Insert and
            ' Update.
            .Add("@OriginalValues", strOriginalValues)
            .Add("@NewValues", strNewValues)
        End With
        ' The result is read from the entry that RunSql returns under the key "@RETURN_VALUE" and
        ' converted with CInt. The caller therefore gets whatever integer the audit procedure
        ' returns, and nothing here checks its value.
        Return CInt(SqlData.RunSql( _
        APP_RALDERIA, _
        "spDataMaintenanceAuditInsert", _
        hshParameters, _
        CommandType.StoredProcedure)("@RETURN_VALUE"))

    End Function

    ''' <summary>
    ''' When no result type is given, this method returns a SqlDataReader. That reader holds its
    ''' connection open until the caller closes it.
    ''' </summary>
    Public Shared Function DataMaintenanceFieldTypeFetch( _
    ByVal intDataMaintenanceFieldTypeID As Integer, _
    Optional ByVal ResultSetType As ResultSetType = _
        ResultSetType.SqlDataReader) As Object

        ' Only the field type ID is sent. No screen or user ID narrows the call, so the same ID
        ' returns the same type row for every caller.
        Dim hshParameters As New Hashtable()
        With hshParameters
            .Add("@DataMaintenanceFieldTypeID", intDataMaintenanceFieldTypeID)
        End With
        ' This is the only fetch in this class whose ResultSetType is optional. Callers that do
        ' not want an open reader must pass another type explicitly.
        Return SqlData.GetData( _
        APP_RALDERIA, _
        "spDataMaintenanceFieldTypeFetch", _
        hshParameters, _
        ResultSetType, _
        CommandType.StoredProcedure, _
        "")

    End Function

    ''' <summary>
    ''' Adds one screen definition through spDataMaintenanceInsert and returns the procedure's
    ''' return value as an Integer. The default filter is held as up to three clauses. The first
    ''' clause has field, logic and criteria values; the second and third also carry a join value.
    ''' Each of these strings is sent as DBNull.Value when it is empty, so an unused clause reaches
    ''' the procedure as NULLs.
    ''' </summary>
    Public Shared Function Insert( _
    ByVal strDescription As String, _
    ByVal intDataMaintenanceApplicationID As Integer, _
    ByVal strTableName As String, _
    ByVal strTableIDFieldName As String, _
    ByVal blnAllowEDIReprocessing As Boolean, _
    ByVal intPrivilegeID As Integer, _
    ByVal blnActive As Boolean, _
    ByVal blnConvertEmptyStringToNull As Boolean, _
    ByVal blnLockOutFilter As Boolean, _
    ByVal strDefaultFilterField As String, _
    ByVal strDefaultFilterLogic As String, _
    ByVal strDefaultFilterCriteria As String, _
    ByVal blnAllowInsert As String, _
       ByVal strDefaultFilterJoin2 As String, _
     ByVal strDefaultFilterField2 As String, _
    ByVal strDefaultFilterLogic2 As String, _
   ByVal strDefaultFilterCriteria2 As String, _
      ByVal strDefaultFilterJoin3 As String, _
     ByVal strDefaultFilterField3 As String, _
    ByVal strDefaultFilterLogic3 As String, _
    ByVal strDefaultFilterCriteria3 As String, _
   ByVal blnEDIDeletePrompt As Boolean) As Integer

        Dim hshParameters As New Hashtable()
        ' Hashtable.Add throws ArgumentException on a duplicate key, so every parameter name may
        ' appear only once.
        With hshParameters
            .Add("@Description", strDescription)
            .Add("@DataMaintenanceApplicationID", intDataMaintenanceApplicationID)
            .Add("@TableName", strTableName)
            .Add("@TableIDFieldName", strTableIDFieldName)
            ' Booleans go in unchanged. Unlike the filter strings, they are never turned into
            ' DBNull.Value, so False always reaches the procedure as False.
            .Add("@AllowEDIReprocessing", blnAllowEDIReprocessing)
            .Add("@PrivilegeID", intPrivilegeID)
            .Add("@Active", blnActive)
            .Add("@ConvertEmptyStringToNull", blnConvertEmptyStringToNull)
            .Add("@LockOutFilter", blnLockOutFilter)
            ' IIf evaluates both branches before it chooses one. Keep these arguments free of side
            ' effects and of calls that can throw.
            .Add("@DefaultFilterField", IIf(strDefaultFilterField = "", DBNull.Value, strDefaultFilterField))
            ' In VB a string that is Nothing compares equal to "", so both Nothing and "" become
            ' DBNull.Value. For example, a logic value of "=" is sent as "=", while "" is sent as
            ' NULL.
            .Add("@DefaultFilterLogic", IIf(strDefaultFilterLogic = "", DBNull.Value, strDefaultFilterLogic))
            .Add("@DefaultFilterCriteria", IIf(strDefaultFilterCriteria = "", DBNull.Value, strDefaultFilterCriteria))
            ' This value is added without an emptiness test, so an empty string is sent as an
            ' empty string rather than as DBNull.Value.
            .Add("@AllowInsert", blnAllowInsert)
            ' The hashtable keys must match the procedure's parameter names, not the VB argument
            ' names: strDefaultFilterJoin2 is sent as @DefaultJoin2.
            .Add("@DefaultJoin2", IIf(strDefaultFilterJoin2 = "", DBNull.Value, strDefaultFilterJoin2))
            .Add("@DefaultFilterField2", IIf(strDefaultFilterField2 = "", DBNull.Value, strDefaultFilterField2))
            .Add("@DefaultFilterLogic2", IIf(strDefaultFilterLogic2 = "", DBNull.Value, strDefaultFilterLogic2))
            .Add("@DefaultFilterCriteria2", IIf(strDefaultFilterCriteria2 = "", DBNull.Value, strDefaultFilterCriteria2))
            ' The third clause uses the same mapping as the second. Its join value goes under
            ' @DefaultJoin3, so leaving all four third-clause arguments empty sends four NULLs.
            .Add("@DefaultJoin3", IIf(strDefaultFilterJoin3 = "", DBNull.Value, strDefaultFilterJoin3))
            .Add("@DefaultFilterField3", IIf(strDefaultFilterField3 = "", DBNull.Value, strDefaultFilterField3))
            .Add("@DefaultFilterLogic3", IIf(strDefaultFilterLogic3 = "", DBNull.Value, strDefaultFilterLogic3))
            .Add("@DefaultFilterCriteria3", IIf(strDefaultFilterCriteria3 = "", DBNull.Value, strDefaultFilterCriteria3))
            ' This is the last key. The parameter set is complete before RunSql runs, and nothing
            ' is added after the call.
            .Add("@EDIDeletePrompt", blnEDIDeletePrompt)
        End With

        ' CInt throws if the returned value cannot be converted to Integer. Assigning to the
        ' function name and then returning it gives the same result as a direct Return.
        Insert = CInt(SqlData.RunSql( _
        APP_RALDERIA, _
        "spDataMaintenanceInsert", _
        hshParameters, _
        CommandType.StoredProcedure)("@RETURN_VALUE"))

        Return Insert

    End Function

    Public Shared Function Update( _
    ByVal intDataMaintenanceID As Integer, _
    ByVal strDescription As String, _
    ByVal intDataMaintenanceApplicationID As Integer, _
    ByVal strTableName As String, _
    ByVal strTableIDFieldName As String, _
    ByVal blnAllowEDIReprocessing As Boolean, _
    ByVal intPrivilegeID As Integer, _
    ByVal blnActive As Boolean, _
    ByVal blnConvertEmptyStringToNull As Boolean, _
    ByVal blnLockOutFilter As Boolean, _
    ByVal strDefaultFilterField As String, _
    ByVal strDefaultFilterLogic As String, _
    ByVal strDefaultFilterCriteria As String, _
    ByVal blnAllowInsert As String, _
      ByVal strDefaultFilterJoin2 As String, _
    ByVal strDefaultFilterField2 As String, _
   ByVal strDefaultFilterLogic2 As String, _
  ByVal strDefaultFilterCriteria2 As String, _
     ByVal strDefaultFilterJoin3 As String, _
    ByVal strDefaultFilterField3 As String, _
   ByVal strDefaultFilterLogic3 As String, _
     ByVal strDefaultFilterCriteria3 As String, _
    ByVal blnEDIDeletePrompt As Boolean) As Integer

        Dim hshParameters As New Hashtable()
        With hshParameters
            ' This ID is added without a zero check, so 0 is sent as 0 and the procedure alone
            ' decides what a missing row means.
            .Add("@DataMaintenanceID", intDataMaintenanceID)
            .Add("@Description", strDescription)
            .Add("@DataMaintenanceApplicationID", intDataMaintenanceApplicationID)
            .Add("@TableName", strTableName)
            .Add("@TableIDFieldName", strTableIDFieldName)
            .Add("@AllowEDIReprocessing", blnAllowEDIReprocessing)
            .Add("@PrivilegeID", intPrivilegeID)
            .Add("@Active", blnActive)
            .Add("@ConvertEmptyStringToNull", blnConvertEmptyStringToNull)
            .Add("@LockOutFilter", blnLockOutFilter)
            ' Uses the same emptiness test as Insert. Nothing or "" is sent as DBNull.Value, and
            ' any other string is sent as itself.
            .Add("@DefaultFilterField", IIf(strDefaultFilterField = "", DBNull.Value, strDefaultFilterField))
            .Add("@DefaultFilterLogic", IIf(strDefaultFilterLogic = "", DBNull.Value, strDefaultFilterLogic))
            .Add("@DefaultFilterCriteria", IIf(strDefaultFilterCriteria = "", DBNull.Value, strDefaultFilterCriteria))
            .Add("@AllowInsert", blnAllowInsert)
            ' The join arguments go under @DefaultJoin2 and @DefaultJoin3, the same keys Insert
            ' uses, so both procedures must declare those names.
            .Add("@DefaultJoin2", IIf(strDefaultFilterJoin2 = "", DBNull.Value, strDefaultFilterJoin2))
            .Add("@DefaultFilterField2", IIf(strDefaultFilterField2 = "", DBNull.Value, strDefaultFilterField2))
            .Add("@DefaultFilterLogic2", IIf(strDefaultFilterLogic2 = "", DBNull.Value, strDefaultFilterLogic2))
            .Add("@DefaultFilterCriteria2", IIf(strDefaultFilterCriteria2 = "", DBNull.Value, strDefaultFilterCriteria2))
            .Add("@DefaultJoin3", IIf(strDefaultFilterJoin3 = "", DBNull.Value, strDefaultFilterJoin3))
            .Add("@DefaultFilterField3", IIf(strDefaultFilterField3 = "", DBNull.Value, strDefaultFilterField3))
            .Add("@DefaultFilterLogic3", IIf(strDefaultFilterLogic3 = "", DBNull.Value, strDefaultFilterLogic3))
            .Add("@DefaultFilterCriteria3", IIf(strDefaultFilterCriteria3 = "", DBNull.Value, strDefaultFilterCriteria3))
            .Add("@EDIDeletePrompt", blnEDIDeletePrompt)
        End With

        ' The integer comes from the "@RETURN_VALUE" entry of RunSql's result. The caller gets the
        ' update procedure's own return value, not a row count computed here.
        Update = CInt(SqlData.RunSql( _
        APP_RALDERIA, _
        "spDataMaintenanceUpdate", _
        hshParameters, _
        CommandType.StoredProcedure)("@RETURN_VALUE"))

        Return Update

    End Function

    ''' <summary>
    ''' Narrows the field list to a single field type within one screen. Both IDs are always sent.
    ''' </summary>
    Public Shared Function DataMaintenanceFieldsFetchByDataMaintenanceIDFieldTypeID(ByVal intDataMaintenanceID As Integer, _
                                                                                    ByVal intDataMaintenanceFieldTypeID As Integer, _
                                                ByVal ResultSetType As ResultSetType) As Object

        ' Both keys are added unconditionally, with no zero-to-null conversion, so a field type ID
        ' of 0 is sent as 0 rather than as NULL.
        Dim hshParameters As New Hashtable()
        hshParameters.Add("@DataMaintenanceID", intDataMaintenanceID)
        hshParameters.Add("@DataMaintenanceFieldTypeID", intDataMaintenanceFieldTypeID)
        Return SqlData.GetData(APP_RALDERIA, _
                                "spDataMaintenanceFieldFetchByDataMaintenanceIDFieldTypeID", _
                                hshParameters, _
                                ResultSetType, _
                                CommandType.StoredProcedure, _
                                "")

    End Function

    Public Shared Function DataMaintenanceApplicationFetch( _
    ByVal intDataMaintenanceApplicationID As Integer, _
    ByVal ResultSetType As ResultSetType) As Object

        Dim hshParameters As New Hashtable()
        With hshParameters
            .Add("@DataMaintenanceApplicationID", intDataMaintenanceApplicationID)
        End With
        Return SqlData.GetData( _
        APP_RALDERIA, _
        "spDataMaintenanceApplicationFetch", _
        hshParameters, _
        ResultSetType, _
        CommandType.StoredProcedure, _
        "")

    End Function

    ''' <summary>
    ''' Sends only the screen ID, like FetchDataMaintenanceFields, but to
    ''' spDataMaintenanceFieldFetchForPivot. Each of the two methods returns whatever its own
    ''' procedure selects for the same screen.
    ''' </summary>
    Public Shared Function FetchDataMaintenanceFieldForPivot(ByVal intDataMaintenanceID As Integer, _
                                                ByVal ResultSetType As ResultSetType) As Object

        Dim hshParameters As New Hashtable()
        hshParameters.Add("@DataMaintenanceID", intDataMaintenanceID)
        Return SqlData.GetData(APP_RALDERIA, _
                                "spDataMaintenanceFieldFetchForPivot", _
                                hshParameters, _
                                ResultSetType, _
                                CommandType.StoredProcedure, _
                                "")

    End Function

    Public Shared Function DataMaintenanceFieldInsert( _
    ByVal intDataMaintenanceID As Integer, _
    ByVal strFieldName As String, _
    ByVal intDataMainteanceFieldTypeID As Integer, _
    ByVal strCommonName As String, _
    ByVal intColumnOrderValue As Integer) As Integer

        Dim intReturnValue As Integer
        Dim hshParameters As New Hashtable()
        With hshParameters
            .Add("@DataMaintenanceID", intDataMaintenanceID)
            .Add("@FieldName", strFieldName)
            .Add("@DataMaintenanceFieldTypeID", intDataMainteanceFieldTypeID)
            .Add("@CommonName", strCommonName)
            .Add("@ColumnOrderValue", intColumnOrderValue)
        End With
        ' intReturnValue holds the converted value only so it can be returned on the next line.
        ' Nothing here tests it, so callers decide what the number means.
        intReturnValue = CInt(SqlData.RunSql( _
        APP_RALDERIA, _
        "spDataMaintenanceFieldInsert", _
        hshParameters, _
        CommandType.StoredProcedure)("@RETURN_VALUE"))

        Return intReturnValue

    End Function

    ''' <summary>
    ''' Calls the same procedure as the five-argument overload. That overload adds no lookup keys at
    ''' all, so the procedure must also accept calls that omit them.
    ''' </summary>
    Public Shared Function DataMaintenanceFieldInsert( _
    ByVal intDataMaintenanceID As Integer, _
    ByVal strFieldName As String, _
    ByVal intDataMainteanceFieldTypeID As Integer, _
    ByVal strCommonName As String, _
    ByVal intColumnOrderValue As Integer, _
    ByVal intLookupDataMaintenanceApplicationID As Integer, _
  ByVal strLookupStoredProcedure As String, _
  ByVal strLookupFields As String) As Integer

        Dim intReturnValue As Integer
        Dim hshParameters As New Hashtable()
        With hshParameters
            .Add("@DataMaintenanceID", intDataMaintenanceID)
            .Add("@FieldName", strFieldName)
            .Add("@DataMaintenanceFieldTypeID", intDataMainteanceFieldTypeID)
            .Add("@CommonName", strCommonName)
            .Add("@ColumnOrderValue", intColumnOrderValue)
            ' A lookup application ID of 0 is sent as DBNull.Value, so 0 cannot be stored as a
            ' real ID. Empty lookup strings likewise become NULL.
            .Add("@LookupDataMaintenanceApplicationID", IIf(intLookupDataMaintenanceApplicationID = 0, _
                                                            DBNull.Value, intLookupDataMaintenanceApplicationID))
            ' For example, "" or Nothing for the procedure name sends NULL, while a non-empty name
            ' is sent exactly as written, without any check here.
            .Add("@LookupStoredProcedure", IIf(strLookupStoredProcedure = "", DBNull.Value, strLookupStoredProcedure))
            .Add("@LookupFields", IIf(strLookupFields = "", DBNull.Value, strLookupFields))
        End With
        ' Uses the same procedure and return handling as the five-argument overload; only the
        ' three lookup keys differ.
        intReturnValue = CInt(SqlData.RunSql( _
        APP_RALDERIA, _
        "spDataMaintenanceFieldInsert", _
        hshParameters, _
        CommandType.StoredProcedure)("@RETURN_VALUE"))
        Return intReturnValue

    End Function

    ''' <summary>
    ''' Same shape as the lookup overload, but it targets the required-filter columns through a
    ''' separate procedure. A zero ID and empty strings again become DBNull.Value.
    ''' </summary>
    Public Shared Function DataMaintenanceFieldInsertRequiredFilter( _
    ByVal intDataMaintenanceID As Integer, _
    ByVal strFieldName As String, _
    ByVal intDataMainteanceFieldTypeID As Integer, _
    ByVal strCommonName As String, _
    ByVal intColumnOrderValue As Integer, _
    ByVal intRequiredFilterLookupDataMaintenanceApplicationID As Integer, _
    ByVal strRequiredFilterLookupStoredProcedure As String, _
    ByVal strRequiredFilterLookupFields As String) As Integer

        Dim intReturnValue As Integer
        Dim hshParameters As New Hashtable()
        With hshParameters
            .Add("@DataMaintenanceID", intDataMaintenanceID)
            .Add("@FieldName", strFieldName)
            .Add("@DataMaintenanceFieldTypeID", intDataMainteanceFieldTypeID)
            .Add("@CommonName", strCommonName)
            .Add("@ColumnOrderValue", intColumnOrderValue)
            ' These required-filter keys take the place of the lookup keys rather than adding to
            ' them. A single call therefore sets either the lookup values, through
            ' DataMaintenanceFieldInsert, or the required-filter values, never both.
            .Add("@RequiredFilterLookupDataMaintenanceApplicationID", IIf(intRequiredFilterLookupDataMaintenanceApplicationID = 0, _
                                                                          DBNull.Value, intRequiredFilterLookupDataMaintenanceApplicationID))
            .Add("@RequiredFilterLookupStoredProcedure", IIf(strRequiredFilterLookupStoredProcedure = "", _
                                                              DBNull.Value, strRequiredFilterLookupStoredProcedure))
            .Add("@RequiredFilterLookupFields", IIf(strRequiredFilterLookupFields = "", DBNull.Value, strRequiredFilterLookupFields))
        End With
        ' Calls spDataMaintenanceFieldInsertRequiredFilter instead of
        ' spDataMaintenanceFieldInsert, and reads the return from "@RETURN_VALUE" as the other
        ' inserts do.
        intReturnValue = CInt(SqlData.RunSql( _
        APP_RALDERIA, _
        "spDataMaintenanceFieldInsertRequiredFilter", _
        hshParameters, _
        CommandType.StoredProcedure)("@RETURN_VALUE"))
        Return intReturnValue

    End Function

    ''' <summary>
    ''' Only the screen ID is sent. No field name or type narrows the call, so it acts on the screen
    ''' as a whole.
    ''' </summary>
    Public Shared Function DataMaintenanceFieldDelete( _
    ByVal intDataMaintenanceID As Integer) As Integer

        Dim intReturnValue As Integer
        Dim hshParameters As New Hashtable()
        hshParameters.Add("@DataMaintenanceID", intDataMaintenanceID)
        ' However many rows the procedure affects, the caller sees only its integer return value
        ' after CInt.
        intReturnValue = CInt(SqlData.RunSql( _
        APP_RALDERIA, _
        "spDataMaintenanceFieldDelete", _
        hshParameters, _
        CommandType.StoredProcedure)("@RETURN_VALUE"))

        Return intReturnValue

    End Function

    ''' <summary>
    ''' The four values are sent exactly as given, with no DBNull conversion. An empty string
    ''' reaches the procedure as an empty string, unlike in the insert methods.
    ''' </summary>
    Public Shared Function DataMaintenanceFieldFetchByPK(ByVal intDataMaintenanceID As Integer, _
                                                        ByVal strFieldName As String, _
                                                        ByVal intDataMainteanceFieldTypeID As Integer, _
                                                        ByVal strCommonName As String, _
                                            ByVal ResultSetType As ResultSetType) As Object

        ' Identifies a field by four values together: screen ID, field name, field type ID and
        ' common name. A difference in any one of them, such as a changed common name, is sent as
        ' a different key.
        Dim hshParameters As New Hashtable()
        With hshParameters
            .Add("@DataMaintenanceID", intDataMaintenanceID)
            ' A Nothing string is stored in the hashtable as Nothing rather than DBNull.Value,
            ' since no IIf test wraps these values.
            .Add("@FieldName", strFieldName)
            .Add("@DataMaintenanceFieldTypeID", intDataMainteanceFieldTypeID)
            .Add("@CommonName", strCommonName)
        End With
        Return SqlData.GetData(APP_RALDERIA, _
                                "spDataMaintenanceFieldFetchByPK", _
                                hshParameters, _
                                ResultSetType, _
                                CommandType.StoredProcedure, _
                                "")

    End Function

    Public Shared Function DataMaintenanceLookupFetch(ByVal strApplication As String, _
                                                     ByVal strStoredProcedure As String, _
                                                    ByVal intUserID As Integer, _
                                        ByVal ResultSetType As ResultSetType) As Object

        Dim hshParameters As New Hashtable()
        With hshParameters
            ' Only @UserID is placed in the hashtable, so a named procedure that needs further
            ' parameters cannot be given them through this method.
            .Add("@UserID", intUserID)
        End With
        ' strApplication is passed where every other method passes APP_RALDERIA, so this call can
        ' go to a different application than the rest of the class.
        Return SqlData.GetData(strApplication, _
                                strStoredProcedure, _
                                hshParameters, _
                                ResultSetType, _
                                CommandType.StoredProcedure, _
                                "")

    End Function

End Class
