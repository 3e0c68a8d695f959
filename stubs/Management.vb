' Stand-in for System.Management (WMI), whose Mono build throws NotImplementedException:
' answers the WMI classes that the program queries from this machine's own data
' (/etc/os-release, /proc, /sys/class/dmi/id, /sys/class/drm and the mounted drives).
Imports System.IO
Imports System.Text.RegularExpressions

Namespace Global.System.Management

    Public Class PropertyData
        Public ReadOnly Property Name As String
        Public ReadOnly Property Value As Object

        Friend Sub New(name As String, value As Object)
            Me.Name = name
            Me.Value = value
        End Sub
    End Class

    Public Class PropertyDataCollection
        Private ReadOnly _values As Dictionary(Of String, Object)

        Friend Sub New(values As Dictionary(Of String, Object))
            _values = values
        End Sub

        ''' <summary>
        ''' A property this machine has no value for reads as DBNull, as WMI answers it.
        ''' </summary>
        Default Public ReadOnly Property Item(name As String) As PropertyData
            Get
                Dim value As Object = Nothing
                ' A name the object lacks gives DBNull in this stub, whereas the real indexer
                ' throws a ManagementException for a property the class does not define.
                If Not _values.TryGetValue(name, value) Then value = DBNull.Value
                Return New PropertyData(name, value)
            End Get
        End Property
    End Class

    Public Class ManagementObject : Implements IDisposable
        Private _path As String
        Private _values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New(values As Dictionary(Of String, Object))
            _values = values
        End Sub

        ''' <summary>
        ''' An object path such as Win32_LogicalDisk.DeviceID="C:"; Get reads its properties.
        ''' </summary>
        Public Sub New(path As String)
            _path = path
        End Sub

        Public Sub [Get]()
            Dim m As Match = Regex.Match(_path, "^(\w+)\.DeviceID=""(.*)""$")
            ' Only Win32_LogicalDisk paths are filled; any other path leaves the object empty
            ' instead of being fetched from WMI or failing as not found.
            If m.Success AndAlso m.Groups(1).Value = "Win32_LogicalDisk" Then _values = MachineData.LogicalDisk(m.Groups(2).Value)
        End Sub

        Public ReadOnly Property Properties As PropertyDataCollection
            Get
                Return New PropertyDataCollection(_values)
            End Get
        End Property

        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Return Properties(name).Value
            End Get
        End Property

        ''' <summary>
        ''' Disposing does nothing here; the real class releases its underlying WMI object.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class ManagementObjectCollection : Implements IEnumerable, IDisposable
        Private ReadOnly _items As List(Of ManagementObject)

        Friend Sub New(items As List(Of ManagementObject))
            _items = items
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _items.GetEnumerator()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class ObjectQuery
        Public Property QueryString As String = ""
    End Class

    Public Class ManagementObjectSearcher : Implements IDisposable
        Public Property Query As New ObjectQuery

        ''' <summary>
        ''' Answers "SELECT * FROM class" with every instance of that class.
        ''' </summary>
        Public Function [Get]() As ManagementObjectCollection
            ' Only the class after FROM is used, so a WHERE clause or a column list is ignored and
            ' every instance comes back, unlike WMI, which filters them.
            Dim m As Match = Regex.Match(Query.QueryString, "FROM\s+(\w+)", RegexOptions.IgnoreCase)
            Return MachineData.Instances(m.Groups(1).Value)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class ManagementClass : Implements IDisposable
        Private ReadOnly _className As String

        Public Sub New(className As String)
            _className = className
        End Sub

        Public Function GetInstances() As ManagementObjectCollection
            Return MachineData.Instances(_className)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ''' <summary>
    ''' Reads this machine's answers for each WMI class the program asks for.
    ''' </summary>
    Friend Module MachineData

        Friend Function Instances(className As String) As ManagementObjectCollection
            Dim items As New List(Of ManagementObject)
            ' A class not listed here yields an empty collection, where WMI throws a
            ' ManagementException for an invalid class.
            Select Case className.ToLowerInvariant()
                Case "win32_operatingsystem"
                    Dim osRelease As Dictionary(Of String, String) = ReadPairs("/etc/os-release", "="c)
                    Dim installed As DateTime = File.GetLastWriteTime("/etc/machine-id")
                    items.Add(Item("Caption", Lookup(osRelease, "PRETTY_NAME", Environment.OSVersion.VersionString),
                                   "Version", Environment.OSVersion.Version.ToString(3),
                                   "CSDVersion", DBNull.Value,
                                   "WindowsDirectory", "/",
                                   "SerialNumber", ReadText("/etc/machine-id"),
                                   "InstallDate", installed.ToString("yyyyMMddHHmmss") & ".000000+000",
                                   "TotalVisibleMemorySize", MemTotalKB()))
                Case "win32_computersystem"
                    items.Add(Item("Manufacturer", ReadText("/sys/class/dmi/id/sys_vendor"),
                                   "Model", ReadText("/sys/class/dmi/id/product_name")))
                Case "win32_bios"
                    items.Add(Item("Manufacturer", ReadText("/sys/class/dmi/id/bios_vendor"),
                                   "SerialNumber", ReadText("/sys/class/dmi/id/product_serial")))
                Case "win32_processor"
                    ' NumberOfCores here is the logical processor count, while WMI reports
                    ' physical cores for each processor, and one instance stands for all
                    ' processors.
                    items.Add(Item("Name", Lookup(ReadPairs("/proc/cpuinfo", ":"c), "model name", ""),
                                   "Architecture", If(Environment.Is64BitOperatingSystem, 9, 0),
                                   "NumberOfCores", Environment.ProcessorCount))
                Case "win32_videocontroller"
                    If Directory.Exists("/sys/class/drm") Then
                        For Each card As String In Directory.GetDirectories("/sys/class/drm", "card?")
                            Dim uevent As Dictionary(Of String, String) = ReadPairs(Path.Combine(card, "device/uevent"), "="c)
                            items.Add(Item("Description", Lookup(uevent, "DRIVER", Path.GetFileName(card))))
                        Next
                    End If
            End Select
            Return New ManagementObjectCollection(items)
        End Function

        Friend Function LogicalDisk(deviceID As String) As Dictionary(Of String, Object)
            Dim drive As New DriveInfo(deviceID)
            Dim values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {{"DeviceID", deviceID}}
            If drive.IsReady Then
                values("Size") = drive.TotalSize
                values("FreeSpace") = drive.AvailableFreeSpace
                values("VolumeName") = drive.VolumeLabel
            End If
            Return values
        End Function

        Private Function Item(ParamArray nameValues() As Object) As ManagementObject
            Dim values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            For i As Integer = 0 To nameValues.Length - 1 Step 2
                values(CStr(nameValues(i))) = nameValues(i + 1)
            Next
            Return New ManagementObject(values)
        End Function

        Private Function ReadText(file As String) As String
            Try
                Return IO.File.ReadAllText(file).Trim()
            Catch ex As Exception
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' The first value of each key in a file of "key=value" or "key : value" lines.
        ''' </summary>
        Private Function ReadPairs(file As String, separator As Char) As Dictionary(Of String, String)
            Dim pairs As New Dictionary(Of String, String)
            For Each line As String In ReadText(file).Split(ControlChars.Lf)
                Dim at As Integer = line.IndexOf(separator)
                If at <= 0 Then Continue For
                Dim key As String = line.Substring(0, at).Trim()
                If Not pairs.ContainsKey(key) Then pairs(key) = line.Substring(at + 1).Trim().Trim(""""c)
            Next
            Return pairs
        End Function

        Private Function Lookup(pairs As Dictionary(Of String, String), key As String, fallback As String) As String
            Dim value As String = Nothing
            Return If(pairs.TryGetValue(key, value), value, fallback)
        End Function

        Private Function MemTotalKB() As Long
            Dim kb As Long
            Long.TryParse(Lookup(ReadPairs("/proc/meminfo", ":"c), "MemTotal", "0").Split(" "c)(0), kb)
            Return kb
        End Function

    End Module

End Namespace
