' Fills two grids on frm_PcInfo with details of the local machine: dgv_OS with operating-system
' values and dgv_Hardware with one row per maker, model, BIOS, host name, CPU, memory, GPU,
' monitor, drive, printer, NIC and sound device. prc_Store_dgv_OS reads WMI directly, while
' prc_Store_dgv_Hardware calls the row helpers in a fixed order. Every hardware helper shares the
' myRow counter: it adds a row, advances myRow, then writes cells at that index. Some helpers
' query WMI through the shared searcher fields; others run wmic through the command shell into a
' text file named by TextFileName and parse its key=value lines back.
Imports System.Runtime.InteropServices '8/15/2022
Imports System.Net '8/15/2022
Imports System.Management '8/15/2022
Public Class cls_Info_OS_Hardware
    Inherits frm_PcInfo
    '*******************************************************************************************
    '   Reference: Microsoft Management Object 1.2 を選択する
    '*******************************************************************************************
    Private myRow As Integer = 0
    ''' <summary>
    ''' Shared by the WMI helpers and reassigned per query; prc_Get_Model depends on the collection
    ''' that prc_Get_Maker leaves in oManagementCollection.
    ''' </summary>
    Private oSearcher As New System.Management.ManagementObjectSearcher '7/9/2021
    Private oManagementCollection As System.Management.ManagementObjectCollection
    Private oManagement As System.Management.ManagementObject
    ''' <summary>
    ''' Root paths such as "C:\" as returned by GetLogicalDrives; prc_Get_DriveType reads this by
    ''' the same index prc_Get_Drive loops over.
    ''' </summary>
    Private aryDriveLetter() As String
    ''' <summary>
    ''' Written by prc_Get_DriveType and read right after by prc_Get_Drive when it builds the row
    ''' text, so the call order inside the drive loop matters.
    ''' </summary>
    Private driveType As String '2/16/2015
    ''' <summary>
    ''' Formatted capacity text for the drive being processed, for example "102,400MB（100GB）", or ""
    ''' when WMI gives no size.
    ''' </summary>
    Private driveSize As String
    Private driveFreeSpace As String
    ''' <summary>
    ''' Path of the wmic output file; it must be set before each Write/Read pair, because both
    ''' halves of the pair use this one field.
    ''' </summary>
    Private TextFileName As String '7/29/2021

    ' 8/8/2022 ----------------------------------------------------------------------------
    ' 8/12/2022 Get Ram Data
    ' 8/13/2022 Get Hard Drive Data
    ' 8/14/2022 Hide debug message
    ' 8/15/2022
    '----------------------------------------------------------------------------------------
    Public Sub New()


    End Sub


    ' 8/13/2022 --------------------------------------------------------------------------
    Public Sub prc_Store_dgv_OS()
        ' These locals shadow the class fields of the same names, so this method never disturbs
        ' the hardware helpers' shared query state.
        Dim oSearcher As New System.Management.ManagementClass("Win32_OperatingSystem")
        Dim oManagementCollection As System.Management.ManagementObjectCollection = oSearcher.GetInstances
        Dim oManagement As System.Management.ManagementObject
        Dim colInstalled As String

        ' 9/2/2022
        For index As Integer = 0 To frm_PcInfo.dgv_OS.Rows.Count - 1
            ' RemoveAt(0) repeated Count times empties the grid; the loop bound is fixed when the
            ' loop starts, so shrinking the row list does not cut it short.
            frm_PcInfo.dgv_OS.Rows.RemoveAt(0)
        Next

        '以下の３行を加える 8/14/2022
        frm_PcInfo.dgv_OS.Rows.Add()
        ' Rows 0 to 6 carry the labels in column 0, and the values below go into column 1 at the
        ' same row index, so the order of these adds fixes where each value lands.
        frm_PcInfo.dgv_OS.Item(0, 0).Value = "ＯＳ"

        frm_PcInfo.dgv_OS.Rows.Add()
        frm_PcInfo.dgv_OS.Item(0, 1).Value = "バージョン（ビルド）"

        frm_PcInfo.dgv_OS.Rows.Add()
        frm_PcInfo.dgv_OS.Item(0, 2).Value = "サービスパック"

        frm_PcInfo.dgv_OS.Rows.Add()
        frm_PcInfo.dgv_OS.Item(0, 3).Value = "動作"

        frm_PcInfo.dgv_OS.Rows.Add()
        frm_PcInfo.dgv_OS.Item(0, 4).Value = "ディレクトリー"

        frm_PcInfo.dgv_OS.Rows.Add()
        frm_PcInfo.dgv_OS.Item(0, 5).Value = "プロダクトＩＤ"

        frm_PcInfo.dgv_OS.Rows.Add()
        frm_PcInfo.dgv_OS.Item(0, 6).Value = "インストール日"

        ' Bitness comes from the .NET environment rather than WMI and goes into row 3 before the
        ' WMI loop fills the other rows.
        If System.Environment.Is64BitOperatingSystem = True Then
            ' PCは64ビットOS環境上である 
            frm_PcInfo.dgv_OS(1, 3).Value = "64-bit"
        Else
            ' PCは32ビットOS環境上である 
            frm_PcInfo.dgv_OS(1, 3).Value = "32-bit"
        End If

        ' Each instance writes the same cells, so if WMI returned more than one, the last one read
        ' would be shown.
        For Each oManagement In oManagementCollection
            '2
            frm_PcInfo.dgv_OS(1, 0).Value = oManagement("Caption")

            ' Splits at the last dot: for "10.0.19045", intPosition is 4 and intLength is 10 - 4 -
            ' 1 = 5, giving "10.0  (Build 19045)". The code expects at least one dot in the
            ' version.
            Dim strVersion As String = oManagement("Version").ToString
            Dim intPosition As Integer = strVersion.LastIndexOf(".")
            Dim intLength As Integer = strVersion.Length - intPosition - 1
            '3
            frm_PcInfo.dgv_OS(1, 1).Value = strVersion.Substring(0, intPosition) + "  (Build " + strVersion.Substring(intPosition + 1, intLength) + ")"

            ' CSDVersion comes back as DBNull or Nothing when WMI has no value, and "-" is shown instead.
            If IsDBNull(oManagement("CSDVersion")) OrElse oManagement("CSDVersion") Is Nothing Then
                frm_PcInfo.dgv_OS(1, 2).Value = "-"
            Else
                '4
                frm_PcInfo.dgv_OS(1, 2).Value = oManagement("CSDVersion")
            End If

            '5
            frm_PcInfo.dgv_OS(1, 4).Value = oManagement("WindowsDirectory")

            '6
            frm_PcInfo.dgv_OS(1, 5).Value = oManagement("SerialNumber")

            '7
            colInstalled = oManagement("InstallDate").ToString
            ' InstallDate is a WMI datetime string that begins with four year digits, then two
            ' month and two day digits; only those first eight characters are kept and joined with
            ' slashes, and the time part is dropped.
            frm_PcInfo.dgv_OS(1, 6).Value = colInstalled.Substring(0, 4) + "/" + colInstalled.Substring(4, 2) + "/" + colInstalled.Substring(6, 2)


            ' Each instance is disposed once it has been read; the collection and the class object
            ' are disposed after the loop.
            oManagement.Dispose()
        Next

        oManagementCollection.Dispose()
        oSearcher.Dispose()
    End Sub


    ' 8/8/2022 ---------------------------------------------------------------------------
    Public Sub prc_Store_dgv_Hardware()
        '7/29/2021
        prc_Prepare_Folder()
        ' myRow starts again for each filling, as the table is emptied each time the form loads.
        myRow = 0
        ' prc_Get_Maker must run first: it fills row 0 without advancing myRow, and prc_Get_Model
        ' reuses the Win32_ComputerSystem collection it leaves behind before running its own
        ' query.
        prc_Get_Maker()
        prc_Get_Model()
        ' Each Write/Read pair shares this path: the writer makes wmic output the file, and the
        ' reader opens the same file and parses it.
        TextFileName = "C:\temp\Dev_PC_Info\BIOS.txt"
        prc_Write_File_BIOS()  '7/29/2021
        prc_Read_File_BIOS()  '7/29/2021
        prc_ComputerName()
        TextFileName = "C:\temp\Dev_PC_Info\CPU.txt"
        prc_Write_File_CPU()  '7/29/2021
        prc_Read_File_CPU()  '7/29/2021
        ' prc_Read_File_CPU and prc_Memory record their row indexes in cls_Usage, so those rows
        ' keep their positions only as long as this call order stays the same.
        prc_Memory()
        prc_Get_GPU()
        TextFileName = "C:\temp\Dev_PC_Info\DesktopMonitor.txt"
        prc_Write_File_DesktopMonitor()  '7/29/2021
        prc_Read_File_DesktopMonitor()  '7/29/2021
        prc_Get_Drive()  '8/13/2022
        prc_Get_Printer()  '7/8/2021

        TextFileName = "C:\temp\Dev_PC_Info\NIC.txt"
        prc_Write_File_NIC()  '7/29/2021
        prc_Read_File_NIC()   '7/29/2021
        TextFileName = "C:\temp\Dev_PC_Info\SoundDev.txt"
        prc_Write_File_SoundDev()  '7/29/2021
        prc_Read_File_SoundDev()   '7/29/2021

        ' Drops the shared WMI references left by the last direct query; the objects are not
        ' disposed here.
        oSearcher = Nothing
        oManagementCollection = Nothing
        oManagement = Nothing
    End Sub


    ''' <summary>
    ''' wmic's output redirection needs the target folder to exist, so the folders are created
    ''' before any file is written; each Exists check makes repeated runs a no-op.
    ''' </summary>
    Private Sub prc_Prepare_Folder()  '7/29/2021
        If Not System.IO.Directory.Exists("C:\temp") Then
            System.IO.Directory.CreateDirectory("C:\temp")
        End If
        If Not System.IO.Directory.Exists("C:\temp\PC_Info") Then
            System.IO.Directory.CreateDirectory("C:\temp\PC_Info")
        End If
        If Not System.IO.Directory.Exists("C:\temp\Dev_PC_Info") Then
            System.IO.Directory.CreateDirectory("C:\temp\Dev_PC_Info")
        End If
    End Sub


    ''' <summary>
    ''' Adds row 0 and writes into it without advancing myRow, because the caller has just reset
    ''' myRow to 0; every later helper advances myRow after its own Rows.Add.
    ''' </summary>
    Private Sub prc_Get_Maker()
        frm_PcInfo.dgv_Hardware.Rows.Add()
        oSearcher = New System.Management.ManagementObjectSearcher '7/9/2021
        oSearcher.Query.QueryString = "SELECT * FROM Win32_ComputerSystem"
        oManagementCollection = oSearcher.Get

        For Each oManagement In oManagementCollection
            '0
            frm_PcInfo.dgv_Hardware(0, myRow).Value = "メーカー"
            '1
            frm_PcInfo.dgv_Hardware(1, myRow).Value = New Bitmap(My.Resources.Industry_Gear_28x28)
            '2
            frm_PcInfo.dgv_Hardware(2, myRow).Value = oManagement("Manufacturer")
        Next
    End Sub


    ''' <summary>
    ''' Writes the model into row 1 using the Win32_ComputerSystem results still held in
    ''' oManagementCollection, then queries Win32_BIOS to append the serial number to the same cell.
    ''' </summary>
    Private Sub prc_Get_Model()
        frm_PcInfo.dgv_Hardware.Rows.Add()
        myRow += 1
        For Each oManagement In oManagementCollection
            '0
            frm_PcInfo.dgv_Hardware(0, myRow).Value = "モデル（S/N）"
            '1
            frm_PcInfo.dgv_Hardware(1, myRow).Value = New Bitmap(My.Resources.img_Honeydew)
            '2
            frm_PcInfo.dgv_Hardware(2, myRow).Value = oManagement("Model")
        Next

        oSearcher = New System.Management.ManagementObjectSearcher '7/9/2021
        oSearcher.Query.QueryString = "SELECT * FROM Win32_BIOS"
        oManagementCollection = oSearcher.Get

        For Each oManagement In oManagementCollection
            ' On an Object cell, += concatenates the strings, so the model text becomes, for
            ' example, "X100（S/N: 123）". With several BIOS instances, each one appends its own
            ' suffix.
            frm_PcInfo.dgv_Hardware(2, myRow).Value += "（S/N: " & oManagement("SerialNumber") & "）"
        Next
    End Sub


    ''' <summary>
    ''' Deleting the old file first means the reader never parses output left from an earlier run.
    ''' </summary>
    Private Sub prc_Write_File_BIOS()  '7/29/2021
        If System.IO.File.Exists(TextFileName) Then
            System.IO.File.Delete(TextFileName)
        End If

        Dim cmd As New System.Diagnostics.Process()
        With cmd.StartInfo
            .FileName = System.Environment.GetEnvironmentVariable("ComSpec")
            .UseShellExecute = False
            .RedirectStandardOutput = True
            .RedirectStandardInput = False
            .CreateNoWindow = True
            ' cmd /c strips the outer pair of quotes, leaving wmic BIOS List /Format > "path" so a
            ' path with spaces still works. WaitForExit blocks until wmic has finished writing the
            ' file, which the reader needs.
            .Arguments = "/c ""wmic BIOS List /Format > """ & TextFileName & """"""
        End With

        cmd.Start()
        cmd.WaitForExit()
        cmd.Close()
    End Sub


    ''' <summary>
    ''' wmic list output holds one block of key=value lines per instance, with blocks separated by
    ''' short blank lines. A line containing Manufacturer= opens a block; the following lines up to
    ''' a line of length 1 or less are scanned for Name= and SerialNumber=, and one grid row is
    ''' added per block.
    ''' </summary>
    Private Sub prc_Read_File_BIOS()  '7/29/2021
        Dim strLine As String
        Dim colName As String
        Dim strTempName As String = ""
        Dim strTempSerialNumber As String = ""


        Dim position As Integer

        Dim sr As New System.IO.StreamReader(TextFileName, System.Text.Encoding.Default)

        Do While sr.Peek() > -1
            strLine = sr.ReadLine()
            position = strLine.IndexOf("Manufacturer=")
            If position = -1 Then
                Continue Do
            Else
                position = strLine.IndexOf("=")
                ' Takes everything after the first "=": for "Manufacturer=Acme", position is 12
                ' and the length is 17 - 12 - 1 = 4, giving "Acme".
                colName = strLine.Substring(position + 1, (strLine.Length - position - 1))
                Do While strLine.Length > 1
                    strLine = sr.ReadLine()
                    ' Any key ending in Name= matches here, and the last match before the block
                    ' ends is kept. Only lines after the Manufacturer line are seen.
                    If strLine.Contains("Name=") Then
                        position = strLine.IndexOf("=")
                        strTempName = strLine.Substring(position + 1, (strLine.Length - position - 1))
                    End If
                    If strLine.Contains("SerialNumber=") Then
                        position = strLine.IndexOf("=")
                        strTempSerialNumber = strLine.Substring(position + 1, (strLine.Length - position - 1))
                    End If
                Loop
                ' strTempName and strTempSerialNumber are not cleared between blocks, so a block
                ' that lacks either value shows the one from the previous block.
                frm_PcInfo.dgv_Hardware.Rows.Add()
                myRow += 1
                '0
                frm_PcInfo.dgv_Hardware(0, myRow).Value = "BIOS"
                '1
                frm_PcInfo.dgv_Hardware(1, myRow).Value = New Bitmap(My.Resources.BIOS_28x28)
                '2
                frm_PcInfo.dgv_Hardware(2, myRow).Value = "(" & colName & ") " & strTempName & " [S/N:" & strTempSerialNumber & "]"
            End If
        Loop

        sr.Close()
    End Sub


    Private Sub prc_ComputerName()
        frm_PcInfo.dgv_Hardware.Rows.Add()
        myRow += 1
        '0
        frm_PcInfo.dgv_Hardware(0, myRow).Value = "コンピュータ名"
        '1
        frm_PcInfo.dgv_Hardware(1, myRow).Value = New Bitmap(My.Resources.img_Honeydew)
        '2
        frm_PcInfo.dgv_Hardware(2, myRow).Value = System.Net.Dns.GetHostName()
    End Sub


    Private Sub prc_Write_File_CPU()  '7/29/2021
        If System.IO.File.Exists(TextFileName) Then
            System.IO.File.Delete(TextFileName)
        End If

        Dim cmd As New System.Diagnostics.Process()
        With cmd.StartInfo
            .FileName = System.Environment.GetEnvironmentVariable("ComSpec")
            .UseShellExecute = False
            .RedirectStandardOutput = True
            .RedirectStandardInput = False
            .CreateNoWindow = True
            ' Same shell and redirection pattern as the BIOS writer, here listing the processor
            ' instances into CPU.txt.
            .Arguments = "/c ""wmic CPU List /Format > """ & TextFileName & """"""
        End With

        cmd.Start()
        cmd.WaitForExit()
        cmd.Close()
    End Sub


    ''' <summary>
    ''' Adds one CPU row for each line that begins with "Name=", which gives one row per processor
    ''' block in the wmic output.
    ''' </summary>
    Private Sub prc_Read_File_CPU()  '7/29/2021
        Dim strLine As String
        Dim colName As String
        Dim position As Integer

        Dim sr As New System.IO.StreamReader(TextFileName, System.Text.Encoding.Default)

        Do While sr.Peek() > -1
            strLine = sr.ReadLine()
            position = strLine.IndexOf("Name=")
            ' The line must start with "Name=", so keys that only end in Name=, which IndexOf
            ' finds at a later position, are skipped.
            If position = -1 Or position <> 0 Then
                Continue Do
            Else
                position = strLine.IndexOf("=")
                colName = strLine.Substring(position + 1, (strLine.Length - position - 1))
                frm_PcInfo.dgv_Hardware.Rows.Add()
                myRow += 1
                '0
                frm_PcInfo.dgv_Hardware(0, myRow).Value = "CPU"
                '1
                frm_PcInfo.dgv_Hardware(1, myRow).Value = New Bitmap(My.Resources.CPU_Intel_28x28)
                '2
                frm_PcInfo.dgv_Hardware(2, myRow).Value = colName
            End If

        Loop

        sr.Close()

        ' With several processors, cls_Usage.RowCPU ends up pointing at the last CPU row added.
        cls_Usage.RowCPU = myRow  ' 7/29/2021
    End Sub


    ' 8/12/2022
    Private Sub prc_Memory()
        ' TotalVisibleMemorySize is in kilobytes: 16,658,104 / 1024 ≈ 16,267.7, shown as "16,268
        ' MB", and dividing by 1024 again gives ≈ 15.9, shown as "16 GB".
        oSearcher = New System.Management.ManagementObjectSearcher  ' 7/9/2021
        oSearcher.Query.QueryString = "SELECT * FROM Win32_OperatingSystem"
        oManagementCollection = oSearcher.Get  '3

        For Each oManagement In oManagementCollection
            frm_PcInfo.dgv_Hardware.Rows.Add()
            myRow += 1
            '0
            frm_PcInfo.dgv_Hardware(0, myRow).Value = "メモリー"
            '1
            frm_PcInfo.dgv_Hardware(1, myRow).Value = New Bitmap(My.Resources.Memory_SODIM_28x28)
            '2
            frm_PcInfo.dgv_Hardware(2, myRow).Value = Format(oManagement("TotalVisibleMemorySize") / 1024, "#,##0") & " MB（" & _
            Format(oManagement("TotalVisibleMemorySize") / 1024 / 1024, "#,##0") & " GB ）"

            ' 7/29/2021
            cls_Usage.RowMemory = myRow  '7/29/2021
            ' cls_Usage receives the raw kilobyte figure, not the rounded text.
            cls_Usage.TotalMemory = oManagement.Item("TotalVisibleMemorySize")
        Next
    End Sub


    Private Sub prc_Get_GPU()
        Dim aryGPU() As String
        Dim colIndex As Integer = 0
        '****************************************************************
        '4/23/2018  add j
        oSearcher = New System.Management.ManagementObjectSearcher  ' 7/9/2021
        ' One row per video controller; only the first row (j = 1) carries the label, so the
        ' following rows appear grouped under it.
        oSearcher.Query.QueryString = "SELECT * FROM Win32_VideoController"
        oManagementCollection = oSearcher.Get
        ' Sized to the adapter count, which also makes zero adapters a valid empty array.
        ReDim aryGPU(oManagementCollection.Count - 1)
        Dim j As Integer = 0
        For Each oManagement In oManagementCollection
            frm_PcInfo.dgv_Hardware.Rows.Add()
            myRow += 1
            j += 1
            If j = 1 Then
                '0
                frm_PcInfo.dgv_Hardware(0, myRow).Value = "グラフィックス"
            End If
            '1
            frm_PcInfo.dgv_Hardware(1, myRow).Value = New Bitmap(My.Resources.GPU_28x28)
            '2
            aryGPU(colIndex) = oManagement("Description")
            ' The new row's cell starts empty, so += just stores the adapter description.
            frm_PcInfo.dgv_Hardware(2, myRow).Value += aryGPU(colIndex)
            colIndex = 1
        Next
    End Sub


    Private Sub prc_Write_File_DesktopMonitor()  '7/29/2021
        If System.IO.File.Exists(TextFileName) Then
            System.IO.File.Delete(TextFileName)
        End If

        Dim cmd As New System.Diagnostics.Process()
        With cmd.StartInfo
            .FileName = System.Environment.GetEnvironmentVariable("ComSpec")
            .UseShellExecute = False
            .RedirectStandardOutput = True
            .RedirectStandardInput = False
            .CreateNoWindow = True
            ' Lists the desktop monitor instances into DesktopMonitor.txt, using the same
            ' deletion, shell and wait steps as the other writers.
            .Arguments = "/c ""wmic DESKTOPMONITOR List /Format > """ & TextFileName & """"""
        End With

        cmd.Start()
        cmd.WaitForExit()
        cmd.Close()
    End Sub


    ''' <summary>
    ''' A line containing Name= opens a monitor block. Its value becomes the display name, and the
    ''' lines up to the next line of length 1 or less are scanned for ScreenHeight and ScreenWidth.
    ''' </summary>
    Private Sub prc_Read_File_DesktopMonitor()  '7/29/2021
        Dim strLine As String
        Dim strvToColumn As String
        Dim strScreenHeight As String = ""
        Dim strScreenWidth As String = ""
        Dim position As Integer
        Dim rowIdx As Integer = 0

        Dim sr As New System.IO.StreamReader(TextFileName, System.Text.Encoding.Default)

        Do While sr.Peek() > -1
            strLine = sr.ReadLine()
            position = strLine.IndexOf("Name=")
            If position = -1 Then
                Continue Do
            Else
                position = strLine.IndexOf("=")
                strvToColumn = strLine.Substring(position + 1, (strLine.Length - position - 1))
                ' The line right after the Name line is read here and never checked for screen
                ' sizes; the inner loop's first test uses it.
                strLine = sr.ReadLine()
            End If
            Do While strLine.Length > 1
                strLine = sr.ReadLine()
                If strLine.Contains("ScreenHeight=") Then
                    position = strLine.IndexOf("=")
                    '2 (a record without the size shows the primary screen's)
                    strScreenHeight = strLine.Substring(position + 1).Trim
                    If strScreenHeight = "" Then strScreenHeight = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height
                End If
                If strLine.Contains("ScreenWidth=") Then
                    position = strLine.IndexOf("=")
                    '2
                    strScreenWidth = strLine.Substring(position + 1).Trim
                    If strScreenWidth = "" Then strScreenWidth = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
                    ' A row is added only when the ScreenWidth line is seen. It uses the latest
                    ' ScreenHeight read so far, which belongs to an earlier block if this block
                    ' has no height line before its width line.
                    frm_PcInfo.dgv_Hardware.Rows.Add()
                    myRow += 1
                    ' rowIdx makes only the first monitor row carry the label; the others get an
                    ' empty label cell.
                    If rowIdx = 0 Then
                        '0
                        frm_PcInfo.dgv_Hardware(0, myRow).Value = "モニター"
                        rowIdx += 1
                    Else
                        '0
                        frm_PcInfo.dgv_Hardware(0, myRow).Value = ""
                    End If
                    '1
                    frm_PcInfo.dgv_Hardware(1, myRow).Value = New Bitmap(My.Resources.Monitor_Desktop_28x28)
                    '2
                    frm_PcInfo.dgv_Hardware(2, myRow).Value = strvToColumn + " (" + strScreenWidth + " x " + strScreenHeight + ")"
                End If
            Loop
        Loop
        sr.Close()
    End Sub


    ' 8/13/2022
    Public Sub prc_Get_Drive()
        ' Returns root paths such as "C:\", which are copied into the class array so
        ' prc_Get_DriveType can read them by index.
        Dim arLogicalDrives() As String = IO.Directory.GetLogicalDrives()
        Dim count As Integer = arLogicalDrives.Length
        Dim cnt As Integer = 0

        ReDim aryDriveLetter(count - 1)

        For Each drive As String In arLogicalDrives
            aryDriveLetter(cnt) = drive
            cnt += 1
        Next

        '****************************************************************
        '08/25/2014    j
        Dim rowIdx As Integer = 0
        Dim lngMB As Long = 0
        Dim capacityUsed As Long = 0
        Dim capacityFree As Long = 0

        For j As Integer = 0 To aryDriveLetter.Length() - 1
            ' "C:\" becomes "C:", the form that the Win32_LogicalDisk DeviceID key uses.
            Dim driveLetter As String = aryDriveLetter(j).Replace("\", "")
            Dim dvrInfo As New Management.ManagementObject("Win32_LogicalDisk.DeviceID=""" & driveLetter & """")
            dvrInfo.Get()
            '09/07/2014 
            If IsDBNull(dvrInfo.Properties("FreeSpace").Value) Then
                driveFreeSpace = ""
                capacityFree = 0
            Else
                '09/04/2014 Free Space
                driveFreeSpace = Format(CLng(dvrInfo.Properties("FreeSpace").Value) / 1024 / 1024, "0,0") & "MB"
                ' The Double quotient is rounded into the Long, so capacityFree holds whole
                ' megabytes.
                capacityFree = CLng(dvrInfo.Properties("FreeSpace").Value) / 1024 / 1024    'actual size MB
                If CLng(dvrInfo.Properties("FreeSpace").Value) / 1024 / 1024 > 1024 Then
                    driveFreeSpace += "（" & Format(CLng(dvrInfo.Properties("FreeSpace").Value) / 1024 / 1024 / 1024, "0,0") & "GB）"
                End If
            End If

            '09/07/2014 
            If IsDBNull(dvrInfo.Properties("Size").Value) Then
                driveSize = ""
                capacityUsed = 0
            Else
                ' For example, 107,374,182,400 bytes gives lngMB = 102,400; with 51,200 MB free,
                ' capacityUsed is 51,200.
                lngMB = dvrInfo.Properties("Size").Value / 1024 / 1024
                driveSize = Format(lngMB, "0,0") & "MB"
                capacityUsed = lngMB - capacityFree
                If CLng(dvrInfo.Properties("Size").Value) / 1024 / 1024 > 1024 Then
                    driveSize += "（" & Format(CLng(dvrInfo.Properties("Size").Value) / 1024 / 1024 / 1024, "0,0") & "GB）"
                End If
            End If

            '2015/03/12     GetDriveType
            frm_PcInfo.dgv_Hardware.Rows.Add()
            myRow += 1
            prc_Get_DriveType(j)  '8/13/2022

            rowIdx += 1
            ' Only the first drive row carries the label.
            If rowIdx = 1 Then
                '0
                frm_PcInfo.dgv_Hardware(0, myRow).Value = "ドライブ"
            End If

            '2   09/07/2014
            If driveSize = "00MB" Then
                frm_PcInfo.dgv_Hardware(2, myRow).Value = "(" & driveLetter & ")   " & driveType & "  (no media)"
            Else
                frm_PcInfo.dgv_Hardware(2, myRow).Value =
                "(" & driveLetter & ")   " & driveType & "   [" &
                dvrInfo.Properties("VolumeName").Value & "]" & "   容量=" &
                driveSize & "   空き=" & driveFreeSpace
            End If

            ' The usage bar is drawn only when both used and free space are nonzero; a full drive,
            ' or one with no size data, gets the empty image in column 3.
            If capacityUsed <> 0 AndAlso capacityFree <> 0 Then
                '1
                Dim usedRatio As Integer
                Try
                    ' Assigning to an Integer rounds the result: 51,200 / 102,400 * 100 = 50.
                    usedRatio = capacityUsed / lngMB * 100
                    prc_Set_Image_Ratio(usedRatio)  '8/13/2022

                Catch ex As Exception
                    ' Any error while drawing is shown in a message box and logged, and the loop
                    ' then moves on to the next drive.
                    MessageBox.Show("[cls_Info_OS_Hardware] prc_Get_Drive_Info (2)" & vbCr & ex.Message)
                    Debug.WriteLine("capacityUsed=" & Format(capacityUsed, "#,###0") & vbCr &
                    "capacityFree=" & Format(capacityFree, "#,##0"))

                End Try
            Else
                '3
                frm_PcInfo.dgv_Hardware(3, myRow).Value = New Bitmap(My.Resources.img_Empty)
            End If
        Next
    End Sub


    '8/13/2022
    Public Sub prc_Set_Image_Ratio(usedRatio As Integer)
        ' The bitmap is as wide as column 3 and 30 pixels high, and the used image is stretched to
        ' the ratio of that width. For example, a width of 200 at 50 gives a 100-pixel bar as tall
        ' as the row template.
        Dim arrowImage As New Bitmap(frm_PcInfo.dgv_Hardware.Columns(3).Width, 30)
        Dim gr As Graphics = Graphics.FromImage(arrowImage)
        Dim usedImage As System.Drawing.Image = My.Resources.img_Used
        Dim usedImageWidth As Integer = frm_PcInfo.dgv_Hardware.Columns(3).Width * (usedRatio / 100)
        Dim usedImageHeight As Integer = frm_PcInfo.dgv_Hardware.RowTemplate.Height
        gr.DrawImage(usedImage, 0, 0, usedImageWidth, usedImageHeight)
        Dim fnt As New Font("Times New Roman", 11)
        ' The percentage text is drawn in white at offset (5, 4), on top of the bar.
        gr.DrawString(usedRatio.ToString & "%", fnt, System.Drawing.Brushes.White, 5, 4)
        fnt.Dispose()
        ' Writes into the current myRow, so the caller must have added the row first. Column 4 is
        ' set to True on every row that gets a bar.
        frm_PcInfo.dgv_Hardware(3, myRow).Value = arrowImage
        frm_PcInfo.dgv_Hardware(4, myRow).Value = True

        ' The drawing objects are released once the bitmap has been stored; arrowImage stays alive
        ' as the cell's value.
        usedImage.Dispose()
        gr.Dispose()
    End Sub


    Private Sub prc_Get_DriveType(idx As Integer)
        ' Builds DriveInfo from the drive letter alone, for example "C".
        Dim d As New System.IO.DriveInfo(aryDriveLetter(idx).Substring(0, 1))
        ' Every DriveType member has a case, so each call sets driveType and the icon cell for the
        ' current row.
        Select Case d.DriveType
            Case System.IO.DriveType.CDRom
                driveType = "光学ドライブ"
                frm_PcInfo.dgv_Hardware(1, myRow).Value = New Bitmap(My.Resources.Device_CD_28x28)


            Case System.IO.DriveType.Fixed
                driveType = "固定ディスク"
                frm_PcInfo.dgv_Hardware(1, myRow).Value = New Bitmap(My.Resources.Device_HDD_28x28)

            Case System.IO.DriveType.Network
                driveType = "ネットワークドライブ"
                frm_PcInfo.dgv_Hardware(1, myRow).Value = New Bitmap(My.Resources.Device_network_HDD_3_28x28)


            Case System.IO.DriveType.NoRootDirectory
                driveType = "ルートディレクトリがない"
                frm_PcInfo.dgv_Hardware(1, myRow).Value = New Bitmap(My.Resources.img_Honeydew)

            Case System.IO.DriveType.Ram
                driveType = "RAMディスク"
                frm_PcInfo.dgv_Hardware(1, myRow).Value = New Bitmap(My.Resources.Memory_SODIM_28x28)


            Case System.IO.DriveType.Removable
                driveType = "リムーバブルドライブ"
                frm_PcInfo.dgv_Hardware(1, myRow).Value = New Bitmap(My.Resources.Device_Removable_1_28x28)


            Case System.IO.DriveType.Unknown
                driveType = "不明"
                frm_PcInfo.dgv_Hardware(1, myRow).Value = New Bitmap(My.Resources.img_Honeydew)

        End Select
    End Sub


    ' 8/14/2022
    Private Sub prc_Get_Printer()
        ' A new PrintDocument's settings name the system default printer, which is compared with
        ' each installed name below to mark the default.
        Dim printerDoc As New Printing.PrintDocument
        Dim c_defaultPrinter As String = printerDoc.PrinterSettings.PrinterName
        Dim rowIdx As Integer = 0

        ' Adds one row per installed printer, with the label on the first row only; with no
        ' printers, no rows are added.
        For Each installedPrinter As String In Printing.PrinterSettings.InstalledPrinters
            frm_PcInfo.dgv_Hardware.Rows.Add()
            myRow += 1
            rowIdx += 1
            If rowIdx = 1 Then
                '0
                frm_PcInfo.dgv_Hardware(0, myRow).Value = "プリンター"
            End If
            If installedPrinter = c_defaultPrinter Then
                '1
                frm_PcInfo.dgv_Hardware(1, myRow).Value = New Bitmap(My.Resources.Check_Green_28x28)
                '2
                frm_PcInfo.dgv_Hardware(2, myRow).Value = installedPrinter & "（通常使用するプリンター）"
            Else
                '1
                frm_PcInfo.dgv_Hardware(1, myRow).Value = New Bitmap(My.Resources.Printer_LinedImage_28x28)
                '2
                frm_PcInfo.dgv_Hardware(2, myRow).Value = installedPrinter
            End If

        Next
    End Sub


    Private Sub prc_Write_File_NIC() '7/29/2021
        If System.IO.File.Exists(TextFileName) Then
            System.IO.File.Delete(TextFileName)
        End If

        Dim cmd As New System.Diagnostics.Process()
        With cmd.StartInfo
            .FileName = System.Environment.GetEnvironmentVariable("ComSpec")
            .UseShellExecute = False
            .RedirectStandardOutput = True
            .RedirectStandardInput = False
            .CreateNoWindow = True
            ' Lists network adapters into NIC.txt, using the same deletion, shell and wait steps
            ' as the other writers.
            .Arguments = "/c ""wmic NIC List /Format > """ & TextFileName & """"""
        End With

        cmd.Start()
        cmd.WaitForExit()
        cmd.Close()
    End Sub


    ''' <summary>
    ''' A line containing MACAddress= opens an adapter block. The lines up to the next line of
    ''' length 1 or less are scanned, and a row is added at the ProductName line, pairing that name
    ''' with this block's MAC value.
    ''' </summary>
    Private Sub prc_Read_File_NIC() '7/29/2021
        Dim strLine As String
        Dim strvToColumn As String
        Dim strProductName As String = ""
        Dim position As Integer
        Dim rowIdx As Integer = 0

        Dim sr As New System.IO.StreamReader(TextFileName, System.Text.Encoding.Default)

        Do While sr.Peek() > -1
            strLine = sr.ReadLine()
            position = strLine.IndexOf("MACAddress=")
            If position = -1 Then
                Continue Do
            Else
                ' "MACAddress=" alone is 11 characters, so an adapter with no MAC value is skipped
                ' and gets no row.
                If strLine.Length < 12 Then
                    Continue Do
                Else
                    ' Takes the 17 characters after the 11-character key, which assumes the key
                    ' starts the line and the value is a full colon-separated MAC.
                    strvToColumn = strLine.Substring(11, 17)
                    strLine = sr.ReadLine()

                End If
            End If
            Do While strLine.Length > 1
                strLine = sr.ReadLine()
                If strLine.Contains("ProductName=") Then
                    position = strLine.IndexOf("=")
                    strProductName = strLine.Substring(position + 1, (strLine.Length - position - 1))
                    frm_PcInfo.dgv_Hardware.Rows.Add()
                    myRow += 1
                    ' Only the first NIC row carries the label.
                    If rowIdx = 0 Then
                        '0
                        frm_PcInfo.dgv_Hardware(0, myRow).Value = "NIC"
                        rowIdx += 1
                    Else
                        '0
                        frm_PcInfo.dgv_Hardware(0, myRow).Value = ""
                    End If

                    '1
                    frm_PcInfo.dgv_Hardware(1, myRow).Value = New Bitmap(My.Resources.Network_Earth_28x28)
                    '2
                    frm_PcInfo.dgv_Hardware(2, myRow).Value = strProductName + " [" + strvToColumn + "]"
                End If

            Loop
        Loop
        sr.Close()
    End Sub


    Private Sub prc_Write_File_SoundDev() '7/29/2021
        If System.IO.File.Exists(TextFileName) Then
            System.IO.File.Delete(TextFileName)
        End If

        Dim cmd As New System.Diagnostics.Process()
        With cmd.StartInfo
            .FileName = System.Environment.GetEnvironmentVariable("ComSpec")
            .UseShellExecute = False
            .RedirectStandardOutput = True
            .RedirectStandardInput = False
            .CreateNoWindow = True
            ' Lists sound devices into SoundDev.txt, using the same deletion, shell and wait steps
            ' as the other writers.
            .Arguments = "/c ""wmic SoundDev List /Format > """ & TextFileName & """"""
        End With

        cmd.Start()
        cmd.WaitForExit()
        cmd.Close()
    End Sub


    ''' <summary>
    ''' Adds one row for each line containing ProductName=, showing the text after the first "=";
    ''' the label appears only on the first sound row.
    ''' </summary>
    Private Sub prc_Read_File_SoundDev() '7/29/2021
        Dim strLine As String
        Dim colProductName As String
        Dim position As Integer
        Dim rowIdx As Integer = 0

        Dim sr As New System.IO.StreamReader(TextFileName, System.Text.Encoding.Default)

        Do While sr.Peek() > -1
            strLine = sr.ReadLine()
            position = strLine.IndexOf("ProductName=")
            If position = -1 Then
                Continue Do
            Else
                position = strLine.IndexOf("=")
                colProductName = strLine.Substring(position + 1, (strLine.Length - position - 1))
                frm_PcInfo.dgv_Hardware.Rows.Add()
                myRow += 1
                If rowIdx = 0 Then
                    '0
                    frm_PcInfo.dgv_Hardware(0, myRow).Value = "サウンド"
                    rowIdx += 1
                Else
                    '0
                    frm_PcInfo.dgv_Hardware(0, myRow).Value = ""
                End If
                '1
                frm_PcInfo.dgv_Hardware(1, myRow).Value = New Bitmap(My.Resources.Speaker_28x28)
                '2
                frm_PcInfo.dgv_Hardware(2, myRow).Value = colProductName
            End If
        Loop
        sr.Close()
    End Sub


End Class
