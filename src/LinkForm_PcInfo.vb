' Fills a window with the calling application's name, version, mode and icon, plus
' operating-system and hardware details gathered from WMI, the Environment and Screen classes,
' DriveInfo and the default printer settings. The Load handler runs the steps in a fixed order:
' labels, grid styling, OS rows, hardware label rows, hardware values, icon, then layout. The
' hardware step reads row positions laid down by the preparing step, and reuses the shared WMI
' searcher and collection fields for each query. Screen sizes and drive details pass between
' helper methods through private fields. Three buttons start Windows system tools.
Option Explicit On
Option Strict On

Imports System.Drawing.Printing
Imports System.IO
Imports System.Management
Imports System.Net
Imports System.Runtime.InteropServices

Public Class LinkForm_PcInfo

    '------------------------------------------------------------------------------------------'
    '   Const, Declaration                                                                     '
    '------------------------------------------------------------------------------------------'
    ' アプリを呼び出し元から受け取る
    Public ReturnCode As Integer

    ''' <summary>
    ''' The caller sets these before showing the form; the Load handler copies them into labels, and
    ''' AppExePath is the file whose shell icon is shown.
    ''' </summary>
    Public AppName As String
    Public AppDescription As String
    Public AppVersion As String
    Public AppMode As String
    Public AppExePath As String

    ' アプリケーションのアイコンを取得する
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)> Private Structure SHFILEINFO
        ''' <summary>
        ''' The layout is sequential with ANSI fixed-length buffers of 260 and 80 characters, so
        ''' that Marshal.SizeOf gives the size SHGetFileInfo expects in cbFileInfo.
        ''' </summary>
        Public hIcon As IntPtr
        Public iIcon As IntPtr
        Public dwAttributes As Integer

        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)> Public szDisplayName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80)> Public szTypeName As String
    End Structure

    ''' <summary>
    ''' Declared Ansi to match the ANSI layout of SHFILEINFO; with SHGFI_ICON the icon handle comes
    ''' back in the structure's hIcon.
    ''' </summary>
    Private Declare Ansi Function SHGetFileInfo Lib "shell32.dll" (ByVal pszPath As String, ByVal dwFileAttributes As Integer, ByRef psfi As SHFILEINFO, ByVal cbFileInfo As Integer, ByVal uFlags As Integer) As IntPtr
    Private Declare Function DestroyIcon Lib "user32.dll" (ByVal hIcon As IntPtr) As Boolean
    ''' <summary>
    ''' Only SHGFI_ICON is passed; with no size flag added it equals SHGFI_LARGEICON, which is zero.
    ''' </summary>
    Const SHGFI_ICON As Integer = &H100
    Const SHGFI_LARGEICON As Integer = &H0
    Const SHGFI_SMALLICON As Integer = &H1 ' 1

    ' WMI
    Private oSearcher As New ManagementObjectSearcher   '作成したクエリーを取得する
    ''' <summary>
    ''' Each WMI query in the hardware section replaces these, and they are set to Nothing when that
    ''' section ends.
    ''' </summary>
    Private oManagementCollection As ManagementObjectCollection
    Private oManagement As ManagementObject

    ''' <summary>
    ''' Set by prc_Get_ScreenResolution and read straight after by prc_Store_DgvHardware; sizes for
    ''' screens that do not exist stay 0.
    ''' </summary>
    Private MonitorCount As Integer
    Private PrimaryWidth As Integer
    Private PrimaryHeight As Integer
    Private SecondaryWidth As Integer
    Private SecondaryHeight As Integer
    Private ThirdWidth As Integer
    Private ThirdHeight As Integer

    ''' <summary>
    ''' Filled by prc_Get_DriveInfo; prc_Get_DriveType reads an entry by index and leaves its label
    ''' in DriveType for the caller to use.
    ''' </summary>
    Private AryDriveLetter() As String
    Private DriveType As String
    Private DriveSize As String
    Private DriveFreeSpace As String

    ''' <summary>
    ''' Used as the column header background of both grids and as the name of the hover colours,
    ''' though the buttons use their own literal colours.
    ''' </summary>
    Private ColorMouseLeave As Color = Color.AliceBlue
    Private ColorMouseEnter As Color = Color.Yellow

    Private VersionBuild As String

    '------------------------------------------------------------------------------------------'
    '   Initialize Form                                                                        '
    '------------------------------------------------------------------------------------------'
    Private Sub LinkForm_PcInfo_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

        ' The app labels and grid styling come first, because the later steps write into the grid
        ' columns that prc_Set_DGV configures.
        Call prc_Get_AppInfo()
        Call prc_Set_DGV()

        ' prc_Prepare_DgvHardware must run before prc_Store_DgvHardware, which writes values by
        ' fixed row index into the rows it creates.
        Call prc_Store_DgvOS()
        Call prc_Prepare_DgvHardware()
        Call prc_Store_DgvHardware()
        Call prc_Get_IconImage()

        ' Adding rows can leave a cell selected, so both grids start with no highlighted row.
        dgv_OS.ClearSelection()
        dgv_Hardware.ClearSelection()

        ' Also run on every SizeChanged, so the OS value column and the buttons follow the form
        ' size.
        Call prc_Adjust_Controls()

    End Sub

    '------------------------------------------------------------------------------------------'
    '   Set DataGridView                                                                       '
    '------------------------------------------------------------------------------------------'
    Private Sub prc_Set_DGV()

        ' OS Infomation ---------------------------------------
        With dgv_OS
            .EnableHeadersVisualStyles = False              ' 他のテーマでグレイになるのを防ぐ
            .ColumnHeadersDefaultCellStyle.BackColor = ColorMouseLeave
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            .BackgroundColor = Color.White
            .MultiSelect = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .CellBorderStyle = DataGridViewCellBorderStyle.None
            .GridColor = Color.Gray

            .AdvancedCellBorderStyle.Left = DataGridViewAdvancedCellBorderStyle.None
            .AdvancedCellBorderStyle.Right = DataGridViewAdvancedCellBorderStyle.None

            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            .ColumnHeadersVisible = True
            .ColumnHeadersHeight = 30
            .RowHeadersVisible = False

            .AllowUserToAddRows = False
            .AllowUserToResizeColumns = True
            .AllowUserToResizeRows = False
            .AllowUserToOrderColumns = False
            .ScrollBars = ScrollBars.Vertical

            .RowTemplate.Height = 26
            .RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            ' Column 0 holds the item labels and stays frozen at 160 pixels; prc_Adjust_Controls
            ' later stretches column 1 to the remaining width.
            .Columns(0).Frozen = True
            .Columns(0).HeaderText = ""
            .Columns(1).HeaderText = "ＯＳ情報"
            .Columns(0).Width = 160
            .Columns(1).Width = 300

            .Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        End With

        ' Hardware Infomation ---------------------------------
        With dgv_Hardware
            .EnableHeadersVisualStyles = False              ' 他のテーマでグレイになるのを防ぐ
            .ColumnHeadersDefaultCellStyle.BackColor = ColorMouseLeave
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None

            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            .ColumnHeadersVisible = True
            .ColumnHeadersHeight = 30
            .RowHeadersVisible = False

            .AllowUserToAddRows = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .AllowUserToOrderColumns = False

            .BackgroundColor = Color.White
            .MultiSelect = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .CellBorderStyle = DataGridViewCellBorderStyle.None
            .GridColor = Color.Gray

            .AdvancedCellBorderStyle.Left = DataGridViewAdvancedCellBorderStyle.None
            .AdvancedCellBorderStyle.Right = DataGridViewAdvancedCellBorderStyle.None

            ' Column 1 of this grid is later set to 1000 pixels, so long hardware lines need a
            ' horizontal scroll bar.
            .ScrollBars = ScrollBars.Both

            .RowTemplate.Height = 26
            .RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Columns(0).Frozen = True
            .Columns(0).HeaderText = ""
            .Columns(1).HeaderText = "ハードウェア情報"
            .Columns(0).Width = 160
            .Columns(1).Width = 300

            .Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        End With

    End Sub

    '------------------------------------------------------------------------------------------'
    '   OS                                                                                     '
    '------------------------------------------------------------------------------------------'
    Private Sub prc_Get_AppInfo()

        ' For example, an AppName of "Tool" and an AppDescription of "Viewer" give "Tool
        ' (Viewer)".
        lbl_AppName.Text = AppName & "  (" & AppDescription & ")"

        lbl_AppVersion.Text = AppVersion
        lbl_AppMode.Text = AppMode

    End Sub

    Private Sub prc_Get_IconImage()
        Dim objFI As New SHFILEINFO
        Dim hImg As IntPtr
        Dim appIcon As Icon

        ' The return value is non-zero on success, and the icon handle is placed in objFI.hIcon.
        hImg = SHGetFileInfo(AppExePath, 0, objFI, Marshal.SizeOf(objFI), (SHGFI_ICON))

        If Not hImg.Equals(IntPtr.Zero) Then    'Error check
            appIcon = Icon.FromHandle(objFI.hIcon)
            ' The bitmap is taken before the Icon object is disposed and the shell handle is
            ' released with DestroyIcon.
            pct_App_Icon.BackgroundImage = appIcon.ToBitmap
            appIcon.Dispose()
            DestroyIcon(objFI.hIcon)
        End If

    End Sub


    Private Sub prc_Store_DgvOS()

        Dim ocOS As New ManagementClass("Win32_OperatingSystem")
        Dim ociOS As ManagementObjectCollection = ocOS.GetInstances

        ' RowCount is read once, so removing row 0 that many times empties the grid; with
        ' AllowUserToAddRows off, no new-row placeholder remains.
        For intIndx As Integer = 0 To dgv_OS.RowCount - 1
            dgv_OS.Rows.RemoveAt(0)
        Next intIndx

        dgv_OS.Rows.Add()
        dgv_OS(0, 0).Value = "ＯＳ"
        dgv_OS.Rows.Add()
        dgv_OS(0, 1).Value = "バージョン（ビルド）"
        dgv_OS.Rows.Add()
        dgv_OS(0, 2).Value = "サービスパック"
        dgv_OS.Rows.Add()
        dgv_OS(0, 3).Value = "動作"
        dgv_OS.Rows.Add()
        dgv_OS(0, 4).Value = "ディレクトリー"
        dgv_OS.Rows.Add()
        dgv_OS(0, 5).Value = "プロダクトＩＤ"
        dgv_OS.Rows.Add()
        dgv_OS(0, 6).Value = "インストール日"

        ' The bitness row is filled from Environment before the WMI loop; the loop never writes
        ' row 3.
        If Environment.Is64BitOperatingSystem = True Then
            dgv_OS(1, 3).Value = "64-bit"
        Else
            dgv_OS(1, 3).Value = "32-bit"
        End If

        Dim strVerTemp As String
        Dim intPosition As Integer
        Dim strVersion As String
        Dim strBuild As String
        Dim intLength As Integer

        For Each objOSInfo As ManagementObject In ociOS
            dgv_OS(1, 0).Value = objOSInfo("Caption")

            ' The text after the last dot becomes the build. For "1.2.345" the position is 3 and
            ' the length is 7 - 3 - 1 = 3, giving "1.2  (Build 345)".
            strVerTemp = objOSInfo("Version").ToString
            intPosition = strVerTemp.LastIndexOf(".")
            intLength = strVerTemp.Length - intPosition - 1
            strVersion = strVerTemp.Substring(0, intPosition)
            strBuild = strVerTemp.Substring(intPosition + 1, intLength)

            dgv_OS(1, 1).Value = strVersion & "  (Build " & strBuild & ")"

            ' A missing service pack arrives as DBNull or Nothing, and either is shown as "-".
            If IsDBNull(objOSInfo("CSDVersion")) = True OrElse objOSInfo("CSDVersion") Is Nothing Then
                dgv_OS(1, 2).Value = "-"
            Else
                dgv_OS(1, 2).Value = objOSInfo("CSDVersion")
            End If
            dgv_OS(1, 4).Value = objOSInfo("WindowsDirectory")
            dgv_OS(1, 5).Value = objOSInfo("SerialNumber")
            ' InstallDate is a WMI datetime string that begins with the year, month and day, so
            ' characters 0–3, 4–5 and 6–7 are joined with "/".
            dgv_OS(1, 6).Value = objOSInfo("InstallDate").ToString.Substring(0, 4) & "/" & objOSInfo("InstallDate").ToString.Substring(4, 2) & "/" & objOSInfo("InstallDate").ToString.Substring(6, 2)

            objOSInfo.Dispose()
        Next objOSInfo

        ociOS.Dispose()
        ocOS.Dispose()

    End Sub

    '------------------------------------------------------------------------------------------'
    '   Hardware                                                                               '
    '------------------------------------------------------------------------------------------'
    Private Sub prc_Prepare_DgvHardware()

        '------------------------------------------------------
        ' 初　期　化
        '------------------------------------------------------
        For intIndx As Integer = 0 To dgv_Hardware.RowCount - 1
            dgv_Hardware.Rows.RemoveAt(0)
        Next intIndx

        dgv_Hardware.Rows.Add()
        dgv_Hardware(0, 0).Value = "メーカー"
        dgv_Hardware.Rows.Add()
        dgv_Hardware(0, 1).Value = "モデル（S/N）"
        dgv_Hardware.Rows.Add()
        dgv_Hardware(0, 2).Value = "コンピューター名"
        dgv_Hardware.Rows.Add()
        dgv_Hardware(0, 3).Value = "ＣＰＵ"
        dgv_Hardware.Rows.Add()
        dgv_Hardware(0, 4).Value = "グラフィック"
        dgv_Hardware.Rows.Add()
        dgv_Hardware(0, 5).Value = "メモリー"
        dgv_Hardware.Rows.Add()
        dgv_Hardware(0, 6).Value = "画面解像度"
        dgv_Hardware.Rows.Add()
        dgv_Hardware(0, 7).Value = "標準プリンター"
        dgv_Hardware.Rows.Add()
        dgv_Hardware(0, 8).Value = "ドライブ"

    End Sub

    Private Sub prc_Store_DgvHardware()

        '------------------------------------------------------
        ' Computer System
        '------------------------------------------------------
        oSearcher = New ManagementObjectSearcher()
        ' Manufacturer goes in row 0 and Model in row 1; the BIOS step below appends the serial
        ' number to whatever text is already in row 1.
        oSearcher.Query.QueryString = "SELECT * FROM Win32_ComputerSystem"
        oManagementCollection = oSearcher.Get

        For Each objMO As ManagementObject In oManagementCollection
            dgv_Hardware(1, 0).Value = objMO("Manufacturer")
            dgv_Hardware(1, 1).Value = objMO("Model")
        Next

        '------------------------------------------------------
        ' Serial Number
        '------------------------------------------------------
        oSearcher = New ManagementObjectSearcher()
        oSearcher.Query.QueryString = "SELECT * FROM Win32_BIOS"
        oManagementCollection = oSearcher.Get

        For Each objMO As ManagementObject In oManagementCollection
            ' Each BIOS instance appends a "（S/N: …）" suffix to the model text.
            dgv_Hardware(1, 1).Value = dgv_Hardware(1, 1).Value.ToString & "（S/N: " & objMO("SerialNumber").ToString & "）"
        Next
        '------------------------------------------------------
        ' Computer Name
        '------------------------------------------------------
        dgv_Hardware(1, 2).Value = Dns.GetHostName()

        '------------------------------------------------------
        ' CPU
        '------------------------------------------------------
        oSearcher = New ManagementObjectSearcher()
        oSearcher.Query.QueryString = "SELECT * FROM Win32_Processor"
        oManagementCollection = oSearcher.Get

        For Each objMO As ManagementObject In oManagementCollection
            ' Every processor instance overwrites row 3 with its own name, so when there are
            ' several, the last one's line is what remains.
            dgv_Hardware(1, 3).Value = objMO("Name")

            ' Architecture codes 0, 1, 2, 3, 6 and 9 get a tag; any other code adds nothing before
            ' the core count.
            Select Case CType(objMO("Architecture"), Integer)
                Case 0 : dgv_Hardware(1, 3).Value = dgv_Hardware(1, 3).Value.ToString & " [x86]"
                Case 1 : dgv_Hardware(1, 3).Value = dgv_Hardware(1, 3).Value.ToString & " [MIPS]"
                Case 2 : dgv_Hardware(1, 3).Value = dgv_Hardware(1, 3).Value.ToString & " [Alpha]"
                Case 3 : dgv_Hardware(1, 3).Value = dgv_Hardware(1, 3).Value.ToString & " [PowerPC]"
                Case 6 : dgv_Hardware(1, 3).Value = dgv_Hardware(1, 3).Value.ToString & " [IA64]"
                Case 9 : dgv_Hardware(1, 3).Value = dgv_Hardware(1, 3).Value.ToString & " [x64]"
            End Select

            ' For example, a name "CPU" with architecture 9 and 4 cores ends as "CPU [x64], 4
            ' Core(s)".
            dgv_Hardware(1, 3).Value = dgv_Hardware(1, 3).Value.ToString & ", " & objMO("NumberOfCores").ToString & " Core(s)"
        Next

        '------------------------------------------------------
        ' グラフィック
        '------------------------------------------------------
        Call prc_Get_VideoController()

        '------------------------------------------------------
        ' メモリー
        '------------------------------------------------------
        oSearcher = New ManagementObjectSearcher()
        oSearcher.Query.QueryString = "SELECT * FROM Win32_OperatingSystem"
        oManagementCollection = oSearcher.Get

        For Each objMO As ManagementObject In oManagementCollection
            ' TotalVisibleMemorySize is in kilobytes, so one division by 1024 gives MB and two
            ' give GB. For 8,388,608 KB this shows "8,192 MB（8 GB ）".
            dgv_Hardware(1, 5).Value = Format(CType(objMO("TotalVisibleMemorySize"), Integer) / 1024, "#,##0") & " MB（" & Format(CType(objMO("TotalVisibleMemorySize"), Integer) / 1024 / 1024, "#,##0") & " GB ）"
        Next

        '------------------------------------------------------
        ' 画面解像度
        '------------------------------------------------------
        Call prc_Get_ScreenResolution()

        ' At most three screens are listed: [1] the primary, then [2] and [3] in Screen.AllScreens order.
        dgv_Hardware(1, 6).Value = "[1] " & CStr(PrimaryWidth) & " x " & CStr(PrimaryHeight)
        If MonitorCount > 1 Then
            dgv_Hardware(1, 6).Value = dgv_Hardware(1, 6).Value.ToString & "  [2] " & CStr(SecondaryWidth) & " x " & CStr(SecondaryHeight)
            If MonitorCount > 2 Then
                dgv_Hardware(1, 6).Value = dgv_Hardware(1, 6).Value.ToString & "  [3] " & CStr(ThirdWidth) & " x " & CStr(ThirdHeight)
            End If
        End If

        '------------------------------------------------------
        ' 標準プリンター
        '------------------------------------------------------
        Dim prtDocument As New PrintDocument
        ' A new PrintDocument's PrinterSettings refer to the default printer, so its name is the
        ' one shown.
        dgv_Hardware(1, 7).Value = prtDocument.PrinterSettings.PrinterName


        Call prc_Get_DriveInfo()

        ' prc_Get_DriveInfo has already run its own per-disk queries, so the shared WMI fields can
        ' be released here.
        oSearcher = Nothing
        oManagementCollection = Nothing
        oManagement = Nothing

    End Sub

    Private Sub prc_Get_VideoController()

        Dim intIndx As Integer
        Dim strController() As String = Nothing

        intIndx = 0

        oSearcher = New ManagementObjectSearcher()
        oSearcher.Query.QueryString = "SELECT * FROM Win32_VideoController"
        oManagementCollection = oSearcher.Get

        ' The array has one slot per controller; slots for controllers without a description stay
        ' Nothing.
        ReDim strController(oManagementCollection.Count - 1)
        dgv_Hardware(1, 4).Value = ""

        For Each objMO As ManagementObject In oManagementCollection
            ' Controllers whose Description is DBNull or Nothing are skipped without advancing
            ' intIndx, so the visible numbering stays consecutive.
            If IsDBNull(objMO("Description")) = True OrElse objMO("Description") Is Nothing Then
            Else
                ' Two controllers "A" and "B" give "[1] A  [2] B  ", with two trailing spaces
                ' after each entry.
                strController(intIndx) = "[" & intIndx + 1 & "] " & objMO("Description").ToString & "  "
                dgv_Hardware(1, 4).Value = dgv_Hardware(1, 4).Value.ToString & strController(intIndx)
                intIndx = intIndx + 1
            End If
        Next

    End Sub

    Private Sub prc_Get_ScreenResolution()

        PrimaryWidth = Screen.PrimaryScreen.Bounds.Width
        PrimaryHeight = Screen.PrimaryScreen.Bounds.Height

        SecondaryWidth = 0
        SecondaryHeight = 0
        ThirdWidth = 0
        ThirdHeight = 0

        '複数モニタの数の取得
        Dim screens() As Screen = Screen.AllScreens
        MonitorCount = screens.Length
        ' The primary screen first, so the others follow it.
        screens = {Screen.PrimaryScreen}.Concat(screens.Where(Function(s) Not s.Primary)).ToArray()

        ' A count of 2 fills the second size, and 3 or more the second and third.
        Select Case MonitorCount
            Case 2
                SecondaryWidth = screens(1).Bounds.Width
                SecondaryHeight = screens(1).Bounds.Height
            Case Is >= 3
                SecondaryWidth = screens(1).Bounds.Width
                SecondaryHeight = screens(1).Bounds.Height
                ThirdWidth = screens(2).Bounds.Width
                ThirdHeight = screens(2).Bounds.Height
        End Select

    End Sub

    Private Sub prc_Get_DriveInfo()

        ' 1. Local Disc
        Dim intTotalDrive As Integer
        Dim intIndx As Integer

        ' GetLogicalDrives returns roots such as "C:\", and those strings are copied in order into
        ' AryDriveLetter.
        Dim aryDrives() As String = IO.Directory.GetLogicalDrives
        intTotalDrive = aryDrives.Length     ' ローカルディスクの数を取得

        ReDim AryDriveLetter(intTotalDrive - 1)
        intIndx = 0

        For Each dName As String In aryDrives
            AryDriveLetter(intIndx) = dName
            intIndx = intIndx + 1
        Next

        ' Drive i is written to row 8 + i; row 8 already exists from prc_Prepare_DgvHardware, and
        ' one more row is added for each later drive.
        For intIndx = 0 To AryDriveLetter.Length - 1
            Call prc_Get_DriveType(intIndx)

            ' Removing the backslash turns "C:\" into "C:", the form Win32_LogicalDisk uses for
            ' its DeviceID key.
            Dim strDeviceID As String = AryDriveLetter(intIndx).Replace("\", "")
            Dim objDisk As New ManagementObject("Win32_LogicalDisk.DeviceID=""" & strDeviceID & """")

            ' Get loads the disk's properties so that Size, FreeSpace and VolumeName can be read
            ' below.
            objDisk.Get()

            If IsDBNull(objDisk.Properties("Size").Value) Then
                DriveSize = ""
            Else
                ' Bytes divided twice by 1024 give MB, and above 1024 MB a GB figure is added. For
                ' 500,107,862,016 bytes this gives "476,940MB（466GB）"; a size of 0 formats as
                ' "00MB" under "0,0".
                DriveSize = Format(CType(objDisk.Properties("Size").Value, Long) / 1024 / 1024, "0,0") & "MB"
                If (CType(objDisk.Properties("Size").Value, Long) / 1024 / 1024) > 1024 Then
                    DriveSize = DriveSize & "（" & Format(CType(objDisk.Properties("Size").Value, Long) / 1024 / 1024 / 1024, "0,0") & "GB）"
                End If
            End If

            If IsDBNull(objDisk.Properties("FreeSpace").Value) Then
                DriveFreeSpace = ""
            Else
                DriveFreeSpace = Format(CType(objDisk.Properties("FreeSpace").Value, Long) / 1024 / 1024, "0,0") & "MB"
                If (CType(objDisk.Properties("FreeSpace").Value, Long) / 1024 / 1024) > 1024 Then
                    DriveFreeSpace = DriveFreeSpace & "（" & Format(CType(objDisk.Properties("FreeSpace").Value, Long) / 1024 / 1024 / 1024, "0,0") & "GB）"
                End If
            End If

            ' Index 0 uses the prepared row 8, so rows are added only from the second drive on.
            If intIndx > 0 Then
                dgv_Hardware.Rows.Add()
            End If

            ' "00MB" is the text that a zero Size produces, and it is shown as no media instead of
            ' listing the volume name and free space.
            If DriveSize = "00MB" Then
                dgv_Hardware(1, 8 + intIndx).Value = "(" & strDeviceID & ")   " & DriveType & "  (no media)"
            Else
                dgv_Hardware(1, 8 + intIndx).Value = "(" & strDeviceID & ")   " & DriveType & "   [" & objDisk.Properties("VolumeName").Value.ToString & "]   容量=" & DriveSize & "   空き容量=" & DriveFreeSpace
            End If
        Next intIndx

    End Sub

    Private Sub prc_Get_DriveType(ByVal idx As Integer)

        ' DriveInfo is built from the first character, the drive letter, and each DriveType value
        ' gets a label in the Select below.
        Dim di As DriveInfo = New DriveInfo(AryDriveLetter(idx).Substring(0, 1))

        Select Case di.DriveType
            Case IO.DriveType.CDRom
                DriveType = "光学ドライブ"
            Case IO.DriveType.Fixed
                DriveType = "固定ディスク"
            Case IO.DriveType.Network
                DriveType = "ネットワークドライブ"
            Case IO.DriveType.NoRootDirectory
                DriveType = "ルートディレクトリがない"
            Case IO.DriveType.Ram
                DriveType = "RAMディスク"
            Case IO.DriveType.Removable
                DriveType = "リムーバブルドライブ"
            Case IO.DriveType.Unknown
                DriveType = "不明"
        End Select

    End Sub

    Private Sub LinkForm_PcInfo_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.SizeChanged
        Call prc_Adjust_Controls()
    End Sub

    Private Sub prc_Adjust_Controls()

        ' The value column takes the grid width minus the 160-pixel label column, so the OS grid
        ' needs no horizontal scrolling.
        dgv_OS.Columns(1).Width = dgv_OS.Width - 160
        ' The hardware value column keeps a fixed 1000-pixel width whatever the form size, and the
        ' grid scrolls sideways instead.
        dgv_Hardware.Columns(1).Width = 1000

        ' The three buttons sit in a row 30 pixels in from the status strip's left edge and 4
        ' pixels below its top, each 20 pixels after the previous one.
        btn_Version_Info.Location = New Point(StatusStrip1.Left + 30, StatusStrip1.Location.Y + 4)
        btn_System_Info.Location = New Point(btn_Version_Info.Left + btn_Version_Info.Width + 20, StatusStrip1.Location.Y + 4)
        btn_System_Property.Location = New Point(btn_System_Info.Left + btn_System_Info.Width + 20, StatusStrip1.Location.Y + 4)

    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clicking one grid clears the other, so at most one grid shows a selected row.
    ''' </summary>
    Private Sub dgv_OS_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_OS.CellClick
        dgv_Hardware.ClearSelection()
    End Sub

    Private Sub dgv_Hardware_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Hardware.CellClick
        dgv_OS.ClearSelection()
    End Sub

    Private Sub btn_Version_Info_Click(sender As Object, e As EventArgs) Handles btn_Version_Info.Click

        ' Each button starts a Windows tool by file name: the version dialog, System Information,
        ' and the System control panel page.
        Process.Start("winver.exe")
    End Sub

    Private Sub btn_System_Info_Click(sender As Object, e As EventArgs) Handles btn_System_Info.Click

        Process.Start("msinfo32.exe")
    End Sub

    Private Sub btn_System_Property_Click(sender As Object, e As EventArgs) Handles btn_System_Property.Click

        Process.Start("control.exe", "system")	' System	プロパティ
    End Sub

    ''' <summary>
    ''' The buttons turn GreenYellow while the mouse is over them and WhiteSmoke when it leaves.
    ''' </summary>
    Private Sub btn_Version_Info_MouseEnter(sender As Object, e As EventArgs) Handles btn_Version_Info.MouseEnter
        btn_Version_Info.BackColor = Color.GreenYellow
    End Sub

    Private Sub btn_Version_Info_MouseLeave(sender As Object, e As EventArgs) Handles btn_Version_Info.MouseLeave
        btn_Version_Info.BackColor = Color.WhiteSmoke
    End Sub

    Private Sub btn_System_Info_MouseEnter(sender As Object, e As EventArgs) Handles btn_System_Info.MouseEnter
        btn_System_Info.BackColor = Color.GreenYellow
    End Sub

    Private Sub btn_System_Info_MouseLeave(sender As Object, e As EventArgs) Handles btn_System_Info.MouseLeave
        btn_System_Info.BackColor = Color.WhiteSmoke
    End Sub

    Private Sub btn_System_Property_MouseEnter(sender As Object, e As EventArgs) Handles btn_System_Property.MouseEnter
        btn_System_Property.BackColor = Color.GreenYellow
    End Sub

    Private Sub btn_System_Property_MouseLeave(sender As Object, e As EventArgs) Handles btn_System_Property.MouseLeave
        btn_System_Property.BackColor = Color.WhiteSmoke
    End Sub
End Class
