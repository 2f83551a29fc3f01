' STAND-IN, NOT THE REAL System.Management. WMI is a Windows service that Mono does not provide.
' This assembly (System.Management.dll, built from stubs/wmi) carries only the members the WMI
' window (WmiWindow) calls, and answers WQL queries on this machine alone from what Linux shows:
' Win32_OperatingSystem (/etc/os-release, /proc), Win32_ComputerSystem, Win32_Processor
' (/proc/cpuinfo) and Win32_LogicalDisk (/proc/mounts, free space through DriveInfo). A query reads
' "SELECT * | property, ... FROM class [WHERE property = value [AND ...]]"; any other class gives
' "Invalid class", any other host "The RPC server is unavailable". Credentials are taken and not
' checked.
Imports System.Collections
Imports System.Collections.Generic
Imports System.IO
Imports System.Linq

Namespace System.Management

    Public Class ConnectionOptions
        Public Property Username As String
        Public Property Password As String
    End Class

    Public Class ManagementScope

        Private ReadOnly _host As String

        Public Sub New(ByVal path As String, ByVal options As ConnectionOptions)
            ' \\host\root\cimv2
            _host = path.TrimStart("\"c).Split("\"c)(0)
        End Sub

        Public Sub Connect()
            Dim local() As String = {"", ".", "localhost", "127.0.0.1", "::1", Environment.MachineName.ToLowerInvariant()}
            If Not local.Contains(_host.ToLowerInvariant()) Then
                Throw New InvalidOperationException("The RPC server is unavailable. (The WMI stand-in answers only this machine.)")
            End If
        End Sub

    End Class

    Public Class ObjectQuery

        Friend ReadOnly QueryString As String

        Public Sub New(ByVal query As String)
            QueryString = query
        End Sub

    End Class

    Public Class PropertyData

        Private ReadOnly _name As String
        Private ReadOnly _value As Object

        Friend Sub New(ByVal name As String, ByVal value As Object)
            _name = name
            _value = value
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return _name
            End Get
        End Property

        Public ReadOnly Property Value As Object
            Get
                Return _value
            End Get
        End Property

    End Class

    Public Class PropertyDataCollection
        Implements IEnumerable

        Friend ReadOnly Items As New List(Of PropertyData)

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items.GetEnumerator()
        End Function

    End Class

    Public Class ManagementObject

        Private ReadOnly _properties As New PropertyDataCollection

        Public ReadOnly Property Properties As PropertyDataCollection
            Get
                Return _properties
            End Get
        End Property

    End Class

    Public Class ManagementObjectCollection
        Implements IEnumerable

        Friend ReadOnly Items As New List(Of ManagementObject)

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items.GetEnumerator()
        End Function

    End Class

    Public Class ManagementObjectSearcher

        Private ReadOnly _scope As ManagementScope
        Private ReadOnly _query As ObjectQuery

        Public Sub New(ByVal scope As ManagementScope, ByVal query As ObjectQuery)
            _scope = scope
            _query = query
        End Sub

        ''' <summary>
        ''' Runs the query: every instance of the class that meets the WHERE conditions, with the
        ''' selected properties in name order.
        ''' </summary>
        Public Function [Get]() As ManagementObjectCollection
            _scope.Connect()
            Dim m As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(_query.QueryString,
                "^\s*SELECT\s+(?<props>\*|[\w\s,]+?)\s+FROM\s+(?<class>\w+)(\s+WHERE\s+(?<where>.+?))?\s*$",
                Text.RegularExpressions.RegexOptions.IgnoreCase)
            If Not m.Success Then Throw New InvalidOperationException("Invalid query")

            Dim conditions As New List(Of KeyValuePair(Of String, String))
            If m.Groups("where").Success Then
                For Each part As String In Text.RegularExpressions.Regex.Split(m.Groups("where").Value, "\s+AND\s+", Text.RegularExpressions.RegexOptions.IgnoreCase)
                    Dim c As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(part, "^\s*(\w+)\s*=\s*(?:'([^']*)'|""([^""]*)""|(\S+))\s*$")
                    If Not c.Success Then Throw New InvalidOperationException("Invalid query")
                    conditions.Add(New KeyValuePair(Of String, String)(c.Groups(1).Value, c.Groups(2).Value & c.Groups(3).Value & c.Groups(4).Value))
                Next
            End If

            Dim wanted As List(Of String) = Nothing
            If m.Groups("props").Value.Trim() <> "*" Then
                wanted = m.Groups("props").Value.Split(","c).Select(Function(p) p.Trim()).ToList()
            End If

            Dim result As New ManagementObjectCollection
            For Each instance As SortedDictionary(Of String, Object) In Instances(m.Groups("class").Value)
                Dim meets As Boolean = conditions.All(Function(c) instance.Keys.Any(Function(k) String.Equals(k, c.Key, StringComparison.OrdinalIgnoreCase) AndAlso String.Equals(Convert.ToString(instance(k)), c.Value, StringComparison.OrdinalIgnoreCase)))
                If Not meets Then Continue For
                Dim found As New ManagementObject
                For Each pair As KeyValuePair(Of String, Object) In instance
                    If wanted Is Nothing OrElse wanted.Any(Function(w) String.Equals(w, pair.Key, StringComparison.OrdinalIgnoreCase)) Then
                        found.Properties.Items.Add(New PropertyData(pair.Key, pair.Value))
                    End If
                Next
                result.Items.Add(found)
            Next
            Return result
        End Function

        Private Shared Function Instances(ByVal className As String) As List(Of SortedDictionary(Of String, Object))
            Dim list As New List(Of SortedDictionary(Of String, Object))
            Dim memory As Dictionary(Of String, ULong) = ReadMemInfo()
            Dim cpus As List(Of Dictionary(Of String, String)) = ReadCpuInfo()

            Select Case className.ToLowerInvariant()
                Case "win32_operatingsystem"
                    Dim release As Dictionary(Of String, String) = ReadOsRelease()
                    Dim uptime As Double = Double.Parse(File.ReadAllText("/proc/uptime").Split(" "c)(0), Globalization.CultureInfo.InvariantCulture)
                    Dim o As New SortedDictionary(Of String, Object)
                    o("Caption") = If(release.ContainsKey("PRETTY_NAME"), release("PRETTY_NAME"), "Linux")
                    o("CSName") = Environment.MachineName
                    o("FreePhysicalMemory") = memory("MemAvailable")
                    o("LastBootUpTime") = CimDate(Date.Now.AddSeconds(-uptime))
                    o("LocalDateTime") = CimDate(Date.Now)
                    o("NumberOfProcesses") = CUInt(Directory.GetDirectories("/proc").Count(Function(d) Path.GetFileName(d).All(AddressOf Char.IsDigit)))
                    o("OSArchitecture") = If(Environment.Is64BitOperatingSystem, "64-bit", "32-bit")
                    o("TotalVisibleMemorySize") = memory("MemTotal")
                    o("Version") = File.ReadAllText("/proc/sys/kernel/osrelease").Trim()
                    list.Add(o)
                Case "win32_computersystem"
                    Dim o As New SortedDictionary(Of String, Object)
                    o("Name") = Environment.MachineName
                    o("NumberOfLogicalProcessors") = CUInt(cpus.Count)
                    o("NumberOfProcessors") = CUInt(cpus.Select(Function(c) Field(c, "physical id")).Distinct().Count())
                    o("SystemType") = If(Environment.Is64BitOperatingSystem, "x64-based PC", "X86-based PC")
                    o("TotalPhysicalMemory") = memory("MemTotal") * 1024UL
                    o("UserName") = Environment.UserName
                    list.Add(o)
                Case "win32_processor"
                    For Each socket As IGrouping(Of String, Dictionary(Of String, String)) In cpus.GroupBy(Function(c) Field(c, "physical id"))
                        Dim first As Dictionary(Of String, String) = socket.First()
                        Dim o As New SortedDictionary(Of String, Object)
                        o("AddressWidth") = If(Environment.Is64BitOperatingSystem, CUShort(64), CUShort(32))
                        o("CurrentClockSpeed") = CUInt(Math.Round(Double.Parse(Field(first, "cpu MHz", "0"), Globalization.CultureInfo.InvariantCulture)))
                        o("DeviceID") = "CPU" & If(socket.Key = String.Empty, "0", socket.Key)
                        o("Manufacturer") = Field(first, "vendor_id")
                        o("Name") = Field(first, "model name")
                        o("NumberOfCores") = CUInt(Field(first, "cpu cores", CStr(socket.Count())))
                        o("NumberOfLogicalProcessors") = CUInt(socket.Count())
                        list.Add(o)
                    Next
                Case "win32_logicaldisk"
                    For Each line As String In File.ReadAllLines("/proc/mounts")
                        Dim f() As String = line.Split(" "c)
                        If Not f(0).StartsWith("/dev/") Then Continue For
                        Dim drive As New DriveInfo(f(1))
                        Dim o As New SortedDictionary(Of String, Object)
                        o("DeviceID") = f(1)
                        o("DriveType") = 3UI
                        o("FileSystem") = f(2)
                        o("FreeSpace") = CULng(drive.AvailableFreeSpace)
                        o("Size") = CULng(drive.TotalSize)
                        o("VolumeName") = f(0)
                        list.Add(o)
                    Next
                Case Else
                    Throw New InvalidOperationException("Invalid class")
            End Select
            Return list
        End Function

        Private Shared Function Field(ByVal values As Dictionary(Of String, String), ByVal key As String, Optional ByVal fallback As String = "") As String
            Return If(values.ContainsKey(key), values(key), fallback)
        End Function

        ''' <summary>WMI's date form: yyyyMMddHHmmss.ffffff and the offset from UTC in minutes.</summary>
        Private Shared Function CimDate(ByVal value As Date) As String
            Dim offset As Integer = CInt(TimeZoneInfo.Local.GetUtcOffset(value).TotalMinutes)
            Return value.ToString("yyyyMMddHHmmss.ffffff", Globalization.CultureInfo.InvariantCulture) & If(offset < 0, "-", "+") & Math.Abs(offset).ToString("000")
        End Function

        ''' <summary>/proc/meminfo in kilobytes.</summary>
        Private Shared Function ReadMemInfo() As Dictionary(Of String, ULong)
            Dim values As New Dictionary(Of String, ULong)
            For Each line As String In File.ReadAllLines("/proc/meminfo")
                Dim f() As String = line.Split(New Char() {":"c, " "c}, StringSplitOptions.RemoveEmptyEntries)
                If f.Length >= 2 Then values(f(0)) = ULong.Parse(f(1))
            Next
            Return values
        End Function

        ''' <summary>/proc/cpuinfo, one entry per logical processor.</summary>
        Private Shared Function ReadCpuInfo() As List(Of Dictionary(Of String, String))
            Dim cpus As New List(Of Dictionary(Of String, String))
            For Each line As String In File.ReadAllLines("/proc/cpuinfo")
                Dim colon As Integer = line.IndexOf(":"c)
                If colon < 0 Then Continue For
                Dim key As String = line.Substring(0, colon).Trim()
                If key = "processor" Then cpus.Add(New Dictionary(Of String, String))
                If cpus.Count > 0 Then cpus(cpus.Count - 1)(key) = line.Substring(colon + 1).Trim()
            Next
            Return cpus
        End Function

        ''' <summary>/etc/os-release: KEY=value lines, the value maybe in quotes.</summary>
        Private Shared Function ReadOsRelease() As Dictionary(Of String, String)
            Dim values As New Dictionary(Of String, String)
            If File.Exists("/etc/os-release") Then
                For Each line As String In File.ReadAllLines("/etc/os-release")
                    Dim equals As Integer = line.IndexOf("="c)
                    If equals > 0 Then values(line.Substring(0, equals)) = line.Substring(equals + 1).Trim(""""c)
                Next
            End If
            Return values
        End Function

    End Class

End Namespace
