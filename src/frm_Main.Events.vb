' Event handlers for the main scheduler window, covering startup, tray behaviour, zoom, power and
' session events, the timers, the log and checks on the schedule input fields. On Shown the form
' logs its start, sets up its controls and, when tasks exist, minimizes itself into the
' notification area; Resize, the tray icon and FormClosing then keep it there until the user
' chooses Exit from the tray menu. Three timers drive the work: Timer_Launch checks power and
' launches applications, Timer_SystemDate refreshes the shared date fields, and Timer_Now updates
' the clock. Is_Ignore_Event is shared state that most handlers check first, so code can change
' controls without setting off their validation. Is_ContextMenu_Exit separates a real exit from a
' close that only hides the window.
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fires once, after the form is first shown. Logging comes first, then the task count and
    ''' control setup, then the log-size check. That check compares the grid's row count with
    ''' Log_Max and offers an export.
    ''' </summary>
    Private Sub frm_Main_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        If My.Settings.Is_Write_Log_DalreZa Then
            prc_Insert_dgv_Log_Row("DalreZa", "（設定で DalreZa 自身の起動／終了のログを制御できます）", "DalreZa 開始")
        End If

        cls_frm_Main.prc_Display_Task_Count()

        prc_Display_frm_Main()

        '-- ログが設定件数を超えていたら警告
        If dgv_Log.RowCount > Log_Max Then

            ' "#,##0" adds thousands separators, so a Log_Max of 10000 is shown as "10,000".
            ' Button1 is the default, so pressing Enter chooses Yes.
            If MessageBox.Show("ログが " & Log_Max.ToString("#,##0") & " 件を超えています。" & vbCr &
                               "ログをエクスポートし、古いログを削除なさることをお勧めします。" & vbCr &
                               vbCr &
                               "エクスポートしますか？",
                               "DalreZa", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then

                ' Opened modeless with Show, so Menu_Export_Log_Click can later find it still
                ' Visible and bring it to the front.
                frm_Export.Show()

            End If

        End If

    End Sub


    ''' <summary>
    ''' Sets the controls' starting state from the task grid: with no tasks it prompts for a file
    ''' and stays in the taskbar; otherwise it minimizes to the tray and selects the first task.
    ''' </summary>
    Private Sub prc_Display_frm_Main()

        '-- OriginalSize を最小サイズにリセット
        OriginalSize = New Size(MinimumSize.Width, MinimumSize.Height)

        '-- [毎日] Windowsスタート後 の猶予時間
        If chk_Daily_YN.Checked = False Then
            ' The delay field is enabled only when the daily box is checked and the
            ' start-of-Windows option is chosen; every other combination disables it.
            nud_Delay_Minutes.Enabled = False
        Else
            If rbt_Daily_WindowsStart.Checked = True Then
                nud_Delay_Minutes.Enabled = True
            Else
                nud_Delay_Minutes.Enabled = False
            End If
        End If

        ' With no tasks, the combo shows the placeholder Default_FileName_Msg.
        ' cmb_FileName_TextChanged recognises that placeholder and keeps the schedule group
        ' disabled.
        If dgv_Task.RowCount = 0 Then
            cmb_FileName.Text = Default_FileName_Msg
            cmb_FileName.ForeColor = color_Warning
            btn_Exec_Test.Enabled = False
            btn_Delete_Task.Enabled = False
            btn_Save_Task.Enabled = False
            lbl_Task_Count.Text = "タスク未登録"
            '-- 非表示だとタスク一覧がでないので表示
            Me.ShowInTaskbar = True
        Else
            ' Minimizing normally raises Resize, and frm_Main_Resize then hides the window and
            ' shows the tray icon.
            Me.WindowState = FormWindowState.Minimized
            ' Under Mono a window that the window manager does not yet manage stays up and raises
            ' no Resize, so the tray step runs here.
            If Me.Visible Then frm_Main_Resize(Me, EventArgs.Empty)
            ' Selecting index 0 can raise cmb_FileName_SelectedIndexChanged, which clears the
            ' schedule fields and loads the first task through cls_DGV.prc_Get_dgv_Task.
            cmb_FileName.SelectedIndex = 0
            cmb_FileName.ForeColor = Color.Black
            btn_Open_File.BackColor = color_Default
            btn_Open_SystemTask.BackColor = color_Default
            grp_Schedule_Items.Enabled = True
            Me.ShowInTaskbar = False
        End If

    End Sub


    ''' <summary>
    ''' Acts only when the window has become minimized. It hides the form from the taskbar and
    ''' screen, shows the tray icon with a balloon, and closes the task and log windows if they are
    ''' open.
    ''' </summary>
    Private Sub frm_Main_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        ' The restore handlers set this flag while they change Visible and WindowState, so their
        ' changes do not come back through here.
        If Is_Ignore_Event = True Then Exit Sub

        If Me.WindowState = FormWindowState.Minimized Then

            '-- 最小化したら、タスクトレイにおく
            Me.ShowInTaskbar = False
            Me.Visible = False

            With NotifyIcon

                .Visible = True
                .BalloonTipText = "DalreZa はタスクトレイ（通知領域）に移動しました。"
                ' 300 is the balloon timeout in milliseconds, passed to NotifyIcon.ShowBalloonTip.
                .ShowBalloonTip(300)

            End With

            If frm_Task.Visible Then frm_Task.Close()
            If frm_Log.Visible Then frm_Log.Close()

        End If

    End Sub


    ''' <summary>
    ''' Rescales controls on every size change while zoom is on. Minimizing is skipped because the
    ''' tiny client size would shrink every control and font.
    ''' </summary>
    Private Sub frm_Main_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged

        If Is_Ignore_Event = True Then Exit Sub

        '-- Zoom 機能 ON の時には、Form_Resize イベントの時に、
        '    全てのオブジェクトのサイズおよびフォントの大きさを、
        '    Form全体の変形比率に従って調整する（プロシジャ prc_Coordinate_Size を呼ぶ）。

        If My.Settings.Is_Enable_Zoom = True Then
            '-- 最小化によるサイズ変更時には、処理を行わない
            If Not Me.WindowState = FormWindowState.Minimized Then prc_Coordinate_Size()
        End If

    End Sub


    ''' <summary>
    ''' Scales fonts and bounds by the ratio of the current client size to OriginalSize, then stores
    ''' the current size so the next call scales only by the change since this one. Example:
    ''' OriginalSize 800x600 and ClientSize 1000x750 give magni 1.25 by 1.25, so a 9-point font
    ''' becomes 11.25 points.
    ''' </summary>
    Public Sub prc_Coordinate_Size()
        '------------------------------------------------------------------
        ' フォームとすべてのオブジェクトの、サイズ調整
        SuspendLayout()

        'フォームの初期のサイズと表示領域サイズの比を計算
        Dim magni As New SizeF(CSng(ClientSize.Width / OriginalSize.Width),
                               CSng(ClientSize.Height / OriginalSize.Height))
        '全てのコントロールの拡大率を設定
        For Each cl As Control In Controls

            ' !! 警告 !! ListBoxのIntegralHeightをFalseにしないと変なことになる。
            If TypeOf (cl) Is ListBox Then
                ' With IntegralHeight on, a ListBox rounds its height to a whole number of items,
                ' so a scaled height would not be kept.
                DirectCast(cl, ListBox).IntegralHeight = False
            End If

            ' Font size follows only the height ratio, so a window widened but not heightened
            ' keeps its fonts while its controls widen.
            Dim stFontSize As Single = cl.Font.Size * magni.Height
            cl.Font = New Font(cl.Font.FontFamily, stFontSize, cl.Font.Style, cl.Font.Unit)
            ' Only the form's direct children are enumerated; Control.Scale also scales the bounds
            ' of each one's child controls.
            cl.Scale(magni)
        Next
        ' 新しいサイズを格納
        OriginalSize = ClientSize

        ResumeLayout()

    End Sub


    ''' <summary>
    ''' A left click restores the window from the tray. A right click opens the context menu 20
    ''' pixels up and left of the cursor, so the pointer starts inside the menu, which closes on
    ''' MouseLeave.
    ''' </summary>
    Private Sub NotifyIcon_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon.MouseClick

        Select Case e.Button

            Case System.Windows.Forms.MouseButtons.Left

                '-- 左クリック: タスクトレイ（通知領域）から通常の表示に戻す
                Is_Ignore_Event = True

                Me.Visible = True
                Me.WindowState = FormWindowState.Normal
                Me.ShowInTaskbar = True
                ' The tray icon is shown only while the window is hidden; frm_Main_Resize makes it
                ' visible again on the next minimize.
                NotifyIcon.Visible = False

                Is_Ignore_Event = False

            Case System.Windows.Forms.MouseButtons.Right

                '-- 右クリック: サブメニューを表示
                Dim myPoint As Point = System.Windows.Forms.Cursor.Position
                NotifyIcon_ContextMenu.Show(myPoint.X - 20, myPoint.Y - 20)
                NotifyIcon_ContextMenu.Focus()

        End Select

    End Sub

    Private Sub NotifyIcon_ContextMenu_MouseLeave(sender As Object, e As EventArgs) Handles NotifyIcon_ContextMenu.MouseLeave

        NotifyIcon_ContextMenu.Close()

    End Sub

    ''' <summary>
    ''' Same restore as a left click on the tray icon, with the task count refreshed first.
    ''' </summary>
    Private Sub ContextMenu_Show_Dalreza_Click(sender As Object, e As EventArgs) Handles ContextMenu_Show_Dalreza.Click

        '-- 左クリックの処理を実行する

        Is_Ignore_Event = True

        cls_frm_Main.prc_Display_Task_Count()

        Me.Visible = True
        Me.WindowState = FormWindowState.Normal
        Me.ShowInTaskbar = True
        NotifyIcon.Visible = False

        Is_Ignore_Event = False

    End Sub


    ''' <summary>
    ''' Sets Is_ContextMenu_Exit before Close, so FormClosing asks for confirmation instead of only
    ''' minimizing. The log entry, settings save, removal of the system-event handlers and stopping
    ''' of the timers all happen before the user answers.
    ''' </summary>
    Private Sub ContextMenu_Exit_Dalreza_Click(sender As Object, e As EventArgs) Handles ContextMenu_Exit_Dalreza.Click

        Is_ContextMenu_Exit = True

        If My.Settings.Is_Write_Log_DalreZa Then
            prc_Insert_dgv_Log_Row("DalreZa", "", "DalreZa 終了")
        End If

        cls_MySettings.prc_Write_MySettings_frmMain()
        '-- 以下の２つを削除しないと、何故か繰り返し起動する
        RemoveHandler Microsoft.Win32.SystemEvents.SessionEnding, AddressOf SystemEvents_SessionEnding
        RemoveHandler Microsoft.Win32.SystemEvents.PowerModeChanged, AddressOf SystemEvents_PowerModeChanged

        ' Timer_Now is not stopped here; prc_Timer_Start restarts all three timers and resets
        ' their intervals if the exit is declined.
        Timer_Launch.Stop()
        Timer_SystemDate.Stop()

        ' Close raises frm_Main_FormClosing before returning. If the user answers No there, the
        ' handler clears Is_ContextMenu_Exit, and the check below reads that.
        Me.Close()

        ' Answered No: DalreZa goes on running, so its timers and events come back.
        If Is_ContextMenu_Exit = False Then
            prc_Timer_Start()
            AddHandler Microsoft.Win32.SystemEvents.SessionEnding, AddressOf SystemEvents_SessionEnding
            AddHandler Microsoft.Win32.SystemEvents.PowerModeChanged, AddressOf SystemEvents_PowerModeChanged
        End If

    End Sub


    Private Sub StatusStrip_Menu_Zoom_Click(sender As Object, e As EventArgs) Handles StatusStrip_Menu_Zoom.Click
        StatusStrip_Menu_Zoom.ShowDropDown()
    End Sub


    Private Sub lbl_StripStatus_Zoom_MouseDown(sender As Object, e As MouseEventArgs) Handles lbl_StripStatus_Zoom.MouseDown
        StatusStrip_Menu_Zoom.ShowDropDown()
    End Sub


    Private Sub StatusStrip_Zoom_ON_Click(sender As Object, e As EventArgs) Handles StatusStrip_Zoom_ON.Click

        frm_Settings.prc_Make_Window_Sizable()
        My.Settings.Is_Enable_Zoom = True
        StatusStrip_Menu_Zoom.Image = My.Resources.Expand_ON_24x24

    End Sub


    ''' <summary>
    ''' Is_Enable_Zoom is cleared before the size change, so SizeChanged does not scale. The
    ''' explicit prc_Coordinate_Size call then scales back once. Example: OriginalSize 1000x750
    ''' shrunk to an 800x600 client gives 0.8, and an 11.25-point font returns to 9.
    ''' </summary>
    Private Sub StatusStrip_Zoom_OFF_Click(sender As Object, e As EventArgs) Handles StatusStrip_Zoom_OFF.Click

        frm_Settings.prc_Make_Window_FixedSize()
        My.Settings.Is_Enable_Zoom = False
        Me.Size = New Size(MinimumSize.Width, MinimumSize.Height)
        prc_Coordinate_Size()
        StatusStrip_Menu_Zoom.Image = My.Resources.Expand_OFF_24x24

    End Sub


    ''' <summary>
    ''' Attached with AddHandler rather than Handles, so the exit path can detach and reattach it.
    ''' Current_PowerMode records the last Suspend or Resume. Any other mode, such as StatusChange,
    ''' is logged together with that stored value.
    ''' </summary>
    Private Sub SystemEvents_PowerModeChanged(sender As Object, e As Microsoft.Win32.PowerModeChangedEventArgs)

        Select Case e.Mode

            Case Microsoft.Win32.PowerModes.Suspend
                Current_PowerMode = "Suspend"
                If My.Settings.Is_Write_Log_PowerMode Then prc_Insert_dgv_Log_Row("電源モード", "（設定でこのログを記録する／しないを制御できます）", "サスペンド状態になった")
            Case Microsoft.Win32.PowerModes.Resume
                Current_PowerMode = "Resume"
                If My.Settings.Is_Write_Log_PowerMode Then prc_Insert_dgv_Log_Row("電源モード", "", "サスペンド状態から復帰した")
            Case Else
                If My.Settings.Is_Write_Log_PowerMode Then prc_Insert_dgv_Log_Row("電源モード", "", "Unknown PowerMode: " & Current_PowerMode)

        End Select

    End Sub


    ''' <summary>
    ''' For each reason, e.Cancel ends as False, so the session end is never held back. After
    ''' logging, the Logoff and SystemShutdown cases each make their own ExitWindowsEx request for
    ''' the same kind of session end.
    ''' </summary>
    Public Sub SystemEvents_SessionEnding(sender As Object, e As Microsoft.Win32.SessionEndingEventArgs)

        Select Case e.Reason

            Case Microsoft.Win32.SessionEndReasons.Logoff

                e.Cancel = True

                If My.Settings.Is_Write_Log_DalreZa Then prc_Insert_dgv_Log_Row("DalreZa", "", "DalreZa 終了（LogOff/SignOut）")

                e.Cancel = False

                cls_SessionEnding.ExitWindowsEx(cls_SessionEnding.ExitWindows.EWX_LOGOFF, 0)

            Case Microsoft.Win32.SessionEndReasons.SystemShutdown

                e.Cancel = True

                If My.Settings.Is_Write_Log_DalreZa Then prc_Insert_dgv_Log_Row("DalreZa", "", "DalreZa 終了（ShutDown）")

                e.Cancel = False

                ' Called only on this path, before the power-off request; in Win32 a power-off
                ' through ExitWindowsEx needs the caller to hold the shutdown privilege, which a
                ' logoff does not.
                cls_SessionEnding.AdjustToken()

                ' EWX_FORCEIFHUNG ends only the applications that do not answer, so the others can save.
                cls_SessionEnding.ExitWindowsEx(cls_SessionEnding.ExitWindows.EWX_POWEROFF Or cls_SessionEnding.ExitWindows.EWX_FORCEIFHUNG, 0)

            Case Else

                e.Cancel = True

                If My.Settings.Is_Write_Log_DalreZa Then prc_Insert_dgv_Log_Row("DalreZa", "", "DalreZa 終了（Unknown）")

                e.Cancel = False

        End Select

    End Sub


    ''' <summary>
    ''' With Is_ContextMenu_Exit set, the user confirms, and No is the default button. Yes lets the
    ''' close go on; No cancels it and clears the flag for ContextMenu_Exit_Dalreza_Click. Without
    ''' the flag, any close, such as the title-bar button, is cancelled and becomes a minimize,
    ''' which Resize moves to the tray.
    ''' </summary>
    Private Sub frm_Main_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If Is_ContextMenu_Exit Then

            If MessageBox.Show("終了すると、スケジュールによる自動起動ができなくなります。" & vbCr & "DalreZa を終了しますか？",
                               "DalreZa", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then

                If My.Settings.Is_Write_Log_DalreZa Then prc_Insert_dgv_Log_Row("DalreZa", "", "DalreZa 終了（by User）")

            Else

                e.Cancel = True
                Is_ContextMenu_Exit = False

            End If

        Else

            e.Cancel = True
            Me.WindowState = FormWindowState.Minimized

        End If

    End Sub


    Private Sub prc_Timer_Start()

        ' Check_Interval is in seconds, so a setting of 60 gives 60000 ms between launch checks.
        Timer_Launch.Interval = 1000 * My.Settings.Check_Interval
        Timer_Launch.Start()

        Timer_SystemDate.Interval = 1000
        Timer_SystemDate.Start()

        Timer_Now.Interval = 500
        Timer_Now.Start()

    End Sub


    Private Sub Timer_SystemDate_Tick(sender As Object, e As EventArgs) Handles Timer_SystemDate.Tick

        prc_Get_SystemDate()

    End Sub


    ''' <summary>
    ''' Runs every second from Timer_SystemDate. It refreshes the shared system_* date fields and
    ''' the power display on both the main and settings forms.
    ''' </summary>
    Private Sub prc_Get_SystemDate()

        Const format_WOD As String = "ddd"             '-- 曜日（短縮表記）
        Const format_YMD As String = "yyyy年MM月dd日"  '-- 日付

        Dim dtmSystemDate As DateTime = DateTime.Now

        system_Month = dtmSystemDate.Month
        system_Day = dtmSystemDate.Day
        system_Week_N = cls_Function.fnc_Get_WeekNo(dtmSystemDate)
        ' "ddd" gives the abbreviated day name of the current culture. DayOfWeek on the next line
        ' gives a number from 0 for Sunday to 6 for Saturday.
        system_WOD = dtmSystemDate.ToString(format_WOD)
        system_WOD_Num = dtmSystemDate.DayOfWeek
        system_YMD = dtmSystemDate.ToString(format_YMD)

        cls_Power.prc_Display_PowerInfo_frm_Main()
        cls_Power.prc_Display_PowerInfo_frm_Settings()

    End Sub


    ''' <summary>
    ''' Runs every 500 ms. Each tick flips the lamp's visibility, so one on-and-off blink takes a
    ''' second. The format puts a dot between minutes and seconds.
    ''' </summary>
    Private Sub Timer_Now_Tick(sender As Object, e As EventArgs) Handles Timer_Now.Tick

        lbl_Now.Text = DateTime.Now.ToString("yyyy年MM月dd日 (ddd)  HH:mm.ss")

        If lbl_Lamp.Visible = True Then
            lbl_Lamp.Visible = False
        Else
            lbl_Lamp.Visible = True
        End If

    End Sub


    ''' <summary>
    ''' Is_Power_Condition_OK is read right after prc_Check_Power_Condition, so the launch decision
    ''' depends on that call running first on each tick.
    ''' </summary>
    Private Sub Timer_Launch_Tick(sender As Object, e As EventArgs) Handles Timer_Launch.Tick

        cls_Power.prc_Check_Power_Condition()

        If Is_Power_Condition_OK = True Then cls_frm_Main.prc_Launch_Application()

    End Sub


    ''' <summary>
    ''' Inserts at row 0, so the newest entry is always on top. Columns 0 to 3 hold the source, a
    ''' memo, a 24-hour timestamp and the result. Every insert is followed by prc_Output_TSV_Log, so
    ''' each entry is written out at once. The growing row count is what the Shown handler compares
    ''' with Log_Max.
    ''' </summary>
    Public Sub prc_Insert_dgv_Log_Row(prmAppPath As String, prmMemo As String, prmResult As String)

        dgv_Log.Rows.Insert(0)
        Dim dtmNow As DateTime = DateTime.Now
        dgv_Log(0, 0).Value = prmAppPath
        dgv_Log(1, 0).Value = prmMemo
        dgv_Log(2, 0).Value = dtmNow.ToString("yyyy/MM/dd HH:mm:ss")
        dgv_Log(3, 0).Value = prmResult

        cls_DGV.prc_Output_TSV_Log()

    End Sub


    Private Sub btn_Open_File_Click(sender As Object, e As EventArgs) Handles btn_Open_File.Click

        cls_frm_Main.prc_Open_File()

    End Sub


    Private Sub btn_Open_SystemTask_Click(sender As Object, e As EventArgs) Handles btn_Open_SystemTask.Click

        cls_frm_Main.prc_Open_SystemTask()

    End Sub


    Private Sub btn_Exec_Test_Click(sender As Object, e As EventArgs) Handles btn_Exec_Test.Click

        cls_frm_Main.prc_Exec_Test()

        ' After a test run, the save button is enabled and its prompt colour is reset.
        btn_Save_Task.Enabled = True
        btn_Save_Task.BackColor = color_Default

    End Sub


    Private Sub btn_Delete_Task_Click(sender As Object, e As EventArgs) Handles btn_Delete_Task.Click

        cls_frm_Main.prc_Delete_Task()

    End Sub


    Private Sub btn_Save_Task_Click(sender As Object, e As EventArgs) Handles btn_Save_Task.Click

        ' prc_Input_Check sets Is_Input_OK, and the schedule is saved only when that flag is True.
        cls_Check.prc_Input_Check()
        If Is_Input_OK = False Then Exit Sub

        cls_frm_Main.prc_Save_Schedule()

    End Sub


    Private Sub Menu_Show_Task_Click(sender As Object, e As EventArgs) Handles Menu_Show_Task.Click

        frm_Task.Show()

    End Sub


    Private Sub Menu_Show_Log_Click(sender As Object, e As EventArgs) Handles Menu_Show_Log.Click

        frm_Log.Show()

    End Sub


    Private Sub Menu_Export_Log_Click(sender As Object, e As EventArgs) Handles Menu_Export_Log.Click

        ' The export that the start offered may still be open: it is brought to the front.
        If frm_Export.Visible Then frm_Export.Activate() Else frm_Export.ShowDialog()

    End Sub


    ''' <summary>
    ''' Me.Close here still goes through frm_Main_FormClosing, which only minimizes unless
    ''' Is_ContextMenu_Exit is set.
    ''' </summary>
    Private Sub Menu_File_Exit_Click(sender As Object, e As EventArgs)

        Me.Close()

    End Sub


    Private Sub Menu_Option_Settings_Click(sender As Object, e As EventArgs) Handles Menu_Option_Settings.Click

        frm_Settings.ShowDialog()

    End Sub


    Private Sub Menu_Option_PCInfo_Click(sender As Object, e As EventArgs) Handles Menu_Option_PCInfo.Click

        frm_PcInfo.ShowDialog()

    End Sub


    Private Sub Menu_Option_License_Order_Click(sender As Object, e As EventArgs) Handles Menu_Option_License_Order.Click

        ' TopMost is set before the modal ShowDialog, so the order window opens above other
        ' windows.
        frm_License_Order.TopMost = True
        frm_License_Order.ShowDialog()

    End Sub


    Private Sub Menu_Option_License_Regist_Click(sender As Object, e As EventArgs) Handles Menu_Option_License_Regist.Click

        ' When a license is already held, only a message is shown and the registration dialog is
        ' not opened.
        If Is_License_Hold = True Then
            MessageBox.Show("ありがとうございます。" & vbCr & "ライセンスキーは登録済みです。", "DalreZa")
            Exit Sub
        End If

        frm_License_Regist.ShowDialog()

        ' Read from the dialog's instance after ShowDialog returns, and the key is written only
        ' when the dialog reports it valid.
        If frm_License_Regist.Regist_is_License_OK Then
            '-- レジストリに License Key を登録
            cls_Registry.prc_Regist_License()
        End If

    End Sub


    Private Sub Menu_Help_Manual_Click(sender As Object, e As EventArgs) Handles Menu_Help_Manual.Click

        With frm_WebBrowser.WebBrowser1
            ' A blank page is loaded and refreshed before the manual address is opened.
            .Navigate("about:blank")
            .Refresh()
            .Navigate(New Uri("http://www.software-manual.example/software/manual/DalreZa/00_manual_DalreZa.html"))
        End With

        frm_WebBrowser.Show()

    End Sub


    Private Sub Menu_Help_SendMail_Click(sender As Object, e As EventArgs) Handles Menu_Help_SendMail.Click

        Dim myFileVersion As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location)

        With frm_SendMail
            ' ReturnCode is reset before each opening, and the version comes from the
            ' ProductVersion of the running assembly's file.
            .ReturnCode = 0
            .AppName = "DalreZa"
            .AppVersion = myFileVersion.ProductVersion
        End With

        frm_SendMail.ShowDialog()

    End Sub


    Private Sub Menu_Help_SystemInfo_Click(sender As Object, e As EventArgs) Handles Menu_Help_SystemInfo.Click

        frm_PcInfo.ShowDialog()

    End Sub


    ''' <summary>
    ''' Clears the schedule fields on every selection. An empty name disables the group and its
    ''' buttons; otherwise the fields are enabled and filled from the task grid through
    ''' cls_DGV.prc_Get_dgv_Task. The delay field then follows the start-of-Windows option.
    ''' </summary>
    Private Sub cmb_FileName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_FileName.SelectedIndexChanged

        If Is_Ignore_Event = True Then Exit Sub

        cls_frm_Main.prc_Clear_Schedule_Items()

        If cmb_FileName.Text.Length = 0 Then
            grp_Schedule_Items.Enabled = False
            btn_Delete_Task.Enabled = False
            btn_Save_Task.Enabled = False
        Else

            cls_frm_Main.prc_Enable_Schedule_Items()

            btn_Delete_Task.Enabled = True
            btn_Save_Task.Enabled = True
            btn_Exec_Test.Enabled = True
            cls_DGV.prc_Get_dgv_Task()
        End If

        If rbt_Daily_WindowsStart.Checked = True Then
            nud_Delay_Minutes.Enabled = True
        Else
            nud_Delay_Minutes.Enabled = False
        End If

    End Sub


    ''' <summary>
    ''' Handles three cases: empty text disables everything, the placeholder keeps the group
    ''' disabled in warning colour, and any other name enables the fields. A name with no saved
    ''' schedule also enables test and save, and marks the test button with color_Prompt to ask for
    ''' a test run.
    ''' </summary>
    Private Sub cmb_FileName_TextChanged(sender As Object, e As EventArgs) Handles cmb_FileName.TextChanged

        If Is_Ignore_Event = True Then Exit Sub

        If cmb_FileName.Text.Length = 0 Then

            cls_frm_Main.prc_Clear_Schedule_Items()
            grp_Schedule_Items.Enabled = False
            btn_Exec_Test.Enabled = False
            btn_Delete_Task.Enabled = False
            btn_Save_Task.Enabled = False

        Else

            If cmb_FileName.Text = Default_FileName_Msg Then
                grp_Schedule_Items.Enabled = False
                cmb_FileName.ForeColor = color_Warning
            Else

                If cls_Function.fnc_Is_Exist_Schedule(cmb_FileName.Text) Then
                    cls_frm_Main.prc_Enable_Schedule_Items()
                Else

                    cls_frm_Main.prc_Enable_Schedule_Items()

                    btn_Exec_Test.Enabled = True
                    btn_Save_Task.Enabled = True
                    btn_Exec_Test.BackColor = color_Prompt

                    btn_Open_File.BackColor = color_Default
                    btn_Open_SystemTask.BackColor = color_Default
                    btn_Save_Task.BackColor = color_Default

                    cmb_FileName.ForeColor = Color.Black

                End If
            End If
        End If

    End Sub


    ''' <summary>
    ''' Is_Ignore_Event stays True through this whole handler, so writing cmb_FileName and the
    ''' schedule combos does not run their TextChanged checks. Both exits reset it to False. The
    ''' system-task name is copied into cmb_FileName, the system-task combo is hidden, and the
    ''' message label moves to its X position.
    ''' </summary>
    Private Sub cmb_SystemTask_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_SystemTask.SelectedIndexChanged

        Is_Ignore_Event = True

        If cmb_SystemTask.Text.Length > 0 Then

            cls_frm_Main.prc_Clear_Schedule_Items()

            cmb_FileName.Text = cmb_SystemTask.Text
            cmb_FileName.ForeColor = Color.Black
            cmb_SystemTask.Visible = False
            lbl_Msg_Middle.Location = New Point(cmb_SystemTask.Location.X, lbl_Msg_Middle.Location.Y)

            btn_Open_File.BackColor = color_Default

            '-- テスト実行ボタンを有効にする
            btn_Exec_Test.Enabled = True
            btn_Save_Task.Enabled = True
            btn_Exec_Test.BackColor = color_Prompt
            btn_Save_Task.BackColor = color_Prompt

            ' Daily options are locked for system tasks, but the delay field still follows
            ' whichever daily option is already checked.
            rbt_Daily_WindowsStart.Enabled = False
            rbt_Daily_HourMinutes.Enabled = False
            cmb_Daily_Hour.Enabled = False
            cmb_Daily_Minutes.Enabled = False

            '-- [毎日]Windowsスタート後 の猶予時間
            If rbt_Daily_WindowsStart.Checked = True Then
                nud_Delay_Minutes.Enabled = True
            Else
                nud_Delay_Minutes.Enabled = False
            End If

            ' Presets by list position: index 0 schedules the second Wednesday of each month;
            ' indexes 1 to 3 schedule the last day of the month ("末日"). Index 3 first checks
            ' OS_Version.
            Select Case cmb_SystemTask.SelectedIndex

                Case 0
                    cmb_Monthly_Week_N_1.Text = "2"
                    cmb_Monthly_DOW_1.Text = "水"
                    txt_Memo.Text = "システムタスク"
                Case 1
                    cmb_Monthly_Day_1.Text = "末日"
                    txt_Memo.Text = "システムタスク"
                Case 2
                    cmb_Monthly_Day_1.Text = "末日"
                    txt_Memo.Text = "システムタスク"
                Case 3
                    If My.Settings.OS_Version = "8.1" Then
                        MessageBox.Show("Windows 8.1 では" & vbCr & "「バックアップと復元」が利用できません。",
                                        "DalreZa",
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Information)

                        ' Because events are suppressed here, clearing the name does not reset the
                        ' buttons through cmb_FileName_TextChanged, so they are reset by hand.
                        cmb_FileName.Text = ""
                        btn_Exec_Test.Enabled = False
                        btn_Exec_Test.BackColor = color_Default
                        btn_Save_Task.Enabled = False
                        btn_Save_Task.BackColor = color_Default
                        Is_Ignore_Event = False
                        Exit Sub
                    End If

                    cmb_Monthly_Day_1.Text = "末日"
                    txt_Memo.Text = "システムタスク"

            End Select

        End If

        prc_Button_Color_Prompt()

        Is_Ignore_Event = False

    End Sub


    ''' <summary>
    ''' Checking the box selects the start-of-Windows option and enables both options; unchecking
    ''' clears and disables both. Both paths clear the hour and minute. Changing
    ''' rbt_Daily_WindowsStart.Checked raises its CheckedChanged handler, which sets the delay field
    ''' and option panel to match.
    ''' </summary>
    Private Sub chk_Daily_YN_CheckedChanged(sender As Object, e As EventArgs) Handles chk_Daily_YN.CheckedChanged

        If Is_Ignore_Event = True Then Exit Sub

        If chk_Daily_YN.Checked Then
            rbt_Daily_WindowsStart.Checked = True
            rbt_Daily_HourMinutes.Checked = False
            rbt_Daily_WindowsStart.Enabled = True
            rbt_Daily_HourMinutes.Enabled = True
            cmb_Daily_Hour.Text = ""
            cmb_Daily_Minutes.Text = ""
        Else
            rbt_Daily_WindowsStart.Checked = False
            rbt_Daily_HourMinutes.Checked = False
            rbt_Daily_WindowsStart.Enabled = False
            rbt_Daily_HourMinutes.Enabled = False
            cmb_Daily_Hour.Text = ""
            cmb_Daily_Minutes.Text = ""
        End If

        prc_Button_Color_Prompt()

    End Sub


    ''' <summary>
    ''' Also drives the hour and minute combos, because picking the other option in the group
    ''' unchecks this one and raises this event. Clearing the hour text raises
    ''' cmb_Daily_Hour_TextChanged, which then clears the minutes too.
    ''' </summary>
    Private Sub rbt_Daily_WindowsStart_CheckedChanged(sender As Object, e As EventArgs) Handles rbt_Daily_WindowsStart.CheckedChanged

        If Is_Ignore_Event = True Then Exit Sub

        '-- [毎日]Windowsスタート後 の分数
        If rbt_Daily_WindowsStart.Checked = True Then
            nud_Delay_Minutes.Enabled = True
            pnl_WindowsStart_Option.Enabled = True
        Else
            nud_Delay_Minutes.Enabled = False
            pnl_WindowsStart_Option.Enabled = False
        End If

        If rbt_Daily_HourMinutes.Checked Then
            cmb_Daily_Hour.Enabled = True
            cmb_Daily_Minutes.Enabled = True
        Else
            cmb_Daily_Hour.Enabled = False
            cmb_Daily_Hour.Text = ""
            cmb_Daily_Minutes.Enabled = False
            cmb_Daily_Minutes.Text = ""
        End If

        prc_Button_Color_Prompt()

    End Sub


    Private Sub chk_Launch_AfterResume_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chk_Launch_AfterResume.CheckedChanged

        If Is_Ignore_Event = True Then Exit Sub

    End Sub


    ''' <summary>
    ''' An empty hour clears the minutes under the guard, so the minute check does not run on that
    ''' clear. A valid two-character hour moves focus to the minutes: typing "1" then "3" moves
    ''' after "13", while "1" alone stays, since more digits may follow.
    ''' </summary>
    Private Sub cmb_Daily_Hour_TextChanged(sender As Object, e As EventArgs) Handles cmb_Daily_Hour.TextChanged

        If Is_Ignore_Event Then Exit Sub

        If cmb_Daily_Hour.Text.Length = 0 Then

            Is_Ignore_Event = True
            cmb_Daily_Minutes.Text = ""
            Is_Ignore_Event = False

        Else

            If cls_Function.fnc_IsValid_Hour(cmb_Daily_Hour.Text) Then
                prc_Button_Color_Prompt()
                If cmb_Daily_Hour.Text.Length = 2 Then cmb_Daily_Minutes.Select()
            Else
                MsgBox("正しい時（0～23）を入力してください")
            End If

        End If

    End Sub


    Private Sub cmb_Daily_Minutes_TextChanged(sender As Object, e As EventArgs) Handles cmb_Daily_Minutes.TextChanged

        If Is_Ignore_Event Then Exit Sub

        If cls_Function.fnc_IsValid_Minute(cmb_Daily_Minutes.Text) Then
            prc_Button_Color_Prompt()
        Else
            MsgBox("正しい分（0～59）を入力してください")
        End If

    End Sub


    ''' <summary>
    ''' Shared by six day-of-week combos, it checks all six on every change, not just the sender. An
    ''' emptied weekly day also clears its paired hour under the guard. The first invalid day shows
    ''' a message and ends the handler, so later checks and the button prompt are skipped.
    ''' </summary>
    Private Sub cmb_DOW_TextChanged(sender As Object, e As EventArgs) Handles cmb_Weekly_DOW_1.TextChanged,
                                                                              cmb_Weekly_DOW_2.TextChanged,
                                                                              cmb_Weekly_DOW_3.TextChanged,
                                                                              cmb_Monthly_DOW_1.TextChanged,
                                                                              cmb_Monthly_DOW_2.TextChanged,
                                                                              cmb_Monthly_DOW_3.TextChanged

        If Is_Ignore_Event Then Exit Sub

        If cmb_Weekly_DOW_1.Text.Length = 0 Then
            Is_Ignore_Event = True
            cmb_Weekly_Hour_1.Text = ""
            Is_Ignore_Event = False
        Else
            If Not cls_Function.fnc_IsValid_DOW(cmb_Weekly_DOW_1.Text) Then
                MsgBox("正しい曜日を入力してください")
                Exit Sub
            End If

        End If

        If cmb_Weekly_DOW_2.Text.Length = 0 Then
            Is_Ignore_Event = True
            cmb_Weekly_Hour_2.Text = ""
            Is_Ignore_Event = False
        Else
            If Not cls_Function.fnc_IsValid_DOW(cmb_Weekly_DOW_2.Text) Then
                MsgBox("正しい曜日を入力してください")
                Exit Sub
            End If

        End If

        If cmb_Weekly_DOW_3.Text.Length = 0 Then
            Is_Ignore_Event = True
            cmb_Weekly_Hour_3.Text = ""
            Is_Ignore_Event = False
        Else
            If Not cls_Function.fnc_IsValid_DOW(cmb_Weekly_DOW_3.Text) Then
                MsgBox("正しい曜日を入力してください")
                Exit Sub
            End If

        End If

        If cmb_Monthly_DOW_1.Text <> "" Then
            If Not cls_Function.fnc_IsValid_DOW(cmb_Monthly_DOW_1.Text) Then
                MsgBox("正しい曜日を入力してください")
                Exit Sub
            End If

        End If

        If cmb_Monthly_DOW_2.Text <> "" Then
            If Not cls_Function.fnc_IsValid_DOW(cmb_Monthly_DOW_2.Text) Then
                MsgBox("正しい曜日を入力してください")
                Exit Sub
            End If

        End If

        If cmb_Monthly_DOW_3.Text <> "" Then
            If Not cls_Function.fnc_IsValid_DOW(cmb_Monthly_DOW_3.Text) Then
                MsgBox("正しい曜日を入力してください")
                Exit Sub
            End If

        End If

        prc_Button_Color_Prompt()

    End Sub


    ''' <summary>
    ''' Has no Is_Ignore_Event check, so it also runs when the day-of-week handler clears an hour.
    ''' All three hours must pass fnc_IsValid_Hour first. Then any hour without its day is rejected.
    ''' It never calls prc_Button_Color_Prompt.
    ''' </summary>
    Private Sub cmb_Weekly_Hour_TextChanged(sender As Object, e As EventArgs) Handles cmb_Weekly_Hour_1.TextChanged,
                                                                                      cmb_Weekly_Hour_2.TextChanged,
                                                                                      cmb_Weekly_Hour_3.TextChanged

        If Not cls_Function.fnc_IsValid_Hour(cmb_Weekly_Hour_1.Text) OrElse
           Not cls_Function.fnc_IsValid_Hour(cmb_Weekly_Hour_2.Text) OrElse
           Not cls_Function.fnc_IsValid_Hour(cmb_Weekly_Hour_3.Text) Then
            MsgBox("正しい時（0～23）を入力してください")
            Exit Sub
        End If

        If (cmb_Weekly_DOW_1.Text = "" And cmb_Weekly_Hour_1.Text <> "") OrElse
           (cmb_Weekly_DOW_2.Text = "" And cmb_Weekly_Hour_2.Text <> "") OrElse
           (cmb_Weekly_DOW_3.Text = "" And cmb_Weekly_Hour_3.Text <> "") Then
            MsgBox("[毎週] 時を指定するなら、曜日も指定する必要があります")
            Exit Sub
        End If

    End Sub


    ''' <summary>
    ''' All six monthly and yearly day combos must pass fnc_IsValid_Day before the button prompt
    ''' runs. The "末日" preset is written under Is_Ignore_Event, so it does not reach this check.
    ''' </summary>
    Private Sub cmb_Day_TextChanged(sender As Object, e As EventArgs) Handles cmb_Monthly_Day_1.TextChanged,
                                                                              cmb_Monthly_Day_2.TextChanged,
                                                                              cmb_Monthly_Day_3.TextChanged,
                                                                              cmb_Yearly_Day_1.TextChanged,
                                                                              cmb_Yearly_Day_2.TextChanged,
                                                                              cmb_Yearly_Day_3.TextChanged

        If Is_Ignore_Event Then Exit Sub

        If cls_Function.fnc_IsValid_Day(cmb_Monthly_Day_1.Text) AndAlso
           cls_Function.fnc_IsValid_Day(cmb_Monthly_Day_2.Text) AndAlso
           cls_Function.fnc_IsValid_Day(cmb_Monthly_Day_3.Text) AndAlso
           cls_Function.fnc_IsValid_Day(cmb_Yearly_Day_1.Text) AndAlso
           cls_Function.fnc_IsValid_Day(cmb_Yearly_Day_2.Text) AndAlso
           cls_Function.fnc_IsValid_Day(cmb_Yearly_Day_3.Text) Then
            prc_Button_Color_Prompt()
        Else
            MsgBox("正しい日（1～31）を入力してください")
        End If

    End Sub


End Class
