' Runs SQL Server commands for an application name, either with no result (RunSql), as a DataSet
' (GetDataSet), or as an open SqlDataReader (GetDataReader); GetData chooses between the last two.
' Each path resolves the connection through ConfigCache and takes its timeout from
' ConfigCache.GetTimeout. For stored procedures, each path builds the command's parameters from
' ParamCache clones and then assigns the caller's Hashtable values by name. RunSql returns the
' output and return values as a Hashtable. DataSet results can be filled into a new DataSet with
' table names taken from a comma-separated list, or merged into a typed DataSet the caller
' supplies.
Imports Melsabex.Transactions
Imports System.Data
Imports System.Data.SqlClient

Public Class SqlData

    ''' <summary>
    ''' The name under which RunSql returns a stored procedure's return value.
    ''' </summary>
    Public Const RETURN_VALUE As String = "@RETURN_VALUE"

    ''' <summary>
    ''' GetData's result-set options: RETURN_DR returns an open SqlDataReader.
    ''' </summary>
    Public Enum ACTION_OPTIONS
        ''' <summary>
        ''' GetData also accepts the literal 1 for a DataSet, which this enum has no member for.
        ''' </summary>
        RETURN_DR = 2
    End Enum

#Region "ExecuteSql..."

    Public Shared Function RunSql( _
    ByVal App As String, _
    ByVal Sql As String, _
    Optional ByVal SqlParameters As Hashtable = Nothing, _
    Optional ByVal SqlType As CommandType = CommandType.StoredProcedure) _
As Hashtable
        ' The managed connection is not closed here, and GetDataSet leaves it open in the same
        ' way.
        Return RunSql(Sql, CType(GetManagedConnection(App).DbConnection, System.Data.SqlClient.SqlConnection), SqlParameters, SqlType)
    End Function

    Public Shared Function RunSql( _
    ByVal Sql As String, _
    ByRef SqlConnection As SqlConnection, _
    Optional ByVal SqlParameters As Hashtable = Nothing, _
    Optional ByVal SqlType As CommandType = CommandType.StoredProcedure) _
As Hashtable

        Dim SqlCommand As SqlCommand

        Try

            SqlCommand = New SqlCommand(Sql, SqlConnection)
            SqlCommand.CommandType = SqlType
            ' Timeout is in seconds and comes from config, 30 when unset or zero.
            SqlCommand.CommandTimeout = CInt(ConfigCache.GetTimeout)
            'If the query is stored procedure based then attach parameters to SqlCommand
            If SqlCommand.CommandType = CommandType.StoredProcedure Then
                ' The SQL text doubles as the procedure name and is part of the ParamCache key.
                Dim cmdParameters As SqlParameter() = ParamCache.GetSpParameters(Sql, SqlConnection)
                AttachParameters(SqlCommand, cmdParameters, SqlParameters)      '*** Will include any output or input/output parameters
            ElseIf SqlCommand.CommandType = CommandType.Text And Not (SqlParameters Is Nothing) Then
            End If
            ' For CommandType.Text, a non-empty SqlParameters table is not attached to the
            ' command.
            SqlCommand.ExecuteNonQuery()
            ' Stored procedures return their non-input parameters, so the return value is readable
            ' as result(RETURN_VALUE). Text commands fall through and return Nothing.
            If SqlCommand.CommandType = CommandType.StoredProcedure Then
                Return OutParameters(SqlCommand)  '(add any output params)
            End If

        Finally

            If Not SqlCommand Is Nothing Then SqlCommand.Dispose()

        End Try
        Return Nothing

    End Function

#End Region

#Region "GetDataSet..."

    ''' <summary>
    ''' Returns a plain SqlConnection that is already open, and the caller must close it.
    ''' </summary>
    Public Shared Function OpenConnection(ByVal App As String) As SqlConnection
        Dim cn As New SqlConnection(ConfigCache.GetConStr(App))
        cn.Open()
        Return cn
    End Function
    Private Shared Function GetManagedConnection(ByVal App As String) As Connection
        ' Every public query path gets its connection here, from the application's cached
        ' connection string.
        Return Connection.Open(Transactions.ConnectionType.SqlConnection, ConfigCache.GetConStr(App))
    End Function

    Public Shared Function GetDataSet( _
    ByVal App As String, _
    ByVal Sql As String, _
    Optional ByVal SqlParameters As Hashtable = Nothing, _
    Optional ByVal SqlType As CommandType = CommandType.StoredProcedure, _
    Optional ByVal TableNames As String = "") _
