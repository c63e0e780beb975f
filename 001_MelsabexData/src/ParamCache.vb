' Caches the parameter lists of stored procedures, keyed by connection string plus procedure name,
' so each list is derived from the server only once. A miss calls
' SqlCommandBuilder.DeriveParameters on the caller's connection and stores the resulting array.
' Every read hands back fresh clones of that array, so callers can change directions and values
' freely. A reader-writer lock guards the shared Hashtable. GetSpInCache and
' GetSpParametersInCache only report what is already cached, and Refresh re-derives a single entry
' on a connection of its own.
Imports System.Data.SqlClient
Imports System.Threading

Public Class ParamCache

    '*******************************************************************************
    '*  MEMBER VARS
    '*******************************************************************************

    Private Shared Cache As New Hashtable
    ''' <summary>
    ''' Readers may run together, while CacheParams, Remove and Clear run alone.
    ''' </summary>
    Private Shared CacheReadWriteLock As New Threading.ReaderWriterLock

    '*******************************************************************************
    '*  PUBLIC METHODS
    '*******************************************************************************

    Public Shared Function GetSpParameters(ByVal sp As String, ByRef cn As SqlConnection) As SqlParameter()

        Dim aryReturn As SqlParameter()
        ' Example: connection string "Server=a;Database=b" and procedure "usp_Get" give the key
        ' "Server=a;Database=b|usp_Get".
        Dim strHashKey As String = cn.ConnectionString & "|" & sp

        aryReturn = GetCachedParams(strHashKey)
        If aryReturn Is Nothing Then
            ' On a miss, the discovered array is stored and then read back through
            ' GetCachedParams, so the caller receives clones and never the stored originals. Two
            ' threads that miss together both query the server.
            CacheParams(strHashKey, DiscoverSpParameters(sp, cn))
            aryReturn = GetCachedParams(strHashKey)
        End If

        Return aryReturn

    End Function

    Public Shared Function GetSpInCache(ByVal ApplicationName As String, ByVal StoredProcedure As String) As String()

        Dim aryRet() As String
        Dim aryKeyParts() As String = {Nothing, Nothing}
        Dim Enumerator As IDictionaryEnumerator

        '*******************************************************************************
        '*  Possible contributer to Duplicate gDAPPER$StoredProcedures column PK...  Be mindful
        '******************************************************************************
        Dim cc As New ConfigCache
        ' Resolves the application to the same connection string that GetSpParameters keys on, so
        ' the keys can be compared as text.
        Dim strConStr As String = ConfigCache.GetConStr(ApplicationName)

        Try
            ' The reader lock is held for the whole enumeration, so writers wait until the list is
            ' complete.
            CacheReadWriteLock.AcquireReaderLock(Timeout.Infinite)
            Enumerator = Cache.GetEnumerator
            While Enumerator.MoveNext
                Dim booItemCameFromDesiredApplication As Boolean = False

                ' aryKeyParts(0) is the connection string and aryKeyParts(1) is the procedure name.
                ' Matching relies on neither part containing "|".
                aryKeyParts = CType(Enumerator.Key, String).Split(CChar("|"))

                If aryKeyParts(0) = strConStr Then
                    ' A blank procedure name matches every procedure cached for this connection
                    ' string.
                    If Trim(StoredProcedure).Length > 0 Then
                        If aryKeyParts(1) = StoredProcedure Then
                            booItemCameFromDesiredApplication = True
                        End If
                    Else
                        booItemCameFromDesiredApplication = True
                    End If
                End If

                If booItemCameFromDesiredApplication Then
                    ' The array grows by one element per match; with no match it stays Nothing,
                    ' and Nothing is returned.
                    If aryRet Is Nothing Then
                        ReDim aryRet(0)
                    Else
                        ReDim Preserve aryRet(UBound(aryRet) + 1)
                    End If
                    aryRet(UBound(aryRet)) = aryKeyParts(1)
                End If

            End While
            Return aryRet

        Finally

            CacheReadWriteLock.ReleaseReaderLock()

        End Try

    End Function

    Public Shared Function GetSpParametersInCache(ByVal ApplicationName As String, ByVal StoredProcedure As String) As String(,)

        Dim cc As New ConfigCache
        Dim HashKey As String = ConfigCache.GetConStr(ApplicationName) & "|" & StoredProcedure
        Dim aryRet(,) As String
        Dim i As Integer
        ' A procedure not yet cached (by GetSpParameters or Refresh) lists nothing.
        Dim aryParams() As SqlParameter = GetCachedParams(HashKey)
        ' DiscoverSpParameters stores an empty array for a procedure that has no parameters. The
        ' loop below then never runs, and Nothing is returned as well.
        If aryParams Is Nothing Then Return Nothing

        For i = 0 To aryParams.GetUpperBound(0)
            If i = 0 Then
                ' Rows 0 to 6 are name, direction, SqlDbType, size, precision, scale and
                ' nullability; column i is the i-th parameter. Example: two parameters give
                ' aryRet(6, 1).
                ReDim aryRet(6, 0)
            Else
                ReDim Preserve aryRet(6, i)
            End If
            aryRet(0, i) = aryParams(i).ParameterName
            aryRet(1, i) = aryParams(i).Direction.ToString
            aryRet(2, i) = aryParams(i).SqlDbType.ToString
            aryRet(3, i) = aryParams(i).Size.ToString
            aryRet(4, i) = aryParams(i).Precision.ToString
            aryRet(5, i) = aryParams(i).Scale.ToString
            aryRet(6, i) = aryParams(i).IsNullable.ToString
        Next

        Return aryRet

    End Function

    Public Shared Sub Refresh(ByVal ApplicationName As String, ByVal StoredProcedure As String)

        Dim cc As New ConfigCache
        Dim strConStr As String = ConfigCache.GetConStr(ApplicationName)
        Dim HashKey As String = strConStr & "|" & StoredProcedure
        Dim cn As SqlConnection

        Try
            ' The entry is removed before the server is queried. If discovery throws, the entry
            ' stays missing, and the next GetSpParameters call derives it again.
            Remove(HashKey)
            ' Opens a connection separate from any caller's, and the Finally below closes and
            ' disposes it.
            cn = New SqlConnection(strConStr)
            cn.Open()
            CacheParams(HashKey, DiscoverSpParameters(StoredProcedure, cn))
        Finally
            If Not cn Is Nothing Then
                cn.Close()
                cn.Dispose()
            End If
        End Try

    End Sub

    Shared Sub Clear()

        Try

            CacheReadWriteLock.AcquireWriterLock(Timeout.Infinite)
            Cache.Clear()

        Finally

            CacheReadWriteLock.ReleaseWriterLock()

        End Try

    End Sub

    '*******************************************************************************
    '*  PRIVATE METHODS
    '*******************************************************************************

    Private Shared Function GetCachedParams(ByVal HashKey As String) As SqlParameter()

        Try

            CacheReadWriteLock.AcquireReaderLock(Timeout.Infinite)
            ' A missing key yields Nothing through CloneParameters, which callers read as a cache
            ' miss.
            Return CloneParameters(DirectCast(Cache.Item(HashKey), SqlParameter()))

        Finally

            CacheReadWriteLock.ReleaseReaderLock()

        End Try

    End Function

    Private Shared Sub CacheParams(ByVal HashKey As String, ByRef SqlParameters As SqlParameter())

        Try

            CacheReadWriteLock.AcquireWriterLock(Timeout.Infinite)
            Cache.Item(HashKey) = SqlParameters

        Finally

            CacheReadWriteLock.ReleaseWriterLock()

        End Try

    End Sub

    Private Shared Function DiscoverSpParameters(ByVal sp As String, ByRef cn As SqlConnection) As SqlParameter()

        Dim cmd As SqlCommand
        Dim p() As SqlParameter

        Try

            cmd = New SqlCommand(sp, cn)
            cmd.CommandType = CommandType.StoredProcedure
            ' DeriveParameters needs an open connection and a round trip to the server. The list
            ' it returns includes the @RETURN_VALUE parameter.
            SqlCommandBuilder.DeriveParameters(cmd)
            ' A count of zero makes p an empty array, not Nothing, so an empty list is still
            ' cached.
            ReDim p(cmd.Parameters.Count - 1)
            cmd.Parameters.CopyTo(p, 0)

        Finally
            If Not cmd Is Nothing Then cmd.Dispose()
        End Try

        Return p

    End Function

    Private Shared Function CloneParameters(ByVal OrigParams() As SqlParameter) As SqlParameter()

        If OrigParams Is Nothing Then
            Return Nothing
        Else

            Dim i As Integer
            Dim intCount As Integer = OrigParams.Length - 1
            Dim aryClones(intCount) As SqlParameter

            For i = 0 To intCount
                ' Clones are needed because an SqlParameter can belong to only one
                ' SqlParameterCollection, and because AttachParameters changes Direction on what
                ' it receives.
                aryClones(i) = DirectCast(DirectCast(OrigParams(i), ICloneable).Clone(), SqlParameter)
            Next

            Return aryClones

        End If

    End Function

    Private Shared Sub Remove(ByVal HashKey As String)

        Try

            CacheReadWriteLock.AcquireWriterLock(Timeout.Infinite)
            ' The writer lock makes removal wait for any enumeration in GetSpInCache to finish.
            Cache.Remove(HashKey)

        Finally

            CacheReadWriteLock.ReleaseWriterLock()

        End Try

    End Sub

End Class
