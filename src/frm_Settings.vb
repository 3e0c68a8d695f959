''' <summary>
''' 設定画面：チェック間隔、時刻後の起動、バッテリー時の起動としきい値、ログの記録、電源状態の表示
''' </summary>
Public Class frm_Settings

    Private Sub frm_Settings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cls_MySettings.prc_Read_MySettings_frmSettings()
    End Sub

    ''' <summary>
    ''' しきい値は、バッテリー使用時にも起動するときだけ選べる
    ''' </summary>
    Public Sub prc_Display_Setting_Contents()
        ' The label and the combo follow the checkbox together, both when settings are read and on
        ' every toggle.
        cmb_Battery_Threshold.Enabled = chk_Launch_by_Battery.Checked
        lbl_Battery_Threshold.Enabled = chk_Launch_by_Battery.Checked
    End Sub

    Private Sub chk_Launch_by_Battery_CheckedChanged(sender As Object, e As EventArgs) Handles chk_Launch_by_Battery.CheckedChanged
        prc_Display_Setting_Contents()
    End Sub

    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        With My.Settings
            ' Val takes only the leading number of the text, so "30" or "30 sec" both store 30,
            ' and text with no leading digits stores 0.
            .Check_Interval = CInt(Val(cmb_Check_Interval.Text))
            .Is_Launch_after_FixedTime = chk_Launch_after_FixedTime.Checked
            .Is_Launch_by_Battery = chk_Launch_by_Battery.Checked
            ' When battery launch is off, the threshold is saved as 0 rather than keeping the
            ' combo's value.
            .Battery_Threshold = If(chk_Launch_by_Battery.Checked, CInt(Val(cmb_Battery_Threshold.Text)), 0)
            .Is_Write_Log_DalreZa = chk_Is_Write_Log_DalreZa.Checked
            .Is_Write_Log_PowerMode = chk_Is_Write_Log_PowerMode.Checked
            .Save()
        End With

        '-- 変更をすぐに反映する（ウィンドウの位置とサイズは今のまま）
        cls_MySettings.prc_Write_MySettings_frmMain()
        ' Re-reading pushes the just-saved values back onto both forms, so the change shows
        ' without a restart.
        cls_MySettings.prc_Read_MySettings_frmMain()
        cls_MySettings.prc_Read_MySettings_frmSettings()
        ' Check_Interval is in seconds and the timer counts milliseconds, so 30 becomes 30000; a
        ' stored 0 would give an interval the timer rejects.
        frm_Main.Timer_Launch.Interval = 1000 * My.Settings.Check_Interval

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Zoom ON：frm_Main を最小サイズの２倍まで変形できるようにする
    ''' </summary>
    Public Sub prc_Make_Window_Sizable()
        With frm_Main
            ' With a minimum of 400x300, the window can grow up to 800x600.
            .MaximumSize = New Size(.MinimumSize.Width * 2, .MinimumSize.Height * 2)
        End With
    End Sub

    ''' <summary>
    ''' Zoom OFF：frm_Main を最小サイズに固定する
    ''' </summary>
    Public Sub prc_Make_Window_FixedSize()
        With frm_Main
            ' Equal minimum and maximum pin the window to one size.
            .MaximumSize = .MinimumSize
        End With
    End Sub

End Class
