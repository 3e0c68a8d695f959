Imports System.Drawing
Imports System.Management
Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' Collects OS and application details into My.Settings, restores the main window and settings
''' dialog from saved values, and stores the main window's placement back. prc_Get_OS_Info should
''' run before prc_Get_App_Info, because the title bar text built there includes the OS caption it
''' saves. The read methods replace out-of-range saved values (non-positive X, height under 100,
''' zero interval) with defaults before using them, and prc_Write_MySettings_frmMain stores a
''' placement the read side will accept. Each Get and Write method ends with My.Settings.Save, so
''' values persist across runs.
''' </summary>
Public Class cls_MySettings
    Inherits frm_Main

    'OS情報を取得する　（2018/02/23）
    Public Sub prc_Get_OS_Info()

        Dim cls = New ManagementClass("Win32_OperatingSystem")
        Dim clsCol = cls.GetInstances

        ' If WMI returns several instances, the caption of the last one is the one kept.
        For Each item As ManagementObject In clsCol

            My.Settings.OS_Caption = item("Caption").ToString

        Next

        If My.Settings.OS_Caption.Contains("Windows 10") Then
            My.Settings.OS_Version = "10"

        ElseIf My.Settings.OS_Caption.Contains("Windows 8.1") Then
            My.Settings.OS_Version = "8.1"

        ElseIf My.Settings.OS_Caption.Contains("Windows 8") Then
            My.Settings.OS_Version = "8"

        ElseIf My.Settings.OS_Caption.Contains("Windows 7") Then
            My.Settings.OS_Version = "7"

        ElseIf My.Settings.OS_Caption.Contains("Windows Vista") Then
            My.Settings.OS_Version = "Vista"

        Else
            My.Settings.OS_Version = "Unknown（DalreZa 対象外）"

        End If

        ' The build number comes from Environment.OSVersion rather than WMI, and it is stored even
        ' when the caption matched no known version.
        Dim os As OperatingSystem = Environment.OSVersion
        My.Settings.OS_Build = os.Version.Build

        My.Settings.Save()

    End Sub

    'アプリ情報を取得する　（2018/02/23）
    Public Sub prc_Get_App_Info()

        My.Settings.App_Version = fnc_Get_App_Version()

        Dim app_ver_format As String
        ' The text after the last dot is shown in parentheses, so a product version "1.2.3.4567"
        ' becomes "1.2.3  (4567)"; Substring takes exactly four characters after that dot.
        Dim pointlast As Integer = My.Settings.App_Version.LastIndexOf(".")
        app_ver_format = My.Settings.App_Version.Substring(0, pointlast)

        app_ver_format = app_ver_format & "  (" & My.Settings.App_Version.Substring(pointlast + 1, 4) & ")"

        ' Reads My.Settings.OS_Caption, so prc_Get_OS_Info must already have filled it for the
        ' title to be current.
        frm_Main.Text = "DalreZa  Ver. " & app_ver_format & "     [" & My.Settings.OS_Caption & "]"

        If Environment.Is64BitProcess Then
            My.Settings.App_Architecture = "64-bit"
        Else
            My.Settings.App_Architecture = "32-bit"
        End If

        My.Settings.App_ExePath = Application.ExecutablePath

        My.Settings.App_Description = "App Loader/Launcher at Intervals by Schedule"

        My.Settings.Save()

    End Sub

    Public Function fnc_Get_App_Version() As String

        Dim fvi As FileVersionInfo = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly().Location)

        Return fvi.ProductVersion

    End Function

    Public Sub prc_Read_MySettings_frmMain()

        With My.Forms.frm_Main

            'フォームのLocationが(0,0)であるとき、プログラム起動後、フォームを表示できない。
            If My.Settings.frmMain_Location.X <= 0 Then     '（不正が疑われるとき）
                ' An X at or below zero covers both a never-saved (0,0) location and a negative
                ' one, and centering keeps the window reachable.
                .StartPosition = FormStartPosition.CenterScreen                     'スクリーンの中央に配置
            Else
                .Location = My.Settings.frmMain_Location
            End If

            ' Only the height is checked, and a small height falls back to the form's whole
            ' MinimumSize, width included.
            If My.Settings.frmMain_Size.Height < 100 Then       '（不正が疑われるとき）
                .Size = .MinimumSize
            Else
                .Size = My.Settings.frmMain_Size
            End If

            '最大２倍サイズ表示の設定および設定内容をフォームに表示する
            If My.Settings.Is_Enable_Zoom Then
                My.Forms.frm_Settings.prc_Make_Window_Sizable()
                .StatusStrip_Menu_Zoom.Image = My.Resources.Expand_ON_24x24        'Zoom ON image
            Else
                My.Forms.frm_Settings.prc_Make_Window_FixedSize()
                .StatusStrip_Menu_Zoom.Image = My.Resources.Expand_OFF_24x24       'Zoom OFF image
            End If

            ' The zero-to-10 correction changes only the in-memory setting; nothing is saved here.
            If My.Settings.Check_Interval = 0 Then My.Settings.Check_Interval = 10  '（不正が疑われるとき）
            My.Forms.frm_Main.lbl_Check_Interval.Text = "（" & My.Settings.Check_Interval & " 秒間隔でチェックしています）"

            If My.Settings.Is_Launch_by_Battery Then
                .lbl_Setting_Contents.Text = "バッテリー使用時にも自動起動する"
            Else
                .lbl_Setting_Contents.Text = "ＡＣ電源使用時のみ自動起動（バッテリー使用時には自動起動しない）"
            End If

        End With

    End Sub

    Public Sub prc_Read_MySettings_frmSettings()

        With My.Forms.frm_Settings

            If My.Settings.Check_Interval = 0 Then My.Settings.Check_Interval = 10  '（不正が疑われるとき）
            .cmb_Check_Interval.Text = My.Settings.Check_Interval.ToString

            If My.Settings.Is_Launch_after_FixedTime Then
                My.Forms.frm_Main.lbl_Launch_after_FixedTime.Text = "上の時刻を過ぎても起動します（今日１回限り）"
                .chk_Launch_after_FixedTime.Checked = True
            Else
                My.Forms.frm_Main.lbl_Launch_after_FixedTime.Text = "上の時刻になったとき作動します"
                .chk_Launch_after_FixedTime.Checked = False
            End If

            If My.Settings.Is_Launch_by_Battery Then
                .chk_Launch_by_Battery.Checked = True
                .cmb_Battery_Threshold.Enabled = True
            Else
                .chk_Launch_by_Battery.Checked = False
                .cmb_Battery_Threshold.Enabled = False
                .cmb_Battery_Threshold.SelectedIndex = -1   '選択のみのリスト：Mono は Text = "" では空にしない
            End If

            ' Runs after the battery block, so with battery launching off and a nonzero threshold
            ' the combo is cleared and then given the threshold text again; only a zero threshold
            ' leaves it empty.
            If My.Settings.Battery_Threshold = 0 Then
                .cmb_Battery_Threshold.SelectedIndex = -1
            Else
                .cmb_Battery_Threshold.Text = My.Settings.Battery_Threshold
            End If

            If My.Settings.Is_Write_Log_DalreZa Then
                .chk_Is_Write_Log_DalreZa.Checked = True
            Else
                .chk_Is_Write_Log_DalreZa.Checked = False
            End If

            If My.Settings.Is_Write_Log_PowerMode Then
                .chk_Is_Write_Log_PowerMode.Checked = True
            Else
                .chk_Is_Write_Log_PowerMode.Checked = False
            End If

            ' Called last, after every control reflects the settings, so the summary it builds
            ' sees the final values.
            .prc_Display_Setting_Contents()

        End With

    End Sub

    Public Sub prc_Write_MySettings_frmMain()

        ' A minimized window reports an off-screen location, so a fixed (100,100) and the minimum
        ' size are saved instead, which also keeps X above zero for prc_Read_MySettings_frmMain.
        If My.Forms.frm_Main.WindowState = FormWindowState.Minimized Then     'Window Stateが最小化
            My.Settings.frmMain_Location = New Point(100, 100)
            My.Settings.frmMain_Size = New Size(My.Forms.frm_Main.MinimumSize.Width, My.Forms.frm_Main.MinimumSize.Height)
        Else
            My.Settings.frmMain_Location = My.Forms.frm_Main.Location
            My.Settings.frmMain_Size = My.Forms.frm_Main.Size
        End If

        My.Settings.Save()

    End Sub


End Class
