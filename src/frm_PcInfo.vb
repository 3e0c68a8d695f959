' Shows the application's name, version, architecture and icon next to two grids of OS and
' hardware details, and refreshes CPU and RAM usage on a timer. Load fills the labels and icon and
' calls the cls_DGV routines to set up the grids. Shown then calls cls_Info_OS_Hardware to fill
' both grids and starts a one-second timer. The timer keeps a tick counter that calls the
' cls_Usage routines once per cycle and draws a row of dots in between.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Management
Imports System.Net.Sockets
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.PowerPacks

Public Class frm_PcInfo
    Dim oSearcher As ManagementObjectSearcher = New ManagementObjectSearcher()
    Dim oManagementCollection As ManagementObjectCollection
    Dim oManagement As ManagementObject
    ''' <summary>
    ''' Position within the six-tick timer cycle: 0 means a new cycle starts, and 1 to 5 are the
    ''' ticks that show dots.
    ''' </summary>
    Dim SecondCnt As Integer = 0
    Dim IsFormShown As Boolean = False

    Private Sub frm_PcInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call prc_Get_AppInfo()
        Call prc_Get_IconImage()
        Call cls_DGV.prc_Clear_dgv_OS_Hardware()
        Call cls_DGV.prc_Prepare_dgv_OS()
        Call cls_DGV.prc_Prepare_dgv_Hardware()
        SplitContainer1.Dock = DockStyle.Fill
        lbl_AppVersion.Text = My.Settings.App_Version
        lbl_AppMode.Text = My.Settings.App_Architecture
    End Sub

    Private Sub prc_Get_AppInfo()
        lbl_AppName.Text = frm_Main.App_Name + "  (" + My.Settings.App_Description + ")"
        lbl_AppVersion.Text = My.Settings.App_Version
        lbl_AppMode.Text = My.Settings.App_Architecture
    End Sub

    ''' <summary>
    ''' The grids are filled here and not in Load, so both grids must already be set up by Load. The
    ''' timer starts only after the grids are filled.
    ''' </summary>
    Private Sub frm_PcInfo_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Call cls_Info_OS_Hardware.prc_Store_dgv_OS()
        Call cls_Info_OS_Hardware.prc_Store_dgv_Hardware()
        ' Clearing the selection after filling keeps both grids from showing a highlighted first
        ' cell.
        dgv_OS.ClearSelection()
        dgv_Hardware.ClearSelection()
        TimerPerformance.Interval = 1000
        TimerPerformance.Start()
        IsFormShown = True
    End Sub

    ''' <summary>
    ''' Trace with a 1000 ms interval: tick 1 calls the usage routines and shows ".", ticks 2 to 5
    ''' show ".." up to ".....", and tick 6 resets to 0 and blanks the label. Usage is therefore
    ''' refreshed every six seconds.
    ''' </summary>
    Private Sub TimerPerformance_Tick(sender As Object, e As EventArgs) Handles TimerPerformance.Tick
        SecondCnt += 1
        Select Case SecondCnt
            Case 1
                Call cls_Usage.prc_CPU_Usage()
                Call cls_Usage.prc_RAM_Usage()

                lbl_SecondDot.Text = New String("."c, SecondCnt)

            ' This case is only reached for 6, because 1 is taken by the case above. Resetting to
            ' 0 makes the next tick land on case 1 again.
            Case > 5
                SecondCnt = 0
                lbl_SecondDot.Text = ""

            Case Else
                lbl_SecondDot.Text = New String("."c, SecondCnt)

        End Select
    End Sub

    ''' <summary>
    ''' The field order and the fixed string sizes of 260 and 80 must match the shell's structure,
    ''' so that Marshal.SizeOf passes the size the call expects.
    ''' </summary>
    Private Structure SHFILEINFO
        Public hIcon As IntPtr    ' : ファイルのアイコンへのハンドル
        Public iIcon As IntPtr    ' : アイコンのインデックス
        Public dwAttributes As Integer 'SFGAO_ flags
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)>
        Public szDisplayName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80)>
        Public szTypeName As String
    End Structure

    Const SHGFI_ICON As Integer = &H100     ' : アイコン・リソースの取得
    Const SHGFI_LARGEICON As Integer = &H0  ' : 大きいアイコン
    Const SHGFI_SMALLICON As Integer = &H1  ' : 小さいアイコン

    Private Declare Function SHGetFileInfo Lib "shell32.dll" (pszPath As String, dwFileAttributes As Integer,
            ByRef psfi As SHFILEINFO, cbFileInfo As Integer, uFlags As Integer) As IntPtr
    Private Declare Function DestroyIcon Lib "user32.dll" (hIcon As IntPtr) As Boolean

    ''' <summary>
    ''' Only SHGFI_ICON is passed, and SHGFI_LARGEICON is zero, so the large icon of the file in
    ''' App_ExePath is requested.
    ''' </summary>
    Private Sub prc_Get_IconImage()
        Dim shfi As New SHFILEINFO()
        Dim hSuccess As IntPtr
        ' 関連付けられたアイコンの取得
        hSuccess = SHGetFileInfo(My.Settings.App_ExePath,
                                 0,
                                 shfi,
                                 Marshal.SizeOf(shfi),
                                 SHGFI_ICON)
        ' A zero return means the call failed, and then the picture box keeps its existing image.
        If Not hSuccess.Equals(IntPtr.Zero) Then
            Dim icn As System.Drawing.Icon = System.Drawing.Icon.FromHandle(shfi.hIcon)
            ' ToBitmap copies the pixels first, because the icon handle is destroyed right after.
            pct_App_Icon.BackgroundImage = icn.ToBitmap()
            icn.Dispose()
            ' An icon returned by SHGetFileInfo belongs to the caller, and Icon.FromHandle does
            ' not take ownership, so the handle is freed here.
            DestroyIcon(shfi.hIcon)
        End If
    End Sub

    ''' <summary>
    ''' Each opening starts from a new form: the tables are prepared for new grids.
    ''' </summary>
    Private Sub frm_PcInfo_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clicking a cell in one grid clears the selection in the other grid, so only one grid shows a
    ''' selection at a time.
    ''' </summary>
    Private Sub dgv_OS_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_OS.CellClick
        dgv_Hardware.ClearSelection()
    End Sub

    Private Sub dgv_Hardware_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Hardware.CellClick
        dgv_OS.ClearSelection()
    End Sub

    Private Sub btn_Version_Info_Click(sender As Object, e As EventArgs) Handles btn_Version_Info.Click
        System.Diagnostics.Process.Start("winver.exe")
    End Sub

    Private Sub btn_System_Info_Click(sender As Object, e As EventArgs) Handles btn_System_Info.Click
        System.Diagnostics.Process.Start("msinfo32.exe")
    End Sub

    Private Sub btn_System_Property_Click(sender As Object, e As EventArgs) Handles btn_System_Property.Click
        ' The "system" argument opens the System page of the Control Panel.
        System.Diagnostics.Process.Start("control.exe", "system")
    End Sub
    ''' <summary>
    ''' The three tool buttons share a hover style: GreenYellow while the pointer is over them and
    ''' WhiteSmoke when it leaves.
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