As DataSet
        ' No typed DataSet and no DataSet name; schema keys are not added.
        Return GetDataSet(App, Sql, SqlParameters, SqlType, TableNames, Nothing, Nothing, False)
    End Function

    Public Shared Function GetDataSet( _
    ByVal App As String, _
    ByVal Sql As String, _
    ByVal SqlParameters As Hashtable, _
    ByVal SqlType As CommandType, _
    ByVal TableNames As String, _
    ByVal blnIncludeMissingSchema As Boolean) _
As DataSet
        Return GetDataSet(App, Sql, SqlParameters, SqlType, TableNames, Nothing, Nothing, blnIncludeMissingSchema)
    End Function

    Public Shared Function GetDataSet( _
    ByVal App As String, _
    ByVal Sql As String, _
    ByVal TypedDataSet As DataSet, _
    Optional ByVal SqlParameters As Hashtable = Nothing, _
    Optional ByVal SqlType As CommandType = CommandType.StoredProcedure, _
    Optional ByVal TableNames As String = "", _
    Optional ByVal DataSetName As String = "") _
As DataSet
        Return GetDataSet(App, Sql, SqlParameters, SqlType, TableNames, TypedDataSet, DataSetName, False)
    End Function

    Private Shared Function GetDataSet( _
    ByVal App As String, _
    ByVal Sql As String, _
    ByVal SqlParameters As Hashtable, _
    ByVal SqlType As CommandType, _
    ByVal TableNames As String, _
    ByVal TypedDataSet As DataSet, _
    ByVal DataSetName As String, _
    ByVal blnIncludeMissingSchema As Boolean) _
As DataSet

        Dim SqlConnection As System.Data.SqlClient.SqlConnection
        Dim SqlCommand As SqlCommand
        Dim SqlDataAdapter As SqlDataAdapter

        Try

            ' This is the shared worker behind the public GetDataSet overloads; TypedDataSet being
            ' Nothing chooses a regular fill over a merge.
            SqlConnection = CType(GetManagedConnection(App).DbConnection, System.Data.SqlClient.SqlConnection)

            SqlCommand = New SqlCommand(Sql, SqlConnection)
            'Set the command type
            SqlCommand.CommandType = SqlType

            SqlCommand.CommandTimeout = CInt(ConfigCache.GetTimeout)

            'If the query is stored procedure based then attach parameters to SqlCommand
            If SqlCommand.CommandType = CommandType.StoredProcedure Then
                Dim cmdParameters As SqlParameter() = ParamCache.GetSpParameters(Sql, SqlConnection)
                AttachParameters(SqlCommand, cmdParameters, SqlParameters)      '*** Will include any output or input/output parameters
            ElseIf SqlCommand.CommandType = CommandType.Text And Not (SqlParameters Is Nothing) Then
            End If

            SqlDataAdapter = New SqlDataAdapter(SqlCommand)
            ' TableNames applies only to regular DataSets. A typed DataSet takes its names from
            ' its own tables.
            If TypedDataSet Is Nothing Then
                Return OpenRegularDataSet(SqlDataAdapter, TableNames, DataSetName, blnIncludeMissingSchema)
            Else
                Return OpenTypedDataSet(SqlDataAdapter, TypedDataSet, blnIncludeMissingSchema)
            End If


        Finally

            ' The adapter and command are disposed here, but the connection stays open.
            If Not SqlDataAdapter Is Nothing Then SqlDataAdapter.Dispose()
            If Not SqlCommand Is Nothing Then SqlCommand.Dispose()
            '  Do not dispose of the connection here

        End Try

    End Function

#End Region

#Region "GetDataReader..."

    Public Shared Function GetDataReader( _
    ByVal App As String, _
    ByVal Sql As String, _
    Optional ByVal SqlParameters As Hashtable = Nothing, _
    Optional ByVal SqlType As CommandType = CommandType.StoredProcedure) _
