' Stand-ins for programs that this machine lacks, one program copied under each name (see
' StubLauncher.vbproj): the desktop opener xdg-open, which records the file, URL or mailto: link
' it is given, and cmd, named by %ComSpec%, for "cmd /c wmic <class> List /Format > <file>".
' Each start is recorded, one line "name<TAB>arguments", in stubs.log in the user's home.
Imports System.Text.RegularExpressions

Module Launcher

    Function Main(args() As String) As Integer
        Dim name As String = Path.GetFileName(Environment.GetCommandLineArgs()(0))
        File.AppendAllText(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "stubs.log"),
                           name & vbTab & String.Join(" ", args) & vbLf)
        If name = "cmd" Then Return Wmic(String.Join(" ", args))
        Return 0
    End Function

    ''' <summary>
    ''' Writes the "Key=Value" records of one WMI class, as wmic's list format does, from this
    ''' machine's own data.
    ''' </summary>
    Function Wmic(commandLine As String) As Integer
        Dim m As Match = Regex.Match(commandLine, "wmic\s+(\w+)\s+List\s+/Format\s*>\s*""?([^""]+)""?", RegexOptions.IgnoreCase)
        If Not m.Success Then Return 1
        Dim records As New List(Of String())
        Select Case m.Groups(1).Value.ToUpperInvariant()
            Case "BIOS"
                records.Add({"Manufacturer=" & Read("/sys/class/dmi/id/bios_vendor"),
                             "Name=" & Read("/sys/class/dmi/id/bios_version"),
                             "SerialNumber=" & Read("/sys/class/dmi/id/product_serial")})
            Case "CPU"
                Dim cpu As String = Read("/proc/cpuinfo").Split(ControlChars.Lf).FirstOrDefault(Function(l) l.StartsWith("model name"))
                records.Add({"Name=" & If(cpu, ":").Split({":"c}, 2)(1).Trim()})
            Case "DESKTOPMONITOR"
                For Each connector As String In Folders("/sys/class/drm", "card*-*")
                    If Read(Path.Combine(connector, "status")) <> "connected" Then Continue For
                    Dim size() As String = (Read(Path.Combine(connector, "modes")).Split(ControlChars.Lf)(0) & "x").Split("x"c)
                    records.Add({"Name=" & Path.GetFileName(connector), "PixelsPerXLogicalInch=96",
                                 "ScreenHeight=" & size(1), "ScreenWidth=" & size(0)})
                Next
                If records.Count = 0 AndAlso Environment.GetEnvironmentVariable("DISPLAY") <> "" Then
                    records.Add({"Name=X display " & Environment.GetEnvironmentVariable("DISPLAY"), "PixelsPerXLogicalInch=96",
                                 "ScreenHeight=", "ScreenWidth="})
                End If
            Case "NIC"
                For Each nic As String In Folders("/sys/class/net", "*")
                    Dim mac As String = Read(Path.Combine(nic, "address"))
                    If mac.Length <> 17 OrElse mac = "00:00:00:00:00:00" Then Continue For
                    Dim driver As String = If(Read(Path.Combine(nic, "device/uevent")).Split(ControlChars.Lf).FirstOrDefault(Function(l) l.StartsWith("DRIVER=")), "DRIVER=").Substring(7)
                    records.Add({"MACAddress=" & mac, "Manufacturer=" & driver, "Name=" & Path.GetFileName(nic),
                                 "ProductName=" & Path.GetFileName(nic) & If(driver = "", "", " (" & driver & ")")})
                Next
            Case "SOUNDDEV"
                For Each card As Match In Regex.Matches(Read("/proc/asound/cards"), "^\s*\d+ \[(.*?)\s*\]: (.*) - (.*)$", RegexOptions.Multiline)
                    records.Add({"Manufacturer=" & card.Groups(2).Value, "Name=" & card.Groups(1).Value, "ProductName=" & card.Groups(3).Value.Trim()})
                Next
        End Select
        Dim target As String = WindowsPath(m.Groups(2).Value.Trim()).Replace("\", "/")
        If Path.GetDirectoryName(target) <> "" Then Directory.CreateDirectory(Path.GetDirectoryName(target))
        File.WriteAllText(target, vbCrLf & String.Concat(records.Select(Function(r) String.Join(vbCrLf, r) & vbCrLf & vbCrLf & vbCrLf)))
        Return 0
    End Function

    ''' <summary>
    ''' Mono's argument parser drops the backslashes of a Windows path left outside quotes, such as
    ''' C:\temp\Dev_PC_Info\BIOS.txt; the caller has made each of its folders as one name in the
    ''' working folder, so the backslashes go back where those names have them. Under MONO_IOMAP
    ''' the caller then reads the file at C:/temp/Dev_PC_Info/BIOS.txt in the working folder.
    ''' </summary>
    Function WindowsPath(parsed As String) As String
        For Each folder As String In Directory.GetDirectories(".").Select(Function(d) d.Substring(2)).OrderByDescending(Function(f) f.Length)
            If folder.Contains("\") AndAlso parsed.StartsWith(folder.Replace("\", "")) Then
                Return folder & "\" & parsed.Substring(folder.Replace("\", "").Length)
            End If
        Next
        Return parsed
    End Function

    Function Read(file As String) As String
        Try
            Return IO.File.ReadAllText(file).Trim()
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Function Folders(parent As String, pattern As String) As String()
        Return If(Directory.Exists(parent), Directory.GetDirectories(parent, pattern), {})
    End Function

End Module
