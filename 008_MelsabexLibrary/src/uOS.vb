' Builds text and Hashtable descriptions of the running machine, a process, DNS lookups, a file's
' version data and appSettings values, mostly for logging. All members are Shared and keep no
' state; each call reads System.Environment, Process, Dns, FileVersionInfo or a Configuration
' object afresh. Joining arrays and turning Nothing into text is handed to uObj.ToStr.
' EnvironmentToHash gets its addresses through GetHostIPs, so a DNS failure there also comes out
' of EnvironmentToHash. Memory sizes use the same space-grouped number pattern wherever they
' appear.
Imports System.Configuration

Public Class uOS
    Public Shared Function GetEnvironmentIdentity() As String
        Return String.Format("{0};{1}\{2};{3} {4}", System.Environment.MachineName, _
                            System.Environment.UserDomainName, _
                            System.Environment.UserName, _
                            System.Environment.CommandLine, _
                            uObj.ToStr(System.Environment.GetCommandLineArgs, " "))
    End Function

    Public Shared Function GCToStr(ByVal delimiter As String) As String
        ' Only the managed heap total is reported, and False lets GetTotalMemory return without
        ' waiting for a collection. The pattern groups digits by threes with spaces, so 1234567 is
        ' shown with its digits as 1 234 567.
        Return String.Format("{0}={1:### ### ### ### ###}", "Total memory", GC.GetTotalMemory(False))
    End Function

#Region "относительно системного времени - 20070330"
    ' конвертируем ticks в мсек.
    Public Shared Function TicksToMsec(ByVal ticks As Long) As Long
        ' 10000 - тиков в мсек
        Return CLng(Math.Round(CDbl(ticks) / CDbl(TimeSpan.TicksPerMillisecond)))
    End Function
    ' разница во времени в мсек (toB - fromA)
    Public Shared Function TimeMsec(ByVal fromA As Date, ByVal toB As Date) As Long
        ' Math.Round in TicksToMsec rounds halves to the even value, so 15000 ticks (1.5 ms) give
        ' 2 and 25000 ticks (2.5 ms) also give 2. A toB earlier than fromA gives a negative
        ' result.
        Return TicksToMsec(toB.Ticks - fromA.Ticks)
    End Function

#End Region