As SqlDataReader

        Dim ManagedConnection As Connection
        Dim SqlCommand As SqlCommand

        Try

            ManagedConnection = GetManagedConnection(App)
            ' The connection must outlive this method, because the returned reader closes it
            ' through CommandBehavior.CloseConnection. The caller must close the reader to release
            ' it.
            ManagedConnection.RemoveFromPool()

            SqlCommand = New SqlCommand(Sql, CType(ManagedConnection.DbConnection, System.Data.SqlClient.SqlConnection))
            SqlCommand.CommandType = SqlType

            SqlCommand.CommandTimeout = CInt(ConfigCache.GetTimeout)

            'If the query is stored procedure based then attach parameters to SqlCommand
            If SqlCommand.CommandType = CommandType.StoredProcedure Then
                Dim cmdParameters As SqlParameter() = ParamCache.GetSpParameters(Sql, CType(ManagedConnection.DbConnection, System.Data.SqlClient.SqlConnection))
                AttachParameters(SqlCommand, cmdParameters, SqlParameters)      '*** Will include any output or input/output parameters
            ElseIf SqlCommand.CommandType = CommandType.Text And Not (SqlParameters Is Nothing) Then
            End If

            'Get and return DataReader from SqlCommand
            'Passing CloseConnection in ExecuteReader() will automatically cose connection on Reader.Close()
            'Note that this will close the Connection set in SqlCommand.... Cool
            Return SqlCommand.ExecuteReader(CommandBehavior.CloseConnection)

        Catch

            ' On failure there is no reader to close the connection, so it is closed here before
            ' the exception is rethrown.
            If Not ManagedConnection Is Nothing Then ManagedConnection.Close()
            Throw

        Finally

            ' Runs even after a successful return; the reader is still the caller's to close.
            If Not SqlCommand Is Nothing Then SqlCommand.Dispose()

        End Try

    End Function

#End Region

#Region "GetData..."

    Public Shared Function GetData( _
    ByVal App As String, _
    ByVal Sql As String, _
    Optional ByVal SqlParameters As Hashtable = Nothing, _
    Optional ByVal ResultSetType As Integer = ACTION_OPTIONS.RETURN_DR, _
    Optional ByVal SqlType As CommandType = CommandType.StoredProcedure, _
    Optional ByVal TableNames As String = "") _
As Object
        Return GetData(App, Sql, Nothing, SqlParameters, ResultSetType, SqlType, TableNames, "")
    End Function

    Public Shared Function GetData( _
    ByVal App As String, _
    ByVal Sql As String, _
    ByVal TypedDataSet As DataSet, _
    Optional ByVal SqlParameters As Hashtable = Nothing, _
    Optional ByVal ResultSetType As Integer = ACTION_OPTIONS.RETURN_DR, _
    Optional ByVal SqlType As CommandType = CommandType.StoredProcedure, _
    Optional ByVal TableNames As String = "", _
    Optional ByVal DataSetName As String = "") _
As Object

        Select Case ResultSetType
            ' 1 returns a DataSet and 2 (ACTION_OPTIONS.RETURN_DR, the same value as
            ' OpenConnection.Now) returns an open SqlDataReader. The default is the reader.
            Case 1
                Return GetDataSet(App, Sql, TypedDataSet, SqlParameters, SqlType, TableNames, DataSetName)
            Case ACTION_OPTIONS.RETURN_DR
                Return GetDataReader(App, Sql, SqlParameters, SqlType)
            Case Else
                ' Any other value fails before a connection is opened.
                Throw New Exception("ResultSetType not yet supported.")
        End Select

    End Function

#End Region

#Region "Open Typed/Regular DataSet..."

    Private Shared Function OpenRegularDataSet( _
    ByVal sda As SqlDataAdapter, _
    ByVal aryTableNames As String(), _
    ByVal strDataSetName As String, _
    ByVal blnIncludeMissingSchema As Boolean) _
