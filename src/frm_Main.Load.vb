' Runs the main form's one-time start-up. It reads OS, app and saved-settings data, then builds
' and fills the task and log grids and applies the license check. It then sets up the form's
' controls and schedule combo boxes, starts the timer and hides the Windows-start controls.
' Finally it subscribes to system session and power events, with Is_Ignore_Event raised for the
' whole sequence.
Imports Microsoft.VisualBasic.PowerPacks
Imports Microsoft.Win32

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    Private WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents RectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents ShapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    ''' <summary>
    ''' Hidden at load together with the Windows-start option panel and its label.
    ''' </summary>
    Private WithEvents LShape_WindowStart As Microsoft.VisualBasic.PowerPacks.LineShape

#Region "▣ pr : Sub Form_Load"

    Private Sub frm_Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Mono raises Load again each time it recreates the window (a change of ShowInTaskbar
        ' does), so the start runs once, as on Windows.
        Static Is_Loaded As Boolean
        If Is_Loaded Then Exit Sub
        Is_Loaded = True

        ' ☆ 初期処理 ☆

        Is_Ignore_Event = True
        ' The power state starts as "ON" because the PowerModeChanged handler is only attached at
        ' the end of this sub.
        Current_PowerMode = "ON"
        Call cls_MySettings.prc_Get_OS_Info()
        Call cls_MySettings.prc_Get_App_Info()
        Call cls_MySettings.prc_Read_MySettings_frmMain()
        Call prc_Get_SystemDate()
        ' The task grid is prepared before its file name is decided and its rows are stored.
        Call cls_DGV.prc_Prepare_dgv_Task()
        Call cls_DGV.prc_Decide_FileName()
        Call cls_DGV.prc_Store_dgv_Task()
        Call cls_frm_Main.prc_Create_cmb_FileName()
        Call cls_Registry.prc_GetSet_License_Status()
        ' This runs only after the license status has been read and the task grid has been filled.
        If Is_License_Hold = False Then
            Call cls_frm_Main.prc_Restrict_Task_Count()
        End If
        Call cls_DGV.prc_Prepare_dgv_Log()
        Call cls_DGV.prc_Store_dgv_Log()
        Call cls_frm_Main.prc_Initialize_frmMain_Control()
        Call cls_frm_Main.prc_Set_Combo_DayOfWeek()
        Call cls_frm_Main.prc_Set_Combo_Month()
        Call cls_frm_Main.prc_Set_Combo_Day()
        Call cls_frm_Main.prc_Set_Combo_Hour()
        Call cls_frm_Main.prc_Set_Combo_Minutes()
        ' The shown task's schedule is read once the controls are initialized, which clears them.
        Call cls_DGV.prc_Get_dgv_Task()
        ' - color_set -
        Me.cmb_FileName.BackColor = Color.Cornsilk
        ' - Timer Start
        Call prc_Timer_Start()
        ' - Windows Start 用 control 初期化
        Me.LShape_WindowStart.Visible = False
        Me.pnl_WindowsStart_Option.Visible = False
        Me.lbl_Launch_after_FixedTime.Visible = False
        ' - Windows Event 登録
        AddHandler Microsoft.Win32.SystemEvents.SessionEnding, AddressOf SystemEvents_SessionEnding
        AddHandler Microsoft.Win32.SystemEvents.PowerModeChanged, AddressOf SystemEvents_PowerModeChanged
        ' ☆ 処理終了 ☆
        Is_Ignore_Event = False
    End Sub

#End Region

End Class
