Imports Melsabex.Data

''' <summary>
''' Carriers: duplicate check, insert and update.
''' </summary>
Public Class Carrier

    ''' <summary>
    ''' Connection name passed first to every SqlData call in this class.
    ''' </summary>
    Private Const APP_RALDERIA As String = "RALDERIA"

    ''' <summary>
    ''' strAction is "INSERT" or "UPDATE". Returns the carriers that already hold the name or SCAC.
    ''' </summary>
    Public Shared Function CarrierDuplicateValidation(ByVal strCarrierName As String, ByVal strSCAC As String, ByVal strAction As String) As DataSet

        ' The three values go to the procedure unchanged, keyed by parameter name. A Nothing name
        ' or SCAC is passed on as Nothing.
        Dim params As New Hashtable
        With params
            .Add("@CarrierName", strCarrierName)
            .Add("@SCAC", strSCAC)
            .Add("@Action", strAction)
        End With

        ' The DataSet goes back to the caller as returned; this class does not inspect it.
        Return SqlData.GetDataSet(APP_RALDERIA, "spCarrierDuplicateValidation", params, CommandType.StoredProcedure)

    End Function

    ''' <summary>
    ''' Returns the new carrier ID.
    ''' </summary>
    Public Shared Function Insert(ByVal strCarrierName As String, ByVal strSCAC As String, ByVal blnActive As Boolean, ByVal strDescription As String, _
                                  ByVal strAddress As String, ByVal strCity As String, ByVal strState As String, ByVal strZip As String, _
                                  ByVal strCountry As String, ByVal strPhone As String, ByVal strContact As String, ByVal strFax As String, _
                                  ByVal intCountryID As Integer) As Integer

        ' Insert and Update both build their parameters through CarrierParams, so both procedures
        ' receive the same thirteen parameter names.
        Dim params As Hashtable = CarrierParams(strCarrierName, strSCAC, blnActive, strDescription, strAddress, strCity, strState, strZip, strCountry, strPhone, strContact, strFax, intCountryID)

        ' RunSql's result is looked up by parameter name. The new ID arrives as the procedure's
        ' return value, not as an output parameter like CreateSession's @SessionID, and it is
        ' converted to Integer on return.
        Return SqlData.RunSql(APP_RALDERIA, "spCarrierInsert", params, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

    ''' <summary>
    ''' Returns the procedure's return value; callers treat 1 as success.
    ''' </summary>
    Public Shared Function Update(ByVal intCarrierID As Integer, ByVal strCarrierName As String, ByVal strSCAC As String, ByVal blnActive As Boolean, ByVal strDescription As String, _
                                  ByVal strAddress As String, ByVal strCity As String, ByVal strState As String, ByVal strZip As String, _
                                  ByVal strCountry As String, ByVal strPhone As String, ByVal strContact As String, ByVal strFax As String, _
                                  ByVal intCountryID As Integer) As Integer

        ' Update gets a fresh table from CarrierParams, so adding to it affects no other call.
        Dim params As Hashtable = CarrierParams(strCarrierName, strSCAC, blnActive, strDescription, strAddress, strCity, strState, strZip, strCountry, strPhone, strContact, strFax, intCountryID)
        ' @CarrierID is added after the shared set, so only the update procedure receives the key.
        ' Hashtable.Add would throw ArgumentException if CarrierParams already held that name.
        params.Add("@CarrierID", intCarrierID)

        ' The same return-value read as Insert. Here it is a status code rather than a new ID.
        Return SqlData.RunSql(APP_RALDERIA, "spCarrierUpdate", params, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

    ''' <summary>
    ''' Every argument is stored as given, with no mapping of Nothing to DBNull. That differs from
    ''' SessionException.LogException.
    ''' </summary>
    Private Shared Function CarrierParams(ByVal strCarrierName As String, ByVal strSCAC As String, ByVal blnActive As Boolean, ByVal strDescription As String, _
                                  ByVal strAddress As String, ByVal strCity As String, ByVal strState As String, ByVal strZip As String, _
                                  ByVal strCountry As String, ByVal strPhone As String, ByVal strContact As String, ByVal strFax As String, _
                                  ByVal intCountryID As Integer) As Hashtable
        ' A new table on every call; callers may add keys without touching another call's set.
        Dim params As New Hashtable
        With params
            .Add("@CarrierName", strCarrierName)
            .Add("@SCAC", strSCAC)
            .Add("@Active", blnActive)
            .Add("@Description", strDescription)
            .Add("@Address", strAddress)
            .Add("@City", strCity)
            .Add("@State", strState)
            .Add("@Zip", strZip)
            .Add("@Country", strCountry)
            .Add("@Phone", strPhone)
            .Add("@Contact", strContact)
            .Add("@Fax", strFax)
            .Add("@CountryID", intCountryID)
        End With
        Return params
    End Function

End Class