As DataSet

        Dim ds As New DataSet

        If Not Trim(strDataSetName) = String.Empty Then ds.DataSetName = strDataSetName

        ' AddWithKey also loads primary keys and other column schema into the filled tables.
        If blnIncludeMissingSchema Then
            '*** Load and apply PK info into returned dataset.
            sda.MissingSchemaAction = MissingSchemaAction.AddWithKey
        End If

        If aryTableNames Is Nothing Then
            sda.Fill(ds)
        ElseIf aryTableNames.Length = 1 Then
            sda.Fill(ds, Trim(aryTableNames(0)))
        Else
            ' With several names, the fill uses the default names "Table", "Table1" and so on,
            ' which AssignTableNames then replaces in order.
            sda.Fill(ds)
            AssignTableNames(ds, aryTableNames)
        End If

        Return ds

    End Function

    Private Shared Function OpenRegularDataSet( _
    ByVal sda As SqlDataAdapter, _
    ByVal strTableNames As String, _
    ByVal strDataSetName As String, _
    ByVal blnIncludeMissingSchema As Boolean) As DataSet

        Dim aryTableNames As String()

        If Not strTableNames = String.Empty Then
            ' Example: "Orders, Lines" splits into "Orders" and " Lines", and the names are
            ' trimmed when applied. An empty string leaves the array Nothing, so the default names
            ' remain.
            aryTableNames = strTableNames.Split(CChar(","))
        End If
        Return OpenRegularDataSet(sda, aryTableNames, strDataSetName, blnIncludeMissingSchema)

    End Function

    Private Shared Function OpenTypedDataSet( _
    ByVal sda As SqlDataAdapter, _
    ByVal TypedDataSet As DataSet, _
    ByVal blnIncludeMissingSchema As Boolean) _
    As DataSet

        Dim intTableCount As Integer = TypedDataSet.Tables.Count

        ' A typed DataSet with one table is filled directly. Otherwise a temporary DataSet is
        ' filled under the typed tables' names and then merged in by name.
        If intTableCount <> 1 Then  '*** 1 is the most typical, but the following will handle any loop count.

            ' With zero tables this array is empty, so OpenRegularDataSet keeps the default names,
            ' and the merge adds those tables.
            Dim aryTableNamesToUse(intTableCount - 1) As String
            Dim ds As DataSet
            Dim intTableCounter As Integer

            For intTableCounter = 0 To intTableCount - 1
                aryTableNamesToUse(intTableCounter) = TypedDataSet.Tables(intTableCounter).TableName
            Next

            Try
                ds = OpenRegularDataSet(sda, aryTableNamesToUse, Nothing, blnIncludeMissingSchema)
                TypedDataSet.Merge(ds)
            Finally
                ' Only the temporary DataSet is disposed; the typed DataSet the caller passed in
                ' is returned.
                If Not ds Is Nothing Then ds.Dispose()
            End Try

        Else

            sda.Fill(TypedDataSet.Tables(0))

        End If

        Return TypedDataSet

    End Function

#End Region

#Region "Privates..."

    Private Shared Sub AttachParameters(ByRef Command As SqlCommand, ByRef Parameters() As SqlParameter, ByRef ParameterValues As Hashtable)

        For Each p As SqlParameter In Parameters
            ' An InputOutput parameter with no value supplied is turned into Output, so it is not
            ' sent as input but is still read back afterwards.
            If p.Direction = ParameterDirection.InputOutput AndAlso (ParameterValues Is Nothing OrElse Not ParameterValues.Contains(p.ParameterName)) Then p.Direction = ParameterDirection.Output
            Command.Parameters.Add(p)
        Next

        If Not ParameterValues Is Nothing Then
            Dim Enumerator As IDictionaryEnumerator = ParameterValues.GetEnumerator
            While Enumerator.MoveNext
                ' Keys must match the derived names exactly, including "@". Example: {"@Id": 5}
                ' sets @Id. A key the procedure lacks makes the collection's indexer throw.
                Command.Parameters(Enumerator.Key).Value = Enumerator.Value
            End While
        End If

    End Sub

    Private Shared Function OutParameters(ByRef cmd As SqlCommand) As Hashtable

        '*** Retrieve output parameters from a Stored Proc (if any)

        Dim HT As New Hashtable
        Dim Param As SqlParameter
        Dim e As IEnumerator

        Try
            e = cmd.Parameters.GetEnumerator
            While e.MoveNext
                Param = CType(e.Current, SqlParameter)
                ' Output, InputOutput and ReturnValue parameters are all collected. Example: a
                ' procedure returning 0 with output @NewId = 7 gives {"@RETURN_VALUE": 0,
                ' "@NewId": 7}.
                If Param.Direction <> ParameterDirection.Input Then
                    HT.Add(Param.ParameterName, Param.Value)
                End If
            End While

        Finally
            If TypeOf e Is IDisposable Then CType(e, IDisposable).Dispose()

        End Try

        Return HT

    End Function

    Private Shared Sub AssignTableNames(ByVal dst As DataSet, ByVal aryTableNames As String())
        For ctr As Integer = 0 To aryTableNames.Length - 1
            ' Stops once every result table has a name, and ignores any extra names.
            If ctr = dst.Tables.Count Then Return   '*** Just in case # of params was greater than number of result tables.
            dst.Tables(ctr).TableName = Trim(aryTableNames(ctr))
        Next
    End Sub

#End Region

End Class
