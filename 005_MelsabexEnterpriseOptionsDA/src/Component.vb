' Reads and maintains component rows in the EnterpriseOptions data source; each row ties an
' assembly and full class name to an application usage and an optional token. Every method is
' Shared except GetByApplicationID. Every method that calls SqlData builds a Hashtable of
' "@"-named parameters and makes one stored-procedure call inside a Using CnScope block; the block
' ends as soon as that call returns. FetchNextAvailableID is the one exception to the Hashtable
' step and passes no table. The lookups by application code or ID turn a -1 customer and an empty
' token into DBNull.Value, while FetchBySearchParams sends -1 and empty strings as they are. The
' two wrapper methods differ only in which overload of GetByApplicationCustomerEtc they reach.
Imports Melsabex.Data
Imports System.Data.SqlClient
Imports Melsabex.Transactions

Public Class Component
    Inherits MarshalByRefObject


#Region " GetByApplicationCustomerEtc "

    ''' <summary>
    ''' Looks up components by application code. A customer of -1 and a token of "" become
    ''' DBNull.Value: for example, intCustomerID 42 with strToken "" sends 42 and DBNull. VB's =
    ''' treats a Nothing string as equal to "", so a Nothing token also becomes DBNull.
    ''' </summary>
    Public Shared Function GetByApplicationCustomerEtc(ByVal strApplicationCode As String, _
                    ByVal intUsageID As Integer, _
                    Optional ByVal intCustomerID As Integer = -1, _
                    Optional ByVal blnTransactional As Boolean = False, _
                    Optional ByVal strToken As String = "", _
                    Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object


        Dim hst As New Hashtable()

        hst.Add("@ApplicationCode", strApplicationCode)
        hst.Add("@UsageID", intUsageID)
        ' IIf returns Object, so the table holds either the boxed ID or DBNull.Value. Because -1
        ' is the marker for "no customer", a customer whose ID really is -1 cannot be requested
        ' through this parameter.
        hst.Add("@CustomerID", IIf(intCustomerID = -1, DBNull.Value, intCustomerID))
        ' The flag is only passed on as a Boolean parameter. Nothing in this method starts or
        ' commits a transaction.
        hst.Add("@Transactional", blnTransactional)
        hst.Add("@Token", IIf(strToken = "", DBNull.Value, strToken))

        Using New CnScope()

            GetByApplicationCustomerEtc = SqlData.GetData(Constants.SQL_APP_EO, _
                                    "spComponentSelectByApplicationCodeCustomerIdEtc", _
                                    hst, ResultSetType, _
                                    CommandType.StoredProcedure, _
                                    "")

        End Using

    End Function

#End Region

#Region " GetByApplicationCodeCustomerEtc "

    ''' <summary>
    ''' Forwards every argument unchanged. strApplicationCode is a String, so overload resolution
    ''' picks the code-based GetByApplicationCustomerEtc above.
    ''' </summary>
    Public Shared Function GetByApplicationCodeCustomerEtc(ByVal strApplicationCode As String, _
                    ByVal intUsageID As Integer, _
                    Optional ByVal intCustomerID As Integer = -1, _
                    Optional ByVal blnTransactional As Boolean = False, _
                    Optional ByVal strToken As String = "", _
                    Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object


        GetByApplicationCodeCustomerEtc = GetByApplicationCustomerEtc(strApplicationCode, _
                                                                intUsageID, _
                                                                intCustomerID, _
                                                                blnTransactional, _
                                                                strToken, _
                                                                ResultSetType)

    End Function

#End Region

#Region " GetByApplicationIDCustomerEtc "

    ''' <summary>
    ''' Forwards every argument unchanged. intApplicationID is an Integer, so overload resolution
    ''' picks the ID-based GetByApplicationCustomerEtc below, which opens its scope with
    ''' RequiresNew.
    ''' </summary>
    Public Shared Function GetByApplicationIDCustomerEtc(ByVal intApplicationID As Integer, _
                            ByVal intUsageID As Integer, _
                            Optional ByVal intCustomerID As Integer = -1, _
                            Optional ByVal blnTransactional As Boolean = False, _
                            Optional ByVal strToken As String = "", _
                            Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object


        GetByApplicationIDCustomerEtc = GetByApplicationCustomerEtc(intApplicationID, _
                                                                intUsageID, _
                                                                intCustomerID, _
                                                                blnTransactional, _
                                                                strToken, _
                                                                ResultSetType)

    End Function

#End Region

#Region " GetByApplicationCustomerEtc "

    Public Shared Function GetByApplicationCustomerEtc(ByVal intApplicationID As Integer, _
                    ByVal intUsageID As Integer, _
                    Optional ByVal intCustomerID As Integer = -1, _
                    Optional ByVal blnTransactional As Boolean = False, _
                    Optional ByVal strToken As String = "", _
                    Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object


        Dim hst As New Hashtable()

        hst.Add("@ApplicationID", intApplicationID)
        hst.Add("@UsageID", intUsageID)
        hst.Add("@CustomerID", IIf(intCustomerID = -1, DBNull.Value, intCustomerID))
        hst.Add("@Transactional", blnTransactional)
        hst.Add("@Token", IIf(strToken = "", DBNull.Value, strToken))

        ' Only this method passes ConnectionScopeOption.RequiresNew to CnScope. Every other scope
        ' in this class uses the parameterless constructor.
        Using New CnScope(ConnectionScopeOption.RequiresNew)

            GetByApplicationCustomerEtc = SqlData.GetData(Constants.SQL_APP_EO, _
                                    "spComponentSelectByApplicationIdCustomerIdEtc", _
                                    hst, ResultSetType, _
                                    CommandType.StoredProcedure, _
                                    "")

        End Using

    End Function

#End Region

    ''' <summary>
    ''' Instance method, unlike the rest of the class. It sends the ID as a string to
    ''' spComponentSelectByApplicationID on "EnterpriseOptions", which is the same value as
    ''' Constants.SQL_APP_EO.
    ''' </summary>
    Public Function GetByApplicationID(ByVal strApplicationID As String, _
                        Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim hst As New Hashtable()
        Dim objData As SqlData = New SqlData

        Try

            hst.Add("@ApplicationID", strApplicationID)

            Using New CnScope()
                'Do database i/o here.
                GetByApplicationID = SqlData.GetData("EnterpriseOptions", _
                                    "spComponentSelectByApplicationID", _
                                    hst, ResultSetType, _
                                    CommandType.StoredProcedure, _
                                    "")

                'End and cleanup tx here.

            End Using

        Finally

            ' Empties the parameter table in every case, including when GetData throws.
            hst.Clear()

        End Try

    End Function

#Region " GetByApplicationCustomerTokensEtc "

    Public Shared Function GetByApplicationCustomerTokensEtc(ByVal strApplicationCode As String, _
                            ByVal intUsageID As Integer, _
                            ByVal strTokens As String, _
                            Optional ByVal intCustomerID As Integer = -1, _
                            Optional ByVal blnTransactional As Boolean = False, _
                            Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim hst As New Hashtable()

        hst.Add("@ApplicationCode", strApplicationCode)
        hst.Add("@UsageID", intUsageID)
        hst.Add("@Tokens", strTokens)
        hst.Add("@CustomerID", IIf(intCustomerID = -1, DBNull.Value, intCustomerID))
        hst.Add("@Transactional", blnTransactional)

        Using New CnScope()
            'Do database i/o here.
            GetByApplicationCustomerTokensEtc = SqlData.GetData(Constants.SQL_APP_EO, _
                                    "spComponentSelectByApplicationCodeTokensCustomerIdEtc", _
                                    hst, ResultSetType, _
                                    CommandType.StoredProcedure, _
                                    "")

            'End and cleanup tx here.

        End Using

    End Function

#End Region

#Region " GetByApplicationCodesCustomerEtc "

    Public Shared Function GetByApplicationCodesCustomerEtc(ByVal strApplicationCodes As String, _
                    ByVal intUsageID As Integer, _
                    Optional ByVal intCustomerID As Integer = -1, _
                    Optional ByVal blnTransactional As Boolean = False, _
                    Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object

        Dim hst As New Hashtable()

        hst.Add("@ApplicationCodes", strApplicationCodes)
        hst.Add("@UsageID", intUsageID)
        hst.Add("@CustomerID", IIf(intCustomerID = -1, DBNull.Value, intCustomerID))
        hst.Add("@Transactional", blnTransactional)

        Using New CnScope()
            'Do database i/o here.
            GetByApplicationCodesCustomerEtc = SqlData.GetData(Constants.SQL_APP_EO, _
                                    "spComponentSelectByApplicationCodesCustomerIdEtc", _
                                    hst, ResultSetType, _
                                    CommandType.StoredProcedure, _
                                    "")

            'End and cleanup tx here.

        End Using

    End Function

#End Region

#Region " Fetch "

    ''' <summary>
    ''' Reads one component by ID in the result shape the caller asks for, a data reader by default.
    ''' </summary>
    Public Shared Function Fetch(ByVal intComponentID As Integer, _
                                    Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim hst As New Hashtable()

        hst.Add("@ComponentID", intComponentID)

        Using New CnScope()
            'Do database i/o here.
            Fetch = SqlData.GetData(Constants.SQL_APP_EO, _
                                    "spComponentFetch", _
                                    hst, ResultSetType, _
                                    CommandType.StoredProcedure, _
                                    "")

            'End and cleanup tx here.

        End Using
    End Function

#End Region

#Region " FetchDistinctByAssembly "

    Public Shared Function FetchDistinctByAssembly(ByVal intAssemblyID As Integer, _
                            Optional ByVal enmResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim hst As New Hashtable()

        hst.Add("@AssemblyID", intAssemblyID)

        Using New CnScope()
            'Do database i/o here.
            FetchDistinctByAssembly = SqlData.GetData(Constants.SQL_APP_EO, _
                                                    "spComponentFetchDistinctByAssembly", _
                                                    hst, enmResultSetType, _
                                                    CommandType.StoredProcedure, _
                                                    "")

            'End and cleanup tx here.

        End Using
    End Function

#End Region

#Region " FetchByAssemblyAndClassName "

    ''' <summary>
    ''' Finds components by assembly and full class name, the same pair that
    ''' DeleteByAssemblyAndClassName takes.
    ''' </summary>
    Public Shared Function FetchByAssemblyAndClassName(ByVal intAssemblyID As Integer, _
                            ByVal strFullClassName As String, _
                            Optional ByVal enmResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim hst As New Hashtable()

        hst.Add("@AssemblyID", intAssemblyID)
        hst.Add("@FullClassName", strFullClassName)

        Using New CnScope()
            'Do database i/o here.
            FetchByAssemblyAndClassName = SqlData.GetData(Constants.SQL_APP_EO, _
                                                    "spComponentFetchByAssemblyAndClassName", _
                                                    hst, enmResultSetType, _
                                                    CommandType.StoredProcedure, _
                                                    "")

            'End and cleanup tx here.

        End Using
    End Function

#End Region

#Region " FetchBySearchParams "

    ''' <summary>
    ''' Every filter is optional. Unlike the GetBy lookups, unset values are sent as sentinels
    ''' rather than DBNull: -1 for the two IDs and "" for the two strings. For example,
    ''' FetchBySearchParams(intUsageID:=3) sends "", -1, 3 and "".
    ''' </summary>
    Public Shared Function FetchBySearchParams(Optional ByVal strFullClassName As String = Nothing, _
                            Optional ByVal intApplicationID As Integer = -1, _
                            Optional ByVal intUsageID As Integer = -1, _
                            Optional ByVal strToken As String = Nothing, _
                            Optional ByVal enmResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim hst As New Hashtable()

        ' Nothing is replaced by "" here, so the table never holds Nothing for the class-name and
        ' token parameters.
        If strFullClassName Is Nothing Then strFullClassName = ""
        If strToken Is Nothing Then strToken = ""

        hst.Add("@FullClassName", strFullClassName)
        hst.Add("@ApplicationID", intApplicationID)
        hst.Add("@UsageID", intUsageID)
        hst.Add("@Token", strToken)

        Using New CnScope()
            'Do database i/o here.
            FetchBySearchParams = SqlData.GetData(Constants.SQL_APP_EO, _
                                                    "spComponentFetchBySearchParams", _
                                                    hst, enmResultSetType, _
                                                    CommandType.StoredProcedure, _
                                                    "")

            'End and cleanup tx here.

        End Using
    End Function

#End Region

#Region " FetchNextAvailableID "

    Public Shared Function FetchNextAvailableID() As Integer
        Dim hst As Hashtable
        Dim res As Hashtable

        Using New CnScope()

            res = SqlData.RunSql(Constants.SQL_APP_EO, _
                                        "spComponentFetchNextAvailableID", _
                                        hst, _
                                        CommandType.StoredProcedure)
        End Using

        Return CInt(res.Item("@RETURN_VALUE"))

    End Function

#End Region

#Region " InsertUpdate "

    ''' <summary>
    ''' Writes one component under the ComponentID the caller passes. Only a Nothing token becomes
    ''' DBNull.Value; "" is sent as an empty string, whereas the lookups treat "" as absent.
    ''' </summary>
    Public Shared Sub InsertUpdate(ByVal intComponentID As Integer, _
                                    ByVal intAssemblyID As Integer, _
                                    ByVal strFullClassName As String, _
                                    ByVal intApplicationUsageID As Integer, _
                                    ByVal strToken As String)
        Dim hst As New Hashtable

        hst.Add("@ComponentID", intComponentID)
        hst.Add("@AssemblyID", intAssemblyID)
        hst.Add("@FullClassName", strFullClassName)
        hst.Add("@ApplicationUsageID", intApplicationUsageID)
        hst.Add("@Token", IIf(strToken Is Nothing, DBNull.Value, strToken))

        Using New CnScope()

            SqlData.RunSql(Constants.SQL_APP_EO, _
                            "spComponentInsertUpdate", _
                            hst, _
                            CommandType.StoredProcedure)
        End Using

    End Sub

#End Region

#Region " Delete "

    ''' <summary>
    ''' Removes by component ID alone. DeleteByAssemblyAndClassName removes by the assembly and
    ''' class-name pair instead.
    ''' </summary>
    Public Shared Sub Delete(ByVal intComponentID As Integer)
        Dim hst As New Hashtable

        hst.Add("@ComponentID", intComponentID)

        Using New CnScope()

            SqlData.RunSql(Constants.SQL_APP_EO, _
                            "spComponentDelete", _
                            hst, _
                            CommandType.StoredProcedure)
        End Using

    End Sub

#End Region

#Region " DeleteByAssemblyAndClassName "

    ''' <summary>
    ''' Takes the same two parameters as FetchByAssemblyAndClassName, so a caller can check what
    ''' matches before deleting.
    ''' </summary>
    Public Shared Sub DeleteByAssemblyAndClassName(ByVal intAssemblyID As Integer, _
                    ByVal strFullClassName As String)
        Dim hst As New Hashtable

        hst.Add("@AssemblyID", intAssemblyID)
        hst.Add("@FullClassName", strFullClassName)

        Using New CnScope()

            SqlData.RunSql(Constants.SQL_APP_EO, _
                            "spComponentDeleteByAssemblyAndClassName", _
                            hst, _
                            CommandType.StoredProcedure)
        End Using

    End Sub

#End Region

End Class
