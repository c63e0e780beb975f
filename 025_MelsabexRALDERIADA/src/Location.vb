' Wraps the location stored procedures behind static calls, with no instance state; the only
' shared value is the application name constant passed to each SqlData call. Each method fills a
' Hashtable keyed by stored-procedure parameter name. Reads go through SqlData.GetData, where
' ResultSetType picks the shape of the Object that comes back, or through SqlData.GetDataReader.
' Writes and single-value lookups go through SqlData.RunSql and read their answer from the
' Hashtable it returns. Zero ids and blank strings are usually turned into DBNull or left out, so
' the procedures see nulls.
Imports Melsabex.Data
Imports System.Data.SqlClient
Imports Melsabex.Library

Public Class Location

#Region "Member Variables"
    ''' <summary>
    ''' Passed as the first argument to every SqlData call in this class, so all the procedures here
    ''' are run under the same application name.
    ''' </summary>
    Private Const APP_NAME As String = "RALDERIA"
#End Region

#Region "Fetch"

    Public Shared Function Fetch(ByVal UserID As Integer, Optional ByVal LocationID As Integer = 0, _
     Optional ByVal ShowInactive As Boolean = False, _
     Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim Recs As Object
        Dim ht As New Hashtable
        'Only add LocationID parameter if nonzero.  This way one sp supports fetch with or without locationid parameter.
        If LocationID > 0 Then ht.Add("@LocationID", LocationID)

        ' A Hashtable keeps no insertion order, so these entries are told apart only by their key
        ' names, and the order of the Add calls does not matter.
        ht.Add("@ShowInactive", ShowInactive)
        ht.Add("@UserID", UserID)

        Recs = SqlData.GetData(APP_NAME, _
                               "spLocationSelectByUserPrivilege", _
                               ht, _
                               ResultSetType, _
                               CommandType.StoredProcedure)
        Return Recs
    End Function

    Public Shared Function FetchByLocationID(ByVal intLocationID As Integer, _
    Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim Recs As Object
        Dim ht As New Hashtable
        ht.Add("@LocationID", intLocationID)
        Recs = SqlData.GetData(APP_NAME, _
                          "[dbo].[spLocationSelectByLocationID]", _
                           ht, _
                           ResultSetType, _
                           CommandType.StoredProcedure)
        Return Recs
    End Function

    ''' <summary>
    ''' The whole list goes to the procedure as one string together with its separator, for example
    ''' "3|7|12" with the default "|". Any splitting or validation of the ids happens inside
    ''' spLocationSelectByLocationIDList, not here.
    ''' </summary>
    Public Shared Function FechByLocationIDList(ByVal locationIDList As String, Optional ByVal separator As String = "|", _
   Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim Recs As Object
        Dim ht As New Hashtable
        ht.Add("@LocationIDList", locationIDList)
        ht.Add("@Separator", separator)
        Recs = SqlData.GetData(APP_NAME, _
                          "[dbo].[spLocationSelectByLocationIDList]", _
                           ht, _
                           ResultSetType, _
                           CommandType.StoredProcedure)
        Return Recs
    End Function

    ''' <summary>
    ''' Sends the user and customer ids to spLocationSelectByCustomerIDUserPrivilege.
    ''' FetchActiveLocationsByCustomerIDUserPrivilege builds the same two parameters and differs
    ''' only in the procedure it names.
    ''' </summary>
    Public Shared Function GetLocationByCustomerIDUserPrivilege(ByVal intUserID As Integer, _
    ByVal intCustomerID As Integer, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim Recs As Object
        Dim ht As New Hashtable
        With ht
            .Add("@UserID", intUserID)
            .Add("@CustomerID", intCustomerID)
        End With
        Recs = SqlData.GetData(APP_NAME, _
                          "spLocationSelectByCustomerIDUserPrivilege", _
                           ht, _
                           ResultSetType, _
                           CommandType.StoredProcedure)
        Return Recs
    End Function

    ''' <summary>
    ''' Same parameters as GetLocationByCustomerIDUserPrivilege, but it calls the Active variant of
    ''' the procedure. Any change to the parameter set should be made in both methods.
    ''' </summary>
    Public Shared Function FetchActiveLocationsByCustomerIDUserPrivilege(ByVal intUserID As Integer, _
       ByVal intCustomerID As Integer, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim Recs As Object
        Dim ht As New Hashtable
        With ht
            .Add("@UserID", intUserID)
            .Add("@CustomerID", intCustomerID)
        End With
        Recs = SqlData.GetData(APP_NAME, _
                          "spLocationSelectActiveByCustomerIDUserPrivilege", _
                           ht, _
                           ResultSetType, _
                           CommandType.StoredProcedure)
        Return Recs
    End Function

    ''' <summary>
    ''' Builds its parameters exactly as Fetch does, including leaving out a LocationID of zero or
    ''' less, and differs only in calling spLocationSelect. Keep the two methods' parameter rules in
    ''' step.
    ''' </summary>
    Public Shared Function FetchNameIDOnly(ByVal UserID As Integer, Optional ByVal LocationID As Integer = 0, _
   Optional ByVal ShowInactive As Boolean = False, _
   Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim Recs As Object
        Dim ht As New Hashtable
        'Only add LocationID parameter if nonzero.  This way one sp supports fetch with or without locationid parameter.
        If LocationID > 0 Then ht.Add("@LocationID", LocationID)

        ht.Add("@ShowInactive", ShowInactive)
        ht.Add("@UserID", UserID)

        Recs = SqlData.GetData(APP_NAME, _
                               "spLocationSelect", _
                               ht, _
                               ResultSetType, _
                               CommandType.StoredProcedure)
        Return Recs
    End Function

    ''' <summary>
    ''' Passes Nothing in place of a parameter Hashtable because spLocationFetchAll takes no
    ''' arguments.
    ''' </summary>
    Public Shared Function FetchAll(Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim Recs As Object

        Recs = SqlData.GetData(APP_NAME, _
                              "spLocationFetchAll", _
                              Nothing, _
                              ResultSetType, _
                              CommandType.StoredProcedure)
        Return Recs
    End Function

    Public Shared Function FetchWithoutPrivilege(ByVal intLocationID As Integer, _
    Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim Recs As Object
        Dim ht As New Hashtable
        With ht
            .Add("@LocationID", intLocationID)
        End With
        Recs = SqlData.GetData(APP_NAME, _
                               "spLocationFetchWithoutPrivilege", _
                               ht, _
                               ResultSetType, _
                               CommandType.StoredProcedure)
        Return Recs
    End Function

    ''' <summary>
    ''' strLocationTypeIDs is passed through unchanged as one string. Its format is whatever
    ''' spLocationSelectByLocationTypeIDUserPrivilege expects.
    ''' </summary>
    Public Shared Function FetchByLocationTypeIDUserPrivilege(ByVal intUserID As Integer, ByVal strLocationTypeIDs As String, _
    Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim Recs As Object
        Dim ht As New Hashtable
        With ht
            .Add("@UserID", intUserID)
            .Add("@LocationTypeIDs", strLocationTypeIDs)
        End With
        Recs = SqlData.GetData(APP_NAME, _
                          "spLocationSelectByLocationTypeIDUserPrivilege", _
                           ht, _
                           ResultSetType, _
                           CommandType.StoredProcedure)
        Return Recs
    End Function

    ''' <summary>
    ''' Always asks GetData for a DataSet and takes no ResultSetType. The Object in Recs is
    ''' converted to DataSet on return, which relies on late-bound conversion.
    ''' </summary>
    Public Shared Function FetchActiveNonDealerLocations() As DataSet
        Dim Recs As Object

        Recs = SqlData.GetData(APP_NAME, _
                          "spLocationSelectActiveNonDealers", _
                           Nothing, _
                           ResultSetType.DataSet, _
                           CommandType.StoredProcedure)
        Return Recs
    End Function

    ''' <summary>
    ''' Name search limited by user and customer. An empty LocationName returns Nothing without
    ''' calling the database, and a Nothing LocationName throws NullReferenceException at .Length.
    ''' ShowInactive defaults to True here, whereas Fetch defaults it to False.
    ''' </summary>
    Public Shared Function Search(ByVal LocationName As String, ByVal blnLike As Boolean, _
                                  ByVal UserID As Integer, ByVal CustomerID As Integer, _
                                  Optional ByVal ShowInactive As Boolean = True, _
                                  Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim Recs As Object
        Dim ht As New Hashtable

        If LocationName.Length > 0 Then
            ' @RowCount is fixed at 26 for every call, and callers have no way to change it. The
            ' same value is used by all the name searches below.
            ht.Add("@RowCount", 26)
            ht.Add("@LocationName", LocationName)
            ht.Add("@Like", blnLike)
            ht.Add("@ShowInactive", ShowInactive)
            ht.Add("@UserID", UserID)
            ht.Add("@CustomerID", CustomerID)
        Else
            Return Nothing
        End If

        Recs = SqlData.GetData(APP_NAME, _
                              "spLocationSearch", _
                               ht, _
                               ResultSetType, _
                               CommandType.StoredProcedure)
        Return Recs
    End Function

    ''' <summary>
    ''' Sends the same six parameters as Search, with the same empty-name short cut, and differs
    ''' only in calling spLocationSearchPrivOnly.
    ''' </summary>
    Public Shared Function SearchPrivilegesOnly(ByVal LocationName As String, ByVal blnLike As Boolean, _
                                                ByVal UserID As Integer, ByVal CustomerID As Integer, _
                                                Optional ByVal ShowInactive As Boolean = True, _
                                                Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim Recs As Object
        Dim ht As New Hashtable

        If LocationName.Length > 0 Then
            ht.Add("@RowCount", 26)
            ht.Add("@LocationName", LocationName)
            ht.Add("@Like", blnLike)
            ht.Add("@ShowInactive", ShowInactive)
            ht.Add("@UserID", UserID)
            ht.Add("@CustomerID", CustomerID)
        Else
            Return Nothing
        End If

        Recs = SqlData.GetData(APP_NAME, _
                              "spLocationSearchPrivOnly", _
                               ht, _
                               ResultSetType, _
                               CommandType.StoredProcedure)
        Return Recs
    End Function

    ''' <summary>
    ''' Same parameters and empty-name rule as Search, but it runs spLocationSearchByMelsabexSite.
    ''' </summary>
    Public Shared Function SearchMelsabexSites(ByVal LocationName As String, ByVal blnLike As Boolean, _
                                             ByVal UserID As Integer, ByVal CustomerID As Integer, _
                                             Optional ByVal ShowInactive As Boolean = True, _
                                             Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim Recs As Object
        Dim ht As New Hashtable

        If LocationName.Length > 0 Then
            ht.Add("@RowCount", 26)
            ht.Add("@LocationName", LocationName)
            ht.Add("@Like", blnLike)
            ht.Add("@ShowInactive", ShowInactive)
            ht.Add("@UserID", UserID)
            ht.Add("@CustomerID", CustomerID)
        Else
            Return Nothing
        End If

        Recs = SqlData.GetData(APP_NAME, _
                              "spLocationSearchByMelsabexSite", _
                               ht, _
                               ResultSetType, _
                               CommandType.StoredProcedure)
        Return Recs
    End Function

    Public Shared Function SearchByManufacturer(ByVal LocationName As String, ByVal blnLike As Boolean, _
                                                ByVal UserID As Integer, ByVal ManufacturerID As Integer, _
                                                Optional ByVal ShowInactive As Boolean = True, _
                                                Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim Recs As Object
        Dim ht As New Hashtable

        If LocationName.Length > 0 Then
            ht.Add("@RowCount", 26)
            ht.Add("@LocationName", LocationName)
            ht.Add("@Like", blnLike)
            ht.Add("@ShowInactive", ShowInactive)
            ht.Add("@UserID", UserID)
            ht.Add("@ManufacturerID", ManufacturerID)
        Else
            Return Nothing
        End If

        Recs = SqlData.GetData(APP_NAME, _
                              "spLocationSearchbyManufacturer", _
                               ht, _
                               ResultSetType, _
                               CommandType.StoredProcedure)
        Return Recs
    End Function

    ''' <summary>
    ''' Overload told apart from the string Search by its single Long argument. It calls
    ''' GetDataReader directly, so it has no ResultSetType choice and returns the Object converted
    ''' to SqlDataReader. As with any data reader, the caller has to read it and close it.
    ''' </summary>
    Public Shared Function Search(ByVal lngLocationID As Long) As SqlDataReader
        Dim Recs As Object
        Dim ht As New Hashtable

        With ht
            .Add("@LocationID", lngLocationID)
        End With

        Recs = SqlData.GetDataReader(APP_NAME, _
                               "spLocationGetLocationInfo", _
                                ht, _
                               CommandType.StoredProcedure)
        Return Recs

    End Function

    Public Shared Function SearchUp(ByVal LocationName As String, ByVal UserID As Integer, _
                                           Optional ByVal ShowInactive As Boolean = True, _
                                           Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim Recs As Object
        Dim ht As New Hashtable

        If LocationName.Length > 0 Then
            ht.Add("@Name", LocationName)
            ht.Add("@RowCount", 26)
            ht.Add("@ShowInactive", ShowInactive)
            ht.Add("@UserID", UserID)
        Else
            Return Nothing
        End If

        Recs = SqlData.GetData(APP_NAME, _
                              "spLocationSearchPageUp", _
                               ht, _
                               ResultSetType, _
                               CommandType.StoredProcedure)
        Return Recs
    End Function

    ''' <summary>
    ''' Mirror of SearchUp with the same four parameters and empty-name rule, but it calls
    ''' spLocationSearchPageDown.
    ''' </summary>
    Public Shared Function SearchDown(ByVal LocationName As String, ByVal UserID As Integer, _
                                           Optional ByVal ShowInactive As Boolean = True, _
                                           Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim Recs As Object
        Dim ht As New Hashtable

        If LocationName.Length > 0 Then
            ht.Add("@Name", LocationName)
            ht.Add("@RowCount", 26)
            ht.Add("@ShowInactive", ShowInactive)
            ht.Add("@UserID", UserID)
        Else
            Return Nothing
        End If

        Recs = SqlData.GetData(APP_NAME, _
                              "spLocationSearchPageDown", _
                               ht, _
                               ResultSetType, _
                               CommandType.StoredProcedure)
        Return Recs
    End Function

    Public Shared Function SearchAll(ByVal LocationName As String, ByVal blnLike As Boolean, _
                                    Optional ByVal ShowInactive As Boolean = True, _
                                   Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim Recs As Object
        Dim ht As New Hashtable

        If LocationName.Length > 0 Then
            ht.Add("@RowCount", 26)
            ht.Add("@LocationName", LocationName)
            ht.Add("@Like", blnLike)
            ht.Add("@ShowInactive", ShowInactive)
        Else
            Return Nothing
        End If

        Recs = SqlData.GetData(APP_NAME, _
                              "spLocationSearchAll", _
                               ht, _
                               ResultSetType, _
                               CommandType.StoredProcedure)
        Return Recs
    End Function

    Public Shared Function SearchAccessorization(ByVal LocationName As String, ByVal UserID As Integer, ByVal ManufacturerID As Integer, _
                                                 ByVal blnLike As Boolean, _
       Optional ByVal ShowInactive As Boolean = True, _
      Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim Recs As Object
        Dim ht As New Hashtable

        If LocationName.Length > 0 Then
            ht.Add("@Name", LocationName)
            ht.Add("@RowCount", 26)
            ht.Add("@ShowInactive", ShowInactive)
            ht.Add("@UserID", UserID)
            ht.Add("@ManufacturerID", ManufacturerID)
        Else
            Return Nothing
        End If

        Recs = SqlData.GetData(APP_NAME, _
                              "spLocationSearchAccessorization", _
                               ht, _
                               ResultSetType, _
                               CommandType.StoredProcedure)
        Return Recs
    End Function

#End Region

#Region "Core crud operations"

    ''' <summary>
    ''' Updates the existing location named by strLocationID through spLocationUpdate. Zero ids and
    ''' whitespace-only strings become DBNull; other strings are sent as given, untrimmed.
    ''' Description, LocationName, Phone, Fax and Contact are passed straight through. NewLocation
    ''' repeats this mapping, so both must be changed together.
    ''' </summary>
    Public Shared Sub SaveLocation(ByVal strLocationName As String, ByVal strDescription As String, ByVal lngRegionID As Long, _
    ByVal strCapacity As String, _
    ByVal strRampCode As String, _
    ByVal strSPLC As String, ByVal strMelsabexLocationCode As String, _
    ByVal strMelsabexLocationCodeShortcut As String, ByVal strAddress As String, ByVal strCity As String, _
    ByVal strState As String, ByVal strZipCode As String, ByVal strCountry As String, _
    ByVal lngLocationTypeID As Long, ByVal strLocationID As String, ByVal blnActive As Boolean, ByVal blnSendEDI As Boolean, _
    ByVal blnMelsabexSite As Boolean, ByVal strPhone As String, ByVal strFax As String, ByVal strContact As String, _
    ByVal intPDTDestinationApplicationID As Integer, ByVal blnUsePrebay As Boolean, _
    Optional ByVal intTimeZoneID As Integer = 0, Optional strAddress2 As String = "", _
    Optional intCountryID As Integer = 0, Optional blnExcludeArrivalInspection As Boolean = True, _
    Optional dblLongitude As Double = 0, Optional dblLatitude As Double = 0)

        Dim htList As New Hashtable

        With htList
            .Add("@LocationName", strLocationName)
            .Add("@Description", strDescription)
            ' IIf returns Object and evaluates both branches. For example, lngRegionID 0 sends
            ' DBNull and 7 sends 7.
            .Add("@RegionID", IIf(lngRegionID = 0, DBNull.Value, lngRegionID))
            ' Only whitespace-only text is turned into DBNull: "  " sends DBNull, while " 40 " is
            ' sent with its spaces kept. A Nothing string throws NullReferenceException at .Trim.
            .Add("@Capacity", IIf(strCapacity.Trim.Length = 0, DBNull.Value, strCapacity))
            .Add("@MelsabexRampCode", IIf(strRampCode.Trim.Length = 0, DBNull.Value, strRampCode))
            .Add("@MelsabexSPLC", IIf(strSPLC.Trim.Length = 0, DBNull.Value, strSPLC))
            .Add("@MelsabexLocationCode", IIf(strMelsabexLocationCode.Trim.Length = 0, DBNull.Value, strMelsabexLocationCode))
            .Add("@MelsabexLocationCodeShortcut", IIf(strMelsabexLocationCodeShortcut.Trim.Length = 0, DBNull.Value, strMelsabexLocationCodeShortcut))
            .Add("@Address", IIf(strAddress.Trim.Length = 0, DBNull.Value, strAddress))
            .Add("@City", IIf(strCity.Trim.Length = 0, DBNull.Value, strCity))
            .Add("@State", IIf(strState.Trim.Length = 0, DBNull.Value, strState))
            .Add("@ZipCode", IIf(strZipCode.Trim.Length = 0, DBNull.Value, strZipCode))
            .Add("@Country", IIf(strCountry.Trim.Length = 0, DBNull.Value, strCountry))
            .Add("@LocationTypeID", IIf(lngLocationTypeID = 0, DBNull.Value, lngLocationTypeID))
            .Add("@Active", blnActive)
            .Add("@SendEDI", blnSendEDI)
            .Add("@LocationID", strLocationID)
            .Add("@MelsabexSite", blnMelsabexSite)
            .Add("@Phone", strPhone)
            .Add("@Fax", strFax)
            .Add("@Contact", strContact)
            .Add("@PDTDestinationApplicationID", IIf(intPDTDestinationApplicationID = 0, DBNull.Value, intPDTDestinationApplicationID))
            .Add("@TimeZoneID", IIf(intTimeZoneID = 0, DBNull.Value, intTimeZoneID))
            ' Compared only with "", so an Address2 of spaces is sent as is rather than as DBNull,
            ' unlike the trimmed fields above.
            .Add("@Address2", IIf(strAddress2 = "", DBNull.Value, strAddress2))
            .Add("@UsePrebay", blnUsePrebay)
            ' CountryID, Longitude and Latitude go through the ToDBNull extension instead of the
            ' IIf tests used for the other fields.
            .Add("@CountryID", intCountryID.ToDBNull())
            .Add("@ExcludeArrivalInspection", blnExcludeArrivalInspection)
            .Add("@Longitude", dblLongitude.ToDBNull())
            .Add("@Latitude", dblLatitude.ToDBNull())
        End With

        ' The Hashtable that RunSql returns is ignored, so no result of the update comes back to
        ' the caller.
        SqlData.RunSql(APP_NAME, "spLocationUpdate", htList, CommandType.StoredProcedure)
        Exit Sub
    End Sub

    Public Shared Function NewLocation(ByVal strLocationName As String, ByVal strDescription As String, ByVal lngRegionID As Long, _
    ByVal strCapacity As String, _
    ByVal strRampCode As String, _
    ByVal strSPLC As String, ByVal strMelsabexLocationCode As String, _
    ByVal strMelsabexLocationCodeShortcut As String, ByVal strAddress As String, ByVal strCity As String, _
    ByVal strState As String, ByVal strZipCode As String, ByVal strCountry As String, _
    ByVal lngLocationTypeID As Long, ByVal blnActive As Boolean, ByVal blnSendEDI As Boolean, _
    ByVal blnMelsabexSite As Boolean, ByVal strPhone As String, ByVal strFax As String, ByVal strContact As String, _
    ByVal intPDTDestinationApplicationID As Integer, ByVal blnUsePrebay As Boolean, _
    Optional ByVal intTimeZoneID As Integer = 0, Optional strAddress2 As String = "", _
    Optional intCountryID As Integer = 0, Optional blnExcludeArrivalInspection As Boolean = True, _
    Optional dblLongitude As Double = 0, Optional dblLatitude As Double = 0) As Long

        Dim htList As New Hashtable
        Dim htSp As Hashtable

        With htList
            .Add("@LocationName", strLocationName)
            .Add("@Description", strDescription)
            .Add("@RegionID", IIf(lngRegionID = 0, DBNull.Value, lngRegionID))
            .Add("@Capacity", IIf(strCapacity.Trim.Length = 0, DBNull.Value, strCapacity))
            .Add("@MelsabexRampCode", IIf(strRampCode.Trim.Length = 0, DBNull.Value, strRampCode))
            .Add("@MelsabexSPLC", IIf(strSPLC.Trim.Length = 0, DBNull.Value, strSPLC))
            .Add("@MelsabexLocationCode", IIf(strMelsabexLocationCode.Trim.Length = 0, DBNull.Value, strMelsabexLocationCode))
            .Add("@MelsabexLocationCodeShortcut", IIf(strMelsabexLocationCodeShortcut.Trim.Length = 0, DBNull.Value, strMelsabexLocationCodeShortcut))
            .Add("@Address", IIf(strAddress.Trim.Length = 0, DBNull.Value, strAddress))
            .Add("@City", IIf(strCity.Trim.Length = 0, DBNull.Value, strCity))
            .Add("@State", IIf(strState.Trim.Length = 0, DBNull.Value, strState))
            .Add("@ZipCode", IIf(strZipCode.Trim.Length = 0, DBNull.Value, strZipCode))
            .Add("@Country", IIf(strCountry.Trim.Length = 0, DBNull.Value, strCountry))
            .Add("@LocationTypeID", IIf(lngLocationTypeID = 0, DBNull.Value, lngLocationTypeID))
            .Add("@Active", blnActive)
            .Add("@SendEDI", blnSendEDI)
            .Add("@MelsabexSite", blnMelsabexSite)
            .Add("@Phone", strPhone)
            .Add("@Fax", strFax)
            .Add("@Contact", strContact)
            .Add("@PDTDestinationApplicationID", IIf(intPDTDestinationApplicationID = 0, DBNull.Value, intPDTDestinationApplicationID))
            .Add("@TimeZoneID", IIf(intTimeZoneID = 0, DBNull.Value, intTimeZoneID))
            .Add("@Address2", IIf(strAddress2 = "", DBNull.Value, strAddress2))
            .Add("@UsePrebay", blnUsePrebay)
            .Add("@CountryID", intCountryID.ToDBNull())
            .Add("@ExcludeArrivalInspection", blnExcludeArrivalInspection)
            .Add("@Longitude", dblLongitude.ToDBNull())
            .Add("@Latitude", dblLatitude.ToDBNull())
        End With

        ' RunSql's returned Hashtable is the only way the procedure's return value reaches this
        ' code.
        htSp = SqlData.RunSql(APP_NAME, "spLocationInsert", htList, CommandType.StoredProcedure)

        Return htSp("@RETURN_VALUE")
    End Function

    ''' <summary>
    ''' Deletes through spLocationDelete, passing the Long id, and ignores any returned values.
    ''' </summary>
    Public Shared Sub DeleteLocation(ByVal lngLocationID As Long)
        Dim htList As New Hashtable

        With htList
            .Add("@LocationID", lngLocationID)
        End With

        SqlData.RunSql(APP_NAME, "spLocationDelete", htList, CommandType.StoredProcedure)
        Exit Sub
    End Sub

    Public Shared Sub UpdateAddress(ByVal address As String, ByVal city As String, ByVal state As String, _
                                    ByVal zip As String, ByVal locationID As Integer)
        Dim htList As New Hashtable

        With htList
            .Add("@Address", address)
            .Add("@City", city)
            .Add("@State", state)
            .Add("@Zip", zip)
            .Add("@LocationID", locationID)
        End With

        SqlData.RunSql(APP_NAME, "spLocationUpdateAddress", htList, CommandType.StoredProcedure)
    End Sub

    Public Shared Function LocationIDFetchByName(ByVal strLocationName As String) As Integer
        Dim htList As New Hashtable
        Dim htSp As Hashtable

        With htList
            .Add("@LocationName", strLocationName)
        End With

        htSp = SqlData.RunSql(APP_NAME, "spLocationIDFetchByName", htList, CommandType.StoredProcedure)

        Return htSp("@RETURN_VALUE")
    End Function

#End Region

#Region "Fetches for tagging tools"
    ''' <summary>
    ''' Takes no parameters, so Nothing is passed in place of a Hashtable, and returns whatever
    ''' spLocationFetchAllYard selects.
    ''' </summary>
    Public Shared Function LocationFetchAllYard(Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim Recs As Object

        Recs = SqlData.GetData(APP_NAME, _
                              "spLocationFetchAllYard", _
                              Nothing, _
                              ResultSetType, _
                              CommandType.StoredProcedure)

        Return Recs
    End Function
#End Region

    ''' <summary>
    ''' Returns all locations whose type is not dealer.
    ''' </summary>
    Public Shared Function FetchByLocationTypeNotDealer(Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim Recs As Object

        ' No arguments are sent; all filtering is done by the procedure.
        Recs = SqlData.GetData(APP_NAME, _
                              "spLocationSelectByLocationTypeNotDealer", _
                               Nothing, _
                               ResultSetType, _
                               CommandType.StoredProcedure)

        Return Recs
    End Function

    ''' <summary>
    ''' Defaults to ResultSetType.DataSet, unlike most fetches here, which default to a
    ''' SqlDataReader. strLocationTypeIDs is passed through unchanged as one string.
    ''' </summary>
    Public Shared Function FetchByRegionLocationTypes(ByVal intRegionID As Integer, ByVal strLocationTypeIDs As String, _
     Optional ByVal ResultSetType As ResultSetType = ResultSetType.DataSet) As Object
        Dim Recs As Object
        Dim ht As New Hashtable

        With ht
            .Add("@RegionID", intRegionID)
            .Add("@LocationTypeIDs", strLocationTypeIDs)
        End With

        Recs = SqlData.GetData(APP_NAME, _
                          "spLocationSelectByRegionLocationTypeIDs", _
                           ht, _
                           ResultSetType, _
                           CommandType.StoredProcedure)

        Return Recs
    End Function

    Public Shared Function FetchWithLocationStageByUserID(ByVal UserID As Integer, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim Recs As Object
        Dim ht As New Hashtable
        ht.Add("@UserID", UserID)
        Recs = SqlData.GetData(APP_NAME, _
                                "spLocationFetchWithLocationStageByUserID", _
                                 ht, _
                                 ResultSetType, _
                                 CommandType.StoredProcedure)
        Return Recs
    End Function

    ''' <summary>
    ''' Sends only the user id to spLocationFetchForRemarketing.
    ''' </summary>
    Public Shared Function FetchLocationYardByUserIDForRemarketedVehicle(ByVal intUserID As Integer, _
    Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim Recs As Object
        Dim ht As New Hashtable
        With ht
            .Add("@UserID", intUserID)
        End With
        Recs = SqlData.GetData(APP_NAME, _
                               "spLocationFetchForRemarketing", _
                               ht, _
                               ResultSetType, _
                               CommandType.StoredProcedure)
        Return Recs
    End Function

    Public Shared Function FetchIDMLocationInformationbyRALDERIALocationIDandManufacturerID(ByVal intLocationID As Integer, _
    ByVal intCompanyID As Integer, Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim Recs As Object
        Dim ht As New Hashtable
        With ht
            .Add("@LocationID", intLocationID)
            .Add("@ManufacturerID", intCompanyID)
        End With
        Recs = SqlData.GetData(APP_NAME, _
                               "spLocationGetbyRALDERIALocationIDandManufacturerID", _
                               ht, _
                               ResultSetType, _
                               CommandType.StoredProcedure)
        Return Recs
    End Function

    ''' <summary>
    ''' Runs spTimeZoneSelectByLocationID for the location. The columns returned are whatever that
    ''' procedure selects; nothing is computed in this class.
    ''' </summary>
    Public Shared Function FetchCurrentTime(ByVal intLocationID As Integer, _
   Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim Recs As Object
        Dim ht As New Hashtable
        With ht
            .Add("@LocationID", intLocationID)
        End With
        Recs = SqlData.GetData(APP_NAME, _
                               "spTimeZoneSelectByLocationID", _
                               ht, _
                               ResultSetType, _
                               CommandType.StoredProcedure)
        Return Recs
    End Function

    Public Shared Function LocationIDFetchByCustomerLocationCode(ByVal strCustomerLocationCode As String, ByVal intCustomerID As Integer) As Integer
        Dim htList As New Hashtable
        Dim htSp As Hashtable

        With htList
            .Add("@CustomerID", intCustomerID)
            .Add("@LocationCode", strCustomerLocationCode)
        End With

        htSp = SqlData.RunSql(APP_NAME, "spLocationIDgetbyCustomerIDCustomerLocationCode", htList, CommandType.StoredProcedure)

        Return htSp("@RETURN_VALUE")
    End Function
    Public Shared Function LocationNameFetchByLocationID(ByVal intLocationID As Integer) As String
        Dim htList As New Hashtable
        Dim htSp As Hashtable

        htList.Add("@LocationID", intLocationID)
        htSp = SqlData.RunSql(APP_NAME, "spLocationNameFetchByLocationID", htList, CommandType.StoredProcedure)
        Return htSp("@ReturnValue")
    End Function
    Public Shared Function FetchLocationIDBySPLC(ByVal strSPLC As String) As Integer
        Dim htList As New Hashtable
        Dim htSp As Hashtable

        htList.Add("@SPLC", strSPLC)
        htSp = SqlData.RunSql(APP_NAME, "spLocationIDBySPLC", htList, CommandType.StoredProcedure)
        Return htSp("@RETURN_VALUE")
    End Function
End Class
