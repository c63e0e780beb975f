' Supplies connection strings and a command timeout from the MELSABEX/Melsabex.Data configuration
' section, and caches both so later calls skip the config read until Clear runs. The two caches
' are shared by all threads and guarded by one reader-writer lock. Every read and write goes
' through the private helpers, which wait for the lock without limit and release it in Finally.
' GetConStr may decrypt the stored value before caching it, so the cache holds plain text keyed by
' the name actually looked up, which may carry the "ENC" suffix.
Imports System.Configuration
Imports System.Threading
Imports Melsabex.Library


Public Class ConfigCache

    '*******************************************************************************
    '*  MEMBER VARS
    '*******************************************************************************

    Private Shared ConStrCache As New Hashtable
    ''' <summary>
    ''' One lock covers both caches, so Clear resets them together, as one step.
    ''' </summary>
    Private Shared CacheReadWriteLock As New Threading.ReaderWriterLock
    ''' <summary>
    ''' Zero means "not loaded yet"; GetTimeout reloads from config whenever it reads zero.
    ''' </summary>
    Private Shared TimeoutCache As Long

    '*******************************************************************************
    '*  PUBLIC METHODS
    '*******************************************************************************

    Shared Function GetConStr(ByVal AppName As String) As String

        Dim strConStr As String
        ' The Encrypt flag is read on every call, even when the cache already holds the string.
        ' Example: AppName "EDI" with setting EDIEncrypt = "ENC" gives the cache and config key
        ' "EDIENC".
        Dim blnAppNameHasENCAppended As Boolean = (Config.GetConfigEx("MELSABEX/Melsabex.Data", AppName & "Encrypt", True) = "ENC")

        If blnAppNameHasENCAppended Then AppName = AppName & "ENC"
        strConStr = GetCachedConStr(AppName)

        ' Trim of Nothing yields "", so a key absent from the cache is treated as a miss here.
        If Trim(strConStr) = "" Then

            strConStr = Config.GetConfig("MELSABEX/Melsabex.Data", AppName, False)

            ' The suffix alone decides decryption, whether it came from the Encrypt flag or was
            ' part of AppName as passed in.
            If AppName.EndsWith("ENC") Then
                strConStr = (New Encryption).TripleDESDecrypt(strConStr)
            Else
                '*** Since we stored the connstr in it's original unencrypted form on disk, no decryption needed.
            End If

            ' An empty value after reading or decrypting is refused rather than cached, so the
            ' next call tries config again.
            If Trim(strConStr) = "" Then
                Throw New Exception("Connection string for " & AppName & " not found. Make sure that MELSABEX->Melsabex.Data->" & AppName & " setting exists in MACHINE.CONFIG")
            End If

            ' Two threads that miss at once both load the value and both store it; the last write
            ' wins.
            CacheConStr(AppName, strConStr)

        End If

        Return strConStr

    End Function

    Shared Function GetTimeout() As Long

        Dim TimeOut As Long = GetCachedTimeout()

        ' A cached or configured zero is indistinguishable from "unset". Example: Timeout "0"
        ' becomes 30 seconds, while "60" is cached as 60.
        If TimeOut = Nothing Then

            TimeOut = CLng(Config.GetConfig("MELSABEX/Melsabex.Data", "Timeout", False))

            If TimeOut = Nothing Then TimeOut = 30

            CacheTimeout(TimeOut)

        End If

        Return TimeOut

    End Function

    Shared Sub Clear()

        Try

            ' Dropping both caches forces the next GetConStr and GetTimeout calls to read config
            ' again.
            CacheReadWriteLock.AcquireWriterLock(Timeout.Infinite)
            ConStrCache.Clear()
            TimeoutCache = Nothing

        Finally

            CacheReadWriteLock.ReleaseWriterLock()

        End Try

    End Sub

    '*******************************************************************************
    '*  PRIVATE METHODS
    '*******************************************************************************

    Private Shared Function GetCachedConStr(ByVal AppName As String) As String

        Try
            CacheReadWriteLock.AcquireReaderLock(Timeout.Infinite)
            Return CStr(ConStrCache.Item(AppName))

        Finally
            CacheReadWriteLock.ReleaseReaderLock()
        End Try

    End Function

    Private Shared Sub CacheConStr(ByVal AppName As String, ByVal ConStr As String)

        Try
            CacheReadWriteLock.AcquireWriterLock(Timeout.Infinite)
            ConStrCache.Item(AppName) = ConStr
        Finally
            CacheReadWriteLock.ReleaseWriterLock()
        End Try

    End Sub

    Private Shared Function GetCachedTimeout() As Long
        Try
            CacheReadWriteLock.AcquireReaderLock(Timeout.Infinite)
            Return TimeoutCache
        Finally
            CacheReadWriteLock.ReleaseReaderLock()
        End Try
    End Function

    Private Shared Sub CacheTimeout(ByVal Timeout As Long)
        Try
            CacheReadWriteLock.AcquireWriterLock(Threading.Timeout.Infinite)
            TimeoutCache = Timeout
        Finally
            CacheReadWriteLock.ReleaseWriterLock()
        End Try
    End Sub


End Class
