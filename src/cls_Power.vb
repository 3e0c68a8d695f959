Imports System.Windows.Forms

''' <summary>
''' Reads Windows power status to fill status text on the main and settings forms, decides whether
''' power allows a launch, and keeps the system awake on request. prc_Display_PowerInfo_frm_Settings
''' and prc_Check_Power_Condition both copy line status, charge flags and charge fraction into
''' frm_Main's PL_Status, BC_Status and BL_Percent before using them, and prc_Check_Power_Condition
''' leaves its verdict in frm_Main.Is_Power_Condition_OK. prc_Disable_SleepMode keeps the execution
''' state that SetThreadExecutionState returns in previousExecutionState, and
''' prc_Set_Previous_ExecutionState hands it back, so the disable call must come first.
''' </summary>
Public Class cls_Power
    Inherits frm_Main

    ''' <summary>
    ''' Flag values passed to SetThreadExecutionState; ES_CONTINUOUS keeps the requested state in
    ''' force until the next call on the same thread.
    ''' </summary>
    Private Enum EXECUTION_STATE As Integer
        ES_SYSTEM_REQUIRED = &H1
        ES_DISPLAY_REQUIRED = &H2
        ES_USER_PRESENT = &H4
        ES_CONTINUOUS = &H80000000
    End Enum

    Private Declare Auto Function SetThreadExecutionState Lib "kernel32.dll" (ByVal esFlags As Integer) As Integer

    Public Sub prc_Display_PowerInfo_frm_Main() 'PowerStatus の取得

        Dim strPowerline As String = ""
        Dim AC_is_OK As Boolean = True
        Dim Batt_is_OK As Boolean = True

        '電源の状態を調べる
        Select Case SystemInformation.PowerStatus.PowerLineStatus
            Case PowerLineStatus.Online
                strPowerline = "AC電源を使用中。"
                AC_is_OK = True
            Case PowerLineStatus.Offline
                strPowerline = "AC電源はオフラインです。"
                AC_is_OK = False
            Case PowerLineStatus.Unknown
                strPowerline = "AC電源の状態は不明です。"
                AC_is_OK = False
        End Select

        ' BatteryChargeStatus is a flag set, so each test below masks one flag and several
        ' messages can be appended together.
        Dim bcs As BatteryChargeStatus = SystemInformation.PowerStatus.BatteryChargeStatus

        'バッテリーの状態を調べる
        If (bcs And BatteryChargeStatus.Unknown) = BatteryChargeStatus.Unknown Then
            strPowerline &= "バッテリーの状態は不明です。"
            Batt_is_OK = False
        End If
        If (bcs And BatteryChargeStatus.NoSystemBattery) = BatteryChargeStatus.NoSystemBattery Then
            strPowerline &= "バッテリーは接続されていません。"
            Batt_is_OK = False
        End If
        ' Critical and Charging set Batt_is_OK back to True even after an earlier flag cleared it,
        ' so the last matching flag in this order decides.
        If (bcs And BatteryChargeStatus.Critical) = BatteryChargeStatus.Critical Then
            strPowerline &= "バッテリー残量がわずかになっています。"
            Batt_is_OK = True
        End If
        If (bcs And BatteryChargeStatus.Charging) = BatteryChargeStatus.Charging Then
            strPowerline &= "バッテリーに充電中です。"
            Batt_is_OK = True
        End If

        ' BatteryLifePercent is a 0–1 fraction, so 0.85 is shown as 85%.
        If AC_is_OK = True AndAlso Batt_is_OK = True Then
            strPowerline &= "（バッテリー残量：" & (SystemInformation.PowerStatus.BatteryLifePercent * 100).ToString & "%）"
        End If

        ' With AC not Online but a usable battery the text says the battery is in use; when both
        ' flags are False no percentage is added at all.
        If AC_is_OK = False AndAlso Batt_is_OK = True Then
            strPowerline &= "バッテリーを使用中。" & "（バッテリー残量：" & (SystemInformation.PowerStatus.BatteryLifePercent * 100).ToString & "%）"
        End If

        frm_Main.lbl_Current_Power_Status.Text = "現在の電源状態： " & strPowerline

    End Sub

    Public Sub prc_Display_PowerInfo_frm_Settings() 'PowerStatus の取得

        With frm_Main
            .PL_Status = SystemInformation.PowerStatus.PowerLineStatus
            .BC_Status = SystemInformation.PowerStatus.BatteryChargeStatus
            .BL_Percent = SystemInformation.PowerStatus.BatteryLifePercent

            My.Forms.frm_Settings.lbl_Power_Information.Text = ""

            Select Case .PL_Status
                Case PowerLineStatus.Offline
                    My.Forms.frm_Settings.lbl_Power_Information.Text = "ACから電源が供給されていません。" & vbNewLine
                    My.Forms.frm_Settings.pct_AC_Status.BackgroundImage = My.Resources.AC_OffLine

                Case PowerLineStatus.Online
                    My.Forms.frm_Settings.lbl_Power_Information.Text = "ACから電源が供給されています。" & vbNewLine
                    My.Forms.frm_Settings.pct_AC_Status.BackgroundImage = My.Resources.AC_OnLine

                Case PowerLineStatus.Unknown
                    My.Forms.frm_Settings.lbl_Power_Information.Text = "AC電源の状態は不明です。" & vbNewLine
                    My.Forms.frm_Settings.pct_AC_Status.BackgroundImage = My.Resources.AC_Unknown
            End Select

            ' Equality rather than a mask, so these early exits only happen when NoSystemBattery
            ' or Unknown is the sole flag.
            If .BC_Status = BatteryChargeStatus.NoSystemBattery Then
                My.Forms.frm_Settings.lbl_Power_Information.Text &= "バッテリーは接続されていません。"
                My.Forms.frm_Settings.pct_BatteryLife.BackgroundImage = My.Resources.Battery_missing
                My.Forms.frm_Settings.pct_BatteryCharging.BackgroundImage = Nothing
                Exit Sub
            End If

            If .BC_Status = BatteryChargeStatus.Unknown Then
                My.Forms.frm_Settings.lbl_Power_Information.Text &= "バッテリー状態が不明です。"

                My.Forms.frm_Settings.pct_BatteryLife.BackgroundImage = My.Resources.Battery_unknown
                My.Forms.frm_Settings.pct_BatteryCharging.BackgroundImage = Nothing
                Exit Sub
            End If

            'バッテリーの充電レベル表示（充電中のフラグを除いて）
            Select Case .BC_Status And Not BatteryChargeStatus.Charging
                Case BatteryChargeStatus.High
                    My.Forms.frm_Settings.lbl_Power_Information.Text &= "バッテリーの充電レベルは High、"
                Case BatteryChargeStatus.Low
                    My.Forms.frm_Settings.lbl_Power_Information.Text &= "バッテリーの充電レベルは Low、"
                Case BatteryChargeStatus.Critical
                    My.Forms.frm_Settings.lbl_Power_Information.Text &= "バッテリーの充電レベルは最低 です。" & vbNewLine
            End Select

            'バッテリーの充電中表示（ON/OFF）
            If .BC_Status.ToString.Contains("Charging") Then
                My.Forms.frm_Settings.lbl_Power_Information.Text &= "バッテリーに充電中です。"
                My.Forms.frm_Settings.pct_BatteryCharging.BackgroundImage = My.Resources.Battery_charging_060
            Else
                My.Forms.frm_Settings.pct_BatteryCharging.BackgroundImage = Nothing
            End If

            'バッテリー残量（%表示）
            My.Forms.frm_Settings.lbl_Power_Information.Text &= "バッテリー残量は " & (.BL_Percent * 100).ToString & " %です。"

            'バッテリー残量（グラフィック表示）
            Select Case .BL_Percent * 100
                Case Is > 90
                    My.Forms.frm_Settings.pct_BatteryLife.BackgroundImage = My.Resources.Battery_100_pcnt
                Case Is > 70
                    My.Forms.frm_Settings.pct_BatteryLife.BackgroundImage = My.Resources.Battery_080_pcnt
                Case Is > 50
                    My.Forms.frm_Settings.pct_BatteryLife.BackgroundImage = My.Resources.Battery_060_pcnt
                Case Is > 30
                    My.Forms.frm_Settings.pct_BatteryLife.BackgroundImage = My.Resources.Battery_040_pcnt
                Case Is > 20
                    My.Forms.frm_Settings.pct_BatteryLife.BackgroundImage = My.Resources.Battery_Caution
                Case Else
                    My.Forms.frm_Settings.pct_BatteryLife.BackgroundImage = My.Resources.Battery_Critical
            End Select
        End With

    End Sub

    Public Sub prc_Check_Power_Condition()

        frm_Main.PL_Status = SystemInformation.PowerStatus.PowerLineStatus
        frm_Main.BC_Status = SystemInformation.PowerStatus.BatteryChargeStatus
        frm_Main.BL_Percent = SystemInformation.PowerStatus.BatteryLifePercent

        'ACから電源が供給されているか？
        If frm_Main.PL_Status = System.Windows.Forms.PowerLineStatus.Online Then
            frm_Main.Is_Power_Condition_OK = True
            Exit Sub
        End If

        If My.Settings.Is_Launch_by_Battery = False Then '「バッテリー使用時には起動しない」設定のとき
            'ACから電源が供給されていない
            frm_Main.Is_Power_Condition_OK = False
            Exit Sub

        Else         '「バッテリー使用時にも起動する」設定のとき

            '「バッテリーは接続されていない、またはおかしい」
            If SystemInformation.PowerStatus.BatteryChargeStatus = BatteryChargeStatus.NoSystemBattery OrElse SystemInformation.PowerStatus.BatteryChargeStatus = BatteryChargeStatus.Unknown Then
                frm_Main.Is_Power_Condition_OK = False
                Exit Sub
            End If

            'バッテリー残量はどうか？
            '「しきい値に達していない」
            If CInt(frm_Main.BL_Percent * 100) < My.Settings.Battery_Threshold Then
                frm_Main.Is_Power_Condition_OK = False
                Exit Sub
            Else
                frm_Main.Is_Power_Condition_OK = True
            End If

        End If

    End Sub

    Dim previousExecutionState As Long = 0

    Public Sub prc_Disable_SleepMode()
        previousExecutionState = DisableSleepMode()
        ' SetThreadExecutionState returns 0 on failure, so a zero previous state is taken as
        ' failure.
        If previousExecutionState = 0 Then
            MessageBox.Show("スリープ解除失敗。")
        End If
    End Sub

    Public Sub prc_Set_Previous_ExecutionState()
        ' Restores whatever state was saved; if prc_Disable_SleepMode has not run, the field still
        ' holds 0.
        SetSleepMode(previousExecutionState)
    End Sub

    Private Function DisableSleepMode() As Long
        Return SetThreadExecutionState(EXECUTION_STATE.ES_CONTINUOUS Or EXECUTION_STATE.ES_SYSTEM_REQUIRED)
    End Function

    Private Sub SetSleepMode(ByVal state As Long)
        SetThreadExecutionState(state)
    End Sub

    Private Sub EnableSleepMode()
        SetThreadExecutionState(EXECUTION_STATE.ES_CONTINUOUS)
    End Sub

End Class