#Region "process"
    ''' <summary>
    ''' Emits one name=value pair per property, and each pair is followed by delimiter, including
    ''' the last one. MainModule, StartTime and PriorityClass are read without a Try, so any
    ''' exception the Process class raises for a process the caller can't inspect goes to the
    ''' caller.
    ''' </summary>
    Public Shared Function ToStr(ByVal proc As Process, ByVal delimiter As String) As String
        Dim strS As String = ""
        strS = strS & String.Format("{0}={1}{2}", "MainModule", proc.MainModule.FileName, delimiter)
        strS = strS & String.Format("{0}={1}{2}", "Start time", proc.StartTime, delimiter)
        strS = strS & String.Format("{0}={1}{2}", "Process ID", proc.Id, delimiter)
        strS = strS & String.Format("{0}={1}{2}", "Handle count", proc.HandleCount, delimiter)
        strS = strS & String.Format("{0}={1}{2}", "Threads count", proc.Threads.Count, delimiter)
        strS = strS & String.Format("{0}={1}{2}", "Modules count", proc.Modules.Count, delimiter)
        strS = strS & String.Format("{0}={1}{2}", "Priority", proc.PriorityClass.ToString, delimiter)

        strS = strS & String.Format("{0}={1:### ### ### ### ###}{2}", "Virtual memory size", proc.VirtualMemorySize64, delimiter)

        ' WorkingSet64 is the physical memory figure. Both sizes come from the 64-bit properties
        ' and use the same grouping pattern as GCToStr.
        strS = strS & String.Format("{0}={1:### ### ### ### ###}{2}", "Physical memory usage", proc.WorkingSet64, delimiter)

        Return strS
    End Function

    ''' <summary>
    ''' Holds the same facts as ToStr(Process), but keyed for lookup. The ID and the counts stay
    ''' numeric, while the memory sizes are stored as preformatted strings. Hashtable.Add throws on
    ''' a duplicate key, so every key here must stay distinct.
    ''' </summary>
    Public Shared Function ToHash(ByVal proc As Process) As Hashtable
        Dim objHash As New Hashtable
        objHash.Add("ProcessID", proc.Id)
        objHash.Add("MainModule", proc.MainModule.FileName)
        objHash.Add("StartTime", proc.StartTime)
        objHash.Add("ModuleCount", proc.Modules.Count)
        objHash.Add("ThreadCount", proc.Threads.Count)
        objHash.Add("HandleCount", proc.HandleCount)
        objHash.Add("Priority", proc.PriorityClass.ToString)
        objHash.Add("VirtMemSize", String.Format("{0:### ### ### ### ###}", proc.VirtualMemorySize64))
        objHash.Add("PhysMemSize", String.Format("{0:### ### ### ### ###}", proc.WorkingSet64))
        Return objHash
    End Function
#End Region

    Public Shared Function EnvironmentToHash() As Hashtable
        Dim objHash As New Hashtable
        objHash.Add("MachineName", System.Environment.MachineName)
        ' Resolves the local machine name through DNS. If that fails, the exception from
        ' GetHostIPs escapes and no table is returned. The addresses are joined with ';'.
        objHash.Add("MachineIPs", uObj.ToStr(GetHostIPs(System.Environment.MachineName), ";"))
        objHash.Add("UserDomainName", System.Environment.UserDomainName)
        objHash.Add("UserName", System.Environment.UserName)
        ' This value is stored as a Boolean, not as text, unlike most other entries.
        objHash.Add("UserInteractive", System.Environment.UserInteractive)
        objHash.Add("CommandLine", System.Environment.CommandLine)
        objHash.Add("CurrentDirectory", System.Environment.CurrentDirectory)
        Return objHash
    End Function

    ' possible incl. to other utility-classes
    ' Создаем директорию
    Public Shared Sub MakeDir(ByVal strDir As String)
        ' CreateDirectory also creates any missing parent folders; the Exists test only skips the
        ' call when the folder is already there.
        If Not System.IO.Directory.Exists(strDir) Then
            System.IO.Directory.CreateDirectory(strDir)
        End If
    End Sub


    ' возвращает - компания, продукт, версия, copyright, дата обновления файла
    Public Shared Function GetApplVersion(ByVal assemblyLocation As String) As String
        Dim objFV As FileVersionInfo = FileVersionInfo.GetVersionInfo(assemblyLocation)
        Dim dtmLastWrite As Date = System.IO.File.GetLastWriteTime(assemblyLocation)
        Return String.Format("{0}.{1}.v{2}|Created:{3}|Updated : {4}", _
            objFV.CompanyName.ToString, objFV.ProductName.ToString, _
            objFV.ProductVersion.ToString, objFV.LegalCopyright.ToString, dtmLastWrite.ToString)

    End Function

    '' возвращаем массив ip адресов для host
    Public Shared Function GetHostIPs(ByVal host As String) As String()
        Dim retIPsAry() As String = New String() {}
        ' The host is looked up once, and a failed lookup throws SocketException.
        ' The list can include IPv6 addresses.
        Dim objEntry As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(host)
        ' This guard means callers always get an array, never Nothing.
        If objEntry Is Nothing OrElse _
            objEntry.AddressList Is Nothing Then
            Return retIPsAry
        End If

        ' The array is sized to the address count, so an empty AddressList gives a zero-length
        ' array (ReDim to -1).
        ReDim retIPsAry(objEntry.AddressList.Length - 1)

        For i As Integer = 0 To retIPsAry.Length - 1
            ' Each IPAddress is rendered by its own ToString, in either dotted IPv4 or IPv6
            ' notation.
            retIPsAry(i) = uObj.ToStr(objEntry.AddressList(i))
        Next

        Return retIPsAry
    End Function

    '' вернуть host name by ip address
    Public Shared Function IPToHostName(ByVal IPAddress As String) As String
        Dim strRet As String = ""

        ' Given an address string, GetHostEntry does a reverse lookup; a failed lookup throws
        ' instead of returning an empty name.
        Dim objEntry As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(IPAddress)

        If Not objEntry Is Nothing Then
            strRet = objEntry.HostName
        End If

        Return strRet
    End Function

    '' проверка наличия значения в appSettings конфигурации; если его нет - возвращается strDefault
    Public Shared Function GetAppCfg(ByVal objCfg As System.Configuration.Configuration, _
            ByVal strKey As String, ByVal strDefault As String) As String
        ' strDefault comes back when the configuration object, its appSettings section or the key
        ' itself is absent.
        Dim strRet As String = strDefault
        If Not objCfg Is Nothing AndAlso _
            Not objCfg.AppSettings Is Nothing AndAlso _
            Not objCfg.AppSettings.Settings Is Nothing Then

            Dim objSettings As KeyValueConfigurationElement
            objSettings = objCfg.AppSettings.Settings(strKey)
            ' A key that exists but has a Nothing Value gives "" rather than strDefault, because
            ' uObj.ToStr maps Nothing to an empty string.
            If Not objSettings Is Nothing Then strRet = uObj.ToStr(objSettings.Value)
        End If

        Return strRet
    End Function

End Class
